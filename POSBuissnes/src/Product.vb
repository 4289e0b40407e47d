' Holds one product's values in read-only fields and passes database work for products, barcodes,
' store quantities, scale items and label or printer settings through to ProductData and
' SettingsProgrameDataAcces. An instance is built once through the long constructor, and then
' SaveProduct, AddUpdateProduct_FromExcel or AddProduct_FromExcel send the stored fields to the
' data layer in the same order. Nearly all the shared methods are one-line forwards. Methods
' without company and branch parameters read PrintCrystalReport.r_CompID and r_BranchID, so those
' shared values must be set before such calls. The shared SubCatID is copied into
' ProductData.SubCatID just before the two GetAllProdect…byQty queries, and AddManufacturingQty is
' the one method with its own loop.
Imports POSDataAccess

Public Class Product

#Region "Inherit(s)"

#End Region

#Region "Member(s)"

    ''' <summary>
    ''' The product id is kept as a String here, but some shared methods below take a product id as
    ''' Integer (GetCostInProdect, QtyNewOut, dtGetProductBarcodeByID2), so callers must convert
    ''' between the two forms.
    ''' </summary>
    Private _pID As String
    Private _pBarcode As String
    Private _pSrlNo As String
    Private _pAName As String
    ''' <summary>
    ''' Unit, category, sub-category and store numbers are stored exactly as given; nothing in this
    ''' class checks them against existing records before they reach ProductData.
    ''' </summary>
    Private _pUnitNo As Integer
    Private _pCatNo As Integer
    Private _pSubCatNo As Integer
    Private _pStoreNo As Integer
    ''' <summary>
    ''' The tax value is stored as a Double; GetTaxId below maps a tax value to its id when a caller
    ''' needs the id instead.
    ''' </summary>
    Private _pTax As Double
    Private _pPrice1 As Double ''SalePrice
    Private _pPrice2 As Double ''SalePrice
    Private _pPrice3 As Double ''SalePrice
    ''' <summary>
    ''' The only quantity held as a Double, and the only field the constructor changes: it is
    ''' rounded to three decimals, while the min, max and start quantities are whole Integers.
    ''' </summary>
    Private _pCurrentQty As Double
    Private _pMinQty As Integer
    Private _pMaxQty As Integer
    Private _pNotes As String
    Private _pStartQnty As Integer
    Private _pCost As Double
    ''' <summary>
    ''' Held as an Integer, although GetPointsFromPro returns points as a Double.
    ''' </summary>
    Private _pPoints As Integer 'Points
    Private _P_Services As Double
    Private _P_Discount As Double
    Private _P_EDesc As String
    ''' <summary>
    ''' Active and visible flags are held as Booleans but exposed as Integers by their properties.
    ''' </summary>
    Private _P_IsActive As Boolean
    Private _P_IsVisible As Boolean
    Private _P_ImagePath As String
    ''' <summary>
    ''' Kept separately from _pCurrentQty; both values are sent on every save.
    ''' </summary>
    Private _Product_Quantity As Integer
    Private _IsScale As Boolean
    Private _UpperDiscount As Double
    ''' <summary>
    ''' The four cost figures below are carried along with _pCost and saved as given; this class
    ''' computes none of them.
    ''' </summary>
    Private _firstCost As Double
    Private _lastcost As Double
    Private _LowerCost As Double
    Private _HeightCost As Double
    Private _DisplayScreenImagePath As String
    Private _Qty2 As String
    Private _SuppID As String
    Private _ValidPeriod As String
    ''' <summary>
    ''' Saved as given; this class never reads the flag itself.
    ''' </summary>
    Private _QtyLessThanZero As Boolean
    Private _DeductedExpense As Boolean
    Private _DateDayCount As String
    ''' <summary>
    ''' This flag and _EBT have no property: the constructor sets them, and the save methods are the
    ''' only code here that reads them.
    ''' </summary>
    Private _RequestID As Boolean
    Private _EBT As Boolean
    ''' <summary>
    ''' Company and branch scope each save made from an instance; unlike _BranchID this field is
    ''' private.
    ''' </summary>
    Private _CompID As Integer
    ''' <summary>
    ''' A public field, so code outside the class can change the branch after construction, and
    ''' SaveProduct and both _FromExcel methods send whatever value it holds at call time.
    ''' </summary>
    Public _BranchID As Integer
#End Region
    ''' <summary>
    ''' Kept as a String with no parsing; its format is whatever the caller passed.
    ''' </summary>
    Public ReadOnly Property DateDayCount() As String
        Get
            Return _DateDayCount
        End Get
    End Property
    ''' <summary>
    ''' Returns the String passed as ValidPeriod, unchanged.
    ''' </summary>
    Public ReadOnly Property ValidPeriod() As String
        Get
            Return _ValidPeriod
        End Get
    End Property
    Public ReadOnly Property QtyLessThanZero() As Boolean
        Get
            Return _QtyLessThanZero
        End Get
    End Property
    ''' <summary>
    ''' Returns the value passed to the constructor as SupplierNo.
    ''' </summary>
    Public ReadOnly Property SuppID() As String
        Get
            Return _SuppID
        End Get
    End Property
    Public ReadOnly Property Qty2() As String
        Get
            Return _Qty2
        End Get
    End Property

#Region "Property(ies)"

    ''' <summary>
    ''' Returns the second image path, kept apart from P_ImagePath.
    ''' </summary>
    Public ReadOnly Property DisplayScreenImagePath() As String
        Get
            Return _DisplayScreenImagePath
        End Get
    End Property

    ''' <summary>
    ''' Read-only like every property here; a changed value needs a new instance or a call to
    ''' ModifyProduct.
    ''' </summary>
    Public ReadOnly Property pID() As String
        Get
            Return _pID
        End Get
    End Property
    Public ReadOnly Property pBarcode() As String
        Get
            Return _pBarcode
        End Get
    End Property
    Public ReadOnly Property pSrlNo() As String
        Get
            Return _pSrlNo
        End Get
    End Property
    Public ReadOnly Property pAName() As String
        Get
            Return _pAName
        End Get
    End Property
    Public ReadOnly Property pUnitNo() As Integer
        Get
            Return _pUnitNo
        End Get
    End Property
    Public ReadOnly Property pCatNo() As Integer
        Get
            Return _pCatNo
        End Get
    End Property
    Public ReadOnly Property pSubCatNo() As Integer
        Get
            Return _pSubCatNo
        End Get
    End Property
    Public ReadOnly Property pStoreNo() As Integer
        Get
            Return _pStoreNo
        End Get
    End Property
    Public ReadOnly Property pTax() As Double
        Get
            Return _pTax
        End Get
    End Property
    ''' <summary>
    ''' Three sale prices are kept side by side; which one a sale uses is decided outside this
    ''' class, for example through the PriceType and SalePriceType parameters below.
    ''' </summary>
    Public ReadOnly Property pPrice1() As Double
        Get
            Return _pPrice1
        End Get
    End Property
    Public ReadOnly Property pPrice2() As Double
        Get
            Return _pPrice2
        End Get
    End Property
    Public ReadOnly Property pPrice3() As Double
        Get
            Return _pPrice3
        End Get
    End Property
    ''' <summary>
    ''' Returns the rounded value, so a product built with 2.34567 reports 2.346 here and saves
    ''' 2.346.
    ''' </summary>
    Public ReadOnly Property pCurrentQty() As Double
        Get
            Return _pCurrentQty
        End Get
    End Property
    Public ReadOnly Property pMinQty() As Integer
        Get
            Return _pMinQty
        End Get
    End Property
    Public ReadOnly Property pMaxQty() As Integer
        Get
            Return _pMaxQty
        End Get
    End Property

    Public ReadOnly Property pNotes() As String
        Get
            Return _pNotes
        End Get
    End Property
    Public ReadOnly Property pStartQnty() As Integer
        Get
            Return _pStartQnty
        End Get
    End Property
    Public ReadOnly Property pCost() As Double
        Get
            Return _pCost
        End Get
    End Property
    Public ReadOnly Property pPoints() As Integer
        Get
            Return _pPoints
        End Get
    End Property
    Public ReadOnly Property P_Services() As Double
        Get
            Return _P_Services
        End Get
    End Property
    Public ReadOnly Property P_Discount() As Double
        Get
            Return _P_Discount
        End Get
    End Property
    Public ReadOnly Property P_EDesc() As String
        Get
            Return _P_EDesc
        End Get
    End Property
    ''' <summary>
    ''' The Boolean field is widened to Integer on return, so True reads as -1 and False as 0;
    ''' callers should test against 0, not against 1.
    ''' </summary>
    Public ReadOnly Property P_IsActive() As Integer
        Get
            Return _P_IsActive
        End Get
    End Property
    ''' <summary>
    ''' Same Boolean-to-Integer widening as P_IsActive: True gives -1.
    ''' </summary>
    Public ReadOnly Property P_IsVisible() As Integer
        Get
            Return _P_IsVisible
        End Get
    End Property
    Public ReadOnly Property P_ImagePath() As String
        Get
            Return _P_ImagePath
        End Get
    End Property

    Public ReadOnly Property Product_Quantity() As Integer
        Get
            Return _Product_Quantity
        End Get
    End Property

    ''' <summary>
    ''' Same widening: a scale item reads as -1 and any other item as 0.
    ''' </summary>
    Public ReadOnly Property IsScale() As Integer
        Get
            Return _IsScale
        End Get
    End Property

    Public ReadOnly Property UpperDiscount() As Double
        Get
            Return _UpperDiscount
        End Get
    End Property
    Public ReadOnly Property firstCost() As Double
        Get
            Return _firstCost
        End Get
    End Property
    ''' <summary>
    ''' Friend, so only code in this assembly can call it; it returns ProductData's table for the
    ''' barcode within the given company and branch.
    ''' </summary>
    Friend Shared Function Get_InformationProduct(ByVal barcode As String, ByVal compId As Integer, ByVal branchId As Integer) As DataTable
        Return ProductData.Get_InformationProduct(barcode, compId, branchId)
    End Function
    Public ReadOnly Property lastcost() As Double
        Get
            Return _lastcost
        End Get
    End Property
    Public ReadOnly Property LowerCost() As Double
        Get
            Return _LowerCost
        End Get
    End Property
    Public ReadOnly Property HeightCost() As Double
        Get
            Return _HeightCost
        End Get
    End Property
    ''' <summary>
    ''' Returns _DeductedExpense widened to Integer, so True gives -1.
    ''' </summary>
    Public ReadOnly Property Deducted_expense() As Integer
        Get
            Return _DeductedExpense
        End Get
    End Property
#End Region

#Region "Constructore(s)"

    ''' <summary>
    ''' Copies each argument into its field and changes only CurrentQty. Many neighbouring
    ''' parameters share a type (Price1 to Price3, firstCost to HeightCost, the Boolean flags), so a
    ''' caller that swaps two of them still compiles and saves wrong data. SupplierNo is stored in
    ''' _SuppID and Deducted_expense in _DeductedExpense.
    ''' </summary>
    Public Sub New(ByVal ID As String, ByVal Barcode As String, ByVal Srl As String, ByVal AName As String, ByVal UnitNo As Integer, ByVal CatNo As Integer, ByVal SubCatNo As Integer, ByVal StoreNo As Integer, ByVal Tax As Double, ByVal Price1 As Double, ByVal Price2 As Double, ByVal Price3 As Double, ByVal CurrentQty As Double, ByVal MinQty As Integer, ByVal MaxQty As Integer,
                    ByVal Notes As String, ByVal StartQty As Integer, ByVal Cost As Double, ByVal points As Integer,
                   ByVal P_Services As Double, ByVal P_Discount As Double, ByVal P_EDesc As String, ByVal P_IsActive As Boolean, ByVal P_IsVisible As Boolean, ByVal P_ImagePath As String, ByVal Product_Quantity As Integer, ByVal IsScale As Boolean, ByVal UpperDiscount As Double, ByVal firstCost As Double, ByVal lastcost As Double, ByVal LowerCost As Double, ByVal HeightCost As Double, ByVal DisplayScreenImagePath As String, ByVal SupplierNo As String, ByVal ValidPeriod As String, ByVal QtyLessThanZero As Boolean, ByVal Deducted_expense As Boolean, DateDayCount As String, EBT As Boolean, RequestID As Boolean, ByVal CompID As Integer, ByVal BranchID As Integer)

        _DisplayScreenImagePath = DisplayScreenImagePath
        _pID = ID
        _pBarcode = Barcode
        _pSrlNo = Srl
        _pAName = AName
        _pUnitNo = UnitNo
        _pCatNo = CatNo
        _pSubCatNo = SubCatNo
        _pStoreNo = StoreNo
        _pTax = Tax
        _pPrice1 = Price1
        _pPrice2 = Price2
        _pPrice3 = Price3
        ' Math.Round with no mode uses round-half-to-even at three decimals, so 2.34567 is stored
        ' as 2.346 and 5.1234 as 5.123.
        _pCurrentQty = Math.Round(CurrentQty, 3)
        _pMinQty = MinQty
        _pMaxQty = MaxQty
        _pNotes = Notes
        _pStartQnty = StartQty
        _pCost = Cost
        _pPoints = points

        _P_Services = P_Services
        _P_Discount = P_Discount
        _P_EDesc = P_EDesc
        _P_IsActive = P_IsActive
        _P_IsVisible = P_IsVisible
        _P_ImagePath = P_ImagePath
        _Product_Quantity = Product_Quantity
        _IsScale = IsScale
        _UpperDiscount = UpperDiscount
        _firstCost = firstCost
        _lastcost = lastcost
        _LowerCost = LowerCost
        _HeightCost = HeightCost
        _SuppID = SupplierNo
        _ValidPeriod = ValidPeriod
        _QtyLessThanZero = QtyLessThanZero
        _DeductedExpense = Deducted_expense
        _DateDayCount = DateDayCount
        _EBT = EBT
        _RequestID = RequestID

        ' Company and branch come last and are stored without change; each save sends them as its
        ' final two arguments.
        _CompID = CompID
        _BranchID = BranchID


    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' Sends every stored field, in constructor order, to ProductData.AddProduct and returns that
    ''' result as an untyped Object. The quantity sent is the rounded one from the constructor.
    ''' </summary>
    Public Function SaveProduct()
        Return ProductData.AddProduct(_pID, _pBarcode, _pSrlNo, _pAName, _pUnitNo, _pCatNo, _pSubCatNo, _pStoreNo, _pTax, _pPrice1, _pPrice2, _pPrice3, _pCurrentQty, _pMinQty, _pMaxQty, _pNotes, _pStartQnty, _pCost,
                                         _pPoints, _P_Services, _P_Discount, _P_EDesc, _P_IsActive, _P_IsVisible, _P_ImagePath, _Product_Quantity, _IsScale, _UpperDiscount, _firstCost, _lastcost, _LowerCost, _HeightCost, _DisplayScreenImagePath, _SuppID, _ValidPeriod, _QtyLessThanZero, _DeductedExpense, _DateDayCount, _EBT, _RequestID, _CompID, _BranchID)

    End Function

    ''' <summary>
    ''' Sub-category and category default to -1 when omitted, and the two final arguments to
    ''' ProductData are always -1 rather than values from the caller.
    ''' </summary>
    Public Shared Function ImportFromExcel(ByVal WithTax As Boolean, ByVal PriceType As Integer, ByVal ShowZeroQty As Boolean, Optional ByVal Sub_CatNo As Integer = -1, Optional ByVal P_Cat_No As Integer = -1) As DataTable
        Return ProductData.ImportFromExcel(WithTax, PriceType, ShowZeroQty, Sub_CatNo, P_Cat_No, -1, -1)
    End Function

    ''' <summary>
    ''' Table and field names are passed as text; when WhereSatement is omitted, ProductData gets an
    ''' empty string.
    ''' </summary>
    Public Shared Function GetMaxNo(ByVal TabelName As String, ByVal FeildName As String, Optional ByVal WhereSatement As String = "")
        Return ProductData.GetMaxNo(TabelName, FeildName, WhereSatement)
    End Function

    ''' <summary>
    ''' Shared, so it takes every value as a parameter and not from an instance; pCurrentQty is
    ''' therefore passed without the three-decimal rounding the constructor applies. Returns
    ''' ProductData.UpdateProduct's Boolean.
    ''' </summary>
    Public Shared Function ModifyProduct(ByVal pID As String, ByVal pBarcode As String, ByVal pSrl As String, ByVal pAName As String, ByVal pUnitNo As Integer, ByVal pCatNo As Integer, ByVal pSubCatNo As Integer, ByVal pStoreNo As Integer, ByVal pTax As Double, ByVal pPrice1 As Double, ByVal pPrice2 As Double, ByVal pPrice3 As Double, ByVal pCurrentQty As Double, ByVal pMinQty As Integer, ByVal pMaxQty As Integer,
                                          ByVal pNotes As String, ByVal pStartQnty As Integer, ByVal pCost As Double, ByVal pPoint As Integer,
                                        ByVal P_Services As Double, ByVal P_Discount As Double, ByVal P_EDesc As String, ByVal P_IsActive As Boolean, ByVal P_IsVisible As Boolean, ByVal P_ImagePath As String, ByVal Product_Quantity As Integer, ByVal IsScale As Boolean, ByVal UpperDiscount As Double, ByVal firstCost As Double, ByVal lastcost As Double, ByVal LowerCost As Double, ByVal HeightCost As Double, ByVal DisplayScreenImagePath As String, ByVal SupplierNo As String, ByVal ValidPeriod As String, ByVal QtyLessThanZero As Boolean, ByVal Deducted_expense As Boolean, DateDayCount As String, EBT As Boolean, RequestID As Boolean, ByVal CompID As Integer, ByVal BranchID As Integer) As Boolean
        Return ProductData.UpdateProduct(pID, pBarcode, pSrl, pAName, pUnitNo, pCatNo, pSubCatNo, pStoreNo, pTax, pPrice1, pPrice2, pPrice3, pCurrentQty, pMinQty, pMaxQty, pNotes, pStartQnty, pCost, pPoint,
                                         P_Services, P_Discount, P_EDesc, P_IsActive, P_IsVisible, P_ImagePath, Product_Quantity, IsScale, UpperDiscount, firstCost, lastcost, LowerCost, HeightCost, DisplayScreenImagePath, SupplierNo, ValidPeriod, QtyLessThanZero, Deducted_expense, DateDayCount, EBT, RequestID, CompID, BranchID)

    End Function

    ''' <summary>
    ''' Returns ProductData.DeleteProduct's Integer result for the id in that company and branch.
    ''' </summary>
    Public Shared Function RemoveProduct(ByVal pID As String, ByVal CompID As Integer, ByVal BranchID As Integer) As Integer
        Return ProductData.DeleteProduct(pID, CompID, BranchID)
    End Function

    ''' <summary>
    ''' Returns a DataSet; GetProductInformations_ByID2 below takes the same arguments but calls a
    ''' different ProductData query.
    ''' </summary>
    Public Shared Function GetProductInformations_ByID(ByVal pID As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet
        Return ProductData.SelectProductInformations_ByID(pID, CompID, BranchID)
    End Function

    ''' <summary>
    ''' Clears the extra barcodes of one product; UpdateAdditionalBarcode and
    ''' GetListOfAdditionalBarcode below work on the same product id, company and branch.
    ''' </summary>
    Public Shared Function DeleteAdditionalBarcode(ByVal pID As String, ByVal CompID As Integer, ByVal BranchID As Integer) As Boolean
        Return ProductData.DeleteAdditionalBarcode(pID, CompID, BranchID)
    End Function

    ''' <summary>
    ''' The extra barcodes arrive as one String and are handed to ProductData unchanged; this method
    ''' returns nothing to report success.
    ''' </summary>
    Public Shared Sub UpdateAdditionalBarcode(ByVal pID As String, ByVal AddBarcode_Arr As String, ByVal CompID As Integer, ByVal BranchID As Integer)
        ProductData.UpdateAdditionalBarcode(pID, AddBarcode_Arr, CompID, BranchID)
    End Sub

    Public Shared Function GetListOfAdditionalBarcode(ByVal pID As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return ProductData.GetListOfAdditionalBarcode(pID, CompID, BranchID)
    End Function

    ''' <summary>
    ''' Returns the table ProductData finds for the barcode; TestIfMainProduct and TestMainBarcode
    ''' run their own ProductData queries on a barcode.
    ''' </summary>
    Public Shared Function TestAdditionalCode(ByVal Barcode As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return ProductData.TestAdditionalCode(Barcode, CompID, BranchID)
    End Function
    Public Shared Function TestIfMainProduct(ByVal Barcode As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return ProductData.TestIfMainProduct(Barcode, CompID, BranchID)
    End Function
    Public Shared Function GetProductInformations_ByID2(ByVal pID As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet
        Return ProductData.SelectProductInformations_ByID2(pID, CompID, BranchID)
    End Function

    Public Shared Function GetProductInformations_ByBarCode(ByVal pBarCode As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet
        Return ProductData.SelectProductInformations_ByBarCode(pBarCode, CompID, BranchID)
    End Function

    ''' <summary>
    ''' Unlike its neighbours, it passes no company or branch, only the barcode.
    ''' </summary>
    Public Shared Function SelectProductCurrentQTY_ByBarCode(ByVal pBarCode As String) As DataSet
        Return ProductData.SelectProductCurrentQTY_ByBarCode(pBarCode)
    End Function

    Public Shared Function GetProductInformations_ByDetailsID(ByVal catNo As Integer, ByVal subcatNo As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet
        Return ProductData.SelectProductInformations_ByDetailsID(catNo, subcatNo, CompID, BranchID)
    End Function
    ''' <summary>
    ''' Parameters have no declared type, so they are Object and reach ProductData as passed; this
    ''' returns the stored EBT and request values that have no property on an instance.
    ''' </summary>
    Public Shared Function GetProductETBRequestId(ByVal P_ID, ByVal CompID, ByVal BranchID) As DataTable
        Return ProductData.GetProductETBRequestId(P_ID, CompID, BranchID)
    End Function

    ''' <summary>
    ''' No return type is declared, so the DataSet-style result comes back as Object; TOP is passed
    ''' through as the row limit argument.
    ''' </summary>
    Public Shared Function GetProductInformations_ByDetailsID_OrderByID(ByVal catNo As Integer, ByVal subcatNo As Integer, ByVal TOP As Integer, ByVal CompId As Integer, ByVal BranchId As Integer)
        Return ProductData.SelectProductInformations_ByDetailsID_OrderByID(catNo, subcatNo, TOP, CompId, BranchId)
    End Function
    Public Shared Function SelectProductInformations_ByDetailsID_OrderByDesc(catNo As Integer, subcatNo As Integer, TOP As Integer, CompID As Integer, BranchID As Integer) As DataSet
        Return ProductData.SelectProductInformations_ByDetailsID_OrderByDesc(catNo, subcatNo, TOP, CompID, BranchID)
    End Function

    ''' <summary>
    ''' Same category filters as the two methods above, without a TOP argument.
    ''' </summary>
    Public Shared Function SelectTop1ProductInformations_ByDetailsID(ByVal catNo As Integer, ByVal subcatNo As Integer, ByVal CompId As Integer, ByVal BranchId As Integer) As DataSet
        Return ProductData.SelectTop1ProductInformations_ByDetailsID(catNo, subcatNo, CompId, BranchId)
    End Function

    ''' <summary>
    ''' Takes no company or branch; the serial comes from ProductData alone.
    ''' </summary>
    Public Shared Function GetLastSrl_Product() As Integer
        Return ProductData.SelectLastSrl_Product()
    End Function

    ''' <summary>
    ''' Company and branch come from PrintCrystalReport's shared values at call time, not from the
    ''' caller.
    ''' </summary>
    Public Shared Function SearchProduct(ByVal pName As String) As DataSet
        Return ProductData.SearchProductByName(pName, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    ''' <summary>
    ''' Shared across all callers with a default of 0; GetAllProdectCreatedbyQty and
    ''' GetAllProdectNotCreatedbyQty copy it into ProductData.SubCatID, so it must be set before
    ''' either is called.
    ''' </summary>
    Public Shared Property SubCatID As Integer = 0
    ''' <summary>
    ''' Writes Cat_ID, not SubCatID, into ProductData.SubCatID before querying; the value stays
    ''' there after the call, so a later ProductData query that reads it sees this one (0 if Cat_ID
    ''' was omitted).
    ''' </summary>
    Public Shared Function dtGetScaleItem(ByVal CompanyIncludeTax As Boolean, ByVal SalePriceType As Integer, ByVal ScaleClass As Integer, Optional Cat_ID As Integer = 0) As DataTable
        ProductData.SubCatID = Cat_ID
        Return ProductData.dtGetScaleItem(CompanyIncludeTax, SalePriceType, ScaleClass)
    End Function
    ''' <summary>
    ''' Checks the barcode within the company and branch held in PrintCrystalReport.
    ''' </summary>
    Public Shared Function CheckBarcode(ByVal Bacode As String) As DataTable
        Return ProductData.CheckBarcode(Bacode, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    ''' <summary>
    ''' The export methods below forward the tax flag, price type and scale class and take company
    ''' and branch from PrintCrystalReport; ExportToExcel2 instead takes them as parameters.
    ''' </summary>
    Public Shared Function dtGetScaleItemTransfer(ByVal CompanyIncludeTax As Boolean, ByVal SalePriceType As Integer, ByVal ScaleClass As Integer) As DataTable
        Return ProductData.dtGetScaleItemTransfer(CompanyIncludeTax, SalePriceType, ScaleClass, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    Public Shared Function ExportToExcel(ByVal CompanyIncludeTax As Boolean, ByVal SalePriceType As Integer, ByVal ScaleClass As Integer) As DataTable
        Return ProductData.ExportToExcel(CompanyIncludeTax, SalePriceType, ScaleClass, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    ''' <summary>
    ''' SC is passed through unchanged as the fourth argument.
    ''' </summary>
    Public Shared Function ExportToExcelSC(ByVal CompanyIncludeTax As Boolean, ByVal SalePriceType As Integer, ByVal ScaleClass As Integer, ByVal SC As Integer) As DataTable
        Return ProductData.ExportToExcelSC(CompanyIncludeTax, SalePriceType, ScaleClass, SC, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function ExportToExcelMotex(ByVal CompanyIncludeTax As Boolean, ByVal SalePriceType As Integer, ByVal ScaleClass As Integer, ByVal SC As Integer) As DataTable
        Return ProductData.ExportToExcelMotex(CompanyIncludeTax, SalePriceType, ScaleClass, SC, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    ''' <summary>
    ''' Each label setting method below hands its single untyped argument to the same-named method
    ''' of SettingsProgrameDataAcces.
    ''' </summary>
    Public Shared Function printCompanyOnLabel(ByVal company) As String
        SettingsProgrameDataAcces.printCompanyOnLabel(company)

    End Function
    ''' <summary>
    ''' Forwards with no arguments and no result.
    ''' </summary>
    Public Shared Sub FixPurchase()
        SettingsProgrameDataAcces.FixPurchase()


    End Sub
    Public Shared Function printBarcodeOnLabel(ByVal barcode) As String
        SettingsProgrameDataAcces.printBarcodeOnLabel(barcode)

    End Function
    Public Shared Function printCodeOnLabel(ByVal code) As String
        SettingsProgrameDataAcces.printCodeOnLabel(code)

    End Function
    Public Shared Function printPhoneNoOnLabel(ByVal phoneNo) As String
        SettingsProgrameDataAcces.printPhoneNoOnLabel(phoneNo)

    End Function
    Public Shared Function printNoteOnLabel(ByVal note) As String
        SettingsProgrameDataAcces.printNoteOnLabel(note)

    End Function
    Public Shared Function printPrintOnSaveOnLabel(ByVal printOnSave) As String
        SettingsProgrameDataAcces.printPrintOnSaveOnLabel(printOnSave)

    End Function

    Public Shared Function printPriceOnLabel(ByVal price) As String
        SettingsProgrameDataAcces.printPriceOnLabel(price)

    End Function
    Public Shared Function printProductNameOnLabel(ByVal pName) As String
        SettingsProgrameDataAcces.printProductNameOnLabel(pName)

    End Function
    ''' <summary>
    ''' PrinterNameA10 and PrinterNameA4 hand their argument to the same-named settings methods.
    ''' </summary>
    Public Shared Function PrinterNameA10(ByVal A10) As String
        SettingsProgrameDataAcces.PrinterNameA10(A10)
    End Function
    Public Shared Function PrinterNameA4(ByVal A4) As String
        SettingsProgrameDataAcces.PrinterNameA4(A4)
    End Function
    ''' <summary>
    ''' Returns the settings as a plain Array, so callers read items by index.
    ''' </summary>
    Public Shared Function GetAllPrinterSettings() As Array
        Return SettingsProgrameDataAcces.GetAllPrinterSettings()
    End Function
    ''' <summary>
    ''' Untyped parameters: id, company and branch reach ProductData as Object.
    ''' </summary>
    Public Shared Function dtGetProductBarcodeByID(ByVal P_ID, ByVal CompID, ByVal BranchID) As DataTable
        Return ProductData.dtGetProductBarcodeByID(P_ID, CompID, BranchID)
    End Function
    ''' <summary>
    ''' Takes no company or branch; selectCompnayPhoneNo and selectCompnayService below do the same.
    ''' </summary>
    Public Shared Function selectCompnayName() As String
        Return ProductData.selectCompnayName()
    End Function
    Public Shared Function selectCompnayPhoneNo() As String
        Return ProductData.selectCompnayPhoneNo()
    End Function
    ''' <summary>
    ''' Returns product data together with its tax value as a DataTable.
    ''' </summary>
    Public Shared Function SelectProductInformationsAndTaxValue_ByID(ByVal pID As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return ProductData.SelectProductInformationsAndTaxValue_ByID(pID, CompID, BranchID)
    End Function
    Public Shared Function sGetProductEnglishDesc_ByBarcode(ByVal ItemBarcode As String, ByVal CompID As Integer, ByVal BranchID As Integer) As String
        Return ProductData.sGetProductEnglishDesc_ByBarcode(ItemBarcode, CompID, BranchID)
    End Function
    ''' <summary>
    ''' Adds an item from a short set of values instead of a full Product. Here the sub-category
    ''' comes before the category, the reverse of the constructor's order, so callers moving code
    ''' between the two must swap them.
    ''' </summary>
    Public Shared Function AddItemsII(ByVal P_ID As String, _
                                     ByVal P_BarCode As String, _
                                     ByVal p_ADesc As String, _
                                     ByVal P_UnitNo As Integer, _
                                     ByVal P_SubCatNo As Integer, _
                                     ByVal P_CatNo As Integer, _
                                     ByVal P_Tax As Double, _
                                     ByVal P_Price1 As Double, _
                                     ByVal P_Current_Qnty As Double, _
                                     ByVal P_Cost As Double, _
                                     ByVal P_EDesc As String, _
                                     ByVal isScaleItem As Boolean, _
                                     ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return ProductData.AddItemsII(P_ID, _
                                              P_BarCode, _
                                              p_ADesc, _
                                              P_UnitNo, _
                                              P_SubCatNo, _
                                              P_CatNo, _
                                              P_Tax, _
                                              P_Price1, _
                                              P_Current_Qnty, _
                                              P_Cost, _
                                              P_EDesc, _
                                              isScaleItem, CompID, BranchID)

    End Function
    ''' <summary>
    ''' Passes all nine filters, including supplier and store, straight through.
    ''' </summary>
    Public Shared Function SelectProductCostInformations(ByVal WithTax As Boolean, ByVal PriceType As Integer, ByVal ShowZeroQty As Boolean, ByVal P_Cat_No As Integer, ByVal M_No As Integer, ByVal Sup_ID As Integer, ByVal StoreNo As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return ProductData.SelectProductCostInformations(WithTax, PriceType, ShowZeroQty, P_Cat_No, M_No, Sup_ID, StoreNo, CompID, BranchID)
    End Function
    ''' <summary>
    ''' Same flags as SelectProductCostInformations but filtered by one code, with company and
    ''' branch from PrintCrystalReport.
    ''' </summary>
    Public Shared Function SelectProductCostInformationsBycode(ByVal WithTax As Boolean, ByVal PriceType As Integer, ByVal ShowZeroQty As Boolean, ByVal Bcode As String) As DataTable
        Return ProductData.SelectProductCostInformationsBycode(WithTax, PriceType, ShowZeroQty, Bcode, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function SelectProdectBycat(ByVal Sub_Cat As Integer, ByVal CompId As Integer, ByVal BranchId As Integer) As DataTable
        Return ProductData.SelectProdectBycat(Sub_Cat, CompId, BranchId)
    End Function
    ''' <summary>
    ''' Company and branch come from PrintCrystalReport here, whereas
    ''' SelectMaterialinventoriesByBarcodID takes them as parameters.
    ''' </summary>
    Public Shared Function SelectMaterialinventories(ByVal StoreNo As Integer, ByVal WithTax As Boolean, ByVal PriceType As Integer, ByVal P_Cat_No As Integer, ByVal M_No As Integer) As DataTable
        Return ProductData.SelectMaterialinventories(StoreNo, WithTax, PriceType, P_Cat_No, M_No, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    ''' <summary>
    ''' Store quantities for the company and branch held in PrintCrystalReport.
    ''' </summary>
    Public Shared Function SelectQtyFromStore(ByVal StoreNo As Integer) As DataTable
        Return ProductData.SelectQtyFromStore(StoreNo, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    Public Shared Function SelectMaterialinventoriesByBarcodID(ByVal ItemBarcode As String, ByVal StoreNo As Integer, ByVal WithTax As Boolean, ByVal PriceType As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return ProductData.SelectMaterialinventoriesByBarcodID(ItemBarcode, StoreNo, WithTax, PriceType, CompID, BranchID)
    End Function


    'Helper Update Current Quantity item=Purchase
    Public Shared Function UpdateCurrentQuantityProduct(ByVal p_BarCode As String,
                                      ByVal P_Current_Qnty As Double, ByVal StoreNo As Integer, ByVal LastCost As Double, ByVal CompID As Integer, ByVal BranchID As Integer)
        ' The quantity reaches the data layer unrounded, as in UpdateStartQtyProduct.
        Return ProductData.UpdateCurrentQuantityProduct(p_BarCode,
                                                       P_Current_Qnty, StoreNo, LastCost, CompID, BranchID)
    End Function
    'Helper Update Start Quantity 
    Public Shared Function UpdateStartQtyProduct(ByVal p_BarCode As String,
                                      ByVal P_Start_Qty As Double, ByVal CompID As Integer, ByVal BranchID As Integer)
        ' The start quantity arrives as a Double, while an instance keeps _pStartQnty as an
        ' Integer.
        Return ProductData.UpdateStartQtyProduct(p_BarCode,
                                                       P_Start_Qty, CompID, BranchID)
    End Function

    ''' <summary>
    ''' Price, cost and tax arrive as Strings and are passed on without conversion. When omitted,
    ''' the two dates are the default Date value and Cmb_BranchSelected is 0.
    ''' </summary>
    Public Shared Function UpdatePriceAndCostProduct(ByVal p_BarCode As String,
                                    ByVal SalePrice As String,
                                    ByVal Cost As String,
                                      ByVal TaxPer As String, ByVal P_Current_Qnty As Double, ByVal P_ID As String, ByVal OldCheck As Integer, ByVal PADesc As String, ByVal ValidPeriod As String, ByVal PriceSale2 As Double, ByVal CompID As Integer, ByVal BranchID As Integer, Optional ByVal FromDate1 As Date = Nothing, Optional ByVal ToDate2 As Date = Nothing, Optional ByVal Cmb_BranchSelected As Integer = 0)
        Return ProductData.UpdatePriceAndCostProduct(p_BarCode,
                                                      SalePrice,
                                                   Cost, TaxPer, P_Current_Qnty, P_ID, OldCheck, PADesc, ValidPeriod, PriceSale2, CompID, BranchID, FromDate1, ToDate2, Cmb_BranchSelected)
    End Function
    ''' <summary>
    ''' Qty is a String, and the four trailing arguments to ProductData are always 0.
    ''' </summary>
    Public Shared Function UpdateQtyAndCostProduct(ByVal p_BarCode As String,
                                     ByVal Qty As String, ByVal FromStoreNo As Integer, ByVal ToStoreNo As Integer, ByVal CompID As Integer, ByVal BranchID As Integer)
        Return ProductData.UpdateQtyAndCostProduct(p_BarCode,
                                                      Qty, FromStoreNo, ToStoreNo, CompID, BranchID, 0, 0, 0, 0)
    End Function

    ''' <summary>
    ''' UpdateProductBYbarcodAltrativStore below does the same with a store number added.
    ''' </summary>
    Public Shared Function UpdateProductBYbarcodAltrativ(ByVal p_BarCode As String,
                                      ByVal P_Current_Qnty As Double, ByVal P_Cost As Double, ByVal CompID As Integer, ByVal BranchID As Integer)
        Return ProductData.UpdateProductBYbarcodAltrativ(p_BarCode,
                                                       P_Current_Qnty, P_Cost, CompID, BranchID)
    End Function
    Public Shared Function UpdateProductBYbarcodAltrativStore(ByVal p_BarCode As String,
                                     ByVal P_Current_Qnty As Double, ByVal P_Cost As Double, ByVal StoreNo As Integer, ByVal CompID As Integer, ByVal BranchID As Integer)
        Return ProductData.UpdateProductBYbarcodAltrativStore(p_BarCode,
                                                       P_Current_Qnty, P_Cost, StoreNo, CompID, BranchID)
    End Function
    ''' <summary>
    ''' The leading underscores name parameters, not the instance fields, because the method is
    ''' Shared. Val reads the leading number of each quantity, so "12abc" becomes 12 and "abc"
    ''' becomes 0; the price goes through unconverted.
    ''' </summary>
    Public Shared Function InsertEncryptProducts(ByVal _pID, ByVal _pPrice3, ByVal _Qty2, ByVal _Qty3)
        Return ProductData.AddEncryptProduct(_pID, _pPrice3, Val(_Qty2), Val(_Qty3), PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    ''' <summary>
    ''' Maps a tax value to its id via ProductData.
    ''' </summary>
    Public Shared Function GetTaxId(ByVal TaxVal As Double) As Integer
        Return ProductData.GetTaxId(TaxVal)
    End Function
    ''' <summary>
    ''' Same conversions as InsertEncryptProducts: Val on both quantities, price unchanged.
    ''' </summary>
    Public Shared Function UpdateEncryptProducts(ByVal _pID, ByVal _pPrice3, ByVal _Qty2, ByVal _Qty3)
        Return ProductData.UpdateEncryptProduct(_pID, _pPrice3, Val(_Qty2), Val(_Qty3), PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    ''' <summary>
    ''' Company and branch come from PrintCrystalReport.
    ''' </summary>
    Public Shared Function GetEncryptProducts(ByVal _pID)
        Return ProductData.GetEncryptProducts(_pID, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    ''' <summary>
    ''' The sub-category number is taken as a String here and forwarded unchanged with the prefix.
    ''' </summary>
    Public Shared Function GetMaxBarcode(ByVal PrvSt As String, ByVal SubCatNo As String, ByVal CompID As Integer, ByVal BranchID As Integer)
        Return ProductData.GetMaxBarcode(PrvSt, SubCatNo, CompID, BranchID)
    End Function

    Public Shared Function SelectProductBalance(ByVal pID As String) As DataSet
        Return ProductData.SelectProductBalance(pID, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    ''' <summary>
    ''' Store, date range and product go through; company and branch come from PrintCrystalReport.
    ''' </summary>
    Public Shared Function SelectProductTransaction(ByVal pID As String, ByVal StoreNo As Integer, ByVal FromDate As Date, ByVal ToDate As Date) As DataSet
        Return ProductData.SelectProductTransaction(pID, StoreNo, FromDate, ToDate, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    ''' <summary>
    ''' WithTax is an Integer here, unlike the Boolean flags elsewhere.
    ''' </summary>
    Public Shared Function GetSuppliersCompare(pID As String, ByVal FromDate As Date, ByVal ToDate As Date, ByVal StoreNo As Integer, ByVal WithTax As Integer) As DataSet
        Return ProductData.GetSuppliersCompare(pID, FromDate, ToDate, StoreNo, WithTax, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    ''' <summary>
    ''' English and second descriptions are updated together with the price for the barcode.
    ''' </summary>
    Public Shared Function UpdatePrice(ByVal p_BarCode As String,
                                   ByVal SalePrice As String, ByVal EnDesk As String, ByVal ArDesk As String, ByVal CompID As Integer, ByVal BranchID As Integer)
        Return ProductData.UpdatePrice(p_BarCode,
                                                   SalePrice, EnDesk, ArDesk, CompID, BranchID)
    End Function
    ''' <summary>
    ''' The price is a String, the tax value a Double; both go to ProductData unchanged.
    ''' </summary>
    Public Shared Function UpdatePriceFromInvoice(ByVal p_BarCode As String,
                                  ByVal SalePrice As String, ByVal PriceType As Integer, ByVal Tax_Value As Double, ByVal CompID As Integer, ByVal BranchID As Integer)
        Return ProductData.UpdatePriceFromInvoice(p_BarCode,
                                                 SalePrice, PriceType, Tax_Value, CompID, BranchID)
    End Function


    ''' <summary>
    ''' Takes company and branch as parameters, while DeleteZeroQty below reads them from
    ''' PrintCrystalReport.
    ''' </summary>
    Public Shared Function DeleteZeroCost(ByVal CompID As Integer, ByVal BranchID As Integer)
        Return ProductData.DeleteZeroCost(CompID, BranchID)
    End Function
    Public Shared Function DeleteZeroQty()
        Return ProductData.DeleteZeroQty(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    ''' <summary>
    ''' The service value is applied within the PrintCrystalReport company and branch.
    ''' </summary>
    Public Shared Function UpdateService(ByVal SrvVal As Double)
        Return ProductData.UpdateService(SrvVal, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    ''' <summary>
    ''' Returns 1 if every row was processed without an exception and 0 otherwise. An empty table
    ''' returns 1 with no updates. The table must have "Barcode" and "Quantity" columns; a missing
    ''' column or a Nothing table throws inside the Try and returns 0.
    ''' </summary>
    Public Shared Function AddManufacturingQty(ByVal dt As DataTable, ByVal CompID As Integer, ByVal BranchID As Integer)
        ' Starts at success; only the Catch sets it to 0.
        Dim result = 1
        Try
            ' Each row is one manufactured item and its quantity.
            For I As Integer = 0 To dt.Rows.Count - 1
                ' Looks up the related items for this barcode; the returned rows must carry
                ' "Barcod_Altrat" and "Quntity" columns.
                Dim dtDiscreption As DataTable = RelatedMaterialOfProduct.GetSubProductBarcodCount(dt.Rows(I)("Barcode"))
                If dtDiscreption.Rows.Count > 0 Then

                    For J As Integer = 0 To dtDiscreption.Rows.Count - 1
                        ' Each related item is updated by the made quantity times its per-unit
                        ' quantity: a row with Quantity 3 and related rows with Quntity 2 and 0.5
                        ' sends 6 and 1.5.
                        ProductData.UpdateAltrativbyManufacturingQty(dtDiscreption.Rows(J)("Barcod_Altrat"), Val(dt.Rows(I)("Quantity")) * Val(dtDiscreption.Rows(J)("Quntity")), CompID, BranchID)
                    Next

                End If
                ' The made item itself is updated after its related items, using Quantity alone.
                ProductData.UpdateProductManufacturingQty(dt.Rows(I)("Barcode"), Val(dt.Rows(I)("Quantity")), CompID, BranchID)
            Next


        Catch ex As Exception
            result = 0
        End Try
        Return result
    End Function

    ''' <summary>
    ''' The barcode is taken as an Integer and scoped by PrintCrystalReport's company and branch.
    ''' </summary>
    Public Shared Function SelectQtyFromAlternative(ByVal P_Barcod As Integer) As DataTable
        Return ProductData.SelectQtyFromAlternative(P_Barcod, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    Public Shared Function ExportToExcel2(ByVal CompanyIncludeTax As Boolean, ByVal SalePriceType As Integer, ByVal ScaleClass As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return ProductData.ExportToExcel2(CompanyIncludeTax, SalePriceType, ScaleClass, CompID, BranchID)
    End Function

    ''' <summary>
    ''' Invoice and point numbers are Strings; company and branch come from PrintCrystalReport.
    ''' </summary>
    Public Shared Function UpdatePrintInvoice(ByVal Invoice_No As String, ByVal point_No As String)
        Return ProductData.UpdatePrintInvoice(Invoice_No, point_No, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    ''' <summary>
    ''' Sub-category and category default to -1 when omitted; the next method takes the same
    ''' arguments but runs a different ProductData query.
    ''' </summary>
    Public Shared Function SelectProductCostInformationsToExcel(ByVal WithTax As Boolean, ByVal PriceType As Integer, ByVal ShowZeroQty As Boolean, ByVal CompID As Integer, ByVal BranchID As Integer, Optional ByVal Sub_CatNo As Integer = -1, Optional ByVal P_Cat_No As Integer = -1) As DataTable
        Return ProductData.SelectProductCostInformationsToExcel(WithTax, PriceType, ShowZeroQty, CompID, BranchID, Sub_CatNo, P_Cat_No)
    End Function

    Public Shared Function SelectProductInfoAllBarcodeToExcel(ByVal WithTax As Boolean, ByVal PriceType As Integer, ByVal ShowZeroQty As Boolean, ByVal CompID As Integer, ByVal BranchID As Integer, Optional ByVal Sub_CatNo As Integer = -1, Optional ByVal P_Cat_No As Integer = -1) As DataTable
        Return ProductData.SelectProductInfoAllBarcodeToExcel(WithTax, PriceType, ShowZeroQty, CompID, BranchID, Sub_CatNo, P_Cat_No)
    End Function

    ''' <summary>
    ''' The same flags with no category filters.
    ''' </summary>
    Public Shared Function SelectProductCostInformationsToExcel2(ByVal WithTax As Boolean, ByVal PriceType As Integer, ByVal ShowZeroQty As Boolean, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return ProductData.SelectProductCostInformationsToExcel2(WithTax, PriceType, ShowZeroQty, CompID, BranchID)
    End Function

    ''' <summary>
    ''' Store quantities are whole Integers here, unlike the Double current quantity on a product.
    ''' </summary>
    Public Shared Function UpdatetMultQTy(ByVal Barcode As String, ByVal Store_No As Integer, ByVal NewQty As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return ProductData.UpdatetMultQTy(Barcode, Store_No, NewQty, CompID, BranchID)
    End Function


    Public Shared Function getMultQTy(ByVal Barcode As String, ByVal Store_No As Integer, ByVal CompID As Integer, ByVal BranchID As Integer)
        Return ProductData.getMultQTy(Barcode, Store_No, CompID, BranchID)
    End Function

    ''' <summary>
    ''' Adds a store quantity row with its cost.
    ''' </summary>
    Public Shared Function InsertMulteQty(ByVal Barcode As String, ByVal Store_No As Integer, ByVal NewQty As Integer, ByVal cost As Double, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return ProductData.InsertMulteQty(Barcode, Store_No, NewQty, cost, CompID, BranchID)
    End Function
    Public Shared Function Exel(ByVal Sub_Cat_ID As Integer, ByVal mainCat As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet
        Return ProductData.Exel(Sub_Cat_ID, mainCat, CompID, BranchID)
    End Function
    ''' <summary>
    ''' MasterStore defaults to False when omitted and is forwarded last.
    ''' </summary>
    Public Shared Function QtyInStore(ByVal P_SubCat_No As Integer, ByVal Cat_No As Integer, Optional ByVal MasterStore As Boolean = False) As DataSet
        Return ProductData.QtyInStore(P_SubCat_No, Cat_No, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID, MasterStore)
    End Function
    ''' <summary>
    ''' Store and barcode are scoped by PrintCrystalReport's company and branch.
    ''' </summary>
    Public Shared Function AvaragP(ByVal Store As Integer, ByVal Barcod As String) As DataSet
        Return ProductData.AvaragP(Store, Barcod, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)

    End Function
    ''' <summary>
    ''' QtyOneStore, QtyNew, QtyNewOut and QtyNew2 pass no company or branch, only their own
    ''' arguments.
    ''' </summary>
    Public Shared Function QtyOneStore(ByVal Branch As Integer, ByVal D1 As Date, ByVal D2 As Date) As DataSet
        Return ProductData.QtyOneStore(Branch, D1, D2)
    End Function
    Public Shared Function QtyNew(ByVal Branch As Integer) As DataSet
        Return ProductData.QtyNew(Branch)

    End Function
    Public Shared Function QtyNewOut(ByVal Pid As Integer) As DataSet
        Return ProductData.QtyNewOut(Pid)
    End Function
    Public Shared Function QtyNew2(ByVal Pid As Integer) As DataSet
        Return ProductData.QtyNew2(Pid)
    End Function

    ''' <summary>
    ''' CreateTaleScal, InsertTableScal, DeleteTableScal, SelectScal and DELETEScal forward to the
    ''' same-named ProductData methods with no company or branch; only CreateTaleScal returns an
    ''' Integer, and InsertTableScal's four parameters are untyped.
    ''' </summary>
    Public Shared Function CreateTaleScal() As Integer
        Return ProductData.CreateTaleScal()
    End Function
    Public Shared Sub InsertTableScal(ByVal type, ByVal No, ByVal Name, ByVal Price)
        ProductData.InsertTableScal(type, No, Name, Price)
    End Sub
    Public Shared Sub DeleteTableScal()
        ProductData.DeleteTableScal()
    End Sub
    Public Shared Function SelectScal() As DataTable
        Return ProductData.SelectScal()
    End Function
    Public Shared Sub DELETEScal()
        ProductData.DELETEScal()
    End Sub

    ''' <summary>
    ''' Scale unit data for one product id within the company and branch.
    ''' </summary>
    Public Shared Function SelectScalUnit(ByVal PID As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return ProductData.SelectScalUnit(PID, CompID, BranchID)
    End Function

    Public Shared Function GetMultQtyByStore(ByVal StoreNo As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return ProductData.GetMultQtyByStore(StoreNo, CompID, BranchID)
    End Function


    ''' <summary>
    ''' Returns exactly what GetBranchByStore returns; both call ProductData.GetBranchByStore with
    ''' the same untyped store number.
    ''' </summary>
    Public Shared Function GetBranchByStoreGetAllProdectNotCreatedbyQty(ByVal StoreNo) As DataTable
        Return ProductData.GetBranchByStore(StoreNo)
    End Function
    Public Shared Function GetBranchByStore(ByVal StoreNo) As DataTable
        Return ProductData.GetBranchByStore(StoreNo)
    End Function
    ''' <summary>
    ''' Takes no arguments, company or branch.
    ''' </summary>
    Public Shared Function GetStoreInMultQty() As DataTable
        Return ProductData.GetStoreInMultQty()
    End Function

    Public Shared Function GetCostInProdect(ByVal P_ID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return ProductData.GetCostInProdect(P_ID, CompID, BranchID)
    End Function
    ''' <summary>
    ''' Copies the shared SubCatID into ProductData first, so the filter is whatever a caller last
    ''' assigned to Product.SubCatID, or 0.
    ''' </summary>
    Public Shared Function GetAllProdectCreatedbyQty(ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        ProductData.SubCatID = SubCatID
        Return ProductData.GetAllProdectCreatedbyQty(CompID, BranchID)
    End Function
    ''' <summary>
    ''' Same SubCatID copy as the method above, before the opposite query.
    ''' </summary>
    Public Shared Function GetAllProdectNotCreatedbyQty(ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        ProductData.SubCatID = SubCatID
        Return ProductData.GetAllProdectNotCreatedbyQty(CompID, BranchID)
    End Function
    ''' <summary>
    ''' Deletealter, InsertAlter and GetProdectAlter forward with untyped parameters; only
    ''' InsertAlter passes a company and branch.
    ''' </summary>
    Public Shared Function Deletealter(ByVal P_Barcode) As Integer
        Return ProductData.Deletealter(P_Barcode)

    End Function
    Public Shared Function InsertAlter(ByVal P_Barcode, ByVal BarcodAlter, ByVal CompID, ByVal BranchID) As Integer
        Return ProductData.InsertAlter(P_Barcode, BarcodAlter, CompID, BranchID)

    End Function
    Public Shared Function GetProdectAlter(ByVal P_ID) As DataTable

        Return ProductData.GetProdectAlter(P_ID)
    End Function
    Public Shared Function dtGetProductBarcodeByID2(ByVal P_ID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return ProductData.dtGetProductBarcodeByID2(P_ID, CompID, BranchID)
    End Function

    ''' <summary>
    ''' GetProdectAnti, InsertAnti and Deleteanti take no company or branch.
    ''' </summary>
    Public Shared Function GetProdectAnti(ByVal P_ID) As DataTable

        Return ProductData.GetProdectAnti(P_ID)
    End Function
    Public Shared Function InsertAnti(ByVal P_Barcode, ByVal BarcodAnti) As Integer
        Return ProductData.InsertAnti(P_Barcode, BarcodAnti)

    End Function
    Public Shared Function Deleteanti(ByVal P_Barcode) As Integer
        Return ProductData.Deleteanti(P_Barcode)

    End Function
    ''' <summary>
    ''' Same name pattern as dtGetProductBarcodeByID2, but the id is a String here.
    ''' </summary>
    Public Shared Function dtGetProductBarcodeByID22(ByVal P_ID As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return ProductData.dtGetProductBarcodeByID22(P_ID, CompID, BranchID)
    End Function
    Public Shared Function dtGetProductJard(ByVal P_ID As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return ProductData.dtGetProductJard(P_ID, CompID, BranchID)
    End Function

    ''' <summary>
    ''' Minus takes the source store and Blus the target store; nothing here ties the two calls
    ''' together, so a caller doing both must handle one of them failing.
    ''' </summary>
    Public Shared Function UpdateTransMultQTyMinus(ByVal Barcode As String, ByVal FromStore As Integer, ByVal NewQty As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return ProductData.UpdateTransMultQTyMinus(Barcode, FromStore, NewQty, CompID, BranchID)
    End Function
    Public Shared Function UpdateTransMultQTyBlus(ByVal Barcode As String, ByVal ToStore As Integer, ByVal NewQty As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return ProductData.UpdateTransMultQTyBlus(Barcode, ToStore, NewQty, CompID, BranchID)
    End Function
    ''' <summary>
    ''' Looks up one barcode's row for one store.
    ''' </summary>
    Public Shared Function GetMultiStoreByBarcodeAndStore(ByVal Barcode As String, ByVal StoreNo As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return ProductData.GetMultiStoreByBarcodeAndStore(Barcode, StoreNo, CompID, BranchID)
    End Function

    ''' <summary>
    ''' Returns the start quantity data for a barcode as a DataTable.
    ''' </summary>
    Public Shared Function GetStartQtyy(ByVal Barcode As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return ProductData.GetStartQtyy(Barcode, CompID, BranchID)
    End Function

    ''' <summary>
    ''' Returns points as a Double.
    ''' </summary>
    Public Shared Function GetPointsFromPro(ByVal Barcode As String, ByVal CompID As Integer, ByVal BranchID As Integer) As Double
        Return ProductData.GetPointsFromPro(Barcode, CompID, BranchID)
    End Function
    ''' <summary>
    ''' Returns an Integer, not a DataTable, despite the prefix.
    ''' </summary>
    Public Shared Function dtGetProductTaxByID(ByVal Barcode As String, ByVal CompID As Integer, ByVal BranchID As Integer) As Integer
        Return ProductData.dtGetProductTaxByID(Barcode, CompID, BranchID)
    End Function
    Public Shared Function dtGetDtAllPId(ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return ProductData.dtGetDtAllPId(CompID, BranchID)
    End Function
    Public Shared Function selectCompnayService() As String
        Return ProductData.selectCompnayService()
    End Function
    Public Shared Function TestMainBarcode(ByVal Barcode As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return ProductData.TestMainBarcode(Barcode, CompID, BranchID)
    End Function
    ''' <summary>
    ''' Sends every stored field to ProductData.AddUpdateProduct_FromExcel in the same order
    ''' SaveProduct uses.
    ''' </summary>
    Public Function AddUpdateProduct_FromExcel()
        Return ProductData.AddUpdateProduct_FromExcel(_pID, _pBarcode, _pSrlNo, _pAName, _pUnitNo, _pCatNo, _pSubCatNo, _pStoreNo, _pTax, _pPrice1, _pPrice2, _pPrice3, _pCurrentQty, _pMinQty, _pMaxQty, _pNotes, _pStartQnty, _pCost,
                                         _pPoints, _P_Services, _P_Discount, _P_EDesc, _P_IsActive, _P_IsVisible, _P_ImagePath, _Product_Quantity, _IsScale, _UpperDiscount, _firstCost, _lastcost, _LowerCost, _HeightCost, _DisplayScreenImagePath, _SuppID, _ValidPeriod, _QtyLessThanZero, _DeductedExpense, _DateDayCount, _EBT, _RequestID, _CompID, _BranchID)
    End Function
    ''' <summary>
    ''' Calls the same ProductData method with the same arguments as AddUpdateProduct_FromExcel, so
    ''' the two give the same result.
    ''' </summary>
    Public Function AddProduct_FromExcel()
        Return ProductData.AddUpdateProduct_FromExcel(_pID, _pBarcode, _pSrlNo, _pAName, _pUnitNo, _pCatNo, _pSubCatNo, _pStoreNo, _pTax, _pPrice1, _pPrice2, _pPrice3, _pCurrentQty, _pMinQty, _pMaxQty, _pNotes, _pStartQnty, _pCost,
                                        _pPoints, _P_Services, _P_Discount, _P_EDesc, _P_IsActive, _P_IsVisible, _P_ImagePath, _Product_Quantity, _IsScale, _UpperDiscount, _firstCost, _lastcost, _LowerCost, _HeightCost, _DisplayScreenImagePath, _SuppID, _ValidPeriod, _QtyLessThanZero, _DeductedExpense, _DateDayCount, _EBT, _RequestID, _CompID, _BranchID)
    End Function
    ''' <summary>
    ''' Takes company and branch as parameters and returns nothing.
    ''' </summary>
    Public Shared Sub DeleteOldProducts(ByVal CompID As Integer, ByVal BranchID As Integer)
        ProductData.DeleteOldProducts(CompID, BranchID)
    End Sub
    ''' <summary>
    ''' Diff is passed unchanged as a Double, with no rounding.
    ''' </summary>
    Public Shared Function UpdateProductQty(ByVal p_BarCode As String, ByVal Diff As Double, ByVal CompID As Integer, ByVal BranchID As Integer)
        Return ProductData.UpdateProductQty(p_BarCode, Diff, CompID, BranchID)

    End Function
    ''' <summary>
    ''' The image paths, folder names and login values are passed through as given, and the Boolean
    ''' result comes from ProductData.
    ''' </summary>
    Public Shared Function TransferImageToServer(ByVal ImagePath As String, ByVal SubFolder As String, ByVal MainFolder As String, ByVal ImgNam As String, ByVal FtpUserName As String, ByVal FtpURL As String, ByVal FtpPwd As String, ByVal PathTransfer As String) As Boolean
        Return ProductData.TransferImageToServer(ImagePath, SubFolder, MainFolder, ImgNam, FtpUserName, FtpURL, FtpPwd, PathTransfer)

    End Function

#End Region

End Class
