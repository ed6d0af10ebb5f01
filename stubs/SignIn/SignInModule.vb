' Stand-in for the bank's sign-in, done before the help-desk pages: when nobody is signed in, it
' puts the user and client of the appSettings SignIn.UserId and SignIn.ClientId into the session.
Imports System.Configuration
Imports System.Web

Namespace SignIn
    Public Class SignInModule
        Implements IHttpModule

        Public Sub Init(ByVal application As HttpApplication) Implements IHttpModule.Init
            AddHandler application.PostAcquireRequestState, AddressOf SignIn
        End Sub

        Private Sub SignIn(ByVal sender As Object, ByVal e As EventArgs)
            Dim session = HttpContext.Current.Session
            If session IsNot Nothing AndAlso session("UserId") Is Nothing Then
                session("UserId") = CInt(ConfigurationManager.AppSettings("SignIn.UserId"))
                session("LoggedInClientId") = CInt(ConfigurationManager.AppSettings("SignIn.ClientId"))
            End If
        End Sub

        Public Sub Dispose() Implements IHttpModule.Dispose
        End Sub
    End Class
End Namespace
