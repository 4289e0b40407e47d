Imports POSDataAccess

''' <summary>
''' Holds the fields of one gift voucher as read-write properties. The shared members and
''' AddNew_GiftVoucher call GiftVoucherData directly and never read these properties.
''' </summary>
Public Class GiftVoucher
    Private _gGift_ID As Integer
    ''' <summary>
    ''' الرقم المتسلسل للسند 
    ''' </summary>
    ''' <value>Integer</value>
    ''' <returns>Integer</returns>
    ''' <remarks></remarks>
    Public Property gGift_ID() As Integer
        Get
            Return _gGift_ID
        End Get
        Set(ByVal value As Integer)
            _gGift_ID = value
        End Set
    End Property
    Private _gGift_Barcode As String
    ''' <summary>
    ''' الباركود للسند
    ''' </summary>
    ''' <value>String</value>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    Public Property gGift_Barcode() As String
        Get
            Return _gGift_Barcode
        End Get
        Set(ByVal value As String)
            _gGift_Barcode = value
        End Set
    End Property
    Private _gOwner As String
    ''' <summary>
    ''' اسم الوكيل
    ''' </summary>
    ''' <value>String</value>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    Public Property gOwner() As String
        Get
            Return _gOwner
        End Get
        Set(ByVal value As String)
            _gOwner = value
        End Set
    End Property
    Private _gPhone_No As String

    ''' <summary>
    ''' رقم الهاتف
    ''' </summary>
    ''' <value>String</value>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    Public Property gPhone_No() As String
        Get
            Return _gPhone_No
        End Get
        Set(ByVal value As String)
            _gPhone_No = value
        End Set
    End Property
    Private _gCashier_Name As String
    ''' <summary>
    ''' اسم الكاشير
    ''' </summary>
    ''' <value>String</value>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    Public Property gCashier_Name() As String
        Get
            Return _gCashier_Name
        End Get
        Set(ByVal value As String)
            _gCashier_Name = value
        End Set
    End Property
    Private _gTaxFree_No As String
    ''' <summary>
    ''' رقم الخصم من الضريبة
    ''' </summary>
    ''' <value>String</value>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    Public Property gTaxFree_No() As String
        Get
            Return _gTaxFree_No
        End Get
        Set(ByVal value As String)
            _gTaxFree_No = value
        End Set
    End Property
    Private _gScan_Path As String
    ''' <summary>
    ''' مسار السند
    ''' </summary>
    ''' <value>String</value>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    Public Property gScan_Path() As String
        Get
            Return _gScan_Path
        End Get
        Set(ByVal value As String)
            _gScan_Path = value
        End Set
    End Property
    ''' <summary>
    ''' Kept as Double, so sums of voucher values can carry binary rounding: 0.1 + 0.2 is not
    ''' exactly 0.3.
    ''' </summary>
    Private _gGift_Value As Double
    ''' <summary>
    ''' قيمة  سند الهدايا
    ''' </summary>
    ''' <value>Double</value>
    ''' <returns>Double</returns>
    ''' <remarks></remarks>
    Public Property gGift_Value() As Double
        Get
            Return _gGift_Value
        End Get
        Set(ByVal value As Double)
            _gGift_Value = value
        End Set
    End Property

    ''' <summary>
    ''' A Date that is never set stays at 1/1/0001, and that value is kept as is.
    ''' </summary>
    Private _gCreate_Date As Date
    ''' <summary>
    ''' تاريخ انشاء السند
    ''' </summary>
    ''' <value>Date</value>
    ''' <returns>Date</returns>
    ''' <remarks></remarks>
    Public Property gCreate_Date() As Date
        Get
            Return _gCreate_Date
        End Get
        Set(ByVal value As Date)
            _gCreate_Date = value
        End Set
    End Property

    ''' <summary>
    ''' An unset customer number stays 0.
    ''' </summary>
    Private _gCustomer_No As Integer
    ''' <summary>
    ''' رقم العميل
    ''' </summary>
    ''' <value>Integer</value>
    ''' <returns>Integer</returns>
    ''' <remarks></remarks>
    Public Property gCustomer_No() As Integer
        Get
            Return _gCustomer_No
        End Get
        Set(ByVal value As Integer)
            _gCustomer_No = value
        End Set
    End Property


    Private _gPayment_Type_No As Integer
    ''' <summary>
    ''' رقم نوع الدفع
    ''' </summary>
    ''' <value>Integer</value>
    ''' <returns>Integer</returns>
    ''' <remarks></remarks>
    Public Property gPayment_Type_No() As Integer
        Get
            Return _gPayment_Type_No
        End Get
        Set(ByVal value As Integer)
            _gPayment_Type_No = value
        End Set
    End Property
    Private _gCheque_No As String
    ''' <summary>
    ''' رقم الشيك
    ''' </summary>
    ''' <value>String</value>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    Public Property gCheque_No() As String
        Get
            Return _gCheque_No
        End Get
        Set(ByVal value As String)
            _gCheque_No = value
        End Set
    End Property
    ''' <summary>
    ''' استرجاع الرقم المتسلسل الاعلى
    ''' </summary>
    ''' <returns>integer</returns>
    ''' <remarks></remarks>
    Public Shared Function GetLastSrl_Voucher() As Integer
        ' The serial is passed on exactly as the data layer returns it. Deriving the next number,
        ' such as 41 giving 42, is left to the caller.
        Return GiftVoucherData.SelectLastSrl_Voucher()
    End Function
    ''' <summary>
    ''' استرجاع وجود الباركود
    ''' </summary>
    ''' <returns>بولين </returns>
    ''' <remarks></remarks>
    Public Shared Function voucherBarcode_Validation(barcode) As Boolean
        ' The barcode parameter has no type, so it arrives as Object and is passed on unchanged.
        ' No format check is made here.
        Return GiftVoucherData.voucherBarcode_Validation(barcode)
    End Function
    ''' <summary>
    ''' àÓÊÑÌÇÚ ÇÓã ÇáÚÒíÒ   ãä ÌÏæá ÓäÏ ÇáåÏÇíÇ ãä ÎáÇá ÇÓã ÇáãÔÊÑí...
    ''' </summary>
    ''' <returns> dataTable</returns>
    ''' <remarks></remarks>
    Public Shared Function dtGetCustomerName_GiftVoucher() As DataTable

        Return GiftVoucherData.dtGetCustomerName_GiftVoucher()
    End Function
    ''' <summary>
    ''' ÇÖÇÝÉ ÓäÏ åÏÇíÇ ÌÏíÏ.
    ''' </summary>
    ''' <param name="Gift_ID"></param>
    ''' <param name="Gift_Barcode"></param>
    ''' <param name="Owner"></param>
    ''' <param name="Phone_No"></param>
    ''' <param name="Gift_Value"></param>
    ''' <param name="Create_Date"></param>
    ''' <param name="Cashier_Name"></param>
    ''' <param name="TaxFree_No"></param>
    ''' <param name="Scan_Path"></param>
    ''' <param name="Customer_No"></param>
    ''' <param name="Payment_Type_No"></param>
    ''' <param name="Cheque_No"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function AddNew_GiftVoucher(ByVal Gift_ID As Integer, ByVal Gift_Barcode As String, ByVal Owner As String, ByVal Phone_No As String, ByVal Gift_Value As Double, Create_Date As Date, Cashier_Name As String, TaxFree_No As String, ByVal Scan_Path As String, ByVal Customer_No As String, Payment_Type_No As Integer, Cheque_No As String)
        ' Every field must be supplied as an argument, because the properties of this object are
        ' not used. No return type is declared, so the result comes back as Object.
        Return GiftVoucherData.AddNew_GiftVoucher(Gift_ID, Gift_Barcode, Owner, Phone_No, Gift_Value, Create_Date, Cashier_Name, TaxFree_No, Scan_Path, Customer_No, Payment_Type_No, Cheque_No, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)

    End Function

    ''' <summary>
    ''' ÌáÈ Ëáã ÓäÏ åÏÇíÇ ãä ÇáÞÇÚÏÉ
    ''' </summary>
    ''' <returns>datatable</returns>
    ''' <remarks></remarks>
    Public Shared Function dtGetLastGiftVoucher() As DataTable
        ' The table is returned as the data layer builds it, with no filtering added here.
        Return GiftVoucherData.dtGetLastGiftVoucher()
    End Function

    ''' <summary>
    ''' ÇÓÊÚáÇã ä 
    ''' </summary>
    ''' <param name="barcode"></param>
    ''' <returns>datatable</returns>
    ''' <remarks></remarks>
    Public Shared Function GetGiftVoucherByBarcode(ByVal barcode, DayNo) As DataTable
        ' Both parameters have no type. DayNo goes to the data layer together with the barcode,
        ' unchanged.
        Return GiftVoucherData.GetGiftVoucherByBarcode(barcode, DayNo)
    End Function

End Class
