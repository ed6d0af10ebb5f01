Partial Public Class StandingInstruction

    '''<summary>
    '''uxChoicelbl control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxChoicelbl As Global.System.Web.UI.WebControls.Literal

    '''<summary>
    '''uxChoice control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxChoice As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''uxSiIdlbl control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxSiIdlbl As Global.System.Web.UI.WebControls.Literal

    '''<summary>
    '''uxSiId control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxSiId As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''uxSiIdTr control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxSiIdTr As Global.System.Web.UI.HtmlControls.HtmlTableRow

    '''<summary>
    '''uxDebitBranchlbl control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxDebitBranchlbl As Global.System.Web.UI.WebControls.Literal

    '''<summary>
    '''uxDebitAccNo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxDebitAccNo As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''uxShowBalance control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxShowBalance As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''hdBalance control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hdBalance As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''uxHideBalance control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxHideBalance As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''uxIntraAccount control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxIntraAccount As Global.System.Web.UI.WebControls.RadioButton

    '''<summary>
    '''uxInterAccount control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxInterAccount As Global.System.Web.UI.WebControls.RadioButton

    '''<summary>
    '''uxAccHolderNamelbl control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxAccHolderNamelbl As Global.System.Web.UI.WebControls.Literal

    '''<summary>
    '''uxAccHolderName control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxAccHolderName As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxReoutingNolbl control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxReoutingNolbl As Global.System.Web.UI.WebControls.Literal

    '''<summary>
    '''uxRoutingNo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxRoutingNo As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxRoutingNoTr control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxRoutingNoTr As Global.System.Web.UI.HtmlControls.HtmlTableRow

    '''<summary>
    '''uxCreditBranchlbl control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxCreditBranchlbl As Global.System.Web.UI.WebControls.Literal

    '''<summary>
    '''uxCreditAccNo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxCreditAccNo As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxExecutionPeriodlbl control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxExecutionPeriodlbl As Global.System.Web.UI.WebControls.Literal

    '''<summary>
    '''uxExecutionPeriod control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxExecutionPeriod As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxExecutionDatelbl control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxExecutionDatelbl As Global.System.Web.UI.WebControls.Literal

    '''<summary>
    '''uxExecutionDate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxExecutionDate As Global.ASP.usercontrols_tssipldatepicker_ascx

    '''<summary>
    '''uxTrasferAmountlbl control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxTrasferAmountlbl As Global.System.Web.UI.WebControls.Literal

    '''<summary>
    '''uxTrasferAmount control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxTrasferAmount As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxExecutionFeqlbl control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxExecutionFeqlbl As Global.System.Web.UI.WebControls.Literal

    '''<summary>
    '''uxExecutionFeq control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxExecutionFeq As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''uxuxStopExeDatelbl control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxuxStopExeDatelbl As Global.System.Web.UI.WebControls.Literal

    '''<summary>
    '''uxStopExeDate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxStopExeDate As Global.ASP.usercontrols_tssipldatepicker_ascx

    '''<summary>
    '''uxStopExeDateTr control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxStopExeDateTr As Global.System.Web.UI.HtmlControls.HtmlTableRow

    '''<summary>
    '''uxRemarklbl control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxRemarklbl As Global.System.Web.UI.WebControls.Literal

    '''<summary>
    '''uxRemark control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxRemark As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxSiScheduleGrid control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxSiScheduleGrid As Global.System.Web.UI.WebControls.GridView

    '''<summary>
    '''uxLoadStandingInst control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxLoadStandingInst As Global.System.Web.UI.HtmlControls.HtmlTableRow

    '''<summary>
    '''uxSave control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxSave As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxUpdate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxUpdate As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxDelete control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxDelete As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxCancelSI control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxCancelSI As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxCancelReg control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxCancelReg As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxAccountTransfer control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxAccountTransfer As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''Master property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Public Shadows ReadOnly Property Master() As Global.ASP.helpdesk_master
        Get
            Return CType(MyBase.Master, Global.ASP.helpdesk_master)
        End Get
    End Property
End Class
