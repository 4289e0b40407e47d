' Reads product, flavor-layer and store settings for purchasing, one company and branch at a time,
' with ADO.NET SQL Server queries that each open their own connection from ConStr. nFlavorsLayer
' first asks CheckPurchasesStore which query to run, then fills a DataTable with one summary row
' per product. CheckStoreNo and CheckPurchasesStore return the SalesStore flag of the first
' matching Stores row, and GetPurchasesStore returns that row's Store_Id. The two Check functions
' turn query errors and empty results into False, while GetPurchasesStore lets an empty result
' reach its caller as an exception.
Imports POSBuissnes
Imports System.Data
Imports System.Data.SqlClient
Imports System.Net.Http
Imports System.IO.Compression


Partial Public Class PurchaseDataAccess

    ''' <summary>
    ''' Returns a single product's data for purchasing, with its highest flavor layer and
    ''' tax-inclusive prices, filtered by product, company and branch. StoreNo is used only when
    ''' CheckPurchasesStore returns False, and then cost columns come from that store's
    ''' MultiStoreQuantity row instead of Products.
    ''' </summary>
    Public Shared Function nFlavorsLayer(ByVal nItemID,
                                   StoreNo, ByVal CompID, ByVal BranchID) As DataTable


        Dim sqlCon As New SqlConnection(ConStr)
        Dim sqlCmd As New SqlCommand
        Dim sqlAdp As SqlDataAdapter
        Dim dt As New DataTable
        Dim CheckStore As Integer = 0
        Try

            sqlCmd = New SqlCommand
            sqlAdp = New SqlDataAdapter
            sqlCmd.Connection = sqlCon

            ' True means the first store flagged PurchasesStore for this company and branch also
            ' has SalesStore set, so costs are read straight from Products and no store is bound.
            If CheckPurchasesStore(CompID, BranchID) = True Then

                ' Rows are grouped so MAX(F_Layer) gives NumberOfLayer across all flavor rows of
                ' the product, and HAVING filters after grouping. P_Tax becomes a fraction, so
                ' Tax_Value 15 gives 0.15. TotalPrice is P_Price1 with tax, minus discount, plus
                ' services: price 100, tax 15, discount 0.1 and services 0.1 give 100 × 1.15 × 0.9
                ' × 1.1 = 113.85.
                sqlCmd.CommandText = "SELECT MAX(INEER.F_Layer) AS NumberOfLayer, Products.P_ID, Products.P_SubCat_No, Products.P_Barcode, Products.p_SrlNo, Products.P_ADesc, Products.P_Unit_No, Products.P_Cat_No, Products.P_Store_No, Products.P_Price1, Products.P_Price2, Products.P_Price3, Products.P_Services, Products.P_Discount,  Products.P_Current_Qnty, Products.P_Min_Qnty, Products.P_Max_Qnty, Products.P_Notes, Products.P_Start_Qty, Products.P_Cost, Products.P_Points, Products.P_EDesc, Products.P_IsActive, Products.P_IsVisible, Products.P_ImagePath, Products.Product_Quantity, Tax.Tax_Value * 0.01 AS P_Tax ,((Products.P_Price1 * (1 + Tax.Tax_Value * .01)) * (1 - Products.P_Discount)) * (1 + Products.P_Services) AS TotalPrice , ((Products.P_Price1 * (1 + Tax.Tax_Value * .01)) * (1 - (Products.P_Price1 - Products.P_Price2) / Products.P_Price1)) * (1 + Products.P_Services)  AS TotalPriceInCombo,Products.lastcost,ShowInPurchases  FROM Flavors AS INEER 
                                          INNER JOIN Products ON INEER.P_ID = Products.P_ID and INEER.CompID = Products.CompID  and INEER.BranchID = Products.BranchID
                                          INNER JOIN Tax ON Products.P_Tax = Tax.Tax_ID  
                                          GROUP BY INEER.CompID,INEER.BranchID,Products.P_ID, Products.P_SubCat_No, 
                                          Products.P_Barcode, Products.p_SrlNo, Products.P_ADesc, Products.P_Unit_No, 
                                          Products.P_Cat_No, Products.P_Store_No,  Products.P_Tax, Products.P_Price1, Products.P_Price2, Products.P_Price3, Products.P_Services, Products.P_Discount, Products.P_Current_Qnty, Products.P_Min_Qnty, Products.P_Max_Qnty, Products.P_Notes, Products.P_Start_Qty, Products.P_Cost, Products.P_Points, Products.P_EDesc,  Products.P_ImagePath, Products.Product_Quantity, Products.P_IsVisible,
Products.P_IsActive, INEER.P_ID, Tax.Tax_Value, INEER.F_ISAnotherItem,Products.lastcost,ShowInPurchases  
HAVING (INEER.P_ID = @P_ID) and INEER.CompID = @CompID  and INEER.BranchID = @BranchID "
                sqlCmd.Parameters.AddWithValue("P_ID", nItemID)

            Else

                ' The LEFT JOIN keeps the product when the store has no MultiStoreQuantity row,
                ' and ISNULL then reports lastcost, LowerCost, HeightCost and P_Cost as 0.
                ' TotalPriceInCombo scales by 1 − (P_Price1 − P_Price2) / P_Price1, which is
                ' P_Price2 / P_Price1: prices 100 and 80, tax 15 and services 0.1 give 100 × 1.15
                ' × 0.8 × 1.1 = 101.2.
                sqlCmd.CommandText = "SELECT MAX(INEER.F_Layer) AS NumberOfLayer, Products.P_ID, Products.P_SubCat_No, Products.P_Barcode, Products.p_SrlNo, Products.P_ADesc, Products.P_Unit_No, Products.P_Cat_No, Products.P_Store_No, Products.P_Price1, Products.P_Price2, Products.P_Price3, Products.P_Services, Products.P_Discount,  Products.P_Current_Qnty, Products.P_Min_Qnty, Products.P_Max_Qnty, Products.P_Notes, Products.P_Start_Qty, Products.P_Points, Products.P_EDesc, Products.P_IsActive, Products.P_IsVisible, Products.P_ImagePath, Products.Product_Quantity, Tax.Tax_Value * 0.01 AS P_Tax ,((Products.P_Price1 * (1 + Tax.Tax_Value * .01)) * (1 - Products.P_Discount)) * (1 + Products.P_Services) AS TotalPrice , ((Products.P_Price1 * (1 + Tax.Tax_Value * .01)) * (1 - (Products.P_Price1 - Products.P_Price2) / Products.P_Price1)) * (1 + Products.P_Services)  AS TotalPriceInCombo,ShowInPurchases , ISNULL(MultiStoreQuantity.lastcost,0)lastcost,
                                           ISNULL(MultiStoreQuantity.LowerCost,0)LowerCost,
                                           ISNULL(MultiStoreQuantity.HeightCost,0)HeightCost, ISNULL(MultiStoreQuantity.P_Cost,0) P_Cost 
                                           FROM Flavors AS INEER 
                                           INNER JOIN Products ON INEER.P_ID = Products.P_ID and INEER.CompID = Products.CompID  and INEER.BranchID = Products.BranchID 
                                           INNER JOIN Tax ON Products.P_Tax = Tax.Tax_ID 
                                           LEFT OUTER JOIN MultiStoreQuantity ON Products.P_Barcode = MultiStoreQuantity.ProductNo and MultiStoreQuantity.CompID = Products.CompID  and MultiStoreQuantity.BranchID = Products.BranchID
                                           AND StoreNo = @StoreNo 
                                           GROUP BY INEER.CompID,INEER.BranchID,Products.P_ID, Products.P_SubCat_No, Products.P_Barcode, Products.p_SrlNo, Products.P_ADesc, Products.P_Unit_No, Products.P_Cat_No, Products.P_Store_No,  Products.P_Tax, Products.P_Price1, Products.P_Price2, Products.P_Price3, Products.P_Services, Products.P_Discount, Products.P_Current_Qnty, Products.P_Min_Qnty, Products.P_Max_Qnty, Products.P_Notes, Products.P_Start_Qty, Products.P_Points, Products.P_EDesc,  Products.P_ImagePath, Products.Product_Quantity, Products.P_IsVisible, Products.P_IsActive, INEER.P_ID, Tax.Tax_Value, INEER.F_ISAnotherItem,ShowInPurchases , ISNULL(MultiStoreQuantity.lastcost,0), ISNULL(MultiStoreQuantity.LowerCost,0), ISNULL(MultiStoreQuantity.HeightCost,0), ISNULL(MultiStoreQuantity.P_Cost,0)  HAVING (INEER.P_ID = @P_ID) and INEER.CompID = @CompID  and INEER.BranchID = @BranchID "
                sqlCmd.Parameters.AddWithValue("@P_ID", nItemID)

                ' Only this branch's query references a store number, so it is bound here alone.
                sqlCmd.Parameters.AddWithValue("@StoreNo ", StoreNo)
            End If

            ' Both queries filter on company and branch, so these two parameters are bound after
            ' either branch.
            sqlCmd.Parameters.AddWithValue("@CompID", CompID)

            sqlCmd.Parameters.AddWithValue("@BranchID", BranchID)


            sqlAdp = New SqlDataAdapter
            sqlAdp.SelectCommand = sqlCmd
            ' Fill opens the closed connection itself and closes it again once the rows are read.
            sqlAdp.Fill(dt)
        Catch ex As Exception
            ' Rethrowing with a bare Throw keeps the original stack trace for the caller.
            Throw
        Finally
            ' Cleanup runs on success and on failure, so every call releases its own connection.
            sqlCon.Close()
            sqlAdp.Dispose()
            sqlCmd.Dispose()
            sqlCon.Dispose()
        End Try

        ' Any failure is raised to the caller, so this is the filled table.
        Return dt
    End Function

    ''' <summary>
    ''' Tells whether a store, looked up by its ID inside one company and branch, is flagged as a
    ''' sales store.
    ''' </summary>
    Public Shared Function CheckStoreNo(ByVal StoreNo, ByVal CompID, ByVal BranchID) As Boolean

        Dim sqlCon As New SqlConnection(ConStr)
        Dim sqlCmd As New SqlCommand
        Dim sqlAdp As New SqlDataAdapter
        sqlCmd.Connection = sqlCon
        ' A store number of 0 is looked up as store 1.
        If StoreNo = 0 Then StoreNo = 1
        sqlCmd.CommandText = "SELECT * FROM Stores WHERE (Store_ID = @Store_ID)   and CompID=@CompID and BranchNo = @BranchID "
        sqlCmd.Parameters.AddWithValue("@CompID", CompID)
        sqlCmd.Parameters.AddWithValue("@BranchID", BranchID)
        sqlCmd.Connection = sqlCon

        sqlCmd.Parameters.AddWithValue("@Store_ID", StoreNo)
        Dim dt As New DataTable
        Try
            sqlAdp.SelectCommand = sqlCmd
            sqlAdp.Fill(dt)

            ' Only the first returned row is checked. With no row, or a SalesStore value that
            ' cannot convert to Boolean, the exception is swallowed below and the function ends
            ' without a Return, giving the Boolean default False.
            If dt.Rows(0)("SalesStore") Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception

        Finally
            sqlCmd.Dispose()
            sqlCon.Dispose()
            sqlAdp.Dispose()
            dt.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Finds the stores flagged PurchasesStore for the company and branch, but answers with the
    ''' SalesStore flag of the first one; nFlavorsLayer uses this to pick its query.
    ''' </summary>
    Public Shared Function CheckPurchasesStore(ByVal CompID, ByVal BranchID) As Boolean

        Dim sqlCon As New SqlConnection(ConStr)
        Dim sqlCmd As New SqlCommand
        Dim sqlAdp As New SqlDataAdapter
        sqlCmd.Connection = sqlCon
        sqlCmd.CommandText = "SELECT * FROM Stores WHERE (PurchasesStore = 1) and CompID=@CompID and BranchNo = @BranchID"
        sqlCmd.Parameters.AddWithValue("@CompID", CompID)
        sqlCmd.Parameters.AddWithValue("@BranchID", BranchID)
        sqlCmd.Connection = sqlCon
        Dim dt As New DataTable
        Try
            sqlAdp.SelectCommand = sqlCmd
            sqlAdp.Fill(dt)

            ' When no purchases store exists, Rows(0) throws, the empty Catch absorbs it and the
            ' result is False.
            If dt.Rows(0)("SalesStore") Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception

        Finally
            sqlCmd.Dispose()
            sqlCon.Dispose()
            sqlAdp.Dispose()
            dt.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Returns the Store_Id of the first store flagged PurchasesStore for the company and branch.
    ''' </summary>
    Public Shared Function GetPurchasesStore(ByVal CompID, ByVal BranchID) As Integer

        Dim sqlCon As New SqlConnection(ConStr)
        Dim sqlCmd As New SqlCommand
        Dim sqlAdp As New SqlDataAdapter
        sqlCmd.Connection = sqlCon
        sqlCmd.CommandText = "SELECT * FROM Stores WHERE (PurchasesStore = 1) and CompID=@CompID and BranchNo = @BranchID "
        sqlCmd.Parameters.AddWithValue("@CompID", CompID)
        sqlCmd.Parameters.AddWithValue("@BranchID", BranchID)
        sqlCmd.Connection = sqlCon
        Dim dt As New DataTable
        Try
            sqlAdp.SelectCommand = sqlCmd
            ' A failed query is swallowed here, which leaves dt empty rather than ending the call.
            sqlAdp.Fill(dt)

        Catch ex As Exception

        Finally
            sqlCmd.Dispose()
            sqlCon.Dispose()
            sqlAdp.Dispose()
            dt.Dispose()
        End Try

        ' This read sits outside the Try, so when no purchases store exists, or the query failed,
        ' Rows(0) throws to the caller instead of returning a number.
        Return dt.Rows(0)("Store_Id")
    End Function


End Class
