''' <summary>
''' Request body for completing a checkout: the payment type plus the card to charge.
''' </summary>
Public Class CheckoutComplete
    Public Property payment_type As String
    Public Property card As Card
End Class
