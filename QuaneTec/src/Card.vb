''' <summary>
''' The card of a SumUp checkout payment, as the API takes it in JSON.
''' </summary>
Public Class Card
    Public Property name As String
    Public Property number As String
    Public Property expiry_month As String
    Public Property expiry_year As String
    Public Property cvv As String
End Class
