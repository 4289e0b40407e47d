''' <summary>
''' One currency of the CurrencySetting table, read by its number; the cash count shows its code.
''' </summary>
Public Class CurrencyInfo
    Public CurrencyID As Integer
    Public CurrencyCode As String = ""

    Public Sub New(ByVal CurrencyID As Integer)
        Me.CurrencyID = CurrencyID
        Dim dt As DataTable = POSBuissnes.CurrencySetting.GetCurrencyInformation(CurrencyID).Tables(0)
        If dt.Rows.Count > 0 Then CurrencyCode = dt.Rows(0)("CurrencyCode").ToString
    End Sub
End Class
