''' <summary>
''' One payment attempt inside a checkout's transactions list, filled by Json.NET from the checkout
''' JSON. The fields keep SumUp's key names, and timestamp is parsed into a DateTime.
''' </summary>
Public Class SumUpCheckoutTransactions
    Public Property id As String
    Public Property transaction_code As String
    Public Property amount As Double
    Public Property currency As String
    Public Property timestamp As DateTime
    Public Property status As String
    Public Property payment_type As String
    Public Property installments_count As Long
    Public Property merchant_code As String
    Public Property vat_amount As Long
    Public Property tip_amount As Long
    Public Property entry_mode As String
    Public Property auth_code As String
    Public Property internal_id As Long
End Class
