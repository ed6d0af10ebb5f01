' Schedules recurring fund transfers from one of the logged-in user's accounts to a credit
' account, and lets the user view, cancel, update or delete them. On the first request the debit
' account list and the execution frequency list are filled. The choice list switches between entry
' mode, where Save is shown, and cancel mode, which loads the client's instruction ids; picking an
' id fills the inputs and the schedule grid. Save, list, load and cancel all go through the same
' web service call, SaveLoadSI, told apart by its last argument. Session "AccBalanceTable" keeps
' the accounts in list order, Session "SiScheduleTable" keeps the schedule for paging, and
' ViewState "InProcess" blocks cancelling.
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Text
Imports System.Linq
Imports Pelravia.Bank
Imports Pelravia.UserControls
Imports Pelravia.DataHelper
Imports AdDataAccessComponent
Imports Utility

Partial Public Class StandingInstruction
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState
#Region "Typed context properties"
    ''' <summary>
    ''' Casts the request's profile to the default profile type; DirectCast throws
    ''' InvalidCastException if the profile is of any other type.
    ''' </summary>
    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return DirectCast(Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    ''' <summary>
    ''' Gives typed access to the application object, with the same DirectCast rule as Profile.
    ''' </summary>
    Protected ReadOnly Property ApplicationInstance() As ASP.global_asax
        Get
            Return DirectCast(Context.ApplicationInstance, ASP.global_asax)
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Lists are filled only on the first request. Any exception from either step is shown as a
    ''' message instead of failing the page.
    ''' </summary>
    Private Sub StandingInstruction_Init(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Init
        Try
            If IsPostBack = False Then

                ' The account list and the session balance table are filled before the frequency
                ' list.
                GetClientAccount()
                Call PopulateExecutionFrequency()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the frequency list from five fixed code ids, so the query text becomes "... WHERE
    ''' CodeId IN (1001,71,72,73,74)". Description is shown and CodeId becomes the value, which Save
    ''' later converts with CInt. When no rows come back, the list is left unbound. Errors are
    ''' rethrown to Init, which shows them.
    ''' </summary>
    Sub PopulateExecutionFrequency()
        Dim options As AdDataAccessOptions = Nothing
        Dim sb As StringBuilder = Nothing
        Dim ds As DataSet = Nothing
        Try
            options = New AdDataAccessOptions()
            sb = New StringBuilder()
            ds = New DataSet()
            sb.AppendFormat("SELECT CodeId, Description FROM b_Code WHERE CodeId  IN ({0},{1},{2},{3},{4})", 1001, 71, 72, 73, 74)
            options.Query = sb.ToString()
            options.ConnectionInfo = New AdConnectionInfo("BankHOConnectionString")
            ds = AdDataAccessComponent.Select(options)
            ' Binds only when the first table has rows.
            If ds IsNot Nothing AndAlso ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then
                uxExecutionFeq.DataSource = ds.Tables(0)
                uxExecutionFeq.DataTextField = "Description"
                uxExecutionFeq.DataValueField = "CodeID"
                uxExecutionFeq.DataBind()
            End If

        Catch ex As Exception

            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Get Client account from the web service
    ''' </summary>
    ''' <remarks></remarks>
    Sub GetClientAccount()
        ' Asks the service for the user's accounts, passing the session "ParentLoginId" converted
        ' with CInt. Only rows with AccountTypeCode 78 or 79 are kept. They are copied out, the
        ' original table is cleared and the copies are merged back, so the table keeps its name
        ' "Account". If no row matches, CopyToDataTable throws InvalidOperationException, and Init
        ' shows that message.
        Try
            Dim ws As New MelleLio.WsHelpDesk.Proxy.AuthenticationClient()
            Dim ds As DataSet = ws.GetHdAccountsAndMenus(SessionHelper.User.UserId, CInt(Session("ParentLoginId")))

            uxDebitAccNo.Items.Clear()
            If ds.Tables("Account").Rows.Count > 0 Then
                Dim dtAccountDetails As DataTable = ds.Tables("Account").[Select]("AccountTypeCode = 78 OR AccountTypeCode = 79").CopyToDataTable()
                ds.Tables("Account").Clear()
                ds.Tables("Account").Merge(dtAccountDetails)
                dtAccountDetails.Dispose()

                uxDebitAccNo.DataSource = ds.Tables("Account")
                uxDebitAccNo.DataTextField = "AccountNumberWithHead"
                uxDebitAccNo.DataValueField = "AccountId"
                uxDebitAccNo.DataBind()
                ' The "Select" placeholder moves every account down by one. List index n therefore
                ' matches table row n-1, which uxDebitAccNo_SelectedIndexChanged relies on.
                uxDebitAccNo.Items.Insert(0, New ListItem("Select", CStr(BankingConstants.IndexMinusOne)))
                ' Kept in session in the same row order as the list, so the balance lookup can
                ' index it by position.
                Session("AccBalanceTable") = ds.Tables("Account")
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Validation runs first; its ApplicationException lands in the catch and is shown as an error.
    ''' The debit account number is taken by splitting the selected item's text at hyphens. The
    ''' date, period and amount texts go through CDate, CInt and CDec, so text they cannot parse
    ''' also ends up as an error message. The last argument selects the save mode of SaveLoadSI.
    ''' </summary>
    Private Sub uxSave_Click(sender As Object, e As EventArgs) Handles uxSave.Click
        Try

            ValidateStandingInstruction()
            Dim ws As New MelleLio.WsHelpDesk.Proxy.FundTransferClient()
            Dim ds As DataSet = ws.SaveLoadSI(uxDebitAccNo.SelectedItem.Text.Split("-"c)(BankingConstants.IndexZero), uxCreditAccNo.Text, uxAccHolderName.Text, CDate(uxExecutionDate.Text), CInt(uxExecutionFeq.SelectedValue), CInt(uxExecutionPeriod.Text), CDec(uxTrasferAmount.Text), uxRemark.Text, SessionHelper.User.UserId, BankingConstants.IndexZero, Date.MinValue, BankingConstants.IndexOne)
            ' Success is judged by the second table holding schedule rows. Without them nothing is
            ' reset and no message appears.
            If Not ds Is Nothing AndAlso ds.Tables.Count > 0 AndAlso ds.Tables(1).Rows.Count > 0 Then
                ' After a successful save, the choice is reset to the first item and all inputs
                ' are cleared, then the saved instruction's schedule is shown.
                uxCancelReg_Click(Nothing, Nothing)
                ' Bound after the reset because ClearControls empties the grid; in the reverse
                ' order the new schedule would be wiped.
                uxSiScheduleGrid.DataSource = ds.Tables(1)
                uxSiScheduleGrid.DataBind()
                ' Stored so paging can rebind the new schedule.
                Session("SiScheduleTable") = ds.Tables(1)
                uxLoadStandingInst.Visible = True

                MessageBox.Show("Record save successfully.", MessageBox.eMessageType.Success)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, MessageBox.eMessageType.Msg_Error)
        End Try
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order and only the first failure is thrown, so the user sees one
    ''' message at a time. The debit check rejects index IndexZero and below, which covers the
    ''' "Select" placeholder.
    ''' </summary>
    Sub ValidateStandingInstruction()
        Try
            If uxCreditAccNo.Text = String.Empty Then
                Throw New ApplicationException("Please Enter Credit Account Number")
            ElseIf uxDebitAccNo.SelectedIndex <= BankingConstants.IndexZero Then
                Throw New ApplicationException("Please Enter Debit Account Number")
            ElseIf uxTrasferAmount.Text = String.Empty Then
                Throw New ApplicationException("Please Enter Transfer Amount")
            ElseIf uxRemark.Text = String.Empty Then
                Throw New ApplicationException("Please Enter Remarks")
            ElseIf uxChoice.SelectedIndex = BankingConstants.IndexZero Then
                Throw New ApplicationException("Please Select 'What do you want to do'")
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#Region "Event Registration region"
    Private Sub PopulateSiSchedule(ByVal standingInstructionId As Integer)
        Try
            Dim options As New AdDataAccessOptions()
            Dim ds As New DataSet()

            options.StoredProcedureParamList = New Dictionary(Of String, Object)()
            options.StoredProcedureName = "pr_x_GetDataForStandingInstruction"
            options.ConnectionInfo = New AdConnectionInfo("BankHOConnectionString")
            With options.StoredProcedureParamList
                .Clear()
                .Add("@p_standingInstructionId", uxSiId.SelectedValue)
                .Add("@p_Mode", BankingConstants.IndexOne)
            End With

            ds = AdDataAccessComponent.Execute(options)
            Dim errormessage As String = options.StoredProcedureParamList.Item("@error").ToString()
            If Not errormessage = "" Then
                Throw New ApplicationException(errormessage)
            Else
                uxSiScheduleGrid.DataSource = ds.Tables(BankingConstants.IndexZero)
                uxSiScheduleGrid.DataBind()
                If uxSiScheduleGrid.Rows.Count > BankingConstants.IndexZero Then
                    If uxSiScheduleGrid.Rows.Count >= 5 Then
                        ' With five or more rows, the header gets a CSS expression that moves it
                        ' along with the container's scroll position. Only older Internet Explorer
                        ' evaluates expression().
                        uxSiScheduleGrid.HeaderRow.Attributes.Add("style", "POSITION:relative;TOP: expression(this.offsetParent.scrollTop-3); Z-INDEX:10;")
                    End If
                    ' The schedule panel is shown only when the grid bound at least one row.
                    uxLoadStandingInst.Visible = True
                Else
                    uxLoadStandingInst.Visible = False
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Inter-account transfers show the routing number row.
    ''' </summary>
    Private Sub uxInterAccount_CheckedChanged(sender As Object, e As EventArgs) Handles uxInterAccount.CheckedChanged
        Try
            uxRoutingNoTr.Visible = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Intra-account transfers hide the routing number row again.
    ''' </summary>
    Private Sub uxIntraAccount_CheckedChanged(sender As Object, e As EventArgs) Handles uxIntraAccount.CheckedChanged
        Try
            uxRoutingNoTr.Visible = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub uxUpdate_Click(sender As Object, e As EventArgs) Handles uxUpdate.Click
        Try
            Dim options As New AdDataAccessOptions()

            options.StoredProcedureParamList = New Dictionary(Of String, Object)()
            options.StoredProcedureName = "pr_hd_SaveStandingInstruction"
            options.ConnectionInfo = New AdConnectionInfo("BankHOConnectionString")
            With options.StoredProcedureParamList
                .Clear()
                .Add("@p_standingInstructionId", uxSiId.SelectedValue)
                .Add("@p_CreditAccountno", uxCreditAccNo.Text)
                .Add("@p_CreditAccountName", uxAccHolderName.Text)
                .Add("@p_DebitAccountNo", uxDebitAccNo.SelectedItem.Text.Substring(0, 15))
                .Add("@p_ExecutionDate", uxExecutionDate.Text)
                .Add("@p_ExecutionFeq", uxExecutionFeq.SelectedValue)
                .Add("@p_TrasferAmt", uxTrasferAmount.Text)
                .Add("@p_ExecutionPeriod", uxExecutionPeriod.Text)
                .Add("@p_Remarks", uxRemark.Text)
                .Add("@p_UserId", SessionHelper.User.UserId)
                .Add("@error", "")
            End With
            AdDataAccessComponent.Execute(options)
            Dim errormessage As String = options.StoredProcedureParamList.Item("@error").ToString()
            If Not errormessage = "" Then
                Throw New ApplicationException(errormessage)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub uxDelete_Click(sender As Object, e As EventArgs) Handles uxDelete.Click
        Try
            Dim options As New AdDataAccessOptions()

            options.StoredProcedureParamList = New Dictionary(Of String, Object)()
            options.StoredProcedureName = "pr_x_siDelete"
            options.ConnectionInfo = New AdConnectionInfo("BankHOConnectionString")
            With options.StoredProcedureParamList
                .Clear()
                .Add("@p_standingInstructionId", uxSiId.SelectedValue)
                .Add("@error", "")
            End With

            AdDataAccessComponent.Execute(options)
            Dim errormessage As String = options.StoredProcedureParamList.Item("@error").ToString()
            If Not errormessage = "" Then
                Throw New ApplicationException(errormessage)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region

#Region "Cancel Standing Instruction"
    Private Sub uxChoice_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles uxChoice.SelectedIndexChanged
        Try
            ' Indices 0 and 1 are entry mode: Save is shown, and the id row, stop date row and
            ' Cancel button are hidden. Index 2 is cancel mode and reverses all four.
            If uxChoice.SelectedIndex = 0 Or uxChoice.SelectedIndex = 1 Then
                uxSave.Visible = True
                uxSiIdTr.Visible = False
                uxStopExeDateTr.Visible = False
                uxCancelSI.Visible = False
            ElseIf uxChoice.SelectedIndex = 2 Then
                uxSave.Visible = False
                uxSiIdTr.Visible = True
                uxStopExeDateTr.Visible = True
                uxCancelSI.Visible = True
                ' Cancel mode needs the client's instruction ids before one can be picked.
                Call LoadSiId()
            End If
            ' Runs for every index, so each switch also empties the grid and resets InProcess to
            ' zero.
            Call ClearControls()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Mode 0 of SaveLoadSI, with the logged-in client id in the position where Save passes the
    ''' user id, returns the client's instruction ids. When none come back, the list keeps its
    ''' previous items. Errors are rethrown to the caller.
    ''' </summary>
    Public Sub LoadSiId()
        Try
            Dim ws As New MelleLio.WsHelpDesk.Proxy.FundTransferClient()
            Dim ds As DataSet = ws.SaveLoadSI("", "", "", Date.MinValue, 0, 0, 0D, "", CInt(SessionHelper.LoggedInClientId), 0, Date.MinValue, 0)
            If ds.Tables(0).Rows.Count > 0 Then
                uxSiId.DataSource = ds.Tables(0)
                uxSiId.DataTextField = "StandingInstructionId"
                uxSiId.DataValueField = "StandingInstructionId"
                uxSiId.DataBind()
                uxSiId.Items.Insert(0, New ListItem("Select", CStr(BankingConstants.IndexMinusOne)))
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub uxSiId_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles uxSiId.SelectedIndexChanged
        Try
            ' Clearing first empties the grid and resets InProcess, so the flag reflects only the
            ' newly chosen instruction.
            ClearControls()
            'to bind the grid  and populate controls
            Dim ws As New MelleLio.WsHelpDesk.Proxy.FundTransferClient()
            ' Mode 2 loads one instruction: table 0 holds its fields and table 1 its schedule.
            Dim ds As DataSet = ws.SaveLoadSI("", "", "", Date.MinValue, 0, 0, 0D, "", CInt(SessionHelper.LoggedInClientId), CInt(uxSiId.SelectedValue), Date.MinValue, 2)
            If ds.Tables(0).Rows.Count > 0 Then
                uxCreditAccNo.Text = ds.Tables(0).Rows(0).Item("CreditAccountNo").ToString()
                uxAccHolderName.Text = ds.Tables(0).Rows(0).Item("CreditAccountName").ToString()
                uxExecutionDate.Text = ds.Tables(0).Rows(0).Item("ExecutionDate").ToString()
                uxExecutionPeriod.Text = ds.Tables(0).Rows(0).Item("ExecutionPeriod").ToString()
                uxExecutionFeq.SelectedValue = ds.Tables(0).Rows(0).Item("ExecutionFrequency").ToString()
                uxTrasferAmount.Text = ds.Tables(0).Rows(0).Item("TransferAmount").ToString()
                uxRemark.Text = ds.Tables(0).Rows(0).Item("Remarks").ToString()
                ' The stored number goes through CInt and back to text to match AccountId values,
                ' so "0042" becomes "42". Setting a value that is not in the list throws, and the
                ' catch shows the message.
                uxDebitAccNo.SelectedValue = CStr(CInt(ds.Tables(0).Rows(0).Item("DebitAccountNo").ToString()))
            End If
            If ds.Tables(1).Rows.Count > 0 Then

                uxSiScheduleGrid.DataSource = ds.Tables(1)
                uxSiScheduleGrid.DataBind()
                ' The grid binds only the rows of its page, so the whole schedule is searched for
                ' an execution in process.
                If ds.Tables(1).Select("Status = 'In Process'").Length > 0 Then ViewState("InProcess") = BankingConstants.IndexOne
                Session("SiScheduleTable") = ds.Tables(1)
                uxLoadStandingInst.Visible = True
            Else
                ' When the schedule is empty the panel stays hidden and Session "SiScheduleTable"
                ' is not replaced.
                uxLoadStandingInst.Visible = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub uxCancelSI_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uxCancelSI.Click
        Try
            ' InProcess is set to one when any row of the selected instruction's schedule has
            ' the status "In Process", and reset to zero by ClearControls.
            If ViewState("InProcess") = BankingConstants.IndexOne Then
                Throw New Exception("SI is in Process, can not be cancel.")
            End If
            Dim ws As New MelleLio.WsHelpDesk.Proxy.FundTransferClient()
            ' Mode IndexThree sends the remark, the selected id and the stop date. CDate throws on
            ' a blank or unreadable stop date, which the catch shows as an error.
            ws.SaveLoadSI("", "", "", Date.MinValue, 0, 0, 0D, uxRemark.Text, CInt(SessionHelper.LoggedInClientId), CInt(uxSiId.SelectedValue), CDate(uxStopExeDate.Text), BankingConstants.IndexThree)
            MessageBox.Show("SI Cancel successfully.", MessageBox.eMessageType.Success)
            ' Resets the choice to index 0 and clears the inputs after the success message.
            uxCancelReg_Click(Nothing, Nothing)
        Catch ex As Exception
            MessageBox.Show(ex.Message, MessageBox.eMessageType.Msg_Error)
        End Try
    End Sub

    Protected Sub uxSiScheduleGrid_PageIndexChanging(ByVal sender As Object, ByVal e As GridViewPageEventArgs)
        Try
            ' The new page index is set before rebinding so the grid renders that page.
            uxSiScheduleGrid.PageIndex = e.NewPageIndex
            ' Paging rebinds from the table stored when an instruction was selected or saved.
            ' Without that table the grid binds to nothing.
            uxSiScheduleGrid.DataSource = Session("SiScheduleTable")
            uxSiScheduleGrid.DataBind()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region


    Public Sub uxDebitAccNo_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles uxDebitAccNo.SelectedIndexChanged
        Try

            ' The index is shifted by one for the "Select" placeholder, so list index 3 reads row
            ' 2 of AccBalanceTable. The placeholder itself gives -1 and hides the balance button.
            Dim indx As Integer = uxDebitAccNo.SelectedIndex - 1
            If indx < 0 Then
                uxShowBalance.Visible = False
                Return
            End If

            ' Accessed late-bound through the session object. The balance is kept in the hidden
            ' field and shown only when the user clicks Show Balance.
            hdBalance.Value = Session("AccBalanceTable").rows(indx)("Balance").ToString()
            uxShowBalance.Text = "Show Balance"
            uxShowBalance.Visible = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub uxCancelReg_Click(sender As Object, e As EventArgs) Handles uxCancelReg.Click
        Try
            ' Selects choice index 0 and then clears every input. Save and cancel reuse this
            ' handler as their reset.
            uxChoice.SelectedIndex = 0
            ClearControls()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    '' clear controls
    Public Sub ClearControls()
        ' Selects the first item in the debit account and frequency lists. Today's date is written
        ' with CStr, so its text follows the server's culture. Resetting InProcess means the
        ' cancel block holds only after a schedule is loaded again.
        uxDebitAccNo.SelectedIndex = 0
        uxCreditAccNo.Text = String.Empty
        uxAccHolderName.Text = String.Empty
        uxExecutionFeq.SelectedIndex = 0
        uxExecutionPeriod.Text = String.Empty
        uxTrasferAmount.Text = String.Empty
        uxRemark.Text = String.Empty
        uxExecutionDate.Text = CStr(Now.Date)
        uxSiScheduleGrid.DataSource = Nothing
        uxSiScheduleGrid.DataBind()
        ViewState("InProcess") = BankingConstants.IndexZero
    End Sub

    Private Sub uxShowBalance_Click(sender As Object, e As EventArgs) Handles uxShowBalance.Click
        Try
            ' Reveals the balance by swapping the button text for the stored value and showing the
            ' Hide button.
            hdBalance.Visible = True
            uxHideBalance.Visible = True
            uxShowBalance.Text = hdBalance.Value
            uxShowBalance.ForeColor = System.Drawing.Color.Navy

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub uxHideBalance_Click(sender As Object, e As EventArgs) Handles uxHideBalance.Click
        Try
            ' Restores the hidden state that uxShowBalance_Click changed, except for the navy text
            ' colour.
            hdBalance.Visible = False
            uxHideBalance.Visible = False
            uxShowBalance.Text = "Show Balance"
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    Private Sub uxSiScheduleGrid_RowDataBound(sender As Object, e As GridViewRowEventArgs) Handles uxSiScheduleGrid.RowDataBound
        Try
            ' Only data rows carry the "uxStatus" label; header, footer and pager rows are
            ' skipped.
            If e.Row.RowType = DataControlRowType.DataRow Then
                Dim statusLabel As Label = CType(e.Row.FindControl("uxStatus"), Label)
                If statusLabel.Text = "Success" Then
                    statusLabel.ForeColor = System.Drawing.Color.Green
                ElseIf statusLabel.Text = "In Process" Then
                    statusLabel.ForeColor = System.Drawing.Color.Red
                    ' Also sets the flag for each "In Process" row the grid binds, in addition to
                    ' the full-table search in uxSiId_SelectedIndexChanged.
                    ViewState("InProcess") = BankingConstants.IndexOne
                End If

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub
End Class
