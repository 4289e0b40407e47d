Imports System.Data.SqlClient
Imports POSDataAccess

''' <summary>
''' A product barcode linked to an alternative barcode and a quantity. Values are set only through
''' the constructor, and the shared members pass their work on to RelatedMaterialOfProductDataAcces.
''' </summary>
Public Class RelatedMaterialOfProduct

    ''' <summary>
    ''' This is the main barcode. Like Barcod_Altrat and Quntity, it is set only in the constructor
    ''' and read through the properties.
    ''' </summary>
    Private P_Barcod As String
    ReadOnly Property PBarcod() As String
        Get
            Return P_Barcod
        End Get
    End Property

    Private Barcod_Altrat As String
    ReadOnly Property BarcodAltrat() As String
        Get
            Return Barcod_Altrat
        End Get
    End Property


    ''' <summary>
    ''' Held as a Double, so fractional quantities are kept.
    ''' </summary>
    Private Quntity As Double
    ''' <summary>
    ''' Here the property carries the underscore and the field does not, the reverse of the two
    ''' pairs above.
    ''' </summary>
    ReadOnly Property _Quntity() As Double
        Get
            Return Quntity
        End Get
    End Property


    ''' <summary>
    ''' Inside this constructor the parameter _Quntity hides the property of the same name, so the
    ''' assignment below reads the argument.
    ''' </summary>
    Sub New(ByVal Barcod As String, ByVal BarcodAltart As String, ByVal _Quntity As Double)
        P_Barcod = Barcod
        Barcod_Altrat = BarcodAltart
        Quntity = _Quntity
    End Sub


    ''' <summary>
    ''' Untyped parameters are Object, so any value reaches the data layer without conversion here.
    ''' </summary>
    Shared Function addBarcod(ByVal P_Barcod, ByVal Barcod_Altrat, ByVal Quntity, ByVal Sub_Cat_ID) As Boolean
        ' Company and branch are appended from PrintCrystalReport, and the data layer's result is
        ' returned as a Boolean.
        Return RelatedMaterialOfProductDataAcces.addBarcod(P_Barcod, Barcod_Altrat, Quntity, Sub_Cat_ID, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Shared Function updateBorcod(ByVal P_Barcod, ByVal Barcod_Altrat, ByVal Quntity, ByVal Sub_Cat_ID)
        ' Unlike addBarcod, no company or branch is passed. No return type is declared, so the
        ' result comes back as Object.
        Return RelatedMaterialOfProductDataAcces.updateBorcod(P_Barcod, Barcod_Altrat, Quntity, Sub_Cat_ID)
    End Function

    Shared Function DeleteBarcod(ByVal P_Barcod)
        ' DeleteBarcod is given the P_Barcod value, with company and branch appended.
        Return RelatedMaterialOfProductDataAcces.DeleteBarcod(P_Barcod, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    Shared Function selectBarcod(ByVal P_Barcod As String) As DataTable
        Return RelatedMaterialOfProductDataAcces.selectBarcod(P_Barcod, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    Shared Function GetProduct() As DataTable
        Return RelatedMaterialOfProductDataAcces.GetProduct(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Shared Function GetSubProduct(ByVal P_Barcod As String) As DataTable
        Return RelatedMaterialOfProductDataAcces.GetSubProduct(P_Barcod, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Shared Function GetSubProductStore(ByVal P_Barcod As String, ByVal StoreNo As Integer) As DataTable
        ' StoreNo is passed but company and branch are not, unlike GetSubProduct.
        Return RelatedMaterialOfProductDataAcces.GetSubProductStore(P_Barcod, StoreNo)
    End Function

    ''' <summary>
    ''' Runs on the caller's connection and transaction. The insert therefore commits or rolls back
    ''' with the rest of the invoice, and the caller keeps ownership of both objects.
    ''' </summary>
    Shared Function addAltrativProduct(ByVal Inv_No As Integer, ByVal Item_Barcode As String, ByVal Unit_Price As Double, ByVal Qty As Double,
             ByVal Item_Cost As Double, ByVal Tax_Per As Double, ByVal serial As Boolean, ByVal Products_Desc As String,
             ByVal Service_Per As Double, ByVal Sub_Cat_ID As Integer, ByVal Sell_Price As Double, ByVal Barcod As String, ByVal conn As SqlConnection,
             ByVal tra As SqlTransaction) As Boolean
        ' The invoice line values are passed in order, then conn and tra, then company and branch
        ' last.
        Return RelatedMaterialOfProductDataAcces.addAltrativProduct(Inv_No, Item_Barcode, Unit_Price, Qty, Item_Cost, Tax_Per, serial, Products_Desc, Service_Per, Sub_Cat_ID, Sell_Price, Barcod, conn, tra, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Shared Function DeleteAltrativeBarcod(ByVal Barcod_Altrat As String)
        ' This is keyed on the alternative barcode, while DeleteBarcod is given the main one.
        Return RelatedMaterialOfProductDataAcces.DeleteAltrativeBarcod(Barcod_Altrat, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    Shared Function selectProduct_ByBarcodAltrative(ByVal Barcod_Altrat As String)
        ' No return type is declared, so the data layer's result reaches callers as Object.
        Return RelatedMaterialOfProductDataAcces.selectProduct_ByBarcodAltrative(Barcod_Altrat, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Shared Function selectRelatedProductByBarcod(ByVal P_Barcod As String) As DataTable
        Return RelatedMaterialOfProductDataAcces.selectRelatedProductByBarcod(P_Barcod, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    Shared Function GetSubProductBarcod_Altrat(ByVal Barcod_Altrat As String) As DataTable
        Return RelatedMaterialOfProductDataAcces.GetSubProductBarcod_Altrat(Barcod_Altrat, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Shared Function selectSubGroup_ByBarcodAltrative(ByVal P_Barcod As String)
        ' The P_Barcod argument is forwarded as is, with company and branch appended.
        Return RelatedMaterialOfProductDataAcces.selectSubGroup_ByBarcodAltrative(P_Barcod, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    ''' <summary>
    ''' Counts are returned as a DataTable, not as a number.
    ''' </summary>
    Shared Function GetSubProductBarcodCount(ByVal Barcod As String) As DataTable

        ' Callers read the count from the rows of the returned table.
        Return RelatedMaterialOfProductDataAcces.GetSubProductBarcodCount(Barcod, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
End Class
