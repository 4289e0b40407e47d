''' <summary>
''' The product members that POSBuissnes's Product calls and the other ProductData files lack: lookups by
''' id and barcode, quantities in and out, the scale export table (ScaleExport), stores of the
''' multi-store quantities, alternative (ProdactAlter) and excluded (ProdactAnti) items.
''' </summary>
Partial Public Class ProductData

    ''' <summary>
    ''' The query filters by barcode, company and branch, so an empty table means the barcode has no
    ''' product in that branch.
    ''' </summary>
    Public Shared Function TestIfMainProduct(ByVal Barcode As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return Fill("SELECT P_ID, P_Barcode, P_ADesc, P_EDesc FROM Products WHERE P_Barcode = @Barcode AND CompID = @CompID AND BranchID = @BranchID", "@Barcode", Barcode, "@CompID", CompID, "@BranchID", BranchID)
    End Function

    Public Shared Function SelectProductInformations_ByID2(ByVal pID As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet
        Dim ds As New DataSet
        ' P_ID is cast to text and compared with pID as a string, so the match is exact text: "12"
        ' finds product 12 but "012" or " 12" finds nothing.
        ds.Tables.Add(Fill("SELECT * FROM Products WHERE CAST(P_ID AS nvarchar(50)) = @PID AND CompID = @CompID AND BranchID = @BranchID", "@PID", pID, "@CompID", CompID, "@BranchID", BranchID))
        Return ds
    End Function

    Public Shared Function SelectProductCurrentQTY_ByBarCode(ByVal pBarCode As String) As DataSet
        Dim ds As New DataSet
        ' There is no company or branch condition, so one row comes back for each branch that
        ' holds the barcode, each with its own quantity.
        ds.Tables.Add(Fill("SELECT P_ID, P_Barcode, P_Current_Qnty FROM Products WHERE P_Barcode = @Barcode", "@Barcode", pBarCode))
        Return ds
    End Function

    ''' <summary>The next product serial number.</summary>
    Public Shared Function SelectLastSrl_Product() As Integer
        ' ISNULL turns the MAX of an empty table into 0, so the first product gets 1; with a
        ' highest serial of 57 the result is 58. The maximum is taken across every company and
        ' branch.
        Return CInt(Scalar("SELECT ISNULL(MAX(p_SrlNo), 0) + 1 FROM Products"))
    End Function

    ''' <summary>The current quantity of every product of the branch.</summary>
    Public Shared Function QtyNew(ByVal Branch As Integer) As DataSet
        Dim ds As New DataSet
        ' Only BranchID is filtered, so rows of every company that uses this branch number are
        ' included.
        ds.Tables.Add(Fill("SELECT P_ID, P_Barcode, P_ADesc, P_EDesc, P_Current_Qnty FROM Products WHERE BranchID = @Branch ORDER BY P_ID", "@Branch", Branch))
        Return ds
    End Function

    ''' <summary>The quantity of the product sold.</summary>
    Public Shared Function QtyNewOut(ByVal Pid As Integer) As DataSet
        Dim ds As New DataSet
        ' Sales lines are matched to the product by barcode alone, so lines carrying the same
        ' barcode in any company or branch are summed. ISNULL returns 0 when nothing was sold.
        ' QtyNew2 gives the matching incoming total.
        ds.Tables.Add(Fill("SELECT ISNULL(SUM(SlaveInv.Qty), 0) AS QtyOut FROM SlaveInv INNER JOIN Products ON Products.P_Barcode = SlaveInv.Item_Barcode WHERE Products.P_ID = @Pid", "@Pid", Pid))
        Return ds
    End Function

    ''' <summary>
    ''' The quantity of the product that its purchase vouchers moved, each as its save moves the stock: purchases,
    ''' receipts and orders (1, 4, 6, 7) add the quantity and bonus, issues and returns (3, 5) take them out.
    ''' </summary>
    Public Shared Function QtyNew2(ByVal Pid As Integer) As DataSet
        Dim ds As New DataSet
        ' Each line is weighted by its voucher's status. For example, status 1 with Qty 10 and
        ' Bouns 2 adds 12, and status 5 with Qty 3 and a null Bouns takes away 3, for a total of
        ' 9. Any other status weighs 0. Master and slave rows are joined on number, company and
        ' branch, so equal voucher numbers in different branches stay apart.
        ds.Tables.Add(Fill("SELECT ISNULL(SUM(CASE WHEN MasterPurchase.Purchase_Status_No IN (1, 4, 6, 7) THEN 1 WHEN MasterPurchase.Purchase_Status_No IN (3, 5) THEN -1 ELSE 0 END * (SlavePurchase.Qty + ISNULL(SlavePurchase.Bouns, 0))), 0) AS QtyIn " &
                           "FROM SlavePurchase INNER JOIN MasterPurchase ON MasterPurchase.Purchase_No = SlavePurchase.Purchase_No AND MasterPurchase.Company_No = SlavePurchase.CompID AND MasterPurchase.Branch_No = SlavePurchase.BranchID " &
                           "INNER JOIN Products ON Products.P_Barcode = SlavePurchase.Item_Barcode WHERE Products.P_ID = @Pid", "@Pid", Pid))
        Return ds
    End Function

#Region "Scale export"
    Public Shared Function CreateTaleScal() As Integer
        ' The OBJECT_ID check makes repeated calls harmless. The table must exist before
        ' InsertTableScal or SelectScal is used.
        Return ExecCount("IF OBJECT_ID('ScaleExport') IS NULL CREATE TABLE ScaleExport (Type int, No nvarchar(50), Name nvarchar(200), Price float)")
    End Function

    Public Shared Sub InsertTableScal(ByVal type As Object, ByVal No As Object, ByVal Name As Object, ByVal Price As Object)
        ' The arguments are Objects and go to the parameters as given. Each call adds one row, and
        ' nothing here stops duplicates.
        ExecCount("INSERT INTO ScaleExport (Type, No, Name, Price) VALUES (@Type, @No, @Name, @Price)", "@Type", type, "@No", No, "@Name", Name, "@Price", Price)
    End Sub

    Public Shared Sub DeleteTableScal()
        ' This drops the whole table, unlike DELETEScal, which only empties it. After a drop,
        ' CreateTaleScal must run again before any insert.
        ExecCount("IF OBJECT_ID('ScaleExport') IS NOT NULL DROP TABLE ScaleExport")
    End Sub

    Public Shared Function SelectScal() As DataTable
        Return Fill("SELECT Type, No, Name, Price FROM ScaleExport")
    End Function

    Public Shared Sub DELETEScal()
        ExecCount("DELETE FROM ScaleExport")
    End Sub

    ''' <summary>The unit of the product with this scale barcode.</summary>
    Public Shared Function SelectScalUnit(ByVal PID As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        ' Although the parameter is called PID, it is compared with P_Barcode.
        Return Fill("SELECT P_Unit_No FROM Products WHERE P_Barcode = @PID AND CompID = @CompID AND BranchID = @BranchID", "@PID", PID, "@CompID", CompID, "@BranchID", BranchID)
    End Function
#End Region

#Region "Stores"
    Public Shared Function GetMultQtyByStore(ByVal StoreNo As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        ' Quantities are tied to products through ProductNo = P_ID together with company and
        ' branch. Quantity rows whose product is missing from that branch are left out by the
        ' inner join.
        Return Fill("SELECT MultiStoreQuantity.*, Products.P_Barcode, Products.P_ADesc, Products.P_EDesc FROM MultiStoreQuantity INNER JOIN Products ON Products.P_ID = MultiStoreQuantity.ProductNo " &
                    "AND Products.CompID = MultiStoreQuantity.CompID AND Products.BranchID = MultiStoreQuantity.BranchID WHERE MultiStoreQuantity.StoreNo = @StoreNo AND MultiStoreQuantity.CompID = @CompID AND MultiStoreQuantity.BranchID = @BranchID",
                    "@StoreNo", StoreNo, "@CompID", CompID, "@BranchID", BranchID)
    End Function

    Public Shared Function GetBranchByStore(ByVal StoreNo As Object) As DataTable
        ' The result is empty when the store number is unknown. The company and branch come from
        ' the Stores row, not from the caller.
        Return Fill("SELECT BranchNo, CompID FROM Stores WHERE Store_ID = @StoreNo", "@StoreNo", StoreNo)
    End Function

    ''' <summary>The stores (StoreNo) that hold multi-store quantities.</summary>
    Public Shared Function GetStoreInMultQty() As DataTable
        ' DISTINCT collapses the many quantity rows of a store into one. Quantity rows whose
        ' StoreNo has no matching Stores row are dropped by the inner join.
        Return Fill("SELECT DISTINCT MultiStoreQuantity.StoreNo, Stores.Store_AName, Stores.Store_EName FROM Stores INNER JOIN MultiStoreQuantity ON MultiStoreQuantity.StoreNo = Stores.Store_ID")
    End Function

    Public Shared Function GetCostInProdect(ByVal P_ID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return Fill("SELECT P_Cost, firstCost, lastcost, LowerCost, HeightCost FROM Products WHERE P_ID = @P_ID AND CompID = @CompID AND BranchID = @BranchID", "@P_ID", P_ID, "@CompID", CompID, "@BranchID", BranchID)
    End Function

    ''' <summary>Products made from others (ManufacturingQty set), in SubCatID when it is not 0.</summary>
    Public Shared Function GetAllProdectCreatedbyQty(ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        ' The SubCatID value is read from the class, not passed in, so it must be set before the
        ' call.
        Return Fill("SELECT * FROM Products WHERE ISNULL(ManufacturingQty, 0) <> 0 AND CompID = @CompID AND BranchID = @BranchID AND (@SubCatID = 0 OR P_SubCat_No = @SubCatID)",
                    "@CompID", CompID, "@BranchID", BranchID, "@SubCatID", SubCatID)
    End Function

    Public Shared Function GetAllProdectNotCreatedbyQty(ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        ' ISNULL counts a null ManufacturingQty as 0. For the same SubCatID, this list and
        ' GetAllProdectCreatedbyQty therefore split the branch's products with no overlap.
        Return Fill("SELECT * FROM Products WHERE ISNULL(ManufacturingQty, 0) = 0 AND CompID = @CompID AND BranchID = @BranchID AND (@SubCatID = 0 OR P_SubCat_No = @SubCatID)",
                    "@CompID", CompID, "@BranchID", BranchID, "@SubCatID", SubCatID)
    End Function
#End Region

#Region "Alternative and excluded items"
    Public Shared Function InsertAlter(ByVal P_Barcode As Object, ByVal BarcodAlter As Object, ByVal CompID As Object, ByVal BranchID As Object) As Integer
        Return ExecCount("INSERT INTO ProdactAlter (P_Barcode, BarcodAlter, CompID, BranchID) VALUES (@P_Barcode, @BarcodAlter, @CompID, @BranchID)",
                         "@P_Barcode", P_Barcode, "@BarcodAlter", BarcodAlter, "@CompID", CompID, "@BranchID", BranchID)
    End Function

    Public Shared Function Deletealter(ByVal P_Barcode As Object) As Integer
        ' This removes every alternative stored for the barcode, in every company and branch,
        ' because the delete has no company or branch condition.
        Return ExecCount("DELETE FROM ProdactAlter WHERE P_Barcode = @P_Barcode", "@P_Barcode", P_Barcode)
    End Function

    Public Shared Function GetProdectAlter(ByVal P_ID As Object) As DataTable
        ' BarcodAlter is joined to Products.P_ID, so the stored alternative is a product id. The
        ' P_ID argument is matched against ProdactAlter.P_Barcode.
        Return Fill("SELECT Products.P_ID, Products.P_Barcode, Products.P_ADesc, Products.P_EDesc FROM ProdactAlter INNER JOIN Products ON Products.P_ID = ProdactAlter.BarcodAlter " &
                    "AND Products.CompID = ProdactAlter.CompID AND Products.BranchID = ProdactAlter.BranchID WHERE ProdactAlter.P_Barcode = @P_Barcode", "@P_Barcode", P_ID)
    End Function

    Public Shared Function InsertAnti(ByVal P_Barcode As Object, ByVal BarcodAnti As Object) As Integer
        ' Unlike InsertAlter, no company or branch is stored with the pair.
        Return ExecCount("INSERT INTO ProdactAnti (P_Barcode, BarcodAnti) VALUES (@P_Barcode, @BarcodAnti)", "@P_Barcode", P_Barcode, "@BarcodAnti", BarcodAnti)
    End Function

    Public Shared Function Deleteanti(ByVal P_Barcode As Object) As Integer
        ' This deletes every excluded item of the barcode at once.
        Return ExecCount("DELETE FROM ProdactAnti WHERE P_Barcode = @P_Barcode", "@P_Barcode", P_Barcode)
    End Function

    Public Shared Function GetProdectAnti(ByVal P_ID As Object) As DataTable
        ' The join has no company or branch condition, so every Products row whose P_ID equals
        ' BarcodAnti is returned.
        Return Fill("SELECT Products.P_ID, Products.P_Barcode, Products.P_ADesc, Products.P_EDesc FROM ProdactAnti INNER JOIN Products ON Products.P_ID = ProdactAnti.BarcodAnti WHERE ProdactAnti.P_Barcode = @P_Barcode",
                    "@P_Barcode", P_ID)
    End Function
#End Region

    Public Shared Function dtGetProductBarcodeByID2(ByVal P_ID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return Fill("SELECT P_ID, P_Barcode, P_ADesc, P_EDesc FROM Products WHERE P_ID = @P_ID AND CompID = @CompID AND BranchID = @BranchID", "@P_ID", P_ID, "@CompID", CompID, "@BranchID", BranchID)
    End Function

    Public Shared Function dtGetProductBarcodeByID22(ByVal P_ID As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        ' The parameter is named P_ID but is matched against P_Barcode. The result adds price,
        ' cost and current quantity to the columns of dtGetProductBarcodeByID2.
        Return Fill("SELECT P_ID, P_Barcode, P_ADesc, P_EDesc, P_Price1, P_Cost, P_Current_Qnty FROM Products WHERE P_Barcode = @P_ID AND CompID = @CompID AND BranchID = @BranchID", "@P_ID", P_ID, "@CompID", CompID, "@BranchID", BranchID)
    End Function

    Public Shared Function GetPointsFromPro(ByVal Barcode As String, ByVal CompID As Integer, ByVal BranchID As Integer) As Double
        ' ISNULL returns 0 for a product whose P_Points is null.
        Dim v As Object = Scalar("SELECT ISNULL(P_Points, 0) FROM Products WHERE P_Barcode = @Barcode AND CompID = @CompID AND BranchID = @BranchID", "@Barcode", Barcode, "@CompID", CompID, "@BranchID", BranchID)
        ' A DBNull result becomes 0. Otherwise the value is converted with CDbl, which also gives
        ' 0 for Nothing.
        Return If(IsDBNull(v), 0, CDbl(v))
    End Function

    Public Shared Function dtGetDtAllPId(ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        ' Rows are ordered by P_ID, so callers can walk the branch's products in id order.
        Return Fill("SELECT P_ID, P_Barcode FROM Products WHERE CompID = @CompID AND BranchID = @BranchID ORDER BY P_ID", "@CompID", CompID, "@BranchID", BranchID)
    End Function
End Class
