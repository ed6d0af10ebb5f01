Imports System.Configuration
Imports System.Data
Imports MySqlConnector

''' <summary>
''' Runs queries and stored procedures against the database named by a connection string of
''' web.config.
''' </summary>
Public NotInheritable Class AdDataAccessComponent
    Public Shared Function [Select](ByVal options As AdDataAccessOptions) As DataSet
        Dim ds As New DataSet()
        Using connection As New MySqlConnection(options.ConnectionInfo.ConnectionString), _
              adapter As New MySqlDataAdapter(options.Query, connection)
            adapter.Fill(ds)
        End Using
        Return ds
    End Function

    ''' <summary>
    ''' Runs the stored procedure with the list's entries as its parameters (the entry "@x" is
    ''' the parameter x; one the list lacks is NULL) and writes the procedure's output values
    ''' back into the list.
    ''' </summary>
    Public Shared Function Execute(ByVal options As AdDataAccessOptions) As DataSet
        Dim ds As New DataSet()
        Dim paramList As IDictionary(Of String, Object) = options.StoredProcedureParamList
        Using connection As New MySqlConnection(options.ConnectionInfo.ConnectionString), _
              command As New MySqlCommand(options.StoredProcedureName, connection)
            command.CommandType = CommandType.StoredProcedure
            connection.Open()
            MySqlCommandBuilder.DeriveParameters(command)
            For Each parameter As MySqlParameter In command.Parameters
                Dim value As Object = Nothing
                paramList.TryGetValue(parameter.ParameterName, value)
                parameter.Value = If(value, DBNull.Value)
            Next
            Using adapter As New MySqlDataAdapter(command)
                adapter.Fill(ds)
            End Using
            For Each parameter As MySqlParameter In command.Parameters
                If parameter.Direction <> ParameterDirection.Input Then
                    paramList(parameter.ParameterName) = parameter.Value
                End If
            Next
        End Using
        Return ds
    End Function
End Class

Public Class AdDataAccessOptions
    Public Property Query As String
    Public Property ConnectionInfo As AdConnectionInfo
    Public Property StoredProcedureName As String
    Public Property StoredProcedureParamList As Dictionary(Of String, Object)
End Class

''' <summary>
''' A connection string of web.config, by name.
''' </summary>
Public Class AdConnectionInfo
    Public ReadOnly Property ConnectionString As String

    Public Sub New(ByVal name As String)
        ConnectionString = ConfigurationManager.ConnectionStrings(name).ConnectionString
    End Sub
End Class
