Imports Xunit

Public Class AdDataAccessComponentTests
    Private Shared Function ProcedureOptions(ByVal name As String, ByVal instructionId As Integer) As AdDataAccessOptions
        Return New AdDataAccessOptions With {
            .StoredProcedureName = name,
            .ConnectionInfo = New AdConnectionInfo("BankHOConnectionString"),
            .StoredProcedureParamList = New Dictionary(Of String, Object) From {{"@p_standingInstructionId", instructionId}, {"@p_Mode", 1}}}
    End Function

    <Fact>
    Public Sub ExecuteHandsBackTheProceduresResultsAndErrorMessage()
        Dim found = ProcedureOptions("pr_x_GetDataForStandingInstruction", 1)
        Dim ds = AdDataAccessComponent.Execute(found)
        ' For instruction 1 the error output is empty and the first result table has four rows.
        ' For 999 only the error text is checked.
        Assert.Equal("", found.StoredProcedureParamList("@error"))
        Assert.Equal(4, ds.Tables(0).Rows.Count)

        Dim missing = ProcedureOptions("pr_x_GetDataForStandingInstruction", 999)
        AdDataAccessComponent.Execute(missing)
        Assert.Equal("Standing instruction not found.", missing.StoredProcedureParamList("@error"))
    End Sub
End Class
