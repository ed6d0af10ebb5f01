Imports System.Web.UI.WebControls

Namespace Pelravia.UserControls
    ''' <summary>
    ''' A date entry box, with a required-field check when RequiredField is set.
    ''' </summary>
    Public Class PelraviaDatePicker
        Inherits System.Web.UI.UserControl

        ''' <summary>
        ''' Every property below forwards to one of these two controls and keeps no value of its
        ''' own.
        ''' </summary>
        Protected WithEvents uxDate As TextBox
        Protected WithEvents uxDateRequired As RequiredFieldValidator

        Public Property Text() As String
            Get
                Return uxDate.Text
            End Get
            Set(ByVal value As String)
                uxDate.Text = value
            End Set
        End Property

        ''' <summary>
        ''' Enabled switches only the text box; the validator's own Enabled belongs to
        ''' RequiredField, so the two are set separately.
        ''' </summary>
        Public Property Enabled() As Boolean
            Get
                Return uxDate.Enabled
            End Get
            Set(ByVal value As Boolean)
                uxDate.Enabled = value
            End Set
        End Property

        Public Property ErrorMessage() As String
            Get
                Return uxDateRequired.ErrorMessage
            End Get
            Set(ByVal value As String)
                uxDateRequired.ErrorMessage = value
            End Set
        End Property

        ''' <summary>
        ''' Turning the validator off stops its check from running, so an empty box then passes page
        ''' validation. The ErrorMessage set above is only shown while this is on.
        ''' </summary>
        Public Property RequiredField() As Boolean
            Get
                Return uxDateRequired.Enabled
            End Get
            Set(ByVal value As Boolean)
                uxDateRequired.Enabled = value
            End Set
        End Property
    End Class
End Namespace
