' Keeps product stock and cost figures in step with purchase movements, and reads product lists
' for a sub-category. The two quantity methods run on an open connection supplied by the caller
' and on the shared transaction tra, and they build their SQL in the shared oSqlCommand field.
' Depending on CheckStoreNo, they either change the Products row itself or upsert a per-store row
' in MultiStoreQuantity. SalePriceType chooses between two SQL variants, and for Products rows the
' True variant treats the incoming cost as tax-inclusive. ChangeP2ProductInformation and
' dtGetItemsOfGroup open their own connection from ConStr, so their work runs outside that
' transaction.
Imports System.Data.SqlClient
Imports POSDataAccess.SharedClass
Imports POSBuissnes

Partial Public Class PurchaseDataAccess

#Region "Product Page"
    ''' <summary>
    ''' Removes NewQty units bought at lastCost from stock and backs them out of the running average
    ''' cost, for barcode P_Barcode in the given company and branch. The caller must supply an open
    ''' oSqlConnection and set up the shared transaction tra, because the command is enlisted in tra
    ''' and executed directly. Returns True on success, and any failure is rethrown as a plain "Save
    ''' Failed" exception without the original error.
    ''' </summary>
    Public Shared Function ReducingQuantityOfProduct(NewQty As Object, lastCost As Object, P_Barcode As Object, StoreNo As Object, oSqlConnection As Object, SalePriceType As Object, Company_No As Object, BranchNo As Object) As Boolean
        Try
            ' oSqlCommand is a shared field, so each call replaces it and disposes it in Finally,
            ' and the parameters added below belong to this fresh command only.
            oSqlCommand = New SqlClient.SqlCommand
            Dim strSql As String = String.Empty

            ' When CheckStoreNo returns True, quantities and costs are kept on the Products row.
            ' Otherwise they are kept per store in MultiStoreQuantity, keyed by ProductNo and
            ' StoreNo.
            If CheckStoreNo(StoreNo, Company_No, BranchNo) = True Then
                If SalePriceType = True Then
                    ' Tax-inclusive variant: every use of @lastcost is divided by 1 +
                    ' Tax_Value/100 of the product's tax row, so 11.5 at a tax value of 15 becomes
                    ' 10. P_cost becomes (Qty*Cost - NewQty*netCost)/(Qty - NewQty), but stays
                    ' unchanged when the remaining quantity would be zero or less, which also
                    ' avoids a zero divisor. LowerCost and HeightCost are kept unless current
                    ' stock drops to zero or below, when they reset to 0.
                    strSql = " update Products SET P_Store_No=@P_Store_No,   
                                    P_cost = CASE 
                                        WHEN (ISNULL(Product_Quantity, 0) - @NewQty) <= 0 THEN P_cost  
                                        ELSE (
                                            (ISNULL(Product_Quantity, 0) * ISNULL(P_cost, 0)) - 
                                            (@NewQty * (@lastcost / (SELECT Tax.Tax_Value / 100 + 1 FROM Tax WHERE Products.P_Tax = Tax.Tax_ID)))
                                        ) / (Product_Quantity - @NewQty) 
                                    END  , 
                                    P_Current_Qnty =  P_Current_Qnty - @NewQty , 

                                    Product_Quantity =   Product_Quantity - @NewQty ,   
                                    lastcost =  @lastcost / (SELECT Tax.Tax_Value / 100 + 1 FROM Tax WHERE Products.P_Tax = Tax.Tax_ID) ,   
                                    LowerCost = CASE 
                                        WHEN P_Current_Qnty - @NewQty > 0 THEN LowerCost 
                                        ELSE 0 
                                    END ,         
                                    HeightCost = CASE 
                                        WHEN P_Current_Qnty - @NewQty > 0 THEN HeightCost 
                                        ELSE 0 
                                    END ,     
                                    firstCost =  firstCost  
                                    WHERE (P_Barcode = @P_Barcode) and CompID = @CompID and BranchID = @BranchID  "
                Else
                    ' Variant that uses @lastcost as given. For example, 10 units at 5 less 2 at 4
                    ' gives (50 - 8)/(10 - 2) = 5.25. Non-positive stock or cost counts as 0 in
                    ' the numerator, and the divisor then uses 0 instead of Product_Quantity.
                    ' LowerCost keeps the smaller and HeightCost the larger of the old value and
                    ' @lastcost, or takes @lastcost when the old value is 0. Both reset to 0 once
                    ' the remaining stock is not positive, and firstCost is set only while it is
                    ' still 0.
                    strSql = "UPDATE Products SET P_Store_No=@P_Store_No,
P_cost =((case when Product_Quantity  > 0  then Product_Quantity  else  0 end)*( case when P_cost >0  then P_cost else  0 end) - 
(@NewQty *@lastcost ))/(case when  Product_Quantity <= 0 Or P_cost <= 0 then 0  else  Product_Quantity end - @NewQty) ,  P_Current_Qnty = P_Current_Qnty - @NewQty, Product_Quantity =  Product_Quantity - @NewQty , 
lastcost = @lastcost, LowerCost = CASE WHEN P_Current_Qnty - @NewQty > 0 THEN CASE WHEN LowerCost > 0 
                                          THEN CASE WHEN LowerCost > @lastcost  THEN @lastcost ELSE LowerCost END ELSE @lastcost 
                                          END Else 0 End,     HeightCost = CASE WHEN P_Current_Qnty - @NewQty > 0 THEN CASE WHEN HeightCost > 0 
THEN CASE WHEN HeightCost < @lastcost  THEN @lastcost  ELSE HeightCost END ELSE @lastcost  END Else 0 End , 
firstCost = CASE WHEN firstCost = 0 THEN  @lastcost  ELSE firstCost  END 
WHERE (P_Barcode = @P_Barcode)   and CompID = @CompID and BranchID = @BranchID "
                End If

                oSqlCommand.CommandText = strSql
                oSqlCommand.Connection = oSqlConnection
                ' These names must match the SQL above. The Products variants use @P_Store_No and
                ' @P_Barcode, while the store variants below use @StoreNo and @ProductNo for the
                ' same values.
                oSqlCommand.Parameters.AddWithValue("@P_Store_No", StoreNo)
                oSqlCommand.Parameters.AddWithValue("@NewQty", NewQty)
                oSqlCommand.Parameters.AddWithValue("@lastCost", lastCost)
                oSqlCommand.Parameters.AddWithValue("@P_Barcode", P_Barcode)
            Else
                If SalePriceType = True Then
                    ' Tax-inclusive store variant: an existing row loses @NewQty, and all four
                    ' cost columns are overwritten with @lastcost without any tax division. When
                    ' no row exists, one is inserted with @NewQty as its quantity and @lastcost in
                    ' every cost column.
                    oSqlCommand.CommandText = "IF (SELECT COUNT(*) FROM MultiStoreQuantity WHERE StoreNo = @StoreNo 
And ProductNo = @ProductNo and CompID = @CompID and BranchID = @BranchID )> 0 BEGIN UPDATE MultiStoreQuantity SET P_Current_Qnty = P_Current_Qnty- @NewQty ,lastcost=@lastcost,LowerCost=@lastcost,HeightCost=@lastcost,P_Cost=@lastcost where (ProductNo = @ProductNo) And (StoreNo = @StoreNo) and CompID = @CompID and BranchID = @BranchID End Else begin 
                        INSERT INTO MultiStoreQuantity (ProductNo, StoreNo, P_Current_Qnty, lastcost,LowerCost,HeightCost,P_Cost,CompID,BranchID) VALUES (@ProductNo,@StoreNo,@NewQty,@lastcost,@lastcost,@lastcost,@lastcost,@CompID,@BranchID) End"
                Else
                    ' Averaging store variant: with a non-negative current quantity, P_Cost
                    ' becomes (P_Cost*Qty - lastcost*NewQty)/(Qty - NewQty), so 10 at 5 less 2 at
                    ' 4 gives 5.25. With a negative current quantity, it becomes (P_Cost +
                    ' lastcost*NewQty)/NewQty. It is set to 0 once the remaining stock is not
                    ' positive. Lowest and highest cost follow the same min/max and reset rules as
                    ' the Products variant, and a missing row is inserted as in the other store
                    ' variant.
                    oSqlCommand.CommandText = " IF (SELECT COUNT(*) FROM MultiStoreQuantity 
WHERE StoreNo = @StoreNo And ProductNo = @ProductNo and CompID = @CompID and BranchID = @BranchID  )> 0 
BEGIN UPDATE MultiStoreQuantity SET P_Current_Qnty = P_Current_Qnty - @NewQty, lastcost = @lastcost, P_Cost = CASE WHEN P_Current_Qnty - @NewQty > 0 THEN CASE WHEN P_Current_Qnty>=0 THEN (P_Cost * P_Current_Qnty - @lastcost * @NewQty) / (P_Current_Qnty- @NewQty) ELSE (P_Cost + @lastcost * @NewQty) / @NewQty END ELSE 0 END  ,   LowerCost = CASE WHEN P_Current_Qnty - @NewQty > 0 THEN CASE WHEN LowerCost > 0 THEN CASE WHEN LowerCost > @lastcost THEN @lastcost ELSE LowerCost END ELSE @lastcost END Else 0 End, HeightCost = CASE WHEN P_Current_Qnty - @NewQty > 0 THEN CASE WHEN HeightCost > 0 THEN CASE WHEN HeightCost < @lastcost THEN @lastcost ELSE HeightCost END ELSE @lastcost  END Else 0 End  WHERE (ProductNo = @ProductNo) And (StoreNo = @StoreNo) and MultiStoreQuantity.CompID = @CompID and MultiStoreQuantity.BranchID =@BranchID
END ELSE 
BEGIN 
INSERT INTO MultiStoreQuantity (ProductNo, StoreNo, P_Current_Qnty, lastcost,LowerCost,HeightCost,P_Cost,CompID,BranchID) 
VALUES (@ProductNo,@StoreNo,@NewQty,@lastcost,@lastcost,@lastcost,@lastcost,@CompID,@BranchID)
 END "
                End If
                oSqlCommand.Connection = oSqlConnection
                oSqlCommand.Parameters.AddWithValue("@StoreNo", StoreNo)
                oSqlCommand.Parameters.AddWithValue("@NewQty", NewQty)
                oSqlCommand.Parameters.AddWithValue("@lastcost", lastCost)
                oSqlCommand.Parameters.AddWithValue("@ProductNo", P_Barcode)
            End If

            ' Every statement above is scoped by company and branch, so these two parameters are
            ' added for both paths.
            oSqlCommand.Parameters.AddWithValue("@CompID", Company_No)
            oSqlCommand.Parameters.AddWithValue("@BranchID", BranchNo)

            ' tra is the shared transaction, and SqlClient refuses to execute a command that is
            ' not enlisted in a connection's pending transaction.
            oSqlCommand.Transaction = tra
            oSqlCommand.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            ' Any error, including one raised inside CheckStoreNo, reaches the caller only as this
            ' message.
            Throw New Exception("Save Failed")
        Finally
            oSqlCommand.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Counterpart of ReducingQuantityOfProduct for received stock: it adds NewQty units at
    ''' lastCost and folds them into the average cost. It follows the same connection, transaction,
    ''' store-branching and error rules.
    ''' </summary>
    Public Shared Function IncreaseQuantityOfProductAllGrid(NewQty As Object, lastCost As Object, P_Barcode As Object, StoreNo As Object, oSqlConnection As Object, SalePriceType As Object, CompID As Object, BranchNo As Object) As Boolean
        Try
            oSqlCommand = New SqlClient.SqlCommand
            Dim strSql As String = String.Empty

            If CheckStoreNo(StoreNo, CompID, BranchNo) = True Then
                If SalePriceType = True Then
                    ' Tax-inclusive Products variant: the net cost @lastcost/(1 + Tax_Value/100)
                    ' replaces @lastcost in the average, in lastcost, in the min/max checks for
                    ' LowerCost and HeightCost, and in firstCost while that is still 0.
                    ' Non-positive stock or cost makes the old part count as nothing, so the new
                    ' average equals the net cost.
                    strSql = "update Products SET P_Store_No=@P_Store_No,P_cost =((case when Product_Quantity  > 0  
then Product_Quantity  else  0 end)*( case when P_cost >0  then P_cost else  0 end) +
(@NewQty *@lastcost /(SELECT Tax.Tax_Value / 100 + 1 FROM Tax WHERE Products.P_Tax = Tax.Tax_ID)  ))/
(case when  Product_Quantity  <= 0 Or P_cost <= 0 then 0  else  Product_Quantity end + @NewQty) , P_Current_Qnty = P_Current_Qnty + @NewQty, Product_Quantity =  Product_Quantity + @NewQty  ,
lastcost = @lastcost / (SELECT Tax.Tax_Value / 100 + 1 
FROM Tax 
WHERE Products.P_Tax = Tax.Tax_ID),  LowerCost = CASE WHEN P_Current_Qnty + @NewQty > 0 THEN CASE WHEN LowerCost > 0 
THEN CASE WHEN LowerCost > @lastcost / (SELECT Tax.Tax_Value / 100 + 1 FROM Tax WHERE Products.P_Tax = Tax.Tax_ID) THEN @lastcost / (SELECT Tax.Tax_Value / 100 + 1 
FROM Tax WHERE Products.P_Tax = Tax.Tax_ID) ELSE LowerCost END ELSE @lastcost /
(SELECT Tax.Tax_Value / 100 + 1 FROM Tax WHERE Products.P_Tax = Tax.Tax_ID)  END Else 0 End,         HeightCost = CASE WHEN P_Current_Qnty + @NewQty > 0 THEN CASE WHEN HeightCost > 0 
THEN CASE WHEN HeightCost < @lastcost / (SELECT Tax.Tax_Value / 100 + 1 FROM Tax WHERE Products.P_Tax = Tax.Tax_ID) THEN @lastcost / (SELECT Tax.Tax_Value / 100 + 1 
FROM Tax 
WHERE Products.P_Tax = Tax.Tax_ID) 
ELSE HeightCost END ELSE @lastcost / (SELECT Tax.Tax_Value / 100 + 1 FROM Tax 
WHERE Products.P_Tax = Tax.Tax_ID)  
END Else 0 End ,    firstCost = CASE WHEN firstCost = 0 THEN  @lastcost  / (SELECT Tax.Tax_Value / 100 + 1 
FROM Tax WHERE Products.P_Tax = Tax.Tax_ID)  ELSE firstCost  
END WHERE (P_Barcode = @P_Barcode) and Products.CompID = @CompID and Products.BranchID =@BranchID "
                Else
                    ' Average example: 10 units at 5 plus 2 at 8 gives (50 + 16)/12 = 5.5.
                    ' Starting from -3 units, the old quantity counts as 0, so adding 5 units at 4
                    ' gives (0 + 20)/(0 + 5) = 4. LowerCost and HeightCost become 0 only if stock
                    ' is still not positive after the addition.
                    strSql = "UPDATE Products SET P_Store_No=@P_Store_No,P_cost =((case when Product_Quantity  > 0  then Product_Quantity  else  0 end)*( case when P_cost >0  then P_cost else  0 end) + (@NewQty *@lastcost ))/(case when  Product_Quantity <= 0 Or P_cost <= 0 then 0  else  Product_Quantity end + @NewQty) ,  P_Current_Qnty = P_Current_Qnty + @NewQty, Product_Quantity =  Product_Quantity + @NewQty ,
                                          lastcost = @lastcost, LowerCost = CASE WHEN P_Current_Qnty + @NewQty > 0 THEN CASE WHEN LowerCost > 0 THEN CASE WHEN LowerCost > @lastcost  THEN @lastcost ELSE LowerCost END ELSE @lastcost  END Else 0 End,     HeightCost = CASE WHEN P_Current_Qnty + @NewQty > 0 THEN CASE WHEN HeightCost > 0 THEN 
CASE WHEN HeightCost < @lastcost  THEN @lastcost  ELSE HeightCost END ELSE @lastcost  END Else 0 End , 
firstCost = CASE WHEN firstCost = 0 THEN  @lastcost  ELSE firstCost  END 
WHERE (P_Barcode = @P_Barcode) and Products.CompID = @CompID and Products.BranchID =@BranchID "
                End If

                oSqlCommand.CommandText = strSql
                oSqlCommand.Connection = oSqlConnection
                oSqlCommand.Parameters.AddWithValue("@P_Store_No", StoreNo)
                oSqlCommand.Parameters.AddWithValue("@NewQty", NewQty)
                oSqlCommand.Parameters.AddWithValue("@lastCost", lastCost)
                oSqlCommand.Parameters.AddWithValue("@P_Barcode", P_Barcode)
            Else
                If SalePriceType = True Then
                    ' As in the reducing store variant, this path adds @NewQty and overwrites
                    ' every cost with @lastcost. If the product has no row for this store, it
                    ' inserts one instead.
                    oSqlCommand.CommandText = "IF (SELECT COUNT(*) FROM MultiStoreQuantity WHERE StoreNo = @StoreNo 
And ProductNo = @ProductNo and MultiStoreQuantity.CompID = @CompID and MultiStoreQuantity.BranchID =@BranchID  )> 0 BEGIN 
                        UPDATE MultiStoreQuantity SET P_Current_Qnty = P_Current_Qnty+ @NewQty ,lastcost=@lastcost,LowerCost=@lastcost,
                        HeightCost=@lastcost,P_Cost=@lastcost where (ProductNo = @ProductNo) And (StoreNo = @StoreNo) and MultiStoreQuantity.CompID = @CompID and MultiStoreQuantity.BranchID =@BranchID
                        End Else begin 
                        INSERT INTO MultiStoreQuantity (ProductNo, StoreNo, P_Current_Qnty, lastcost,LowerCost,HeightCost,P_Cost,BranchID,CompID) VALUES (@ProductNo,@StoreNo,@NewQty,@lastcost,@lastcost,@lastcost,@lastcost,@BranchID,@CompID) End"

                Else
                    ' Averaging store variant: with non-negative stock, P_Cost becomes (P_Cost*Qty
                    ' + lastcost*NewQty)/(Qty + NewQty). With negative stock, it becomes (P_Cost +
                    ' lastcost*NewQty)/NewQty, so P_Cost 2 with 4 added at 3 gives (2 + 12)/4 =
                    ' 3.5. It is 0 when stock after the addition is not positive.
                    oSqlCommand.CommandText = " IF (SELECT COUNT(*) FROM MultiStoreQuantity WHERE StoreNo = @StoreNo 
And ProductNo = @ProductNo and MultiStoreQuantity.CompID = @CompID and MultiStoreQuantity.BranchID =@BranchID)> 0 
BEGIN 
UPDATE MultiStoreQuantity SET P_Current_Qnty = P_Current_Qnty + @NewQty, lastcost = @lastcost, P_Cost = CASE WHEN P_Current_Qnty + @NewQty > 0 THEN CASE WHEN P_Current_Qnty>=0 THEN (P_Cost * P_Current_Qnty + @lastcost * @NewQty) / (P_Current_Qnty+ @NewQty) ELSE (P_Cost + @lastcost * @NewQty) / @NewQty END ELSE 0 END  ,   LowerCost = CASE WHEN P_Current_Qnty + @NewQty > 0 THEN CASE WHEN LowerCost > 0 
                            THEN CASE WHEN LowerCost > @lastcost THEN @lastcost ELSE LowerCost END ELSE @lastcost END Else 0 
                            End, HeightCost = CASE WHEN P_Current_Qnty + @NewQty > 0 THEN CASE WHEN HeightCost > 0 THEN 
                            CASE WHEN HeightCost < @lastcost THEN @lastcost ELSE HeightCost END ELSE @lastcost  END Else 0 End  WHERE (ProductNo = @ProductNo) And (StoreNo = @StoreNo) and MultiStoreQuantity.CompID = @CompID and MultiStoreQuantity.BranchID =@BranchID
END 
ELSE 
BEGIN 
INSERT INTO MultiStoreQuantity (ProductNo, StoreNo, P_Current_Qnty, lastcost,LowerCost,HeightCost,P_Cost,BranchID,CompID) 
VALUES (@ProductNo,@StoreNo,@NewQty,@lastcost,@lastcost,@lastcost,@lastcost,@BranchID,@CompID) 
END "
                End If
                oSqlCommand.Connection = oSqlConnection
                oSqlCommand.Parameters.AddWithValue("@StoreNo", StoreNo)
                oSqlCommand.Parameters.AddWithValue("@NewQty", NewQty)
                oSqlCommand.Parameters.AddWithValue("@lastcost", lastCost)
                oSqlCommand.Parameters.AddWithValue("@ProductNo", P_Barcode)

            End If

            oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
            oSqlCommand.Parameters.AddWithValue("@BranchID", BranchNo)
            ' As in the reducing method, the command is enlisted in tra on the caller's
            ' connection, so nothing is committed here.
            oSqlCommand.Transaction = tra
            oSqlCommand.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            Throw New Exception("Save Failed")
        Finally
            oSqlCommand.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Accumulates a quantity and records the latest cost for a product in ActionUser, where the
    ''' product is keyed by the barcode passed through Encrypt. It runs on its own connection from
    ''' ConStr, so its write is independent of tra. It returns False instead of throwing when
    ''' anything fails.
    ''' </summary>
    Public Shared Function ChangeP2ProductInformation(NewQty As Object, lastCost As Object, P_Barcode As Object, CompID As Object, BranchID As Object) As Boolean
        Dim oSqlConnection As New SqlClient.SqlConnection(ConStr)
        Dim oSqlCommand As New SqlClient.SqlCommand
        oSqlCommand = New SqlClient.SqlCommand
        ' A matching row is updated only when exactly one exists: INumber2 grows by @ThisNumber3
        ' and INumber3 becomes @lastCost. With no matching row, or with more than one, a new row
        ' is inserted with INumber and INumber4 set to 0.
        oSqlCommand.CommandText = "IF (SELECT Count(*) FROM ActionUser 
WHERE (IString = @ThisString) and CompID = @CompID and BranchID =@BranchID  ) = 1 
BEGIN 
UPDATE ActionUser SET INumber2 = INumber2 + @ThisNumber3,INumber3 = @lastCost 
WHERE (IString = @ThisString) and CompID = @CompID and BranchID =@BranchID
END 
ELSE 
BEGIN 
INSERT INTO ActionUser (IString, INumber, INumber2, INumber3,INumber4,CompID,BranchID) VALUES (@ThisString,0,@ThisNumber3,@lastCost,0,@CompID,@BranchID) 
END "
        oSqlCommand.Parameters.AddWithValue("@ThisString", Encrypt(P_Barcode))
        oSqlCommand.Parameters.AddWithValue("@ThisNumber3", NewQty)
        oSqlCommand.Parameters.AddWithValue("@lastCost", lastCost)
        oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
        oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
        oSqlCommand.Connection = oSqlConnection
        Try
            If oSqlConnection.State = ConnectionState.Open Then
                oSqlConnection.Close()
            End If

            oSqlConnection.Open()
            oSqlCommand.ExecuteNonQuery()
            Return True
        Catch
            Return False
        Finally
            oSqlConnection.Close()
        End Try
    End Function
#End Region

#Region "مجموعات"
    ''' <summary>
    ''' Returns up to 100 products of sub-category SubCat_No for a company and branch, active
    ''' products first and then ordered by P_Notes. Errors are swallowed, so the caller gets
    ''' whatever the table holds, possibly empty, and cannot tell a failure from no matches.
    ''' </summary>
    Public Shared Function dtGetItemsOfGroup(SubCat_No, StoreNo, ReplaceP1P2, CompID, BranchID) As DataTable
        Dim oSqlConnection As New SqlClient.SqlConnection(ConStr)
        Dim oSqlCommand As New SqlClient.SqlCommand
        Dim oSqlAdapter As SqlClient.SqlDataAdapter
        Dim oDataTable As New DataTable
        oSqlCommand = New SqlClient.SqlCommand
        Try
            oSqlCommand = New SqlClient.SqlCommand
            oSqlAdapter = New SqlClient.SqlDataAdapter
            oSqlCommand.Connection = oSqlConnection
            ' When CheckPurchasesStore returns True, cost columns come from Products. Otherwise
            ' they come from the MultiStoreQuantity row for StoreNo.
            If CheckPurchasesStore(CompID, BranchID) = True Then
                ' SaleProduct is P_Price1 with tax added, then the discount removed, then services
                ' added: price 10, tax 15, discount 0.1 and services 0 give 10 * 1.15 * 0.9 * 1 =
                ' 10.35. P_Tax is returned as a fraction, so 15 becomes 0.15. The INNER JOIN drops
                ' products whose P_Tax has no Tax row.
                oSqlCommand.CommandText = " 
SELECT Top(100) Products.P_ID, Products.P_Barcode, Products.p_SrlNo, Products.P_ADesc, 
Products.P_Unit_No, Products.P_Cat_No, Products.P_Store_No,
((Products.P_Price1 * (1 + Tax.Tax_Value * .01)) * (1 - Products.P_Discount)) * (1 + Products.P_Services) AS SaleProduct,
Products.P_Price2, Products.P_Price3, 
 Products.P_Services, Products.P_Discount, Products.P_Current_Qnty, 
Products.P_Min_Qnty, Products.P_Max_Qnty, Products.P_Notes, Products.P_Start_Qty, 
Products.P_Cost, Products.P_Points, Products.P_EDesc, Products.P_IsActive, 
Products.P_IsVisible, Products.P_ImagePath, Products.Product_Quantity, 
 Tax.Tax_Value*0.01 AS P_Tax ,Products.P_Price1, Products.IsScale, 
Products.UpperDiscount, Products.firstCost, Products.lastcost, Products.LowerCost, 
 Products.HeightCost, 
Products.DisplayScreenImage 
FROM Products 
INNER JOIN  Tax ON Products.P_Tax = Tax.Tax_ID
WHERE (P_SubCat_No = @P_SubCat_No) and CompID = @CompID and BranchID = @BranchID
ORDER BY Products.P_IsActive DESC, Products.P_Notes"
            Else
                ' The LEFT JOIN keeps products that have no row for this store, and their
                ' lastcost, LowerCost, HeightCost and P_Cost then read 0 through ISNULL. firstCost
                ' and the quantities still come from Products.
                oSqlCommand.CommandText = "SELECT Top(100)    Products.P_ID, Products.P_Barcode, Products.p_SrlNo, Products.P_ADesc, Products.P_Unit_No, Products.P_Cat_No, Products.P_Store_No, ((Products.P_Price1 * (1 + Tax.Tax_Value * .01)) * (1 - Products.P_Discount)) * (1 + Products.P_Services) AS SaleProduct, Products.P_Price2, Products.P_Price3, 
 Products.P_Services, Products.P_Discount, Products.P_Current_Qnty, Products.P_Min_Qnty, Products.P_Max_Qnty, Products.P_Notes, Products.P_Start_Qty, Products.P_Points, Products.P_EDesc, Products.P_IsActive, Products.P_IsVisible, Products.P_ImagePath, Products.Product_Quantity, 
 Tax.Tax_Value*0.01 AS P_Tax ,Products.P_Price1, Products.IsScale, Products.UpperDiscount, Products.firstCost, ISNULL(MultiStoreQuantity.lastcost,0)lastcost, ISNULL(MultiStoreQuantity.LowerCost,0)LowerCost, ISNULL(MultiStoreQuantity.HeightCost,0)HeightCost, ISNULL(MultiStoreQuantity.P_Cost,0) P_Cost, Products.DisplayScreenImage 
 FROM Products 
INNER JOIN Tax ON Products.P_Tax = Tax.Tax_ID 
LEFT OUTER JOIN MultiStoreQuantity ON Products.P_Barcode = MultiStoreQuantity.ProductNo And StoreNo = @StoreNo  
and Products.CompID = MultiStoreQuantity.CompID  and Products.BranchID = MultiStoreQuantity.BranchID
WHERE (P_SubCat_No = @P_SubCat_No)  and Products.CompID = @CompID and Products.BranchID = @BranchID
ORDER BY Products.P_IsActive DESC, Products.P_Notes"
            End If

            oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
            oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
            oSqlCommand.Parameters.AddWithValue("@P_SubCat_No", SubCat_No)
            oSqlCommand.Parameters.AddWithValue("@StoreNo", StoreNo)
            oSqlAdapter.SelectCommand = oSqlCommand
            ' Fill opens the closed connection itself and closes it again afterwards, so no
            ' explicit Open is needed.
            oSqlAdapter.Fill(oDataTable)
            oSqlAdapter.Dispose()
            oSqlCommand.Dispose()
            oSqlConnection.Dispose()
        Catch
        End Try
        Return oDataTable

    End Function

#End Region

End Class
