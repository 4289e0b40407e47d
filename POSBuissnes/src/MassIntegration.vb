' Forwards card-payment integration records to MassIntegrationData without changing them. Records
' are written either to a master store tied to an invoice number or to a temporary store, which
' can be listed and cleared. Reads come back as DataTables. No state is kept here, so every call
' goes straight to the data layer.
Imports POSDataAccess

Public Class MassIntegration
    Public Shared Function GetAllMasterIntegration(InvoiceNo As Integer) As DataTable

        Return MassIntegrationData.GetAllMasterIntegration(InvoiceNo)

    End Function
    Public Shared Function FillCardSetting() As String
        Return MassIntegrationData.FillCardSetting()
    End Function
    ''' <summary>
    ''' Arguments are forwarded by position in the same order. Neighbouring Decimal and String
    ''' parameters share types, so swapping, for example, TotalAmount and Amount would still compile
    ''' but store the wrong values.
    ''' </summary>
    Public Shared Function SaveMasterInvoiceIntegration(Invoice_No As Integer, Reference_Id As String, Signature As String, CardType As String, EntryType As String, ExpirationDate As String, ClientName As String, Inv_NoIntegration As String, ResponseCode As String, message As String, PaymentType As String, TransactionType As String, TotalAmount As Decimal, Amount As Decimal, TipAmount As Decimal, TaxAmount As Decimal, Fee As Decimal, TransDateTime As String, TVR As String, TSI As String, ARC As String, Pos As Integer, Branch As Integer, balance As Decimal, BatchNum As Decimal, ID As Integer) As Boolean
        Return MassIntegrationData.SaveMasterInvoiceIntegration(Invoice_No, Reference_Id, Signature, CardType, EntryType, ExpirationDate, ClientName, Inv_NoIntegration, ResponseCode, message, PaymentType, TransactionType, TotalAmount, Amount, TipAmount, TaxAmount, Fee, TransDateTime, TVR, TSI, ARC, Pos, Branch, balance, BatchNum, ID)
    End Function
    ''' <summary>
    ''' Omitted arguments are forwarded with their defaults; any meaning given to them is decided by
    ''' MassIntegrationData.
    ''' </summary>
    Public Shared Function GetAllMasterIntegration_ByBranchNo(Optional ByVal BatchNum As Decimal = 0, Optional ByVal TransNo As String = "") As DataTable
        Return MassIntegrationData.GetAllMasterIntegration_ByBranchNo(BatchNum, TransNo)
    End Function
    ''' <summary>
    ''' Same parameter list as SaveMasterInvoiceIntegration, minus the leading Invoice_No.
    ''' </summary>
    Public Shared Function SaveTempIntegration(Reference_Id As String, Signature As String, CardType As String, EntryType As String, ExpirationDate As String, ClientName As String, Inv_NoIntegration As String, ResponseCode As String, message As String, PaymentType As String, TransactionType As String, TotalAmount As Decimal, Amount As Decimal, TipAmount As Decimal, TaxAmount As Decimal, Fee As Decimal, TransDateTime As String, TVR As String, TSI As String, ARC As String, Pos As Integer, Branch As Integer, balance As Decimal, BatchNum As Decimal, ID As Integer) As Boolean
        Return MassIntegrationData.SaveTempIntegration(Reference_Id, Signature, CardType, EntryType, ExpirationDate, ClientName, Inv_NoIntegration, ResponseCode, message, PaymentType, TransactionType, TotalAmount, Amount, TipAmount, TaxAmount, Fee, TransDateTime, TVR, TSI, ARC, Pos, Branch, balance, BatchNum, ID)
    End Function
    Public Shared Function GetAllTempIntegration() As DataTable
        Return MassIntegrationData.GetAllTempIntegration()
    End Function
    ''' <summary>
    ''' Takes no key, so it cannot be aimed at a single record from here.
    ''' </summary>
    Public Shared Function DeleteTempIntegration() As Boolean
        Return MassIntegrationData.DeleteTempIntegration()
    End Function
    ''' <summary>
    ''' The invoice range is passed first bound, then last bound. The sum comes back as Double,
    ''' although tips are saved as Decimal.
    ''' </summary>
    Public Shared Function GetTipAmountMasterIntegration(ByVal FirstInvNo As Integer, ByVal LastInvNo As Integer) As Double
        Return MassIntegrationData.GetTipAmountMasterIntegration(FirstInvNo, LastInvNo)
    End Function
End Class
