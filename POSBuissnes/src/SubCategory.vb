' Represents one sub-category with its display, printer and visibility settings, and passes its
' writes and lookups to SubCategoryData. SaveSubCategory inserts the values given to the
' constructor. ModifySubCategory and RemoveSubCategory are shared and take the key and all values
' as arguments. Unlike Store, most lookups take the company and branch as explicit parameters;
' only the invoice lookup reads them from PrintCrystalReport. Both writes also send a time window
' that covers the current day.
Imports System.Data.SqlClient
Imports POSDataAccess

Public Class SubCategory
    Private _SubCatID As Integer
    Private _SubCatAName, _SubCatEName As String
    Private _CatNo As Integer
    Private _SubCatImage As String
    Private _SubCatPrinter As String
    Private _SecondaryPrinter As String
    Private _IsCombo As Boolean
    Private _MainCategory_ID As Integer
    Private _IsVisible As Boolean
    Private _ScreenNo As String
    Private _ShowType As Integer
    Private _IsVisibleInPurchases As Boolean
    ''' <summary>
    ''' Declared with Dim, so it is private; only the constructor sets it and only SaveSubCategory
    ''' reads it.
    ''' </summary>
    Dim _CompID As Integer

    ''' <summary>
    ''' A public field, so callers can change the branch after construction and before
    ''' SaveSubCategory sends it.
    ''' </summary>
    Public _BranchID As Integer
    Public ReadOnly Property SubCatID() As Integer
        Get
            Return _SubCatID
        End Get
    End Property

    Public ReadOnly Property IsVisible() As Boolean
        Get
            Return _IsVisible
        End Get
    End Property
    Public ReadOnly Property IsVisibleInPurchases() As Boolean
        Get
            Return _IsVisibleInPurchases
        End Get
    End Property
    Public ReadOnly Property SubCatAName() As String
        Get
            Return _SubCatAName
        End Get
    End Property

    Public ReadOnly Property SubCatEName() As String
        Get
            Return _SubCatEName
        End Get
    End Property

    Public ReadOnly Property CatNo() As Integer
        Get
            Return _CatNo
        End Get
    End Property
    Public ReadOnly Property SubCatImage() As String
        Get
            Return _SubCatImage
        End Get
    End Property
    Public ReadOnly Property SubCatPrinter() As String
        Get
            Return _SubCatPrinter
        End Get
    End Property


    Public ReadOnly Property SecondaryPrinter() As String
        Get
            Return _SecondaryPrinter
        End Get
    End Property

    Public ReadOnly Property IsCombo() As Boolean
        Get
            Return _IsCombo
        End Get
    End Property

    Public ReadOnly Property MainCategory_ID() As Integer
        Get
            Return _MainCategory_ID
        End Get
    End Property

    ''' <summary>
    ''' Values are stored exactly as given, with no checks, so an empty name or a zero CatNo reaches
    ''' the data layer unchanged.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal AName As String, ByVal EName As String, ByVal CatNo As Integer, ByVal SubCatImage As String,
                   ByVal SubCatPrinter As String, ByVal SecondaryPrinter As String,
                   ByVal IsCombo As Boolean, ByVal MainCategory_ID As Integer, ByVal IsVisible As Boolean, ByVal IsVisibleInPurchases As Boolean, ByVal CompID As Integer, ByVal BranchID As Integer)
        _SubCatID = ID
        _SubCatAName = AName
        _SubCatEName = EName
        _CatNo = CatNo
        _SubCatImage = SubCatImage
        _SubCatPrinter = SubCatPrinter
        _SecondaryPrinter = SecondaryPrinter
        _IsCombo = IsCombo
        _MainCategory_ID = MainCategory_ID
        _IsVisible = IsVisible
        _IsVisibleInPurchases = IsVisibleInPurchases
        _CompID = CompID
        _BranchID = BranchID
    End Sub

    ''' <summary>
    ''' No return type is declared, so the result of AddSubCategory comes back as Object. The last
    ''' two arguments bound today: Date.Today is midnight at the start of the day, and
    ''' AddDays(1).AddSeconds(-1) is 23:59:59 on that same day.
    ''' </summary>
    Public Function SaveSubCategory()
        Return SubCategoryData.AddSubCategory(_SubCatID, _SubCatAName, _SubCatEName, _CatNo, _SubCatImage, _SubCatPrinter, _SecondaryPrinter, _IsCombo, _MainCategory_ID, _IsVisible, _IsVisibleInPurchases, _CompID, _BranchID, Date.Today, Date.Today.AddDays(1).AddSeconds(-1))
    End Function

    Public Shared Function ModifySubCategory(ByVal subCatID As Integer, ByVal subCatAName As String, ByVal subCatEName As String, ByVal catNo As Integer, ByVal SubCatImage As String, ByVal SubCatPrinter As String, ByVal SecondaryPrinter As String, ByVal IsCombo As Boolean, ByVal MainCategory_ID As Integer, ByVal IsVisible As Boolean, ByVal IsVisibleInPurchases As Boolean, ByVal CompId As Integer, ByVal BranchId As Integer)
        ' Uses the same start and end of the current day as SaveSubCategory. They are computed
        ' again at call time, so a call made just after midnight gets the new day.
        Return SubCategoryData.UpdateSubCategory(subCatID, subCatAName, subCatEName, catNo, SubCatImage, SubCatPrinter, SecondaryPrinter, IsCombo, MainCategory_ID, IsVisible, IsVisibleInPurchases, CompId, BranchId, Date.Today, Date.Today.AddDays(1).AddSeconds(-1))
    End Function

    ''' <summary>
    ''' CompId comes before the sub-category ID here, the reverse of the other lookups in this
    ''' class.
    ''' </summary>
    Public Shared Function Check_SubCategoryByID(CompId As Integer, Sub_Cat_ID As Integer) As DataTable
        Return SubCategoryData.Check_SubCategoryByID(CompId, Sub_Cat_ID)
    End Function


    Public Shared Function RemoveSubCategory(ByVal subCatID As Integer, CompId As Integer, BranchId As Integer)
        Return SubCategoryData.DeleteSubCategory(subCatID, CompId, BranchId)
    End Function

    Public Shared Function GetAll_SubCategoryInformations(CompId As Integer, BranchId As Integer) As DataTable
        Return SubCategoryData.SelectAll_SubCategoryInformations(CompId, BranchId)
    End Function
    Public Shared Function GetSubCategoryInformations_ByID(ByVal subCatID As Integer, CompId As Integer, BranchId As Integer) As DataSet
        Return SubCategoryData.SelectSubCategoryInformations_ByID(subCatID, CompId, BranchId)
    End Function

    Public Shared Function GetSubCategoryInformationsNew_ByID(ByVal subCatID As Integer, CompId As Integer, BranchId As Integer) As DataSet
        Return SubCategoryData.SelectSubCategoryInformationsNew_ByID(subCatID, CompId, BranchId)
    End Function

    Public Shared Function GetSubCategoryInformations_ByMainCatID(ByVal MainCatID As Integer, CompId As Integer, BranchId As Integer) As DataSet
        Return SubCategoryData.SelectSubCategoryInformations_ByMainCatID(MainCatID, CompId, BranchId)
    End Function

    ''' <summary>
    ''' This variant and the ones just before and after it differ only in which SubCategoryData
    ''' query they call; each takes the main category, company and branch.
    ''' </summary>
    Public Shared Function SelectSubCategoryInformations_ByMainCatIDOrderByID(ByVal MainCatID As Integer, CompId As Integer, BranchId As Integer) As DataSet
        Return SubCategoryData.SelectSubCategoryInformations_ByMainCatIDOrderByID(MainCatID, CompId, BranchId)
    End Function

    Public Shared Function SelectSubCategoryInformations_ByMainCatIDOrderByDesc(ByVal MainCatID As Integer, CompId As Integer, BranchId As Integer) As DataSet
        Return SubCategoryData.SelectSubCategoryInformations_ByMainCatIDOrderByDesc(MainCatID, CompId, BranchId)
    End Function


    Public Shared Function GetLastSrl_SubCategory(CompID As Integer, BranchID As Integer) As Integer
        Return SubCategoryData.SelectLastSrl_SubCategory(CompID, BranchID)
    End Function


    ''' <summary>
    ''' InvoiceNumber and PosNo are untyped, so any value passes through to SubCategoryData as
    ''' Object. The company and branch come from PrintCrystalReport.
    ''' </summary>
    Public Shared Function GetAll_SubCategoryInformationsFromInvoice(ByVal InvoiceNumber, ByVal PosNo) As DataTable
        Return SubCategoryData.GetAll_SubCategoryInformationsFromInvoice(InvoiceNumber, PosNo, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function SelectSubCategoryInformations_ByMainCatID_FormSubCat(ByVal MainCatID As Integer, CompId As Integer, BranchId As Integer) As DataSet
        Return SubCategoryData.SelectSubCategoryInformations_ByMainCatID_FormSubCat(MainCatID, CompId, BranchId)
    End Function


End Class
