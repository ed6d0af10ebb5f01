Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class standinginstruction_aspx
        Inherits Global.StandingInstruction

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/StandingInstruction.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies(9) As String
                dependencies(0) = "~/StandingInstruction.aspx"
                dependencies(1) = "~/UserControls/VerticalMenu.ascx"
                dependencies(2) = "~/HelpDesk.master"
                dependencies(3) = "~/StandingInstruction.aspx.vb"
                dependencies(4) = "~/UserControls/HorizontalMenu.ascx"
                dependencies(5) = "~/UserControls/HorizontalMenu.ascx.vb"
                dependencies(6) = "~/UserControls/VerticalMenu.ascx.vb"
                dependencies(7) = "~/UserControls/PELRAVIADatePicker.ascx.vb"
                dependencies(8) = "~/UserControls/PelraviaDatePicker.ascx"
                dependencies(9) = "~/HelpDesk.master.vb"
                __fileDependencies = GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            Server.ScriptTimeout = 30000000
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControluxChoicelbl() As Literal
            Dim literal As New Literal()
            uxChoicelbl = literal
            literal.ID = "uxChoicelbl"
            literal.Text = "What do you want to do ? :"
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As ListItem
            Dim item As New ListItem()
            item.Text = "Select"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As ListItem
            Dim item As New ListItem()
            item.Text = "Create New SI"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As ListItem
            Dim item As New ListItem()
            item.Text = "Modify Existing SI"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
            Dim selectItem As ListItem = __BuildControl__control3()
            __ctrl.Add(selectItem)
            Dim createItem As ListItem = __BuildControl__control4()
            __ctrl.Add(createItem)
            Dim modifyItem As ListItem = __BuildControl__control5()
            __ctrl.Add(modifyItem)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControluxChoice() As DropDownList
            Dim dropDown As New DropDownList()
            uxChoice = dropDown
            dropDown.ApplyStyleSheetSkin(Me)
            dropDown.ID = "uxChoice"
            dropDown.Width = New Unit(350.0, UnitType.Pixel)
            dropDown.CssClass = "form-control"
            dropDown.AutoPostBack = True
            dropDown.Font.Bold = True
            __BuildControl__control2(dropDown.Items)
            Return dropDown
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxSiIdlbl() As Literal
            Dim literal As New Literal()
            uxSiIdlbl = literal
            literal.ID = "uxSiIdlbl"
            literal.Text = "Standing Instruction Id :"
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "bold")
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: left; width: 200px")
            Dim literal As Literal
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            literal = __BuildControluxSiIdlbl()
            parser.AddParsedSubObject(literal)
            parser.AddParsedSubObject(New LiteralControl("<span" & vbCrLf & "                                                style=""color: #ff0000"">*</span>" & vbCrLf & "                                        "))
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxSiId() As DropDownList
            Dim dropDown As New DropDownList()
            uxSiId = dropDown
            dropDown.ApplyStyleSheetSkin(Me)
            dropDown.ID = "uxSiId"
            dropDown.Width = New Unit(350.0, UnitType.Pixel)
            dropDown.CssClass = "form-control"
            dropDown.AutoPostBack = True
            dropDown.Font.Bold = True
            Return dropDown
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: left")
            Dim dropDown As DropDownList
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            " & vbCrLf & "                                            "))
            dropDown = __BuildControluxSiId()
            parser.AddParsedSubObject(dropDown)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(ByVal __ctrl As HtmlTableCellCollection)
            Dim labelCell As HtmlTableCell = __BuildControl__control7()
            __ctrl.Add(labelCell)
            Dim valueCell As HtmlTableCell = __BuildControl__control8()
            __ctrl.Add(valueCell)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControluxSiIdTr() As HtmlTableRow
            Dim row As New HtmlTableRow()
            uxSiIdTr = row
            CType(row, IAttributeAccessor).SetAttribute("class", "bg1")
            row.ID = "uxSiIdTr"
            row.Visible = False
            __BuildControl__control6(row.Cells)
            Return row
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxDebitBranchlbl() As Literal
            Dim literal As New Literal()
            uxDebitBranchlbl = literal
            literal.ID = "uxDebitBranchlbl"
            literal.Text = "Debit Account Number:"
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxDebitAccNo() As DropDownList
            Dim dropDown As New DropDownList()
            uxDebitAccNo = dropDown
            dropDown.ApplyStyleSheetSkin(Me)
            dropDown.ID = "uxDebitAccNo"
            dropDown.Width = New Unit(350.0, UnitType.Pixel)
            dropDown.CssClass = "form-control"
            dropDown.AutoPostBack = True
            AddHandler dropDown.SelectedIndexChanged, AddressOf uxDebitAccNo_SelectedIndexChanged
            Return dropDown
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxShowBalance() As LinkButton
            Dim linkButton As New LinkButton()
            uxShowBalance = linkButton
            linkButton.ApplyStyleSheetSkin(Me)
            linkButton.ID = "uxShowBalance"
            CType(linkButton, IAttributeAccessor).SetAttribute("AutoPostBack", "true")
            linkButton.Text = "Show Balance"
            linkButton.CommandName = "Edit"
            linkButton.CausesValidation = False
            linkButton.Visible = False
            Return linkButton
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdBalance() As HiddenField
            Dim hiddenField As New HiddenField()
            hdBalance = hiddenField
            hiddenField.ID = "hdBalance"
            Return hiddenField
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxHideBalance() As LinkButton
            Dim linkButton As New LinkButton()
            uxHideBalance = linkButton
            linkButton.ApplyStyleSheetSkin(Me)
            linkButton.ID = "uxHideBalance"
            CType(linkButton, IAttributeAccessor).SetAttribute("AutoPostBack", "true")
            linkButton.Text = "Hide Balance"
            linkButton.CommandName = "Edit"
            linkButton.Visible = False
            linkButton.CausesValidation = False
            Return linkButton
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "bold")
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: left; width: 200px")
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxIntraAccount() As RadioButton
            Dim radioButton As New RadioButton()
            uxIntraAccount = radioButton
            radioButton.ApplyStyleSheetSkin(Me)
            radioButton.ID = "uxIntraAccount"
            radioButton.Text = "Intra Bank"
            CType(radioButton, IAttributeAccessor).SetAttribute("class", "radio")
            radioButton.GroupName = "A"
            radioButton.AutoPostBack = True
            radioButton.Checked = True
            Return radioButton
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxInterAccount() As RadioButton
            Dim radioButton As New RadioButton()
            uxInterAccount = radioButton
            radioButton.ApplyStyleSheetSkin(Me)
            radioButton.ID = "uxInterAccount"
            radioButton.Text = "Inter Bank"
            CType(radioButton, IAttributeAccessor).SetAttribute("class", "radio")
            radioButton.GroupName = "A"
            radioButton.AutoPostBack = True
            Return radioButton
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            cell.ColSpan = 3
            Dim intraButton, interButton As RadioButton
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            intraButton = __BuildControluxIntraAccount()
            parser.AddParsedSubObject(intraButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            interButton = __BuildControluxInterAccount()
            parser.AddParsedSubObject(interButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal __ctrl As HtmlTableCellCollection)
            Dim labelCell As HtmlTableCell = __BuildControl__control11()
            __ctrl.Add(labelCell)
            Dim valueCell As HtmlTableCell = __BuildControl__control12()
            __ctrl.Add(valueCell)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As HtmlTableRow
            Dim row As New HtmlTableRow()
            CType(row, IAttributeAccessor).SetAttribute("class", "bg1")
            row.Visible = False
            __BuildControl__control10(row.Cells)
            Return row
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxAccHolderNamelbl() As Literal
            Dim literal As New Literal()
            uxAccHolderNamelbl = literal
            literal.ID = "uxAccHolderNamelbl"
            literal.Text = "Credit Account Holder Name:"
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxAccHolderName() As TextBox
            Dim textBox As New TextBox()
            uxAccHolderName = textBox
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "uxAccHolderName"
            textBox.CssClass = "form-control"
            textBox.MaxLength = 100
            textBox.Width = New Unit(350.0, UnitType.Pixel)
            Return textBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxReoutingNolbl() As Literal
            Dim literal As New Literal()
            uxReoutingNolbl = literal
            literal.ID = "uxReoutingNolbl"
            literal.Text = "Routing Number:"
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "bold")
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: left; width: 200px")
            Dim literal As Literal
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            literal = __BuildControluxReoutingNolbl()
            parser.AddParsedSubObject(literal)
            parser.AddParsedSubObject(New LiteralControl("<span" & vbCrLf & "                                                style=""color: #ff0000"">*</span>" & vbCrLf & "                                        "))
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxRoutingNo() As TextBox
            Dim textBox As New TextBox()
            uxRoutingNo = textBox
            textBox.ApplyStyleSheetSkin(Me)
            textBox.CssClass = "form-control"
            textBox.ID = "uxRoutingNo"
            textBox.MaxLength = 50
            Return textBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: left")
            Dim textBox As TextBox
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            textBox = __BuildControluxRoutingNo()
            parser.AddParsedSubObject(textBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control13(ByVal __ctrl As HtmlTableCellCollection)
            Dim labelCell As HtmlTableCell = __BuildControl__control14()
            __ctrl.Add(labelCell)
            Dim valueCell As HtmlTableCell = __BuildControl__control15()
            __ctrl.Add(valueCell)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControluxRoutingNoTr() As HtmlTableRow
            Dim row As New HtmlTableRow()
            uxRoutingNoTr = row
            CType(row, IAttributeAccessor).SetAttribute("class", "bg1")
            row.Visible = False
            row.ID = "uxRoutingNoTr"
            __BuildControl__control13(row.Cells)
            Return row
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxCreditBranchlbl() As Literal
            Dim literal As New Literal()
            uxCreditBranchlbl = literal
            literal.ID = "uxCreditBranchlbl"
            literal.Text = "Credit Account Number:"
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxCreditAccNo() As TextBox
            Dim textBox As New TextBox()
            uxCreditAccNo = textBox
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "uxCreditAccNo"
            textBox.CssClass = "form-control"
            textBox.MaxLength = 50
            CType(textBox, IAttributeAccessor).SetAttribute("onkeypress", "return validatenumerics(event);")
            Return textBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxExecutionPeriodlbl() As Literal
            Dim literal As New Literal()
            uxExecutionPeriodlbl = literal
            literal.ID = "uxExecutionPeriodlbl"
            literal.Text = "Execution Period:"
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxExecutionPeriod() As TextBox
            Dim textBox As New TextBox()
            uxExecutionPeriod = textBox
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "uxExecutionPeriod"
            textBox.CssClass = "form-control"
            textBox.MaxLength = 50
            Return textBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxExecutionDatelbl() As Literal
            Dim literal As New Literal()
            uxExecutionDatelbl = literal
            literal.ID = "uxExecutionDatelbl"
            literal.Text = "Execution Date:"
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxExecutionDate() As usercontrols_tssipldatepicker_ascx
            Dim datePicker As New usercontrols_tssipldatepicker_ascx()
            uxExecutionDate = datePicker
            datePicker.InitializeAsUserControl(Me.Page)
            datePicker.ID = "uxExecutionDate"
            datePicker.Enabled = True
            datePicker.ErrorMessage = "Execution Date should not be blank."
            datePicker.RequiredField = True
            Return datePicker
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxTrasferAmountlbl() As Literal
            Dim literal As New Literal()
            uxTrasferAmountlbl = literal
            literal.ID = "uxTrasferAmountlbl"
            literal.Text = "Transfer Amount:"
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxTrasferAmount() As TextBox
            Dim textBox As New TextBox()
            uxTrasferAmount = textBox
            textBox.ApplyStyleSheetSkin(Me)
            textBox.CssClass = "form-control"
            textBox.ID = "uxTrasferAmount"
            textBox.MaxLength = 50
            Return textBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxExecutionFeqlbl() As Literal
            Dim literal As New Literal()
            uxExecutionFeqlbl = literal
            literal.ID = "uxExecutionFeqlbl"
            literal.Text = "Execution Frequency:"
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxExecutionFeq() As DropDownList
            Dim dropDown As New DropDownList()
            uxExecutionFeq = dropDown
            dropDown.ApplyStyleSheetSkin(Me)
            dropDown.ID = "uxExecutionFeq"
            dropDown.Width = New Unit(140.0, UnitType.Pixel)
            dropDown.DataValueField = "FullAccountNumber"
            dropDown.CssClass = "form-control"
            dropDown.DataTextField = "FullAccountNumber"
            Return dropDown
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxuxStopExeDatelbl() As Literal
            Dim literal As New Literal()
            uxuxStopExeDatelbl = literal
            literal.ID = "uxuxStopExeDatelbl"
            literal.Text = "Stop Execution Date:"
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "bold")
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: left; width: 200px")
            Dim literal As Literal
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            literal = __BuildControluxuxStopExeDatelbl()
            parser.AddParsedSubObject(literal)
            parser.AddParsedSubObject(New LiteralControl("<span" & vbCrLf & "                                                style=""color: #ff0000"">*</span>" & vbCrLf & "                                        "))
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxStopExeDate() As usercontrols_tssipldatepicker_ascx
            Dim datePicker As New usercontrols_tssipldatepicker_ascx()
            uxStopExeDate = datePicker
            datePicker.InitializeAsUserControl(Me.Page)
            datePicker.ID = "uxStopExeDate"
            datePicker.Enabled = True
            datePicker.ErrorMessage = " Stop Execution Date should not be blank."
            datePicker.RequiredField = True
            Return datePicker
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: left")
            Dim datePicker As usercontrols_tssipldatepicker_ascx
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            datePicker = __BuildControluxStopExeDate()
            parser.AddParsedSubObject(datePicker)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control16(ByVal __ctrl As HtmlTableCellCollection)
            Dim labelCell As HtmlTableCell = __BuildControl__control17()
            __ctrl.Add(labelCell)
            Dim valueCell As HtmlTableCell = __BuildControl__control18()
            __ctrl.Add(valueCell)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControluxStopExeDateTr() As HtmlTableRow
            Dim row As New HtmlTableRow()
            uxStopExeDateTr = row
            CType(row, IAttributeAccessor).SetAttribute("class", "bg1")
            row.ID = "uxStopExeDateTr"
            row.Visible = False
            __BuildControl__control16(row.Cells)
            Return row
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxRemarklbl() As Literal
            Dim literal As New Literal()
            uxRemarklbl = literal
            literal.ID = "uxRemarklbl"
            literal.Text = "Remarks :"
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxRemark() As TextBox
            Dim textBox As New TextBox()
            uxRemark = textBox
            textBox.ApplyStyleSheetSkin(Me)
            textBox.CssClass = "form-control"
            textBox.ID = "uxRemark"
            textBox.MaxLength = 100
            textBox.Width = New Unit(700.0, UnitType.Pixel)
            Return textBox
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control23(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = "grid-1"
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control24(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = "thick"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As BoundField
            Dim field As New BoundField()
            field.DataField = "SerialNumber"
            field.HeaderText = "Sr. No."
            __BuildControl__control23(field.HeaderStyle)
            __BuildControl__control24(field.ItemStyle)
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control26(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = "grid-1"
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control27(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.Width = New Unit(300.0, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As BoundField
            Dim field As New BoundField()
            field.DataField = "ScheduleExecutionDate"
            field.DataFormatString = "{0:dd-MMM-yyyy}"
            field.HtmlEncode = False
            field.HeaderText = "Schedule Execution Date"
            __BuildControl__control26(field.HeaderStyle)
            __BuildControl__control27(field.ItemStyle)
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As CheckBoxField
            Dim field As New CheckBoxField()
            field.DataField = "ExecutedFlag"
            field.HeaderText = "Executed Flag"
            field.HeaderStyle.CssClass = "grid-1"
            field.Visible = False
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control30(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = "grid-1"
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control31(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As BoundField
            Dim field As New BoundField()
            field.DataField = "CreditTransactionId"
            field.HeaderText = "Credit Transaction No."
            field.Visible = False
            __BuildControl__control30(field.HeaderStyle)
            __BuildControl__control31(field.ItemStyle)
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control33(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = "grid-1"
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control34(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control32() As BoundField
            Dim field As New BoundField()
            field.DataField = "DebitTransactionId"
            field.HeaderText = "Debit Transaction No."
            field.Visible = False
            __BuildControl__control33(field.HeaderStyle)
            __BuildControl__control34(field.ItemStyle)
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control37() As Label
            Dim label As New Label()
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "uxStatus"
            label.Font.Bold = True
            AddHandler label.DataBinding, AddressOf __DataBinding__control37
            Return label
        End Function

        Public Sub __DataBinding__control37(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim dataItemContainer As IDataItemContainer
            Dim label As Label = CType(sender, Label)
            dataItemContainer = CType(label.BindingContainer, IDataItemContainer)
            label.Text = Convert.ToString(Me.Eval("Status"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control36(ByVal __ctrl As Control)
            Dim label As Label
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
            label = __BuildControl__control37()
            parser.AddParsedSubObject(label)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control38(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Center
            __ctrl.Width = New Unit(300.0, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control39(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = "grid-1"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control35() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control36), Nothing)
            field.HeaderText = "Status"
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
            __BuildControl__control38(field.ItemStyle)
            __BuildControl__control39(field.HeaderStyle)
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control21(ByVal __ctrl As DataControlFieldCollection)
            Dim serialField As BoundField = __BuildControl__control22()
            __ctrl.Add(serialField)
            Dim executionDateField As BoundField = __BuildControl__control25()
            __ctrl.Add(executionDateField)
            Dim executedFlagField As CheckBoxField = __BuildControl__control28()
            __ctrl.Add(executedFlagField)
            Dim creditTransactionField As BoundField = __BuildControl__control29()
            __ctrl.Add(creditTransactionField)
            Dim debitTransactionField As BoundField = __BuildControl__control32()
            __ctrl.Add(debitTransactionField)
            Dim statusField As TemplateField = __BuildControl__control35()
            __ctrl.Add(statusField)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControluxSiScheduleGrid() As GridView
            Dim grid As New GridView()
            uxSiScheduleGrid = grid
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "uxSiScheduleGrid"
            grid.Width = New Unit(700.0, UnitType.Pixel)
            grid.AutoGenerateColumns = False
            grid.PageSize = 5
            grid.AllowPaging = True
            grid.HeaderStyle.BackColor = System.Drawing.Color.FromArgb(201, 230, 250)
            grid.HeaderStyle.ForeColor = System.Drawing.Color.FromArgb(39, 80, 148)
            grid.Font.Size = New FontUnit(New Unit(14.0, UnitType.Pixel))
            grid.HeaderStyle.BorderColor = System.Drawing.Color.FromArgb(153, 191, 231)
            grid.HeaderStyle.BorderStyle = BorderStyle.Solid
            grid.HeaderStyle.BorderWidth = New Unit(1.0, UnitType.Pixel)
            grid.HeaderStyle.HorizontalAlign = HorizontalAlign.Center
            grid.HorizontalAlign = HorizontalAlign.Center
            __BuildControl__control21(grid.Columns)
            AddHandler grid.PageIndexChanging, AddressOf uxSiScheduleGrid_PageIndexChanging
            Return grid
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            cell.ColSpan = 4
            CType(cell, IAttributeAccessor).SetAttribute("class", "grid")
            Dim grid As GridView
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            " & vbCrLf & "                                            "))
            grid = __BuildControluxSiScheduleGrid()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            " & vbCrLf & "                                        "))
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control19(ByVal __ctrl As HtmlTableCellCollection)
            Dim gridCell As HtmlTableCell = __BuildControl__control20()
            __ctrl.Add(gridCell)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControluxLoadStandingInst() As HtmlTableRow
            Dim row As New HtmlTableRow()
            uxLoadStandingInst = row
            row.ID = "uxLoadStandingInst"
            row.Visible = False
            __BuildControl__control19(row.Cells)
            Return row
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxSave() As Button
            Dim button As New Button()
            uxSave = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "uxSave"
            button.CssClass = "btn btn-default"
            button.Text = "Save"
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxUpdate() As Button
            Dim button As New Button()
            uxUpdate = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "uxUpdate"
            button.CssClass = "btn btn-default"
            button.Text = "Update"
            button.Visible = False
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxDelete() As Button
            Dim button As New Button()
            uxDelete = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "uxDelete"
            button.CssClass = "btn btn-default"
            button.Text = "Delete"
            button.Visible = False
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxCancelSI() As Button
            Dim button As New Button()
            uxCancelSI = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "uxCancelSI"
            button.CssClass = "btn btn-default"
            button.Text = "Cancel SI"
            button.Visible = False
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxCancelReg() As Button
            Dim button As New Button()
            uxCancelReg = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "uxCancelReg"
            button.CssClass = "btn btn-default"
            button.CausesValidation = False
            button.Text = "Reset"
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxAccountTransfer() As Panel
            Dim panel As New Panel()
            uxAccountTransfer = panel
            panel.TemplateControl = Me
            panel.ApplyStyleSheetSkin(Me)
            panel.ID = "uxAccountTransfer"
            panel.Visible = True
            Dim choiceLabel, accHolderNameLabel As Literal
            Dim accHolderNameBox As TextBox
            Dim routingNoRow As HtmlTableRow
            Dim creditBranchLabel As Literal
            Dim creditAccNoBox As TextBox
            Dim executionPeriodLabel As Literal
            Dim executionPeriodBox As TextBox
            Dim executionDateLabel As Literal
            Dim executionDatePicker As usercontrols_tssipldatepicker_ascx
            Dim transferAmountLabel As Literal
            Dim choiceList As DropDownList
            Dim transferAmountBox As TextBox
            Dim executionFeqLabel As Literal
            Dim executionFeqList As DropDownList
            Dim stopExeDateRow As HtmlTableRow
            Dim remarkLabel As Literal
            Dim remarkBox As TextBox
            Dim loadStandingInstRow As HtmlTableRow
            Dim saveButton, updateButton, deleteButton As Button
            Dim siIdRow As HtmlTableRow
            Dim cancelSIButton, cancelRegButton As Button
            Dim debitBranchLabel As Literal
            Dim debitAccNoList As DropDownList
            Dim showBalanceButton As LinkButton
            Dim balanceField As HiddenField
            Dim hideBalanceButton As LinkButton
            Dim transferTypeRow As HtmlTableRow
            Dim parser As IParserAccessor = panel
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 484, True))
            choiceLabel = __BuildControluxChoicelbl()
            parser.AddParsedSubObject(choiceLabel)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(484, 296, True))
            choiceList = __BuildControluxChoice()
            parser.AddParsedSubObject(choiceList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    "))
            siIdRow = __BuildControluxSiIdTr()
            parser.AddParsedSubObject(siIdRow)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    <tr class=""bg1"">" & vbCrLf & "                                        <td class=""bold"" style=""text-align: left; width: 200px"">" & vbCrLf & "                                            "))
            debitBranchLabel = __BuildControluxDebitBranchlbl()
            parser.AddParsedSubObject(debitBranchLabel)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(780, 296, True))
            debitAccNoList = __BuildControluxDebitAccNo()
            parser.AddParsedSubObject(debitAccNoList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: left"">" & vbCrLf & "                                            "))
            showBalanceButton = __BuildControluxShowBalance()
            parser.AddParsedSubObject(showBalanceButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            balanceField = __BuildControlhdBalance()
            parser.AddParsedSubObject(balanceField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            hideBalanceButton = __BuildControluxHideBalance()
            parser.AddParsedSubObject(hideBalanceButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & vbCrLf & "                                    "))
            transferTypeRow = __BuildControl__control9()
            parser.AddParsedSubObject(transferTypeRow)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                    <tr class=""bg1"">" & vbCrLf & "                                        <td class=""bold"" style=""text-align: left; width: 210px"">" & vbCrLf & "                                            "))
            accHolderNameLabel = __BuildControluxAccHolderNamelbl()
            parser.AddParsedSubObject(accHolderNameLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            <span style=""color: #ff0000"">*</span> </td>" & vbCrLf & "                                        <td style=""text-align: left"">" & vbCrLf & "                                            "))
            accHolderNameBox = __BuildControluxAccHolderName()
            parser.AddParsedSubObject(accHolderNameBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    "))
            routingNoRow = __BuildControluxRoutingNoTr()
            parser.AddParsedSubObject(routingNoRow)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    <tr class=""bg1"">" & vbCrLf & "                                        <td class=""bold"" style=""text-align: left; width: 200px"">" & vbCrLf & "                                            "))
            creditBranchLabel = __BuildControluxCreditBranchlbl()
            parser.AddParsedSubObject(creditBranchLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            <span style=""color: #ff0000"">*</span> </td>" & vbCrLf & "                                        <td style=""text-align: left"">" & vbCrLf & "                                            "))
            creditAccNoBox = __BuildControluxCreditAccNo()
            parser.AddParsedSubObject(creditAccNoBox)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1076, 288, True))
            executionPeriodLabel = __BuildControluxExecutionPeriodlbl()
            parser.AddParsedSubObject(executionPeriodLabel)
            parser.AddParsedSubObject(New LiteralControl("<span" & vbCrLf & "                                                style=""color: #ff0000"">*</span>" & vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: left"">" & vbCrLf & "                                            "))
            executionPeriodBox = __BuildControluxExecutionPeriod()
            parser.AddParsedSubObject(executionPeriodBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td class=""bold"" style=""text-align: left; width: 200px"">" & vbCrLf & "                                            "))
            executionDateLabel = __BuildControluxExecutionDatelbl()
            parser.AddParsedSubObject(executionDateLabel)
            parser.AddParsedSubObject(New LiteralControl("<span" & vbCrLf & "                                                style=""color: #ff0000"">*</span>" & vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: left"">" & vbCrLf & "                                            "))
            executionDatePicker = __BuildControluxExecutionDate()
            parser.AddParsedSubObject(executionDatePicker)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1364, 288, True))
            transferAmountLabel = __BuildControluxTrasferAmountlbl()
            parser.AddParsedSubObject(transferAmountLabel)
            parser.AddParsedSubObject(New LiteralControl("<span" & vbCrLf & "                                                style=""color: #ff0000"">*</span>" & vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: left"">" & vbCrLf & "                                            "))
            transferAmountBox = __BuildControluxTrasferAmount()
            parser.AddParsedSubObject(transferAmountBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td class=""bold"" style=""text-align: left; width: 200px"">" & vbCrLf & "                                            "))
            executionFeqLabel = __BuildControluxExecutionFeqlbl()
            parser.AddParsedSubObject(executionFeqLabel)
            parser.AddParsedSubObject(New LiteralControl("<span" & vbCrLf & "                                                style=""color: #ff0000"">*</span>" & vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: left"">" & vbCrLf & "                                            "))
            executionFeqList = __BuildControluxExecutionFeq()
            parser.AddParsedSubObject(executionFeqList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & vbCrLf & "                                    "))
            stopExeDateRow = __BuildControluxStopExeDateTr()
            parser.AddParsedSubObject(stopExeDateRow)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                    <tr class=""bg1"">" & vbCrLf & "                                        <td class=""bold"" style=""text-align: left; width: 200px"">" & vbCrLf & "                                            "))
            remarkLabel = __BuildControluxRemarklbl()
            parser.AddParsedSubObject(remarkLabel)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1652, 262, True))
            remarkBox = __BuildControluxRemark()
            parser.AddParsedSubObject(remarkBox)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1914, 266, True))
            loadStandingInstRow = __BuildControluxLoadStandingInst()
            parser.AddParsedSubObject(loadStandingInstRow)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    <tr class=""bg1"">" & vbCrLf & "                                        <td colspan=""4"" style=""text-align: right;"">" & vbCrLf & "                                            "))
            saveButton = __BuildControluxSave()
            parser.AddParsedSubObject(saveButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            updateButton = __BuildControluxUpdate()
            parser.AddParsedSubObject(updateButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            deleteButton = __BuildControluxDelete()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            cancelSIButton = __BuildControluxCancelSI()
            parser.AddParsedSubObject(cancelSIButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            " & vbCrLf & "                                            "))
            cancelRegButton = __BuildControluxCancelReg()
            parser.AddParsedSubObject(cancelRegButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                </table>" & vbCrLf & "                            </div>" & vbCrLf & "                        </div>" & vbCrLf & "                    </div>" & vbCrLf & "                "))
            Return panel
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim panel As Panel
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2180, 366, True))
            panel = __BuildControluxAccountTransfer()
            parser.AddParsedSubObject(panel)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2546, 612, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As standinginstruction_aspx)
            __ctrl.MasterPageFile = "~/HelpDesk.master"
            __ctrl.Theme = "bank_theme1"
            InitializeCulture()
            AddContentTemplate("CPH_HelpDesk", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            AddWrappedFileDependencies(__fileDependencies)
            Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -145140994
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace
