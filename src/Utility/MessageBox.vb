Imports System.Web
Imports System.Web.UI

Namespace Utility
    ''' <summary>
    ''' Shows a message to the person at the page as a script alert when the page loads.
    ''' </summary>
    Public NotInheritable Class MessageBox
        Public Enum eMessageType
            Success
            Msg_Error
        End Enum

        Public Shared Sub Show(ByVal message As String)
            Show(message, eMessageType.Msg_Error)
        End Sub

        Public Shared Sub Show(ByVal message As String, ByVal messageType As eMessageType)
            Dim page As Page = DirectCast(HttpContext.Current.Handler, Page)
            page.ClientScript.RegisterStartupScript(GetType(MessageBox), messageType.ToString() & message, _
                "alert('" & HttpUtility.JavaScriptStringEncode(message) & "');", True)
        End Sub
    End Class
End Namespace
