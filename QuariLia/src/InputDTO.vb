''' <summary>
''' Holds request values as auto-implemented properties with no validation or behavior, so callers
''' set only the fields an operation needs and the rest keep their defaults: Nothing for strings and
''' the array, 0 for numbers, False for flags. Amounts are Double, while card fields, expiry parts,
''' receipt options and the proxy timeout are kept as strings.
''' </summary>
Public Class InputDTO

    Public Property Amount As Double

    Public Property TipAmount As Double

    Public Property ReferenceId As String

    Public Property AccountNumber As String

    Public Property CVV As String

    Public Property ExpiryMonth As String

    Public Property ExpiryYear As String

    Public Property AccountLast4Number As String

    Public Property PaymentType As String

    Public Property InvoiceNumber As String

    Public Property CaptureSignature As Boolean

    Public Property GetExtendedData As Boolean

    Public Property PrintReceipt As String

    Public Property GetReceipt As String

    Public Property AuthCode As String

    Public Property TransactionFromIndex As Integer

    Public Property TransactionToIndex As Integer

    Public Property MerchantNumber As String

    Public Property Printer As String

    Public Property Title As String

    Public Property SPInProxyTimeout As String

    Public Property Timeout As Integer

    Public Property MaxLength As Integer

    Public Property HiddenInput As Boolean

    Public Property Type As String

    Public Property ChoiceOptions As String()

End Class
