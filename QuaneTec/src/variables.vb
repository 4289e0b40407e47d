''' <summary>
''' Values that the forms share for the whole run: the company, branch and user of the session
''' (set by frm_Login), the dates of the last cash closing (frmReceiptCash), the delivery details
''' entered in frm_DiliveryInformation and the hold-table details that frmFrontOffice reads.
''' </summary>
Public Module variables
    Public CompID As Integer = 1
    Public LocalBranchNo As Integer = 1
    Public User_ID As Integer
    Public UserName As String = ""
    Public _conStrServer As String = ""
    Public BluePay_AccountId As String
    Public Comp_Name As String

    ' Sales that are kept off the server: BlackSetting counts them, BlackStart is where their
    ' numbering begins (frm_Login reads both from the program settings).
    Public BlackSetting As Integer
    Public BlackStart As Integer = 1000

    ' Cash closing: from and to date and time, which the Z report formats as dates and times.
    Public userFdate As Date, userTdate As Date, userFtime As Date, userTtime As Date

    ' Hold table and waiter of the current sale.
    Public WaterID As Integer, TabelSetNo As Integer, mTabel As Integer
    Public hVisitorNo As Integer = -1
    Public IsVisibleInPurchases As Boolean
    Public User_Tree As String = ""

    ' Delivery details of the current sale.
    Public Cname As String = "", Cphone As String = "", Cphone2 As String = "", CallNo As String = ""
    Public Ddate As Date, Dtime As Date
    Public Dnote As String = "", Dadress As String = "", Dinssuer As String = ""
    Public IPAdress As String = "", DBName As String = ""
    Public DTabelCustmerID As Integer

    ' The rental installment that frm_Rental hands to frm_ReceiptVoucher (VoucherType 1 while it is
    ' open): its number, date, value and row, and the customer's row.
    Public VoucherType As Integer, VoucherNo As Integer, VoucherID As Integer, VoucherCustommerNo As Integer
    Public Voucherdate As Date, VoucherValue As Double
End Module
