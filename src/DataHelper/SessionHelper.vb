Imports System.Web

Namespace Pelravia.DataHelper
    ''' <summary>
    ''' Reads the signed-in user and client that the bank's sign-in puts into the session.
    ''' </summary>
    Public NotInheritable Class SessionHelper
        ''' <summary>
        ''' Reads the "UserId" session entry and throws ApplicationException when it is absent, so
        ''' callers never get a default id for a missing sign-in; a stored value that CInt cannot
        ''' convert also throws.
        ''' </summary>
        Public Shared ReadOnly Property User() As SessionUser
            Get
                Dim userId As Object = HttpContext.Current.Session("UserId")
                If userId Is Nothing Then
                    Throw New ApplicationException("No user is signed in.")
                End If
                Return New SessionUser With {.UserId = CInt(userId)}
            End Get
        End Property

        ''' <summary>
        ''' There is no null check here: CInt(Nothing) gives 0 in Visual Basic, so a session without
        ''' "LoggedInClientId" reads as client 0 rather than failing.
        ''' </summary>
        Public Shared ReadOnly Property LoggedInClientId() As Integer
            Get
                Return CInt(HttpContext.Current.Session("LoggedInClientId"))
            End Get
        End Property
    End Class

    Public Class SessionUser
        Public Property UserId As Integer
    End Class
End Namespace
