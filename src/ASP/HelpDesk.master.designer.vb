Namespace ASP

    ''' <summary>
    ''' The help-desk master page. Its markup, HelpDesk.master, is compiled at run time as a
    ''' subclass of this class.
    ''' </summary>
    Public Class helpdesk_master
        Inherits System.Web.UI.MasterPage
    End Class

End Namespace
