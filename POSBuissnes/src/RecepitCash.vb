Imports POSDataAccess
''' <summary>
''' Business layer for the cash receipts written when a cashier closes the drawer. Every member
''' hands its arguments to RecepitCashData.
''' </summary>
Public Class RecepitCash
    ''' <summary>
    ''' No return type is declared, so the caller receives the data layer's result as Object.
    ''' CashInBox is a String while ReceiptValue, SalesTotal and ReturnTotal are Double. All ten
    ''' arguments go on in the order received.
    ''' </summary>
    Public Shared Function SaveRecepitCash(ByVal ReceiptNo As Integer, ByVal ReceiptDate As Date, ByVal ReceiptUserId As Integer,
                                           ByVal ReceiptPOSNo As Integer, ByVal ReceiptValue As Double,
                                           ByVal ReceiptDescription As String, ByVal ReceiptManager As String,
                                           ByVal CashInBox As String, ByVal SalesTotal As Double, ByVal ReturnTotal As Double)
        Return RecepitCashData.SaveRecepitCash(ReceiptNo, ReceiptDate, ReceiptUserId, ReceiptPOSNo, ReceiptValue, ReceiptDescription, ReceiptManager, CashInBox, SalesTotal, ReturnTotal)
    End Function
    Public Shared Function GetMaxRecepitCash() As Integer
        Return RecepitCashData.GetMaxRecepitCash()
    End Function
    Public Shared Function GetDateMaxRecepitCashValue() As Date
        ' Takes no filter. The data layer's result comes back typed as Date.
        Return RecepitCashData.GetDateMaxRecepitCashValue()
    End Function
    ''' <summary>
    ''' The four bounds are Object and are forwarded as given, so the caller decides whether the
    ''' dates and times travel as Date or as text.
    ''' </summary>
    Public Shared Function GetValueOfReceiptValue(ByVal FromDate As Object, ByVal ToData As Object, ByVal FromTime As Object, ByVal ToTime As Object) As Double
        Return RecepitCashData.GetValueOfReceiptValue(FromDate, ToData, FromTime, ToTime)
    End Function
End Class
