' Forwards flavor inserts, updates, deletes, searches and max-number queries to one
' POSDataAccess.Flavors object that each instance of this class creates for itself. Only
' Get_InformationLayer is shared and calls the data class without an instance. The search methods
' pass the caller's where and order text through unchanged. Insert and the tree search carry
' company and branch IDs, while update, plain search and single delete do not.
Imports System.Data
Imports System.Data.SqlClient
Imports POSDataAccess


Public Class Flavors

    ''' <summary>
    ''' Fully qualified because inside this class the bare name Flavors means this business class,
    ''' so New Flavors would build the wrong type.
    ''' </summary>
    Dim FlavorObj As New POSDataAccess.Flavors

    ''' <summary>
    ''' ExtraLevel defaults to an empty string when omitted and is always passed on, so the data
    ''' layer always receives all twenty-two values.
    ''' </summary>
    Public Function Flavors_Insert(ByVal F_ID As Integer, ByVal P_ID As String, ByVal F_Layer As Integer, ByVal F_ADesc As String, ByVal F_EDesc As String, ByVal F_Cost As Double, ByVal F_IsActive As Boolean, ByVal F_IsVisible As Boolean, ByVal F_ImagePath As String, ByVal F_Min_Qnty As Integer, ByVal F_Max_Qnty As Integer, ByVal F_Current_Qnty As Integer, ByVal F_Points As Integer, ByVal F_Price As Double, ByVal F_AnotherItems As Boolean, ByVal F_Barcode As String, ByVal ShowInPurchases As Integer, ByVal CompID As Integer, ByVal BranchID As Integer, ByVal RequiredFlavor As Integer, ByVal MaximumFlavor As Integer, Optional ByVal ExtraLevel As String = "")
        'Insert new Flavors 
        Return FlavorObj.Flavors_Insert(F_ID, P_ID, F_Layer, F_ADesc, F_EDesc, F_Cost, F_IsActive, F_IsVisible, F_ImagePath, F_Min_Qnty, F_Max_Qnty, F_Current_Qnty, F_Points, F_Price, F_AnotherItems, F_Barcode, ShowInPurchases, CompID, BranchID, RequiredFlavor, MaximumFlavor, ExtraLevel)
    End Function
    ''' <summary>
    ''' Takes no company or branch ID, unlike insert; RequiredFlavor and MaximumFlavor come last in
    ''' the same relative order.
    ''' </summary>
    Public Function Flavors_Update(ByVal F_ID As Integer, ByVal P_ID As String, ByVal F_Layer As Integer, ByVal F_ADesc As String, ByVal F_EDesc As String, ByVal F_Cost As Double, ByVal F_IsActive As Boolean, ByVal F_IsVisible As Boolean, ByVal F_ImagePath As String, ByVal F_Min_Qnty As Integer, ByVal F_Max_Qnty As Integer, ByVal F_Current_Qnty As Integer, ByVal F_Points As Integer, ByVal F_Price As Double, ByVal F_AnotherItems As Boolean, ByVal F_Barcode As String, ByVal ShowInPurchases As Integer, ByVal RequiredFlavor As Integer, ByVal MaximumFlavor As Integer) As Boolean
        FlavorObj.Flavors_Update(F_ID, P_ID, F_Layer, F_ADesc, F_EDesc, F_Cost, F_IsActive, F_IsVisible, F_ImagePath, F_Min_Qnty, F_Max_Qnty, F_Current_Qnty, F_Points, F_Price, F_AnotherItems, F_Barcode, ShowInPurchases, RequiredFlavor, MaximumFlavor)
    End Function

    Public Function Flavors_Delete(ByVal F_ID As Integer) As Integer
        FlavorObj.Flavors_Delete(F_ID)
    End Function
    ''' <summary>
    ''' MyWhere and MyOrder are handed to the data layer as given; their expected shape is decided
    ''' there.
    ''' </summary>
    Public Function Flavors_Search(ByVal MyWhere As String, ByVal MyOrder As String) As DataSet
        'return dataset
        Return FlavorObj.Flavors_Search(MyWhere, MyOrder)
    End Function
    ''' <summary>
    ''' The table, field and where text go straight to FlavorGetMaxNo, and the Object result must be
    ''' converted by the caller.
    ''' </summary>
    Public Function GetMaxNo(ByVal TabelName As String, ByVal FeildName As String, ByVal WhereSatement As String, ByVal CompID As Integer, ByVal BranchID As Integer) As Object
        Return FlavorObj.FlavorGetMaxNo(TabelName, FeildName, WhereSatement, CompID, BranchID)
    End Function

    Public Function Flavors_SelectSubCat(ByVal MyWhere As String, ByVal MyOrder As String) As DataSet
        'Selet FlavorSubCategories
        Return FlavorObj.Flavors_SelectSubCat(MyWhere, MyOrder)
    End Function
    ''' <summary>
    ''' Adds CompID, BranchID and CatID to the where and order text that the data layer's tree
    ''' search receives.
    ''' </summary>
    Public Function Flavors_SearchForTree(ByVal MyWhere As String, ByVal MyOrder As String, ByVal CompID As Integer, ByVal BranchID As Integer, ByVal CatID As Integer) As DataSet
        Return FlavorObj.Flavors_SearchTree(MyWhere, MyOrder, CompID, BranchID, CatID)

    End Function

    Public Function Flavors_FlavLayerForProduct(ByVal MyWhere As String, ByVal MyOrder As String) As DataSet

        Return FlavorObj.Flavors_LayerForProduct(MyWhere, MyOrder)
    End Function


    ''' <summary>
    ''' Deletes by product ID and layer within one company and branch, rather than by a single
    ''' flavor ID.
    ''' </summary>
    Public Function PublicFlavors_Delete(ByVal P_ID As String, ByVal F_Layer As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As Integer
        FlavorObj.PublicFlavors_Delete(P_ID, F_Layer, CompID, BranchID)
    End Function

    Public Function Get_MaximumFlavor(ByVal P_Id As String, ByVal F_layer As Integer) As Integer

    End Function

    Public Function Get_RequiredFlavor(ByVal P_Id As String, ByVal F_layer As Integer) As Integer


    End Function

    ''' <summary>
    ''' Shared, so it can be called without creating FlavorObj.
    ''' </summary>
    Public Shared Function Get_InformationLayer(ByVal layerNo As Integer, ByVal sNewBarcode As String) As DataTable
        Return POSDataAccess.Flavors.Get_InformationLayer(layerNo, sNewBarcode)
    End Function
End Class
