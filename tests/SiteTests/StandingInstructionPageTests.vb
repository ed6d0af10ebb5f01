Imports System.Configuration
Imports System.Text.RegularExpressions
Imports MySqlConnector
Imports Xunit

''' <summary>
''' The page's jobs, through the site as ./site serves it, on the seeded database: client 501
''' (user 7) with accounts 1001 (type 78), 1002 (type 79) and 1003 (type 80); instruction 1 with
''' a Success and an In Process execution, instruction 2 with eight weekly executions, instruction 3
''' with its sixth execution In Process.
''' </summary>
Public Class StandingInstructionPageTests
    Private Shared Function Column(ByVal sql As String, ByVal ParamArray values() As Object) As List(Of String)
        Dim result As New List(Of String)
        Using connection As New MySqlConnection(ConfigurationManager.ConnectionStrings("BankHOConnectionString").ConnectionString),
              command As New MySqlCommand(sql, connection)
            For i As Integer = 0 To values.Length - 1
                command.Parameters.AddWithValue("@p" & i, values(i))
            Next
            connection.Open()
            Using reader = command.ExecuteReader()
                While reader.Read()
                    result.Add(Convert.ToString(reader(0)))
                End While
            End Using
        End Using
        Return result
    End Function

    ''' <summary>
    ''' Two postbacks in this order: choosing "Modify Existing SI" makes the uxSiId list appear (it
    ''' is absent under "Create New SI"), and choosing the id then loads that instruction into the
    ''' form.
    ''' </summary>
    Private Shared Function PickInstruction(ByVal id As String) As PageClient
        Dim page As New PageClient()
        page.Change("uxChoice", "Modify Existing SI")
        page.Change("uxSiId", id)
        Return page
    End Function

    Private Shared Function CancelFromDecember20(ByVal id As String) As PageClient
        Dim page = PickInstruction(id)
        ' The key reaches the text box inside the date picker user control. CStr formats the date
        ' by the test process's culture, so the site must parse that same format.
        page.Inputs("uxStopExeDate$uxDate") = CStr(New Date(2026, 12, 20))
        page.Click("uxCancelSI")
        Return page
    End Function

    ''' <summary>
    ''' Only queues inputs; they are sent with the next Change or Click. Debit "1002" is stored
    ''' padded as "000000000001002". Monthly (72) from 31 Jan 2027 for 3 periods gives 31 Jan, 28
    ''' Feb and 31 Mar.
    ''' </summary>
    Private Shared Sub FillNewInstruction(ByVal page As PageClient)
        page.Inputs("uxDebitAccNo") = "1002"
        page.Inputs("uxCreditAccNo") = "55555"
        page.Inputs("uxAccHolderName") = "Mira Das"
        page.Inputs("uxExecutionPeriod") = "3"
        page.Inputs("uxExecutionDate$uxDate") = CStr(New Date(2027, 1, 31))
        page.Inputs("uxExecutionFeq") = "72"
        page.Inputs("uxTrasferAmount") = "99.50"
        page.Inputs("uxRemark") = "School fees"
    End Sub

    <Fact>
    Public Sub OpeningThePageListsTheClientsAccountsAndTheFrequencies()
        Dim page As New PageClient()

        ' The whole choice table must sit inside the form, or its inputs would not post back.
        Assert.Matches(New Regex("<form [^>]*>.*<table class=""table"".*What do you want to do \? :.*</table>.*</form>", RegexOptions.Singleline), page.Html)
        ' The list shows a "-1" placeholder and accounts 1001 and 1002 only. Client 501's account
        ' 1003 (type 80) must not appear. Each entry's text is the padded number followed by "-"
        ' and the head.
        Assert.Equal({"-1 Select", "1001 000000000001001-SAVINGS", "1002 000000000001002-CURRENT"},
                     page.Options("uxDebitAccNo").Select(Function(o) o.Key & " " & o.Value))
        ' The entries are sorted as text, so only the set of frequencies is checked, not their
        ' order on the page.
        Assert.Equal({"1001 Daily", "71 Weekly", "72 Monthly", "73 Quarterly", "74 Yearly"},
                     page.Options("uxExecutionFeq").Select(Function(o) o.Key & " " & o.Value).OrderBy(Function(o) o))
    End Sub

    <Fact>
    Public Sub EachChoiceShowsItsButtonsAndClearsTheForm()
        Dim page As New PageClient()
        ' The credit account is set before switching the choice so the test can prove the switch
        ' clears it.
        page.Inputs("uxCreditAccNo") = "12345"
        page.Change("uxChoice", "Create New SI")
        Assert.NotNull(page.Tag("uxSave"))
        Assert.Null(page.Tag("uxCancelSI"))
        Assert.Null(page.Tag("uxSiId"))
        Assert.Equal("", page.Value("uxCreditAccNo"))

        page.Inputs("uxCreditAccNo") = "12345"
        page.Change("uxChoice", "Modify Existing SI")
        Assert.Null(page.Tag("uxSave"))
        Assert.NotNull(page.Tag("uxCancelSI"))
        Assert.NotNull(page.Tag("uxStopExeDate_uxDate"))
        ' Only the placeholder and instructions 1 and 2 are checked, since other tests may add
        ' later instructions.
        Assert.Equal({"-1", "1", "2"}, page.Options("uxSiId").Select(Function(o) o.Key).Take(3))
        Assert.Equal("", page.Value("uxCreditAccNo"))
    End Sub

    <Fact>
    Public Sub SavingANewInstructionStoresItWithItsScheduleAndResetsTheForm()
        Dim page As New PageClient()
        page.Change("uxChoice", "Create New SI")
        FillNewInstruction(page)
        page.Click("uxSave")

        Assert.Equal({"Record save successfully."}, page.Alerts())
        Assert.Equal("Select", page.Value("uxChoice"))
        Assert.Equal("", page.Value("uxCreditAccNo"))
        ' The saved schedule, read straight from the database, must hold three Pending rows on the
        ' month-end dates worked out above.
        Assert.Equal({"2027-01-31", "2027-02-28", "2027-03-31"},
                     Column("SELECT DATE_FORMAT(s.ScheduleExecutionDate, '%Y-%m-%d') FROM StandingInstruction i" &
                            " JOIN StandingInstructionSchedule s ON s.StandingInstructionId = i.StandingInstructionId" &
                            " WHERE i.ClientId = @p0 AND i.DebitAccountNo = @p1 AND i.Remarks = @p2 AND s.Status = @p3" &
                            " ORDER BY s.SerialNumber", 501, "000000000001002", "School fees", "Pending"))
    End Sub

    <Fact>
    Public Sub SavingRefusesAnEmptyFieldOrNoChoice()
        ' Each case gives a field, a bad value and the one alert expected. The last case never
        ' picks a choice, so the missing choice is the refusal.
        For Each refusal In {("uxCreditAccNo", "", "Please Enter Credit Account Number"),
                             ("uxDebitAccNo", "-1", "Please Enter Debit Account Number"),
                             ("uxTrasferAmount", "", "Please Enter Transfer Amount"),
                             ("uxRemark", "", "Please Enter Remarks"),
                             (Nothing, Nothing, "Please Select 'What do you want to do'")}
            Dim page As New PageClient()
            If refusal.Item1 IsNot Nothing Then page.Change("uxChoice", "Create New SI")
            FillNewInstruction(page)
            If refusal.Item1 IsNot Nothing Then page.Inputs(refusal.Item1) = refusal.Item2
            page.Click("uxSave")
            Assert.Equal({refusal.Item3}, page.Alerts())
        Next
    End Sub

    <Fact>
    Public Sub PickingAnInstructionFillsTheFormAndColoursItsSchedule()
        Dim page = PickInstruction("1")

        Assert.Equal("123456789", page.Value("uxCreditAccNo"))
        Assert.Equal("Asha Rao", page.Value("uxAccHolderName"))
        ' The date is compared through CDate because its shown text depends on culture.
        Assert.Equal(New Date(2026, 10, 1), CDate(page.Value("uxExecutionDate_uxDate")))
        Assert.Equal("4", page.Value("uxExecutionPeriod"))
        Assert.Equal("72", page.Value("uxExecutionFeq"))
        Assert.Equal("1500.00", page.Value("uxTrasferAmount"))
        Assert.Equal("House rent", page.Value("uxRemark"))
        Assert.Equal("1001", page.Value("uxDebitAccNo"))
        Dim rows = page.ScheduleRows()
        Assert.Equal({"1", "2", "3", "4"}, rows.Select(Function(r) r(0)))
        ' Success rows must be green, In Process rows red, and Pending rows must carry no colour
        ' style.
        Assert.Equal({"Success", "Success", "In Process", "Pending"}, rows.Select(Function(r) r(2)))
        Assert.Contains("color:Green", rows(0)(3))
        Assert.Contains("color:Red", rows(2)(3))
        Assert.DoesNotContain("color", rows(3)(3))
    End Sub

    <Fact>
    Public Sub ALongScheduleIsPagedByFiveRows()
        Dim page = PickInstruction("2")
        Assert.Equal({"1", "2", "3", "4", "5"}, page.ScheduleRows().Select(Function(r) r(0)))

        ' "Page$2" is the pager argument for page 2. With five rows a page, eight executions split
        ' into 5 and 3.
        page.Raise("uxSiScheduleGrid", "Page$2")
        Assert.Equal({"6", "7", "8"}, page.ScheduleRows().Select(Function(r) r(0)))
    End Sub

    <Fact>
    Public Sub CancellingStopsTheExecutionsFromTheStopDate()
        Dim page = CancelFromDecember20("2")

        Assert.Equal({"SI Cancel successfully."}, page.Alerts())
        ' Executions before the stop date keep their status; the rest become Cancelled.
        Assert.Equal({"Success", "Success", "Pending", "Cancelled", "Cancelled", "Cancelled", "Cancelled", "Cancelled"},
                     Column("SELECT Status FROM StandingInstructionSchedule WHERE StandingInstructionId = @p0 ORDER BY SerialNumber", 2))
    End Sub

    <Fact>
    Public Sub CancellingIsRefusedWhileAnExecutionIsInProcess()
        ' Instruction 3's execution in process is the sixth, on the schedule's second page.
        For Each id In {"1", "3"}
            Dim page = CancelFromDecember20(id)

            Assert.Equal({"SI is in Process, can not be cancel."}, page.Alerts())
            ' No execution may end up Cancelled, so the refusal comes before any change. For
            ' instruction 3 this also requires the check to look past the five rows shown.
            Assert.Empty(Column("SELECT Status FROM StandingInstructionSchedule WHERE StandingInstructionId = @p0 AND Status = @p1", id, "Cancelled"))
        Next
    End Sub

    <Fact>
    Public Sub PickingADebitAccountOffersItsBalance()
        Dim page As New PageClient()
        ' Picking a debit account posts back and offers a Show Balance link without a hide link.
        page.Change("uxDebitAccNo", "1002")
        Assert.Equal("Show Balance", page.Text("uxShowBalance"))
        Assert.Null(page.Tag("uxHideBalance"))

        page.Raise("uxShowBalance")
        ' Raising the link replaces its text with account 1002's balance; raising the hide link
        ' restores it.
        Assert.Equal("1250.50", page.Text("uxShowBalance"))

        page.Raise("uxHideBalance")
        Assert.Equal("Show Balance", page.Text("uxShowBalance"))
        Assert.Null(page.Tag("uxHideBalance"))
    End Sub

    <Fact>
    Public Sub ResetClearsTheForm()
        Dim page As New PageClient()
        page.Change("uxChoice", "Create New SI")
        FillNewInstruction(page)
        ' uxCancelReg is the form's reset.
        page.Click("uxCancelReg")

        Assert.Equal("Select", page.Value("uxChoice"))
        Assert.Equal("-1", page.Value("uxDebitAccNo"))
        For Each id In {"uxCreditAccNo", "uxAccHolderName", "uxExecutionPeriod", "uxTrasferAmount", "uxRemark"}
            Assert.Equal("", page.Value(id))
        Next
        ' The execution date resets to today, compared as CStr(Date.Today), which relies on the
        ' site and the tests sharing culture and day.
        Assert.Equal(CStr(Date.Today), page.Value("uxExecutionDate_uxDate"))
    End Sub
End Class
