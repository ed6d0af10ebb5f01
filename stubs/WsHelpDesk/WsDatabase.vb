' Stand-in for the bank's help-desk web service: the database where the replacement keeps its
' data, the site's own (connection string BankHOConnectionString of web.config).
Imports System.Configuration
Imports System.Data
Imports MySqlConnector

Namespace MelleLio.WsHelpDesk.Proxy
    Friend Module WsDatabase
        Function Open() As MySqlConnection
            Dim connection As New MySqlConnection(ConfigurationManager.ConnectionStrings("BankHOConnectionString").ConnectionString)
            connection.Open()
            Return connection
        End Function

        Function Command(ByVal connection As MySqlConnection, ByVal sql As String, ByVal ParamArray values() As Object) As MySqlCommand
            Dim cmd As New MySqlCommand(sql, connection)
            For i As Integer = 0 To values.Length - 1 Step 2
                cmd.Parameters.AddWithValue(CStr(values(i)), values(i + 1))
            Next
            Return cmd
        End Function

        Sub Fill(ByVal ds As DataSet, ByVal tableName As String, ByVal cmd As MySqlCommand)
            Using adapter As New MySqlDataAdapter(cmd)
                adapter.Fill(ds, tableName)
            End Using
        End Sub
    End Module
End Namespace
