' Holds one purchase document: header values as get/set properties, plus its line items in a
' DataTable whose columns the constructor creates. When an instance is created, the field
' initializer first makes an empty DataTable, and then New calls CreateDataTableDetails to add
' fifteen typed columns, so rows that callers add must fit that schema. The header properties do
' no validation. The only conversion is in PurchaseStatusNo, which exposes a String over an
' Integer field.
Imports System.Data.SqlClient
Namespace Models
Public Class clsPurchases
#Region "Properties - Attributes"
    Private _PurchaseNo As Integer
    Public Property PurchaseNo() As Integer
        Get
            Return _PurchaseNo
        End Get
        Set(ByVal Value As Integer)
            _PurchaseNo = Value
        End Set
    End Property

    Private _SellDate As String
    ''' <summary>
    ''' SellDate and SellTime are strings, so this class does no date or time parsing or format
    ''' checking.
    ''' </summary>
    Public Property SellDate() As String
        Get
            Return _SellDate
        End Get
        Set(ByVal Value As String)
            _SellDate = Value
        End Set
    End Property

    Private _SellTime As String
    Public Property SellTime() As String
        Get
            Return _SellTime
        End Get
        Set(ByVal Value As String)
            _SellTime = Value
        End Set
    End Property
    Private _PrintCopy As Integer
    Public Property PrintCopy() As Integer
        Get
            Return _PrintCopy
        End Get
        Set(ByVal Value As Integer)
            _PrintCopy = Value
        End Set
    End Property
    Private _CashierNo As Integer
    Public Property CashierNo() As Integer
        Get
            Return _CashierNo
        End Get
        Set(ByVal Value As Integer)
            _CashierNo = Value
        End Set
    End Property
    Private _PointNo As Integer
    Public Property PointNo() As Integer
        Get
            Return _PointNo
        End Get
        Set(ByVal Value As Integer)
            _PointNo = Value
        End Set
    End Property
    Private _ComponyNo As Integer
    Public Property ComponyNo() As Integer
        Get
            Return _ComponyNo
        End Get
        Set(ByVal Value As Integer)
            _ComponyNo = Value
        End Set
    End Property
    Private _BranchNo As Integer
    Public Property BranchNo() As Integer
        Get
            Return _BranchNo
        End Get
        Set(ByVal Value As Integer)
            _BranchNo = Value
        End Set
    End Property
    Private _StoreNo As Integer
    Public Property StoreNo() As Integer
        Get
            Return _StoreNo
        End Get
        Set(ByVal Value As Integer)
            _StoreNo = Value
        End Set
    End Property
    Private _SupplierNo As Integer
    Public Property SupplierNo() As Integer
        Get
            Return _SupplierNo
        End Get
        Set(ByVal Value As Integer)
            _SupplierNo = Value
        End Set
    End Property
    Private _Year As String
    ''' <summary>
    ''' Year is text rather than a number, so it is stored without any range check.
    ''' </summary>
    Public Property Year() As String
        Get
            Return _Year
        End Get
        Set(ByVal Value As String)
            _Year = Value
        End Set
    End Property
    Private _PurchaseTypeNo As Integer
    ''' <summary>
    ''' PurchaseTypeNo and PurchaseTypeID are separate fields, and setting one leaves the other
    ''' unchanged.
    ''' </summary>
    Public Property PurchaseTypeNo() As Integer
        Get
            Return _PurchaseTypeNo
        End Get
        Set(ByVal Value As Integer)
            _PurchaseTypeNo = Value
        End Set
    End Property

    Private _PurchaseStatusNo As Integer
    ''' <summary>
    ''' The property is a String but the field is an Integer, so every set converts the text to a
    ''' number and every get converts it back. For example, setting "07" stores 7 and reads back as
    ''' "7". Non-numeric text raises an InvalidCastException when it is assigned.
    ''' </summary>
    Public Property PurchaseStatusNo() As String
        Get
            Return _PurchaseStatusNo
        End Get
        Set(ByVal Value As String)
            _PurchaseStatusNo = Value
        End Set
    End Property
    Private _TaxFreeCard_No As Integer
    Public Property TaxFreeCard_No() As Integer
        Get
            Return _TaxFreeCard_No
        End Get
        Set(ByVal Value As Integer)
            _TaxFreeCard_No = Value
        End Set
    End Property
    Private _GiftCardNo As Integer
    Public Property GiftCardNo() As Integer
        Get
            Return _GiftCardNo
        End Get
        Set(ByVal Value As Integer)
            _GiftCardNo = Value
        End Set
    End Property
    Private _ChequeNo As Integer
    Public Property ChequeNo() As Integer
        Get
            Return _ChequeNo
        End Get
        Set(ByVal Value As Integer)
            _ChequeNo = Value
        End Set
    End Property
    Private _OrderTypeNo As Integer
    Public Property OrderTypeNo() As Integer
        Get
            Return _OrderTypeNo
        End Get
        Set(ByVal Value As Integer)
            _OrderTypeNo = Value
        End Set
    End Property
    Private _PaidValue As Decimal
    ''' <summary>
    ''' PaidValue and ChangeValue are stored as given; the class does not compute change from the
    ''' paid amount.
    ''' </summary>
    Public Property PaidValue() As Decimal
        Get
            Return _PaidValue
        End Get
        Set(ByVal Value As Decimal)
            _PaidValue = Value
        End Set
    End Property
    Private _ChangeValue As Decimal
    Public Property ChangeValue() As Decimal
        Get
            Return _ChangeValue
        End Get
        Set(ByVal Value As Decimal)
            _ChangeValue = Value
        End Set
    End Property
    Private _SupplierInvoiceNumber As Integer
    ''' <summary>
    ''' SupplierInvoiceNumber is an Integer, so invoice numbers that contain letters or depend on
    ''' leading zeros cannot be held exactly.
    ''' </summary>
    Public Property SupplierInvoiceNumber() As Integer
        Get
            Return _SupplierInvoiceNumber
        End Get
        Set(ByVal Value As Integer)
            _SupplierInvoiceNumber = Value
        End Set
    End Property
    'SupplierInvoiceNumber

    Private _PurchaseTypeID As Integer
    Public Property PurchaseTypeID() As Integer
        Get
            Return _PurchaseTypeID
        End Get
        Set(ByVal Value As Integer)
            _PurchaseTypeID = Value
        End Set
    End Property

    Private _Note As String
    Public Property Note() As String
        Get
            Return _Note
        End Get
        Set(ByVal Value As String)
            _Note = Value
        End Set
    End Property

    Private _ReceivedStore As Integer
    Public Property ReceivedStore() As Integer
        Get
            Return _ReceivedStore
        End Get
        Set(ByVal Value As Integer)
            _ReceivedStore = Value
        End Set
    End Property
    Private _InvoiceWithTax As Boolean
    ''' <summary>
    ''' InvoiceWithTax is a flag that starts False; no tax amount is calculated in this class.
    ''' </summary>
    Public Property InvoiceWithTax() As Boolean
        Get
            Return _InvoiceWithTax
        End Get
        Set(ByVal value As Boolean)
            _InvoiceWithTax = value
        End Set
    End Property

    Private _DayCount As Integer
    Public Property DayCount() As Integer
        Get
            Return _DayCount
        End Get
        Set(ByVal Value As Integer)
            _DayCount = Value
        End Set
    End Property

    ''' <summary>
    ''' The table is created when the instance is created, before the constructor body runs, so it
    ''' already exists when CreateDataTableDetails checks for Nothing.
    ''' </summary>
    Private _DataTableDetails As New DataTable
    Public Property DataTableDetails() As DataTable
        Get
            Return _DataTableDetails
        End Get
        Set(ByVal value As DataTable)
            ' Assigning a table here replaces the one built by the constructor. The new table
            ' keeps whatever columns it has, which may not match the fifteen added below.
            _DataTableDetails = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Gives every new instance an empty detail table with the fixed column set, ready to receive
    ''' rows.
    ''' </summary>
    Public Sub New()
        CreateDataTableDetails()
    End Sub
    ''' <summary>
    ''' Called from New. Calling it again on the same table would fail on the first duplicate column
    ''' name, and the Catch below would discard that error.
    ''' </summary>
    Private Sub CreateDataTableDetails()

        ' Any exception raised while adding columns is caught and discarded, so construction does
        ' not fail here. If one Add throws, the columns after it are missing from the table.
        Try
            ' After the field initializer has run, this branch is not taken during construction.
            ' It only matters if the table is Nothing when the method runs.
            If _DataTableDetails Is Nothing Then
                _DataTableDetails = New DataTable()
            End If

            ' Callers filling rows must use these exact column names. Purchase_No and Sub_Cat_ID
            ' are Int32, Item_Barcode and Products_Desc are text, and the prices, quantity, cost
            ' and percentages are Decimal.
            _DataTableDetails.Columns.Add("Purchase_No", GetType(System.Int32))
            _DataTableDetails.Columns.Add("Item_Barcode", GetType(System.String))
            _DataTableDetails.Columns.Add("Unit_Price", GetType(System.Decimal))

            _DataTableDetails.Columns.Add("Qty", GetType(System.Decimal))
            _DataTableDetails.Columns.Add("Item_Cost", GetType(System.Decimal))
            _DataTableDetails.Columns.Add("Discount_Per", GetType(System.Decimal))
            _DataTableDetails.Columns.Add("Tax_Per", GetType(System.Decimal))

            ' serial is a Boolean column, so it holds True or False, not a serial number.
            _DataTableDetails.Columns.Add("serial", GetType(System.Boolean))
            _DataTableDetails.Columns.Add("Products_Desc", GetType(System.String))
            _DataTableDetails.Columns.Add("Service_Per", GetType(System.Decimal))

            _DataTableDetails.Columns.Add("Sub_Cat_ID", GetType(System.Int32))
            _DataTableDetails.Columns.Add("Sell_Price", GetType(System.Decimal))
            ' IndexRow is an Int32 column; nothing here fills it or keeps it unique.
            _DataTableDetails.Columns.Add("IndexRow", GetType(System.Int32))

            ' ExpiryDate is a String column, so expiry values are stored as text without date
            ' checks. Bouns is a Decimal column.
            _DataTableDetails.Columns.Add("ExpiryDate", GetType(System.String))
            _DataTableDetails.Columns.Add("Bouns", GetType(System.Decimal))

        Catch ex As Exception

        End Try

    End Sub
End Class
End Namespace
