Namespace Pelravia.Bank
    ''' <summary>
    ''' Index and mode values shared by the banking pages.
    ''' </summary>
    Public NotInheritable Class BankingConstants
        Public Const IndexMinusOne As Integer = -1
        Public Const IndexZero As Integer = 0
        Public Const IndexOne As Integer = 1
        Public Const IndexThree As Integer = 3
    End Class
End Namespace
