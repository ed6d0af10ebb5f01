' Stand-in for the bank's help-desk web service client (authentication part): answers from the
' ws_User and ws_Account tables of stubs/WsHelpDesk/seed.sql.
Imports System.Data

Namespace MelleLio.WsHelpDesk.Proxy
    Public Class AuthenticationClient
        ''' <summary>
        ''' The accounts of the user's client in table "Account"; an account's number is its
        ''' AccountId padded to 15 digits, followed by "-" and its head.
        ''' </summary>
        Public Function GetHdAccountsAndMenus(ByVal userId As Integer, ByVal parentLoginId As Integer) As DataSet
            Dim ds As New DataSet()
            Using connection = WsDatabase.Open()
                WsDatabase.Fill(ds, "Account", WsDatabase.Command(connection,
                    "SELECT a.AccountId, CONCAT(LPAD(a.AccountId, 15, '0'), '-', a.Head) AS AccountNumberWithHead," &
                    " a.AccountTypeCode, a.Balance FROM ws_Account a JOIN ws_User u ON u.ClientId = a.ClientId" &
                    " WHERE u.UserId = @userId ORDER BY a.AccountId", "@userId", userId))
            End Using
            Return ds
        End Function
    End Class
End Namespace
