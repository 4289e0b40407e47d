''' <summary>
''' Holds one voucher or cheque in public fields that start at zero, False, an empty string or the
''' date 1-1-1900, so a field the caller never set keeps one of those values. The Shared methods
''' hand work to ChequeNewData in POSDataAccess. DeleteAccount forwards an untyped Cheque argument,
''' and SelectAllVoucherTypes forwards untyped start and end dates and returns the DataTable it gets
''' back.
''' </summary>
Public Class CheqeNew
    Public Receipt_Voucher_ID As Integer = 0
    Public Receipt_Voucher_Date As Date = "1-1-1900"
    Public Receipt_From As Integer = 0
    Public Receipt_Voucher_Val As Double = 0
    Public Statment As String = ""
    Public Receipt_Voucher_Type As Integer = 0
    Public Bank_No As Integer = 0
    Public BankBrch_No As Integer = 0
    Public Check_No As String = ""
    Public Check_Date As Date = "1-1-1900"
    Public Deposite As Boolean = False
    '------------------------------------------------------
    Public FirstUser As Boolean = False
    Public CashierID As Integer = 0
    Public InvoiceID As Integer = 0
    Public Visibility As Boolean = False
    Public ToPoint As Boolean = False
    Public PosNo As Integer = 0
    Public UserNo As Integer = 0
    Public IsPremium As Boolean = False

    Shared Function DeleteAccount(ByVal Cheque) As Integer
        Return POSDataAccess.ChequeNewData.DeletChequeAcc(Cheque)
    End Function
    Public Shared Function InsertVoucherId(ByVal LVoucherId As List(Of CheqeNew)) As Integer
        Dim Res As Integer
        Dim flagInsert As Boolean = False
        Return Res
    End Function

    Public Shared Function SelectAllVoucherTypes(ByVal StartDate, ByVal EndDate) As Data.DataTable
        Return POSDataAccess.ChequeNewData.SelectAllVoucherTypes(StartDate, EndDate)
    End Function
End Class
