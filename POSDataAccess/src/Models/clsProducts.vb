' Holds one product record as plain get/set properties over private fields, with no validation,
' computation or database access of its own. A caller fills the properties and passes the object
' to code that reads the values back. Prices, costs and most quantities are Decimal, number fields
' such as PSubCatNo, PCatNo, PUnitNo, PStoreNo, SupplierNo, BranchID and CompID are integers, and
' flags are Boolean. Until it is set, each property holds its type default: 0, False, or Nothing
' for strings and the image array.
Imports System.Data.SqlClient
Namespace Models
Public Class clsProducts
#Region "Attributes And properities"
    ''' <summary>
    ''' PID is a String, not a number, so leading zeros or letters in an identifier are kept exactly
    ''' as given.
    ''' </summary>
    Private _PID As String
    Public Property PID() As String
        Get
            Return _PID
        End Get
        Set(ByVal Value As String)
            _PID = Value
        End Set
    End Property

    Private _PSubCatNo As Int32
    Public Property PSubCatNo() As Int32
        Get
            Return _PSubCatNo
        End Get
        Set(ByVal Value As Int32)
            _PSubCatNo = Value
        End Set
    End Property
    ''' <summary>
    ''' PBarcode is text as well, so numeric-looking barcodes keep their leading zeros; no length or
    ''' check-digit rule is applied.
    ''' </summary>
    Private _PBarcode As String
    Public Property PBarcode() As String
        Get
            Return _PBarcode
        End Get
        Set(ByVal Value As String)
            _PBarcode = Value
        End Set
    End Property
    ''' <summary>
    ''' pSrlNo is plain text with no format check. Visual Basic names are case-insensitive, so any
    ''' spelling of this name reaches the same member.
    ''' </summary>
    Private _pSrlNo As String
    Public Property pSrlNo() As String
        Get
            Return _pSrlNo
        End Get
        Set(ByVal Value As String)
            _pSrlNo = Value
        End Set
    End Property
    Private _PADesc As String
    Public Property PADesc() As String
        Get
            Return _PADesc
        End Get
        Set(ByVal Value As String)
            _PADesc = Value
        End Set
    End Property
    Private _PUnitNo As Int32
    Public Property PUnitNo() As Int32
        Get
            Return _PUnitNo
        End Get
        Set(ByVal Value As Int32)
            _PUnitNo = Value
        End Set
    End Property

    Private _PCat_No As Int32
    ''' <summary>
    ''' The property PCatNo reads and writes the field _PCat_No. The two names differ by an
    ''' underscore, so search for both when renaming.
    ''' </summary>
    Public Property PCatNo() As Int32

        Get
            Return _PCat_No
        End Get
        Set(ByVal Value As Int32)
            _PCat_No = Value
        End Set
    End Property
    Private _PStoreNo As Int32
    Public Property PStoreNo() As Int32
        Get
            Return _PStoreNo
        End Get
        Set(ByVal Value As Int32)
            _PStoreNo = Value
        End Set
    End Property
    ''' <summary>
    ''' PTax is Int32, while the prices and other amounts are Decimal, so it holds whole numbers
    ''' only.
    ''' </summary>
    Private _PTax As Int32
    Public Property PTax() As Int32
        Get
            Return _PTax
        End Get
        Set(ByVal Value As Int32)
            _PTax = Value
        End Set
    End Property
    ''' <summary>
    ''' PPrice1, PPrice2 and PPrice3 are three independent Decimal values. Nothing here relates
    ''' them, orders them or checks them for negatives.
    ''' </summary>
    Private _PPrice1 As Decimal
    Public Property PPrice1() As Decimal
        Get
            Return _PPrice1
        End Get
        Set(ByVal Value As Decimal)
            _PPrice1 = Value
        End Set
    End Property
    Private _PPrice2 As Decimal

    Public Property PPrice2() As Decimal
        Get
            Return _PPrice2
        End Get
        Set(ByVal Value As Decimal)
            _PPrice2 = Value
        End Set
    End Property

    Private _PPrice3 As Decimal
    Public Property PPrice3() As Decimal
        Get
            Return _PPrice3
        End Get
        Set(ByVal Value As Decimal)
            _PPrice3 = Value
        End Set
    End Property
    Private _PServices As Decimal
    Public Property PServices() As Decimal
        Get
            Return _PServices
        End Get
        Set(ByVal Value As Decimal)
            _PServices = Value
        End Set
    End Property
    ''' <summary>
    ''' PDiscount is stored as given. No rule in this class keeps it within UpperDiscount or ties it
    ''' to any price.
    ''' </summary>
    Private _PDiscount As Decimal
    Public Property PDiscount() As Decimal
        Get
            Return _PDiscount
        End Get
        Set(ByVal Value As Decimal)
            _PDiscount = Value
        End Set
    End Property

    ''' <summary>
    ''' Current, minimum and maximum quantities are stored as given. Nothing checks that PMinQnty is
    ''' at most PMaxQnty or that PCurrentQnty lies between them, and negative values are accepted.
    ''' </summary>
    Private _PCurrentQnty As Decimal
    Public Property PCurrentQnty() As Decimal
        Get
            Return _PCurrentQnty
        End Get
        Set(ByVal Value As Decimal)
            _PCurrentQnty = Value
        End Set
    End Property
    Private _PMinQnty As Decimal
    Public Property PMinQnty() As Decimal
        Get
            Return _PMinQnty
        End Get
        Set(ByVal Value As Decimal)
            _PMinQnty = Value
        End Set
    End Property

    Private _PMaxQnty As Decimal
    Public Property PMaxQnty() As Decimal
        Get
            Return _PMaxQnty
        End Get
        Set(ByVal Value As Decimal)
            _PMaxQnty = Value
        End Set
    End Property

    Private _PNotes As String
    Public Property PNotes() As String
        Get
            Return _PNotes
        End Get
        Set(ByVal Value As String)
            _PNotes = Value
        End Set
    End Property

    ''' <summary>
    ''' PStartQty is kept separately from PCurrentQnty, and setting one never changes the other.
    ''' </summary>
    Private _PStartQty As Decimal
    Public Property PStartQty() As Decimal
        Get
            Return _PStartQty
        End Get
        Set(ByVal Value As Decimal)
            _PStartQty = Value
        End Set
    End Property

    ''' <summary>
    ''' PCost is one of five cost values, along with firstCost, lastcost, LowerCost and HeightCost.
    ''' None of them is derived from another inside this class.
    ''' </summary>
    Private _PCost As Decimal
    Public Property PCost() As Decimal
        Get
            Return _PCost
        End Get
        Set(ByVal Value As Decimal)
            _PCost = Value
        End Set
    End Property

    Private _P_Points As Decimal
    Public Property P_Points() As Decimal
        Get
            Return _P_Points
        End Get
        Set(ByVal Value As Decimal)
            _P_Points = Value
        End Set
    End Property
    Private _PImage() As Byte
    ''' <summary>
    ''' The getter returns the stored array itself, not a copy, so changing its bytes through any
    ''' reference changes this product's image. To replace the image, assign a new array. The value
    ''' is Nothing until set.
    ''' </summary>
    Public Property PImage() As Byte()
        Get
            Return _PImage
        End Get
        Set(ByVal value As Byte())
            _PImage = value
        End Set
    End Property

    Private _PEDesc As String
    Public Property PEDesc() As String
        Get
            Return _PEDesc
        End Get
        Set(ByVal Value As String)
            _PEDesc = Value
        End Set
    End Property
    ''' <summary>
    ''' PIsActive and PIsVisible are separate flags that both start False, so a new instance is
    ''' neither active nor visible until each is set.
    ''' </summary>
    Private _PIsActive As Boolean
    Public Property PIsActive() As Boolean

        Get
            Return _PIsActive
        End Get
        Set(ByVal Value As Boolean)
            _PIsActive = Value
        End Set
    End Property

    Private _PIsVisible As Boolean
    Public Property PIsVisible() As Boolean

        Get
            Return _PIsVisible
        End Get
        Set(ByVal Value As Boolean)
            _PIsVisible = Value
        End Set
    End Property
    Private _PImagePath As String
    ''' <summary>
    ''' PImagePath is stored apart from PImage, and setting one does not load or update the other.
    ''' </summary>
    Public Property PImagePath() As String
        Get
            Return _PImagePath
        End Get
        Set(ByVal Value As String)
            _PImagePath = Value
        End Set
    End Property
    Private _ProductQuantity As Integer
    ''' <summary>
    ''' ProductQuantity is Integer, unlike the Decimal quantity fields above, so it holds whole
    ''' numbers only.
    ''' </summary>
    Public Property ProductQuantity() As Integer
        Get
            Return _ProductQuantity
        End Get
        Set(ByVal Value As Integer)
            _ProductQuantity = Value
        End Set
    End Property
    Private _IsScale As Boolean
    ''' <summary>
    ''' IsScale is a stored flag that starts False; the class itself does nothing different when it
    ''' is True.
    ''' </summary>
    Public Property IsScale() As Boolean
        Get
            Return _IsScale
        End Get
        Set(ByVal Value As Boolean)
            _IsScale = Value
        End Set
    End Property
    Private _UpperDiscount As Decimal

    Public Property UpperDiscount() As Decimal
        Get
            Return _UpperDiscount
        End Get
        Set(ByVal Value As Decimal)
            _UpperDiscount = Value
        End Set
    End Property
    Private _firstCost As Decimal

    Public Property firstCost() As Decimal
        Get
            Return _firstCost
        End Get
        Set(ByVal Value As Decimal)
            _firstCost = Value
        End Set
    End Property
    Private _lastcost As Decimal

    Public Property lastcost() As Decimal
        Get
            Return _lastcost
        End Get
        Set(ByVal Value As Decimal)
            _lastcost = Value
        End Set
    End Property

    Private _LowerCost As Decimal

    Public Property LowerCost() As Decimal
        Get
            Return _LowerCost
        End Get
        Set(ByVal Value As Decimal)
            _LowerCost = Value
        End Set
    End Property

    Private _HeightCost As Decimal

    Public Property HeightCost() As Decimal
        Get
            Return _HeightCost
        End Get
        Set(ByVal Value As Decimal)
            _HeightCost = Value
        End Set
    End Property
    Private _DisplayScreenImage As String
    ''' <summary>
    ''' DisplayScreenImage is a String, separate from both PImage and PImagePath.
    ''' </summary>
    Public Property DisplayScreenImage() As String
        Get
            Return _DisplayScreenImage
        End Get
        Set(ByVal Value As String)
            _DisplayScreenImage = Value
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

    Private _ValidPeriod As Integer
    ''' <summary>
    ''' ValidPeriod is an Integer and DateValidPeriod is a String. Neither is computed from the
    ''' other here.
    ''' </summary>
    Public Property ValidPeriod() As Integer
        Get
            Return _ValidPeriod
        End Get
        Set(ByVal Value As Integer)
            _ValidPeriod = Value
        End Set
    End Property

    Private _QtyLessThanZero As Boolean
    ''' <summary>
    ''' QtyLessThanZero is only a stored flag. This class accepts a negative PCurrentQnty whatever
    ''' its value.
    ''' </summary>
    Public Property QtyLessThanZero() As Boolean
        Get
            Return _QtyLessThanZero
        End Get
        Set(ByVal Value As Boolean)
            _QtyLessThanZero = Value
        End Set
    End Property

    Private _ManufacturingQty As Decimal
    Public Property ManufacturingQty() As Decimal
        Get
            Return _ManufacturingQty
        End Get
        Set(ByVal Value As Decimal)
            _ManufacturingQty = Value
        End Set
    End Property

    Private _DeductedExpense As Boolean
    Public Property DeductedExpense() As Boolean
        Get
            Return _DeductedExpense
        End Get
        Set(ByVal Value As Boolean)
            _DeductedExpense = Value
        End Set
    End Property

    Private _DateValidPeriod As String
    ''' <summary>
    ''' DateValidPeriod is stored as text, not as a Date, so no parsing or format check happens
    ''' here, and the reader must interpret the string.
    ''' </summary>
    Public Property DateValidPeriod() As String
        Get
            Return _DateValidPeriod
        End Get
        Set(ByVal Value As String)
            _DateValidPeriod = Value
        End Set
    End Property

    Private _EBT As Boolean
    Public Property EBT() As Boolean
        Get
            Return _EBT
        End Get
        Set(ByVal Value As Boolean)
            _EBT = Value
        End Set
    End Property

    Private _RequestID As Boolean
    ''' <summary>
    ''' RequestID is a Boolean flag, not a numeric identifier, so it holds only True or False and
    ''' starts False.
    ''' </summary>
    Public Property RequestID() As Boolean
        Get
            Return _RequestID
        End Get
        Set(ByVal Value As Boolean)
            _RequestID = Value
        End Set
    End Property
    Private _BranchID As Integer
    ''' <summary>
    ''' BranchID and CompID are 0 until set, and no range is enforced.
    ''' </summary>
    Public Property BranchID() As Integer
        Get
            Return _BranchID
        End Get
        Set(ByVal Value As Integer)
            _BranchID = Value
        End Set
    End Property
    Private _CompID As Integer
    Public Property CompID() As Integer
        Get
            Return _CompID
        End Get
        Set(ByVal Value As Integer)
            _CompID = Value
        End Set
    End Property

#End Region
End Class
End Namespace
