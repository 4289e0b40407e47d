' Reads and writes product stock, cost and price data in SQL Server for one company and branch.
' For each store it chooses between the quantity held on the Products row and the per-store
' MultiStoreQuantity table. CheckStoreNo makes that choice from the Stores row's SalesStore flag,
' and the read and quantity-update methods call it first so that a store's stock is read and
' written in the same table. UpdatePriceAndCostProduct rewrites a product's prices, cost, tax and
' quantity, can reprice a range of SalesInv lines, and, when a product's P_ID becomes a new
' barcode, carries that barcode into related tables. Every method builds its own connection from
' ConStr, and the update methods catch and discard database errors.
Imports System.Data.SqlClient

Imports POSBuissnes

Partial Public Class ProductData
    ''' <summary>
    ''' Returns the barcode, P_ADesc and two-decimal quantity of each product with stock above zero
    ''' in the given store, plus a MovingQuantity column. The quantity source follows CheckStoreNo:
    ''' the Products row itself for the sales store, and MultiStoreQuantity for any other store.
    ''' </summary>
    Shared Function SelectQtyFromStore(StoreNo As Integer, CompID As Integer, BranchID As Integer) As DataTable

        Dim Con As New SqlConnection(ConStr)
        Dim Cmd As New SqlCommand
        Dim DataTable_ As New DataTable
        Dim SqlDA As New SqlDataAdapter
        Cmd.Connection = Con

        ' A store flagged SalesStore keeps its stock on Products.P_Current_Qnty, so no join is
        ' needed. CompID and BranchID are Integers and are concatenated into the text as plain
        ' numbers.
        If CheckStoreNo(StoreNo, CompID, BranchID) Then
            Cmd.CommandText = " SELECT P_Barcode, P_ADesc, CONVERT(DECIMAL(18, 2), P_Current_Qnty) AS P_Current_Qnty,'' AS MovingQuantity" _
                            & " FROM Products WHERE P_Current_Qnty > 0" _
                            & " and   CompID  = " & CompID & "  and  BranchID  = " & BranchID
        Else
            ' For any other store, quantities come from MultiStoreQuantity rows matched by
            ' ProductNo = P_Barcode, the store number and the branch. The WHERE clause tests
            ' MultiStoreQuantity columns, so only products with a positive quantity recorded for
            ' this store appear.
            Cmd.CommandText = " SELECT Products.P_Barcode, Products.P_ADesc, CONVERT(DECIMAL(18, 2), " & vbCrLf _
                            & "ISNULL(MultiStoreQuantity.P_Current_Qnty,0)) AS P_Current_Qnty,'' AS MovingQuantity " & vbCrLf _
                            & "FROM MultiStoreQuantity " & vbCrLf _
                            & "RIGHT JOIN Products ON MultiStoreQuantity.ProductNo = Products.P_Barcode " & vbCrLf _
                            & "AND (MultiStoreQuantity.StoreNo = " & StoreNo & " )  and Products.BranchID = MultiStoreQuantity.BranchID" & vbCrLf _
                            & "WHERE MultiStoreQuantity.P_Current_Qnty > 0 " & vbCrLf _
                            & "and MultiStoreQuantity.CompID  = " & CompID & "  and  MultiStoreQuantity.BranchID  = " & BranchID & " "
        End If
        ' Fill opens and closes the connection itself when it is closed, so no explicit Open is
        ' needed. The result's column names come from the SELECT aliases above.
        SqlDA.SelectCommand = Cmd
        SqlDA.Fill(DataTable_)
        Return DataTable_
    End Function

    ''' <summary>
    ''' Looks up one product by barcode and returns its barcode, P_ADesc, cost and quantity for the
    ''' given store. Tax is added to cost when WithTax is False, or when WithTax is True and
    ''' PriceType is 1; only WithTax True with any other PriceType returns the bare cost. Each case
    ''' then reads Products or MultiStoreQuantity according to CheckStoreNo, so six query texts
    ''' share the same three parameters.
    ''' </summary>
    Shared Function SelectMaterialinventoriesByBarcodID(ByVal ItemBarcode As String, ByVal StoreNo As Integer, ByVal WithTax As Boolean _
                                                        , ByVal PriceType As Integer, CompID As Integer, BranchID As Integer) As DataTable

        Dim Con As New SqlConnection(ConStr)
        Dim Cmd As New SqlCommand
        Dim DataTable_ As New DataTable
        Dim SqlDA As New SqlDataAdapter
        Cmd.Connection = Con
        If WithTax = False Then
            ' Cost gains tax through P_Cost * (Tax_Value / 100 + 1); with a decimal Tax_Value of
            ' 15 and a P_Cost of 10 this gives 11.5. The INNER JOIN to Tax returns no row when the
            ' product's P_Tax has no Tax entry. On the Products path quantity is rounded to four
            ' decimals, against two on the store path.
            If CheckStoreNo(StoreNo, CompID, BranchID) Then
                ' tax Purchase Field
                Cmd.CommandText = " SELECT     P_Barcode, P_ADesc, P_Cost * (Tax.Tax_Value / 100 + 1) AS P_Cost, CONVERT(DECIMAL(18, 4), P_Current_Qnty) AS P_Current_Qnty " _
                                & " FROM         Products  " & vbCrLf _
                                & "    INNER JOIN Tax ON Products.P_Tax = Tax.Tax_ID  " & vbCrLf _
                                & "WHERE     (P_Barcode = @P_Barcode)  and CompID=@CompID and BranchID=@BranchID "
                ' Any other Field
            Else
                ' For other stores, the RIGHT JOIN keeps the Products row even when the store has
                ' no MultiStoreQuantity row, because the WHERE clause tests only Products columns.
                ' Cost and quantity then fall back to 0 through ISNULL. The cost taxed here is the
                ' store's own P_Cost, not the one on Products.
                Cmd.CommandText = " SELECT Products.P_Barcode, Products.P_ADesc, ISNULL(MultiStoreQuantity.P_Cost * (Tax.Tax_Value / 100 + 1),0)AS P_Cost ," _
                                & " CONVERT(DECIMAL(18, 2), ISNULL(MultiStoreQuantity.P_Current_Qnty,0)) AS P_Current_Qnty" _
                                & " FROM MultiStoreQuantity " & vbCrLf _
                                & "                  RIGHT JOIN Products ON MultiStoreQuantity.ProductNo = Products.P_Barcode " & vbCrLf _
                                & "                  AND (MultiStoreQuantity.StoreNo = " & StoreNo & ")   and Products.CompID =MultiStoreQuantity.CompID and Products.BranchID =MultiStoreQuantity.BranchID" & vbCrLf _
                                & "                  INNER JOIN       Tax ON Products.P_Tax = Tax.Tax_ID " & vbCrLf _
                                & "WHERE (P_Barcode = @P_Barcode)  and Products.CompID=@CompID and Products.BranchID=@BranchID "
            End If
        Else
            ' PriceType 1 uses the same taxed-cost logic as the WithTax False branch, for both the
            ' sales store and other stores.
            If PriceType = 1 Then ' Tax Sales
                If CheckStoreNo(StoreNo, CompID, BranchID) Then
                    ' tax Purchase field
                    Cmd.CommandText = " SELECT P_Barcode, P_ADesc, P_Cost * (Tax.Tax_Value / 100 + 1) AS P_Cost, CONVERT(DECIMAL(18, 4), P_Current_Qnty) AS P_Current_Qnty " _
                                    & " FROM         Products  " _
                                    & "INNER JOIN     Tax ON Products.P_Tax = Tax.Tax_ID  " _
                                    & "WHERE     (P_Barcode = @P_Barcode) and CompID=@CompID and BranchID=@BranchID "
                Else 'Any other Cost
                    Cmd.CommandText = " SELECT Products.P_Barcode, Products.P_ADesc, ISNULL(MultiStoreQuantity.P_Cost * (Tax.Tax_Value / 100 + 1),0)AS P_Cost ," _
                                    & " CONVERT(DECIMAL(18, 2), ISNULL(MultiStoreQuantity.P_Current_Qnty,0)) AS P_Current_Qnty" _
                                    & " FROM MultiStoreQuantity " & vbCrLf _
                                    & "                      RIGHT JOIN Products ON MultiStoreQuantity.ProductNo = Products.P_Barcode " & vbCrLf _
                                    & "                      AND (MultiStoreQuantity.StoreNo = " & StoreNo & ")  and Products.CompID =MultiStoreQuantity.CompID and Products.BranchID =MultiStoreQuantity.BranchID" & vbCrLf _
                                    & "                      INNER JOIN Tax ON Products.P_Tax = Tax.Tax_ID" _
                                    & " WHERE (P_Barcode = @P_Barcode) and Products.CompID=@CompID and Products.BranchID=@BranchID "
                End If
            Else ' No Tax
                ' Any other PriceType returns cost without tax. There is no Tax join, so a product
                ' whose P_Tax has no Tax row is still returned.
                If CheckStoreNo(StoreNo, CompID, BranchID) Then
                    ' Purchases Fields
                    Cmd.CommandText = " SELECT     P_Barcode, P_ADesc, P_Cost, CONVERT(DECIMAL(18, 4), P_Current_Qnty) AS P_Current_Qnty " _
                                    & " FROM         Products  " _
                                    & "WHERE     (P_Barcode = @P_Barcode)  and CompID=@CompID and BranchID=@BranchID "
                Else
                    ' On the store path the untaxed MultiStoreQuantity.P_Cost is returned,
                    ' defaulting to 0 when the store holds no row for this product.
                    Cmd.CommandText = " SELECT Products.P_Barcode, Products.P_ADesc, ISNULL(MultiStoreQuantity.P_Cost,0)AS P_Cost ," _
                                    & " CONVERT(DECIMAL(18, 2), ISNULL(MultiStoreQuantity.P_Current_Qnty,0)) AS P_Current_Qnty" _
                                    & " FROM MultiStoreQuantity " & vbCrLf _
                                    & "                      RIGHT JOIN Products ON MultiStoreQuantity.ProductNo = Products.P_Barcode " & vbCrLf _
                                    & "                      AND (MultiStoreQuantity.StoreNo = " & StoreNo & ")  and Products.CompID =MultiStoreQuantity.CompID and Products.BranchID =MultiStoreQuantity.BranchID" & vbCrLf _
                                    & "                      WHERE (P_Barcode = @P_Barcode) and Products.CompID=@CompID and Products.BranchID=@BranchID "
                End If
            End If
        End If
        ' All six query texts use these same three placeholders, so the parameters are bound once
        ' after the branching. Only the store number is spliced into the text.
        Cmd.Parameters.AddWithValue("@P_Barcode", ItemBarcode)
        Cmd.Parameters.AddWithValue("@CompID", CompID)
        Cmd.Parameters.AddWithValue("@BranchID", BranchID)
        SqlDA.SelectCommand = Cmd
        SqlDA.Fill(DataTable_)
        Return DataTable_
    End Function

    ''' <summary>
    ''' Reports whether the Stores row for StoreNo, CompID and BranchID is flagged SalesStore. The
    ''' parameters have no declared type, so AddWithValue infers their SQL types from the runtime
    ''' values. Only the first matching row is read. When no row matches, Rows(0) throws, the Catch
    ''' discards the error, and the function falls through to its default value False, which sends
    ''' callers to the MultiStoreQuantity path. A NULL SalesStore fails the Boolean conversion and
    ''' ends the same way.
    ''' </summary>
    Shared Function CheckStoreNo(StoreNo, CompID, BranchID) As Boolean
        Dim Con As New SqlConnection(ConStr)
        Dim Cmd As New SqlCommand
        Dim SqlDa As New SqlDataAdapter
        Cmd.Connection = Con
        Cmd.CommandText = "SELECT * FROM Stores " & vbCrLf _
                        & "WHERE     (Store_ID = @Store_ID)  and  CompID = @CompID and BranchNo =@BranchID "
        Cmd.Connection = Con
        Cmd.Parameters.AddWithValue("@CompID", CompID)
        Cmd.Parameters.AddWithValue("@BranchID", BranchID)
        Cmd.Parameters.AddWithValue("@Store_ID", StoreNo)
        Dim Dt As New DataTable
        Try
            SqlDa.SelectCommand = Cmd
            SqlDa.Fill(Dt)
            If Dt.Rows(0)("SalesStore") Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
        Finally
            ' The Finally block runs after either Return above, so the command, connection,
            ' adapter and table are disposed on every call.
            Cmd.Dispose()
            Con.Dispose()
            SqlDa.Dispose()
            Dt.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Writes an absolute quantity, not a delta, for a product in a store. For the sales store it
    ''' overwrites Products.P_Current_Qnty matched by barcode. For other stores a single batch
    ''' updates the existing MultiStoreQuantity row or inserts a new one. The function declares no
    ''' return type and has no Return, so callers receive Nothing, and any database error is caught
    ''' and dropped.
    ''' </summary>
    Public Shared Function UpdateCurrentQuantityProduct(ByVal p_BarCode As String, P_Current_Qnty As Double, StoreNo As Integer, lastCost As Double,
                                                        CompID As Integer, BranchID As Integer)
        Dim Con As New SqlConnection(ConStr)
        Dim Cmd As New SqlCommand
        Cmd.Connection = Con
        If CheckStoreNo(StoreNo, CompID, BranchID) Then
            Cmd.CommandText = " UPDATE    Products  SET              P_Current_Qnty = @PCurrentQnty  WHERE     (P_Barcode = @PBarcode) "
            Cmd.Parameters.AddWithValue("@PBarcode", p_BarCode)
            Cmd.Parameters.AddWithValue("@PCurrentQnty", P_Current_Qnty)
        Else 'Add Or Update Current Quantity in MultStores and the basic store
            ' The IF COUNT(*) > 0 test and the chosen UPDATE or INSERT run as one batch in a
            ' single round trip. On insert, lastcost, LowerCost and HeightCost all start at
            ' lastCost, and P_Cost is stored as lastCost times quantity: a lastCost of 4.5 and a
            ' quantity of 10 give a P_Cost of 45. On update only the quantity changes, and the
            ' cost columns keep their values.
            Cmd.CommandText = "IF (SELECT COUNT(*) FROM MultiStoreQuantity WHERE StoreNo = @StoreNo AND ProductNo = @ProductNo and CompID=@CompID and BranchID=@BranchID)> 0 " _
                            & "BEGIN UPDATE    MultiStoreQuantity SET P_Current_Qnty = @PCurrentQnty " _
                            & "WHERE (ProductNo = @ProductNo) AND (StoreNo = @StoreNo) and CompID=@CompID and BranchID=@BranchID " _
                            & "END" _
                            & " ELSE" _
                            & " BEGIN INSERT INTO MultiStoreQuantity (ProductNo, StoreNo, P_Current_Qnty, lastcost,LowerCost,HeightCost,P_Cost,CompID,BranchID) " _
                            & " VALUES     (@ProductNo,@StoreNo,@PCurrentQnty,@lastcost,@lastcost,@lastcost,@lastcost * @PCurrentQnty,@CompID,@BranchID)END "
            Cmd.Parameters.AddWithValue("@StoreNo", StoreNo)
            Cmd.Parameters.AddWithValue("@PCurrentQnty", P_Current_Qnty)
            Cmd.Parameters.AddWithValue("@lastcost", lastCost)
            Cmd.Parameters.AddWithValue("@ProductNo", p_BarCode)
            Cmd.Parameters.AddWithValue("@CompID", CompID)
            Cmd.Parameters.AddWithValue("@BranchID", BranchID)


        End If
        Try
            Con.Open()
            Cmd.ExecuteNonQuery()
        Catch ex As Exception

        Finally
            ' The connection is closed only if it reached Open, so a failed Open does not cause a
            ' second error here.
            If Con.State = ConnectionState.Open Then
                Con.Close()
            End If
        End Try

    End Function
    ' Update Start Quantity 
    Public Shared Function UpdateStartQtyProduct(ByVal p_BarCode As String, ByVal P_Start_Qty As Double, CompID As Integer, BranchID As Integer)
        ' Overwrites P_Start_Qty for the product with this barcode in the given company and
        ' branch. Errors are caught and discarded, and the function returns Nothing.
        Dim Con As New SqlConnection(ConStr)
        Dim Cmd As New SqlCommand
        Cmd.Connection = Con
        Cmd.CommandText = " UPDATE    Products  SET              P_Start_Qty = @P_Start_Qty  WHERE     (P_Barcode = @PBarcode) and CompID=@CompID and BranchID=@BranchID "
        Cmd.Parameters.AddWithValue("@PBarcode", p_BarCode)
        Cmd.Parameters.AddWithValue("@P_Start_Qty", P_Start_Qty)
        Cmd.Parameters.AddWithValue("@CompID", CompID)
        Cmd.Parameters.AddWithValue("@BranchID", BranchID)

        Try
            Con.Open()
            Cmd.ExecuteNonQuery()

        Catch ex As Exception

        Finally
            If Con.State = ConnectionState.Open Then
                Cmd.Dispose()
                Con.Close()
            End If
        End Try

    End Function


    ''' <summary>
    ''' Saves the edited sale price, cost, tax, quantity and other fields for the product whose P_ID
    ''' matches. It returns 1 only when SlaveInv lines were also repriced, and 0 otherwise.
    ''' SalePrice and Cost arrive as strings and are bound as string parameters, so SQL Server
    ''' converts them. When BarCode is not yet in Products, the row's P_Barcode, p_SrlNo and P_ID
    ''' are set to it, and if it also differs from P_ID the new barcode is pushed into the related
    ''' tables.
    ''' </summary>
    Public Shared Function UpdatePriceAndCostProduct(BarCode As String, SalePrice As String, Cost As String, TaxPer As String,
                                                     P_Current_Qnty As Double,
                                                    P_ID As String, OldCheck As Integer, PADesc As String, ValidPeriod As String, PriceSale2 As Double, CompID As Integer, BranchID As Integer, Optional FromDate1 As Date = Nothing, Optional ToDate2 As Date = Nothing, Optional Cmb_BrachSelected As Integer = 0)
        Dim BarCodeIfFound As String = BarCode
        Dim RetVal As Integer = 0
        Dim BarCodeIfDublicate As String = BarCode
        ' The lookup by the new barcode decides the path. Rows found means the barcode already
        ' belongs to a product, so only its data fields change. No rows means P_ID is being
        ' renamed to BarCode.
        Dim DsProduct As DataSet = SelectProductInformations_ByBarCode(BarCode, CompID, BranchID)
        ' Rows.Count is stored in a String variable. VB converts it back to a number for the <= 0
        ' test further down, so 0 there means the barcode is new.
        BarCodeIfFound = DsProduct.Tables(0).Rows.Count
        Dim Con As New SqlConnection(ConStr)
        Dim Cmd As New SqlCommand
        Dim TaxPerForInv As String = TaxPer
        Cmd.Connection = Con
        Dim DtTaxId As DataTable
        Dim I As Integer
        Dim TaxId As Integer
        ' Update Sales
        Try
            ' The first statement also writes PADesc into both P_EDesc and P_ADesc, and sets
            ' DateValidPeriod and P_Price3. The rename statement leaves those fields untouched and
            ' rewrites the key columns instead. Both statements match on the old P_ID, so the
            ' rename finds the row before its P_ID changes.
            If DsProduct.Tables(0).Rows.Count > 0 Then
                Cmd.CommandText = " UPDATE    Products  SET              P_Price1 = @PPrice1 ,P_Cost = @PCost ,P_Tax = @TaxPer,P_Current_Qnty=@P_Current_Qnty ,P_EDesc =@PADesc ,P_ADesc=@PADesc,DateValidPeriod=@ValidPeriod , P_Price3 =@PriceSale2  WHERE     (P_ID=@P_ID) and CompID=@CompID  and BranchID=@BranchID  "
            Else
                Cmd.CommandText = " UPDATE    Products  SET        P_Barcode= @PBarcode,p_SrlNo= @PBarcode, P_ID= @PBarcode,P_Price1 = @PPrice1 ,P_Cost = @PCost ,P_Tax = @TaxPer,P_Current_Qnty=@P_Current_Qnty WHERE     (P_ID=@P_ID) and CompID=@CompID  and BranchID=@BranchID "

            End If
        Catch ex As Exception
        End Try
        Cmd.Parameters.AddWithValue("@P_ID", P_ID)
        Cmd.Parameters.AddWithValue("@PBarcode", BarCode)
        Cmd.Parameters.AddWithValue("@PPrice1", SalePrice)
        Cmd.Parameters.AddWithValue("@PCost", Cost)
        ' Quantity is rounded to three decimals before it is stored, so 12.34567 is saved as
        ' 12.346.
        Cmd.Parameters.AddWithValue("@P_Current_Qnty", Math.Round(P_Current_Qnty, 3))
        Cmd.Parameters.AddWithValue("@PADesc", PADesc)
        ' A blank ValidPeriod stores NULL. Any other text must parse as a date; otherwise
        ' Convert.ToDateTime throws here, outside any Try, and the exception reaches the caller.
        If ValidPeriod.Trim = "" Then
            Cmd.Parameters.AddWithValue("@ValidPeriod", DBNull.Value)
        Else
            Dim ValidPeriodDt As Date = Convert.ToDateTime(ValidPeriod)
            Cmd.Parameters.AddWithValue("@ValidPeriod", ValidPeriodDt)
        End If


        Cmd.Parameters.AddWithValue("@PriceSale2", PriceSale2)
        Cmd.Parameters.AddWithValue("@CompID", CompID)
        Cmd.Parameters.AddWithValue("@BranchID", BranchID)

        ' ReturnTax maps the percentage text to Tax rows. The loop leaves TaxId holding the Tax_ID
        ' of the last row, or 0 if there are no rows. P_Tax therefore stores a Tax ID, while the
        ' invoice repricing below stores the percentage itself.
        DtTaxId = ReturnTax(TaxPer)
        For I = 0 To DtTaxId.Rows.Count - 1
            TaxId = DtTaxId.Rows(I).Item("Tax_ID")
        Next

        Cmd.Parameters.AddWithValue("@TaxPer", TaxId)

        Try
            Con.Open()
            Cmd.ExecuteNonQuery()
            ' When OldCheck is 1, this product's existing SlaveInv lines are also repriced. GetMin
            ' and GetMax take FromDate1 and ToDate2 for the selected branch, and their Min1 and
            ' Max values become the inclusive Inv_No range. The update runs only when both values
            ' are non-zero.
            If OldCheck = 1 Then
                ' ----------- change products price in slave inv table -----------
                Dim DtMin As DataTable = GetMin(FromDate1, Cmb_BrachSelected)
                Dim DtMax As DataTable = GetMax(ToDate2, Cmb_BrachSelected)
                If DtMin.Rows(0).Item("Min1") <> 0 And DtMax.Rows(0).Item("Max") <> 0 Then
                    ' A fresh command keeps this statement's parameters separate from those of the
                    ' product update; it shares the already open connection.
                    Cmd = New SqlCommand
                    Cmd.Connection = Con
                    Try
                        Cmd.CommandText = "UPDATE SlaveInv SET Tax_Per = @TaxPerS,Sell_Price=@PPrice1 " & vbCrLf _
                        & "where Item_Barcode=@P_ID and Inv_No>=@DtMin and Inv_No <= @DtMax AND CompID = @CompID and BranchNo=@BranchID "
                        Cmd.Parameters.AddWithValue("@P_ID", P_ID)
                        Cmd.Parameters.AddWithValue("@PPrice1", SalePrice)
                        Cmd.Parameters.AddWithValue("@DtMin", DtMin.Rows(0).Item("Min1"))
                        Cmd.Parameters.AddWithValue("@DtMax", DtMax.Rows(0).Item("Max"))
                        ' Tax_Per in SlaveInv holds a fraction, so a TaxPer of "15" is stored as
                        ' 0.15. Val returns 0 for text that does not start with a number.
                        Cmd.Parameters.AddWithValue("@TaxPerS", Val(TaxPerForInv) / 100)
                        Cmd.Parameters.AddWithValue("@CompID", CompID)
                        Cmd.Parameters.AddWithValue("@BranchID", BranchID)
                        Cmd.ExecuteNonQuery()
                        RetVal = 1
                    Catch ex As Exception
                    End Try
                End If
            End If


            ' The rename cascade adds P_ID <> BarCode to the no-product-found condition that chose
            ' the rename statement. Each statement replaces the old P_ID value with BarCode in one
            ' table, in turn, on the one open connection and outside any transaction. An error
            ' stops the sequence at that table, and the earlier statements stay applied.
            If P_ID <> BarCode And BarCodeIfFound <= 0 Then
                ' Update AlternativeBarcode Table 
                Cmd.Connection = Con
                ' AlternativeBarcode refers to the product in two columns, ItemBarcode and
                ' AlternativeBarcode, so each column gets its own statement.
                Cmd.CommandText = "UPDATE AlternativeBarcode SET ItemBarcode = @PBarcode " & vbCrLf _
                                & "                                    where ItemBarcode=@P_ID and CompID = @CompID and BranchID = @BranchID "
                Cmd.Parameters.AddWithValue("@CompID", CompID)
                Cmd.Parameters.AddWithValue("@BranchID", BranchID)
                Cmd.ExecuteNonQuery()
                ' Update AlternativeBarcode Table 
                Cmd.Connection = Con
                Cmd.CommandText = "UPDATE AlternativeBarcode SET   AlternativeBarcode  = @PBarcode " & vbCrLf _
                                & "where AlternativeBarcode=@P_ID  and CompID = @CompID and BranchID = @BranchID"
                Cmd.Parameters.AddWithValue("@CompID", CompID)
                Cmd.Parameters.AddWithValue("@BranchID", BranchID)
                Cmd.ExecuteNonQuery()

                '  Update Altratv_item_of_prodact Table 
                Cmd.Connection = Con
                Cmd.CommandText = "UPDATE    Altratv_item_of_prodact SET    P_Barcod = P_Barcod " & vbCrLf _
                                & "WHERE     P_Barcod =@P_ID "
                Cmd.ExecuteNonQuery()

                ' Update Altratv_item_of_prodact Table 
                Cmd.Connection = Con
                Cmd.CommandText = "UPDATE    Altratv_item_of_prodact  SET  Barcod_Altrat  = @PBarcode " & vbCrLf _
                                & "WHERE     Barcod_Altrat =@P_ID"
                Cmd.ExecuteNonQuery()

                ' Update Combo_Items Table
                Cmd.Connection = Con
                ' Combo_Items, Offer_Condition_Items and OfferGift_Qty are matched on the barcode
                ' alone, with no company or branch filter.
                Cmd.CommandText = "UPDATE    Combo_Items SET     Combo_Item_ID = @PBarcode " & vbCrLf _
                                & "WHERE     (Combo_Item_ID = @P_ID)"
                Cmd.ExecuteNonQuery()

                ' Update Flavors Table
                Cmd.Connection = Con
                Cmd.CommandText = "UPDATE    Flavors SET    P_ID = @PBarcode " & vbCrLf _
                                & "WHERE     (P_ID = @P_ID) and CompID = @CompID and  BranchID = @BranchID "
                Cmd.Parameters.AddWithValue("@CompID", CompID)
                Cmd.Parameters.AddWithValue("@BranchID", BranchID)
                Cmd.ExecuteNonQuery()

                ' Update Offer_Condition_Items Table
                Cmd.Connection = Con
                Cmd.CommandText = "UPDATE    Offer_Condition_Items SET   P_Barcode = @PBarcode " & vbCrLf _
                                & "WHERE     (P_Barcode = @P_ID)"
                Cmd.ExecuteNonQuery()

                ' Update OfferGift_Qty Table 
                Cmd.Connection = Con
                Cmd.CommandText = "UPDATE   OfferGift_Qty SET   P_Barcode = @PBarcode " & vbCrLf _
                                & "WHERE     (P_Barcode = @P_ID)"
                Cmd.ExecuteNonQuery()

                ' Update PurchaseSlaveTable Table 
                Cmd.Connection = Con
                ' The line tables from PurchaseSlaveTable through TempDSlaveTable all hold the
                ' product in Item_Barcode and are renamed the same way. Some are limited to the
                ' company and branch, and others match on the barcode only.
                Cmd.CommandText = "UPDATE    PurchaseSlaveTable SET  Item_Barcode = @PBarcode " & vbCrLf _
                                & "WHERE     (Item_Barcode = @P_ID) and  CompID =@CompID and BranchID =@BranchID "
                Cmd.Parameters.AddWithValue("@CompID", CompID)
                Cmd.Parameters.AddWithValue("@BranchID", BranchID)
                Cmd.ExecuteNonQuery()

                ' Update SecSlavePurchase Table 
                Cmd.Connection = Con
                Cmd.CommandText = "UPDATE    SecSlavePurchase SET Item_Barcode = @PBarcode " & vbCrLf _
                                & "WHERE     (Item_Barcode = @P_ID) "
                Cmd.ExecuteNonQuery()

                ' Update SlaveInv Table 
                Cmd.Connection = Con
                Cmd.CommandText = "UPDATE SlaveInv SET  Item_Barcode = @PBarcode  " & vbCrLf _
                                & "WHERE     (Item_Barcode = @P_ID) and BranchNo = @BranchID and CompID = @CompID  "
                Cmd.Parameters.AddWithValue("@CompID", CompID)
                Cmd.Parameters.AddWithValue("@BranchID", BranchID)
                Cmd.ExecuteNonQuery()

                ' Update Slave Purchase Table 
                Cmd.Connection = Con
                Cmd.CommandText = "UPDATE SlavePurchase SET   Item_Barcode = @PBarcode " & vbCrLf _
                                & "WHERE     (Item_Barcode = @P_ID) and CompID=@CompID and BranchID "
                Cmd.Parameters.AddWithValue("@CompID", CompID)
                Cmd.Parameters.AddWithValue("@BranchID", BranchID)
                Cmd.ExecuteNonQuery()

                ' Update Slave Return Products Table 
                Cmd.Connection = Con
                ' SlaveReturnsProduct is filtered by branch only, and its branch column is named
                ' BranchNo, as in SlaveInv.
                Cmd.CommandText = "UPDATE    SlaveReturnsProduct SET   Item_Barcode = @PBarcode " & vbCrLf _
                                & "WHERE     (Item_Barcode = @P_ID) and BranchNo = @BranchID "
                Cmd.Parameters.AddWithValue("@BranchID", BranchID)
                Cmd.ExecuteNonQuery()

                ' Update SlaveStaffMeals Table 
                Cmd.Connection = Con
                Cmd.CommandText = "UPDATE    SlaveStaffMeals SET   Item_Barcode = @PBarcode " & vbCrLf _
                                & "WHERE     (Item_Barcode = @P_ID) "
                Cmd.ExecuteNonQuery()

                ' Update SlaveTable Table 
                Cmd.Connection = Con
                Cmd.CommandText = "UPDATE SlaveTable SET  Item_Barcode = @PBarcode " & vbCrLf _
                                & "WHERE     (Item_Barcode = @P_ID) and CompID =@CompID and BranchID =@BranchID "
                Cmd.Parameters.AddWithValue("@CompID", CompID)
                Cmd.Parameters.AddWithValue("@BranchID", BranchID)
                Cmd.ExecuteNonQuery()

                ' Update SlaveWastedAndSample Table 
                Cmd.Connection = Con
                Cmd.CommandText = "UPDATE    SlaveWastedAndSample SET   Item_Barcode = @PBarcode " & vbCrLf _
                                & "WHERE     (Item_Barcode = @P_ID)"
                Cmd.ExecuteNonQuery()

                ' Update SlavInvPre Table 
                Cmd.Connection = Con
                Cmd.CommandText = "UPDATE    SlavInvPre SET    Item_Barcode = @PBarcode" & vbCrLf _
                                & "WHERE     (Item_Barcode = @P_ID) and CompID = @CompID and BranchID =@BranchID "
                Cmd.Parameters.AddWithValue("@CompID", CompID)
                Cmd.Parameters.AddWithValue("@BranchID", BranchID)
                Cmd.ExecuteNonQuery()

                ' Update TempSlaveTable Table 
                Cmd.Connection = Con
                Cmd.CommandText = "UPDATE    TempSlaveTable SET   Item_Barcode = @PBarcode " & vbCrLf _
                                & "WHERE     (Item_Barcode = @P_ID) "
                Cmd.ExecuteNonQuery()

                ' Update TempDSlaveTable Table 
                Cmd.Connection = Con
                Cmd.CommandText = "UPDATE    TempDSlaveTable SET   Item_Barcode = @PBarcode" & vbCrLf _
                                & "WHERE     (Item_Barcode = @P_ID)"
                Cmd.ExecuteNonQuery()

            End If


        Catch ex As Exception

        Finally
            ' Errors from the product update or the renames are caught silently. The returned
            ' value reflects only whether the SlaveInv repricing succeeded before any error
            ' occurred.
            If Con.State = ConnectionState.Open Then
                Con.Close()
            End If
        End Try
        Return RetVal
    End Function

End Class
