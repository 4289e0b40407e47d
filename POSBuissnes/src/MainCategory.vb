' Wraps the MainCategoryData data layer for main categories, each with a number and two
' descriptions (CatADesc and CatEDesc). SaveMainCategory writes a constructed instance. All other
' operations are shared and take company and branch from the caller, with two exceptions:
' Check_MainCategoryOrdeByID takes the branch from PrintCrystalReport.r_BranchID, and
' SelectAll_MainCategoryOrdeByDes takes neither.
Imports POSDataAccess.MainCategoryData
Imports POSDataAccess
Public Class MainCategory

    Private _CatID As Integer
    Private _CatADesc As String
    Private _CatEDesc As String
    Private _CompID As Integer
    ''' <summary>
    ''' Public, unlike the other fields, so callers can change the branch after construction and
    ''' before SaveMainCategory.
    ''' </summary>
    Public _BranchID As Integer

    Public ReadOnly Property CatID() As Integer
        Get
            Return _CatID
        End Get
    End Property

    Public ReadOnly Property CatADesc() As String
        Get
            Return _CatADesc
        End Get
    End Property

    Public ReadOnly Property CatEDesc() As String
        Get
            Return _CatEDesc
        End Get
    End Property

    Public Sub New(ID As Integer, ADesc As String, EDesc As String, CompID As Integer, BranchID As Integer)
        _CatID = ID
        _CatADesc = ADesc
        _CatEDesc = EDesc
        _BranchID = BranchID
        _CompID = CompID
    End Sub

    Public Shared Function Check_MainCategoryOrdeByID(CompId As Integer, MainID As Integer) As DataTable
        ' The branch comes from PrintCrystalReport.r_BranchID, not from a parameter, and the data
        ' call takes it between the company and the category number.
        Return MainCategoryData.Check_MainCategoryOrdeByID(CompId, PrintCrystalReport.r_BranchID, MainID)
    End Function

    Public Function SaveMainCategory() As Integer
        ' Passes the constructor's values in the order number, descriptions, company, branch.
        Return AddMainCategory(_CatID, _CatADesc, _CatEDesc, _CompID, _BranchID)
    End Function

    ''' <summary>
    ''' Changes the two descriptions of the category of this number in this company and branch only.
    ''' </summary>
    Public Shared Function ModifyMainCategory(catID As Integer, catADesc As String, catEDesc As String, CompId As Integer, BranchId As Integer) As Object
        ' The data call takes the branch before the descriptions and the company last, so the
        ' arguments are reordered here. Keep that order if either signature changes.
        ModifyMainCategory = UpdateMainCategory(catID, BranchId, catADesc, catEDesc, CompId)
    End Function

    Public Shared Function RemoveMainCategory(catID As Integer, CompId As Integer, BranchId As Integer) As Object
        RemoveMainCategory = DeleteMainCategory(catID, CompId, BranchId)
    End Function

    ''' <summary>
    ''' Returns the data layer's DataSet unchanged for the given company and branch.
    ''' </summary>
    Public Shared Function GetAll_MainCategoryInformations(CompId As Integer, BranchId As Integer) As DataSet
        Return SelectAll_MainCategoryInformations(CompId, BranchId)
    End Function

    Public Shared Function SelectAll_MainCategoryOrdeByID(CompId As Integer, BranchId As Integer) As DataSet
        Return POSDataAccess.MainCategoryData.SelectAll_MainCategoryOrdeByID(CompId, BranchId)
    End Function

    Public Shared Function SelectAll_MainCategoryOrdeByDes() As DataSet
        Return POSDataAccess.MainCategoryData.SelectAll_MainCategoryOrdeByDes()
    End Function

    Public Shared Function GetMainCategoryInformations_ByID(CatID As Integer, CompID As Integer, BranchID As Integer) As DataSet
        Return SelectMainCategoryInformations_ByID(CatID, CompID, BranchID)
    End Function

    Public Shared Function GetLastSrl_MainCategory(CompId As Integer, BranchId As Integer) As Integer
        Return SelectLastSrl_MainCategory(CompId, BranchId)
    End Function

    Public Shared Function CheckChild(MainCatID As Integer, CompId As Integer, BranchId As Integer) As Integer
        CheckChild = CheckMainCatChild(MainCatID, CompId, BranchId)
    End Function
    ''' <summary>
    ''' Two overloads. The second adds a sub category number, and both return the data layer's
    ''' DataTable unchanged.
    ''' </summary>
    Public Shared Function GetLastImportItem(CompID As Integer, BranchID As Integer) As DataTable
        Return POSDataAccess.MainCategoryData.GetLastImportItem(CompID, BranchID)
    End Function
    Public Shared Function GetLastImportItem(CompID As Integer, BranchID As Integer, SubCatID As Integer) As DataTable
        Return POSDataAccess.MainCategoryData.GetLastImportItem(CompID, BranchID, SubCatID)
    End Function
End Class
