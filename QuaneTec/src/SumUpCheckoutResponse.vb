''' <summary>
''' A checkout as returned by SumUp's checkout endpoints. Json.NET fills it from JSON keys of the
''' same names, and IsPaid reads its status to decide whether the payment went through.
''' </summary>
Public Class SumUpCheckoutResponse
    Public Property checkout_reference As String
    Public Property amount As Double
    Public Property currency As String
    Public Property pay_to_email As String
    Public Property merchant_code As String
    Public Property description As String
    Public Property id As String
    Public Property status As String
    Public Property [date] As Date
    Public Property merchant_name As String
    Public Property purpose As String
    Public Property transactions As List(Of SumUpCheckoutTransactions)
End Class
