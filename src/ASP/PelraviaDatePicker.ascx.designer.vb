Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP

    ''' <summary>
    ''' The date picker's control tree: a text box and its required-field validator.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class usercontrols_tssipldatepicker_ascx
        Inherits Global.Pelravia.UserControls.PelraviaDatePicker

        Public Sub New()
            Me.AppRelativeVirtualPath = "~/UserControls/PelraviaDatePicker.ascx"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControluxDate() As TextBox
            Dim textBox As New TextBox()
            uxDate = textBox
            textBox.ApplyStyleSheetSkin(Me.Page)
            textBox.ID = "uxDate"
            textBox.CssClass = "form-control"
            textBox.Width = New Unit(140.0, UnitType.Pixel)
            Return textBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxDateRequired() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            uxDateRequired = validator
            validator.ApplyStyleSheetSkin(Me.Page)
            validator.ID = "uxDateRequired"
            validator.ControlToValidate = "uxDate"
            validator.Display = ValidatorDisplay.Dynamic
            validator.ForeColor = System.Drawing.Color.Red
            validator.Enabled = False
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As usercontrols_tssipldatepicker_ascx)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(__BuildControluxDate())
            parser.AddParsedSubObject(__BuildControluxDateRequired())
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
        End Sub

    End Class

End Namespace
