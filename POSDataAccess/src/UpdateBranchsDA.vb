' Copies data from a source database into a branch database, one table per method, by building a
' T-SQL MERGE for each table and running it through ADO.NET; one overload instead runs a named
' stored procedure on a caller-supplied connection string. The table methods share one shape:
' QuoteIdentifier escapes the three name arguments, which are spliced into a three-part target
' name and a four-part source name, and CompID and BranchID are attached as command parameters.
' Each call opens its own connection, runs a single statement, closes the connection in Finally
' and returns 1 or 0. Calls therefore share no state, and this code imposes no order on them. A
' failure in one table leaves tables already merged by earlier calls unchanged.
Imports System.Data.SqlClient
''' <summary>
''' Has only Shared members, so callers invoke the merges on the class itself and no instance state
''' exists between calls.
''' </summary>
Public Class UpdateBranchsDA
    ''' <summary>
    ''' Escapes a name so it can sit between [ and ] in T-SQL by doubling each closing bracket, the
    ''' only character that would otherwise end the bracketed identifier early. For example a]b
    ''' becomes a]]b, which the server reads back inside [a]]b] as the single name a]b. Opening
    ''' brackets and all other characters need no escape inside brackets and pass through unchanged.
    ''' </summary>
    Private Shared Function QuoteIdentifier(Name As String) As String
        ' Nothing is passed back unchanged instead of being handed to Replace, which would throw a
        ' NullReferenceException on a null string.
        If Name Is Nothing Then
            Return Name
        End If
        Return Name.Replace("]", "]]")
    End Function
    ''' <summary>
    ''' Runs the stored procedure named by StoredProcedureName against the connection string CS, not
    ''' the shared connection the MERGE methods use. It returns 1 if opening and executing complete
    ''' and 0 if either throws. No parameters are added, so a procedure that requires arguments
    ''' fails at execution and yields 0.
    ''' </summary>
    Public Shared Function UpdateBranch(CS As String, StoredProcedureName As String) As Integer
        Dim con As SqlConnection = New SqlConnection(CS)
        Dim Com As SqlCommand = New SqlCommand()

        Com.Connection = con
        Com.CommandType = CommandType.StoredProcedure
        ' With CommandType.StoredProcedure the text is sent as a procedure name rather than as
        ' SQL, so a schema-qualified name is called directly without an EXEC prefix.
        Com.CommandText = StoredProcedureName
        Dim status As Integer

        ' Open sits inside Try so that a bad connection string or an unreachable server is caught
        ' and reported as 0, the same as an execution error. The exception itself is dropped, so
        ' the caller cannot tell the two apart.
        Try
            con.Open()
            ' Any result sets the procedure selects and the row count it returns are discarded;
            ' only whether it completed affects the status.
            Com.ExecuteNonQuery()
            status = 1 'Inserted Sucessfuly
        Catch ex As Exception
            status = 0 'failed Inserted
        Finally
            ' Close runs only when Open succeeded. If Open threw, the state is not Open and there
            ' is nothing to close. The same check releases the connection after a successful
            ' execute, so both paths leave it closed.
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
        Return status
    End Function
    ''' <summary>
    ''' Merges Products rows from DBNameServer into the branch database BranchDBNm, keyed by P_ID,
    ''' BranchID and CompID, as every merge below does. Returns 1 when the statement completes and 0
    ''' on any exception.
    ''' </summary>
    Public Shared Function UpdateBranch(CompID As Integer, BranchID As Integer, DBNameServer As String, BranchIP As String, BranchDBNm As String) As Integer
        ' The command runs on the server that SharedModule.ConStr(False) connects to. The
        ' three-part target name therefore resolves to a database on that server, while the source
        ' is reached through the linked server named by BranchIP.
        Dim con As SqlConnection = New SqlConnection(SharedModule.ConStr(False))
        Dim Com As SqlCommand = New SqlCommand()

        Com.Connection = con
        Com.CommandType = CommandType.Text
        ' The target is written as database, schema and table, and the source as linked server,
        ' database, schema and table, so one statement reads remote rows and writes local ones.
        ' Matched rows take every listed column from the source, but new rows get fixed starting
        ' values: P_Current_Qnty 0, P_Min_Qnty 1, P_Max_Qnty 1, P_Start_Qty 0. For example, a
        ' source product holding stock 25 arrives with stock 0 on its first run, and a later run,
        ' now matched, overwrites it with 25. Target rows missing from the source stay as they are
        ' because there is no WHEN NOT MATCHED BY SOURCE clause.
        Com.CommandText = "MERGE INTO [" & QuoteIdentifier(BranchDBNm) & "].[dbo].[Products] AS TARG
   Using [" & QuoteIdentifier(BranchIP) & "].[" & QuoteIdentifier(DBNameServer) & "].[dbo].[Products] As SOR 
    ON SOR.P_ID = TARG.P_ID
       And SOR.BranchID = TARG.BranchID
       AND SOR.CompID = TARG.CompID
    WHEN MATCHED THEN
        UPDATE SET
            TARG.P_SubCat_No = SOR.P_SubCat_No,
            TARG.P_Barcode = SOR.P_Barcode,
            TARG.p_SrlNo = SOR.p_SrlNo,
            TARG.P_ADesc = SOR.P_ADesc,
            TARG.P_Unit_No = SOR.P_Unit_No,
            TARG.P_Cat_No = SOR.P_Cat_No,
            TARG.P_Store_No = SOR.P_Store_No,
            TARG.P_Tax = SOR.P_Tax, 
            TARG.P_Price1 = SOR.P_Price1, 
            TARG.P_Price2 = SOR.P_Price2, 
            TARG.P_Price3 = SOR.P_Price3, 
            TARG.P_Services = SOR.P_Services, 
            TARG.P_Discount = SOR.P_Discount, 
            TARG.P_Current_Qnty = SOR.P_Current_Qnty, 
            TARG.P_Min_Qnty = SOR.P_Min_Qnty, 
            TARG.P_Max_Qnty = SOR.P_Max_Qnty, 
            TARG.P_Notes = SOR.P_Notes, 
            TARG.P_Start_Qty = SOR.P_Start_Qty, 
            TARG.P_Cost = SOR.P_Cost,
            TARG.P_Points = SOR.P_Points,
           TARG.P_Image = SOR.P_Image,
          TARG.P_EDesc = SOR.P_EDesc,
          TARG.P_IsActive = SOR.P_IsActive,
          TARG.P_IsVisible = SOR.P_IsVisible,
          TARG.P_ImagePath = SOR.P_ImagePath,
          TARG.Product_Quantity = SOR.Product_Quantity,
          TARG.IsScale = SOR.IsScale, 
           TARG.UpperDiscount = SOR.UpperDiscount, 
           TARG.firstCost = SOR.firstCost, 
             TARG.lastcost = SOR.lastcost, 
           TARG.LowerCost = SOR.LowerCost, 
           TARG.HeightCost = SOR.HeightCost,
          TARG.DisplayScreenImage = SOR.DisplayScreenImage,
          TARG.SupplierNo = SOR.SupplierNo,
          TARG.ValidPeriod = SOR.ValidPeriod,
          TARG.QtyLessThanZero = SOR.QtyLessThanZero,
          TARG.ManufacturingQty = SOR.ManufacturingQty,
          TARG.Deducted_expense = SOR.Deducted_expense, 
           TARG.DateValidPeriod = SOR.DateValidPeriod, 
           TARG.EBT = SOR.EBT, 
           TARG.RequestID = SOR.RequestID
   When Not MATCHED BY TARGET 
    Then 
         INSERT (P_ID, P_SubCat_No, P_Barcode, p_SrlNo, P_ADesc, P_Unit_No, P_Cat_No, P_Store_No, P_Tax, P_Price1, P_Price2, P_Price3, P_Services, P_Discount, P_Current_Qnty, P_Min_Qnty, P_Max_Qnty, P_Notes, P_Start_Qty, P_Cost, P_Points, P_Image, P_EDesc, P_IsActive, P_IsVisible, P_ImagePath, Product_Quantity, IsScale, UpperDiscount, firstCost, lastcost, LowerCost, HeightCost, DisplayScreenImage, SupplierNo, ValidPeriod, QtyLessThanZero, ManufacturingQty, Deducted_expense, DateValidPeriod, EBT, RequestID,CompID,BranchID)
         VALUES (SOR.P_ID, SOR.P_SubCat_No, SOR.P_Barcode, SOR.p_SrlNo, SOR.P_ADesc, SOR.P_Unit_No, SOR.P_Cat_No, SOR.P_Store_No, SOR.P_Tax, SOR.P_Price1, SOR.P_Price2, SOR.P_Price3, SOR.P_Services, SOR.P_Discount, 0, 1, 1, SOR.P_Notes, 0, SOR.P_Cost, SOR.P_Points, SOR.P_Image, SOR.P_EDesc, SOR.P_IsActive, SOR.P_IsVisible, SOR.P_ImagePath, SOR.Product_Quantity, SOR.IsScale, SOR.UpperDiscount, SOR.firstCost, SOR.lastcost, SOR.LowerCost, SOR.HeightCost, SOR.DisplayScreenImage, SOR.SupplierNo, SOR.ValidPeriod, SOR.QtyLessThanZero, SOR.ManufacturingQty, SOR.Deducted_expense, SOR.DateValidPeriod, SOR.EBT, SOR.RequestID,SOR.CompID,SOR.BranchID); 
"
        Com.Parameters.AddWithValue("@BranchID", BranchID)
        Com.Parameters.AddWithValue("@CompID", CompID)
        ' The result reflects only whether an exception occurred. An empty source table, or a run
        ' that changes no rows, still returns 1 because the row count from ExecuteNonQuery is not
        ' kept.
        Dim status As Integer = 1

        Try
            con.Open()
            ' SQL Server applies the MERGE as one statement, wholly or not at all. If two source
            ' rows match the same target row, the server raises an error, nothing from this table
            ' is written, and the method returns 0.
            Com.ExecuteNonQuery()
            status = 1 'Updated Sucessfuly
        Catch ex As Exception
            ' Failures of every kind end here, including a misspelled database name, an
            ' unreachable linked server and a column missing on either side.
            status = 0 'failed Updated
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
        Return status
    End Function
    ''' <summary>
    ''' Merges per-store stock and cost figures keyed by product, store, branch and company, so the
    ''' same product can hold a separate row for each store.
    ''' </summary>
    Public Shared Function UpdateBranch_UpdateMultiStore(CompID As Integer, BranchID As Integer, DBNameServer As String, BranchIP As String, BranchDBNm As String) As Integer
        Dim con As SqlConnection = New SqlConnection(SharedModule.ConStr(False))
        Dim Com As SqlCommand = New SqlCommand()
        Com.Connection = con
        Com.CommandType = CommandType.Text
        ' A match refreshes only the quantity and the four cost columns. Unlike the Products
        ' merge, a new row takes the source P_Current_Qnty as it is instead of starting at 0,
        ' together with ProductNo, StoreNo, BranchID and CompID from the source row.
        Com.CommandText = "MERGE INTO [" & QuoteIdentifier(BranchDBNm) & "].[dbo].[MultiStoreQuantity] AS TARG
   Using [" & QuoteIdentifier(BranchIP) & "].[" & QuoteIdentifier(DBNameServer) & "].[dbo].[MultiStoreQuantity] As SOR 
    ON SOR.ProductNo = TARG.ProductNo
       And SOR.BranchID = TARG.BranchID
       AND SOR.StoreNo = TARG.StoreNo
       AND SOR.CompID = TARG.CompID
    WHEN MATCHED THEN
        UPDATE SET
            TARG.P_Current_Qnty = SOR.P_Current_Qnty,
            TARG.lastcost = SOR.lastcost,
            TARG.LowerCost = SOR.LowerCost,
            TARG.HeightCost = SOR.HeightCost,
            TARG.P_Cost = SOR.P_Cost  
   When Not MATCHED BY TARGET 
    Then 
         INSERT (ProductNo, StoreNo, P_Current_Qnty, lastcost,  LowerCost, HeightCost, P_Cost,  BranchID, CompID)
         VALUES (SOR.ProductNo, SOR.StoreNo, SOR.P_Current_Qnty, SOR.lastcost, 
          SOR.LowerCost, SOR.HeightCost, SOR.P_Cost, SOR.BranchID, SOR.CompID); 
"
        Com.Parameters.AddWithValue("@BranchID", BranchID)
        Com.Parameters.AddWithValue("@CompID", CompID)
        Dim status As Integer = 1

        Try
            con.Open()
            ' Failures reaching the linked server surface here as an exception from the MERGE, not
            ' from con.Open, because Open only connects to the local server and the remote source
            ' is first touched while the statement runs.
            Com.ExecuteNonQuery()
            status = 1 'Updated Sucessfuly
        Catch ex As Exception
            status = 0 'failed Updated
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
        Return status
    End Function
    ''' <summary>
    ''' Merges main categories keyed by Cat_ID, CompID and BranchID, copying both descriptions.
    ''' </summary>
    Public Shared Function UpdateBranch_UpdateMainCategory(CompID As Integer, BranchID As Integer, DBNameServer As String, BranchIP As String, BranchDBNm As String) As Integer
        Dim con As SqlConnection = New SqlConnection(SharedModule.ConStr(False))
        Dim Com As SqlCommand = New SqlCommand()
        Com.Connection = con
        Com.CommandType = CommandType.Text
        ' A match copies Cat_ADesc, Cat_EDesc and lastcost. The INSERT list omits lastcost, so a
        ' category created by this statement gets whatever the target column supplies when no
        ' value is given. Only a later run that matches the row carries the source lastcost
        ' across.
        Com.CommandText = "MERGE INTO [" & QuoteIdentifier(BranchDBNm) & "].[dbo].[MainCategories] AS TARG
   Using [" & QuoteIdentifier(BranchIP) & "].[" & QuoteIdentifier(DBNameServer) & "].[dbo].[MainCategories] As SOR 
    ON SOR.Cat_ID = TARG.Cat_ID
       And SOR.BranchID = TARG.BranchID
       AND SOR.CompID = TARG.CompID
       AND SOR.BranchID = TARG.BranchID
    WHEN MATCHED THEN
        UPDATE SET
        TARG.Cat_ADesc = SOR.Cat_ADesc,
            TARG.lastcost = SOR.lastcost, 
            TARG.Cat_EDesc = SOR.Cat_EDesc  
   When Not MATCHED BY TARGET 
    Then 
         INSERT (Cat_ID, Cat_ADesc, Cat_EDesc, CompID,BranchID)
         VALUES (SOR.Cat_ID, SOR.Cat_ADesc, SOR.Cat_EDesc, SOR.CompID,SOR.BranchID); 
"
        Com.Parameters.AddWithValue("@BranchID", BranchID)
        Com.Parameters.AddWithValue("@CompID", CompID)
        Dim status As Integer = 1

        Try
            con.Open()
            Com.ExecuteNonQuery()
            status = 1 'Updated Sucessfuly
        Catch ex As Exception
            status = 0 'failed Updated
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
        Return status
    End Function
    ''' <summary>
    ''' Merges subcategories keyed by Sub_Cat_ID, CompID and BranchID. Printer, visibility, combo,
    ''' screen and print-count settings travel with the descriptions.
    ''' </summary>
    Public Shared Function UpdateBranch_UpdateSubCategory(CompID As Integer, BranchID As Integer, DBNameServer As String, BranchIP As String, BranchDBNm As String) As Integer
        Dim con As SqlConnection = New SqlConnection(SharedModule.ConStr(False))
        Dim Com As SqlCommand = New SqlCommand()
        Com.Connection = con
        Com.CommandType = CommandType.Text
        ' MainCategory_ID and Cat_No are copied as plain values. The statement does not check that
        ' the referenced categories exist in the branch, so merging main categories first is left
        ' to the caller and to any constraints defined on the target table.
        Com.CommandText = "MERGE INTO [" & QuoteIdentifier(BranchDBNm) & "].[dbo].[SubCategories] AS TARG
   Using [" & QuoteIdentifier(BranchIP) & "].[" & QuoteIdentifier(DBNameServer) & "].[dbo].[SubCategories] As SOR 
    ON SOR.Sub_Cat_ID = TARG.Sub_Cat_ID
       And SOR.BranchID = TARG.BranchID
       AND SOR.CompID = TARG.CompID
       AND SOR.BranchID = TARG.BranchID
    WHEN MATCHED THEN
        UPDATE SET
        TARG.Sub_Cat_ADesc = SOR.Sub_Cat_ADesc,
            TARG.Sub_Cat_EDesc = SOR.Sub_Cat_EDesc,
            TARG.Cat_EDesc = SOR.Cat_EDesc,TARG.Cat_No=SOR.Cat_No,TARG.Sub_Cat_Image=SOR.Sub_Cat_Image,
  TARG.Sub_Cat_Printer=SOR.Sub_Cat_Printer,TARG.Secondary_Printer=SOR.Secondary_Printer,TARG.IsCombo=SOR.IsCombo,
  TARG.MainCategory_ID=SOR.MainCategory_ID,
  TARG.IsVisible=SOR.IsVisible, 
TARG.NumberOfPrint=SOR.NumberOfPrint,TARG.ShowOrderType=SOR.ShowOrderType,TARG.ScreenNo=SOR.ScreenNo,TARG.IsVisibleInPurchases=SOR.IsVisibleInPurchases 
   When Not MATCHED BY TARGET 
    Then 
         INSERT  (Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Cat_No, Sub_Cat_Image, Sub_Cat_Printer, 
    Secondary_Printer, IsCombo, MainCategory_ID, IsVisible, NumberOfPrint, 
     ShowOrderType, ScreenNo,IsVisibleInPurchases,CompID,BranchID)
VALUES 
    (SOR.Sub_Cat_ID, SOR.Sub_Cat_ADesc, SOR.Sub_Cat_EDesc, 
     SOR.Cat_No, SOR.Sub_Cat_Image, SOR.Sub_Cat_Printer, SOR.Secondary_Printer, SOR.IsCombo, SOR.MainCategory_ID,
     SOR.IsVisible, SOR.NumberOfPrint, 
      SOR.ShowOrderType, SOR.ScreenNo,SOR.IsVisibleInPurchases, SOR.CompID,SOR.BranchID); 
"
        Com.Parameters.AddWithValue("@BranchID", BranchID)
        Com.Parameters.AddWithValue("@CompID", CompID)
        Dim status As Integer = 1

        Try
            con.Open()
            Com.ExecuteNonQuery()
            status = 1 'Updated Sucessfuly
        Catch ex As Exception
            status = 0 'failed Updated
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
        Return status
    End Function
    ''' <summary>
    ''' Merges alternative barcodes keyed only by the product barcode paired with the alternative
    ''' barcode. CompID and BranchID take no part in matching or insertion here, so a pair matches
    ''' the same target row whichever company or branch it comes from.
    ''' </summary>
    Public Shared Function UpdateBranch_UpdateAltratvItem(CompID As Integer, BranchID As Integer, DBNameServer As String, BranchIP As String, BranchDBNm As String) As Integer
        Dim con As SqlConnection = New SqlConnection(SharedModule.ConStr(False))
        Dim Com As SqlCommand = New SqlCommand()
        Com.Connection = con
        Com.CommandType = CommandType.Text
        ' The UPDATE SET columns are unqualified. Inside a MERGE they refer to the target table,
        ' so Quntity and Sub_Cat_ID are written to TARG from SOR.
        Com.CommandText = "MERGE INTO [" & QuoteIdentifier(BranchDBNm) & "].[dbo].[Altratv_item_of_prodact] AS TARG
   Using [" & QuoteIdentifier(BranchIP) & "].[" & QuoteIdentifier(DBNameServer) & "].[dbo].[Altratv_item_of_prodact] As SOR 
    ON SOR.P_Barcod = TARG.P_Barcod
       And SOR.Barcod_Altrat = TARG.Barcod_Altrat
    WHEN MATCHED THEN
        UPDATE SET 
  Quntity = SOR.Quntity,
Sub_Cat_ID = SOR.Sub_Cat_ID 
   When Not MATCHED BY TARGET 
    Then 
         INSERT  (P_Barcod, Barcod_Altrat, Quntity, Sub_Cat_ID)
VALUES 
        ( SOR.P_Barcod, SOR.Barcod_Altrat, SOR.Quntity, SOR.Sub_Cat_ID); 
"
        Com.Parameters.AddWithValue("@BranchID", BranchID)
        Com.Parameters.AddWithValue("@CompID", CompID)
        Dim status As Integer = 1

        Try
            con.Open()
            Com.ExecuteNonQuery()
            status = 1 'Updated Sucessfuly
        Catch ex As Exception
            status = 0 'failed Updated
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
        Return status
    End Function
    ''' <summary>
    ''' Merges sales card definitions keyed by CardId together with Barcod_Altrat, copying the card
    ''' name, account and rate.
    ''' </summary>
    Public Shared Function UpdateBranch_UpdateSalesCards(CompID As Integer, BranchID As Integer, DBNameServer As String, BranchIP As String, BranchDBNm As String) As Integer
        Dim con As SqlConnection = New SqlConnection(SharedModule.ConStr(False))
        Dim Com As SqlCommand = New SqlCommand()
        Com.Connection = con
        Com.CommandType = CommandType.Text
        ' Only the four card columns are inserted. CompID and BranchID appear nowhere in this
        ' statement, so card rows are not split by company or branch here.
        Com.CommandText = "MERGE INTO [" & QuoteIdentifier(BranchDBNm) & "].[dbo].[SalesCards] AS TARG
   Using [" & QuoteIdentifier(BranchIP) & "].[" & QuoteIdentifier(DBNameServer) & "].[dbo].[SalesCards] As SOR 
    ON SOR.CardId = TARG.CardId
       And SOR.Barcod_Altrat = TARG.Barcod_Altrat
    WHEN MATCHED THEN
        UPDATE SET 
  CardName = SOR.CardName,
CardAccount = SOR.CardAccount, 
CardRate = SOR.CardRate 
   When Not MATCHED BY TARGET 
    Then 
    
    INSERT  (CardId, CardName, CardAccount, CardRate)
VALUES 
     (SOR.CardId, SOR.CardName, SOR.CardAccount, SOR.CardRate); 
"
        Com.Parameters.AddWithValue("@BranchID", BranchID)
        Com.Parameters.AddWithValue("@CompID", CompID)
        Dim status As Integer = 1

        Try
            con.Open()
            Com.ExecuteNonQuery()
            status = 1 'Updated Sucessfuly
        Catch ex As Exception
            status = 0 'failed Updated
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
        Return status
    End Function
    ''' <summary>
    ''' Merges flavor rows keyed by F_ID, P_ID, F_Layer, CompID and BranchID, so a product can carry
    ''' several flavor rows that differ by F_ID or layer.
    ''' </summary>
    Public Shared Function UpdateBranch_UpdateFlavors(CompID As Integer, BranchID As Integer, DBNameServer As String, BranchIP As String, BranchDBNm As String) As Integer
        Dim con As SqlConnection = New SqlConnection(SharedModule.ConStr(False))
        Dim Com As SqlCommand = New SqlCommand()
        Com.Connection = con
        Com.CommandType = CommandType.Text
        ' The SET list includes the join columns F_ID, P_ID and F_Layer. On a matched row these
        ' already equal the source, so writing them leaves the key unchanged, and only the
        ' descriptive, quantity, price and tax columns actually move.
        Com.CommandText = "MERGE INTO [" & QuoteIdentifier(BranchDBNm) & "].[dbo].[Flavors] AS TARG
   Using [" & QuoteIdentifier(BranchIP) & "].[" & QuoteIdentifier(DBNameServer) & "].[dbo].[Flavors] As SOR ON 
    SOR.F_ID = TARG.F_ID AND SOR.P_ID = TARG.P_ID AND SOR.F_Layer = TARG.F_Layer 
  and SOR.CompID = TARG.CompID and SOR.BranchID = TARG.BranchID
    WHEN MATCHED THEN
        UPDATE SET 
  F_ID = SOR.F_ID,
     P_ID = SOR.P_ID,
    F_Layer = SOR.F_Layer, 
 F_ADesc = SOR.F_ADesc, 
  F_EDesc = SOR.F_EDesc, 
  F_Cost = SOR.F_Cost, 
 F_IsActive = SOR.F_IsActive,
F_IsVisible = SOR.F_IsVisible,
F_ImagePath = SOR.F_ImagePath, 
   F_Min_Qnty = SOR.F_Min_Qnty,
F_Max_Qnty = SOR.F_Max_Qnty,
F_Current_Qnty = SOR.F_Current_Qnty, 
 F_Points = SOR.F_Points,
F_Price = SOR.F_Price, 
 F_ISAnotherItem = SOR.F_ISAnotherItem,  
 F_Barcode = SOR.F_Barcode, 
     ShowInPurchases = SOR.ShowInPurchases, 
 F_TaxPer = SOR.F_TaxPer
   When Not MATCHED BY TARGET 
    Then 
    INSERT  (F_ID, P_ID, F_Layer, F_ADesc, F_EDesc, F_Cost, F_IsActive, F_IsVisible, F_ImagePath, 
 F_Min_Qnty, F_Max_Qnty, F_Current_Qnty, F_Points, F_Price,  
 F_ISAnotherItem, F_Barcode, ShowInPurchases, F_TaxPer,CompID,BranchID) VALUES   
 (SOR.F_ID, SOR.P_ID, SOR.F_Layer, SOR.F_ADesc, SOR.F_EDesc,  
 SOR.F_Cost, SOR.F_IsActive, SOR.F_IsVisible, SOR.F_ImagePath, 
 SOR.F_Min_Qnty, SOR.F_Max_Qnty, SOR.F_Current_Qnty, SOR.F_Points, SOR.F_Price,   
  SOR.F_ISAnotherItem, SOR.F_Barcode, SOR.ShowInPurchases, SOR.F_TaxPer,SOR.CompID,SOR.BranchID); 
"
        Com.Parameters.AddWithValue("@BranchID", BranchID)
        Com.Parameters.AddWithValue("@CompID", CompID)
        Dim status As Integer = 1

        Try
            con.Open()
            Com.ExecuteNonQuery()
            status = 1 'Updated Sucessfuly
        Catch ex As Exception
            status = 0 'failed Updated
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
        Return status
    End Function
    ''' <summary>
    ''' Merges offer headers keyed by Offer_Id, CompID and BranchID. The active flag, names, both
    ''' period ranges, gift and discount figures, and printer settings are copied.
    ''' </summary>
    Public Shared Function UpdateBranch_UpdateOffer(CompID As Integer, BranchID As Integer, DBNameServer As String, BranchIP As String, BranchDBNm As String) As Integer
        Dim con As SqlConnection = New SqlConnection(SharedModule.ConStr(False))
        Dim Com As SqlCommand = New SqlCommand()
        Com.Connection = con
        Com.CommandType = CommandType.Text
        ' As in the Flavors merge, Offer_Id is both a join column and a SET target, so its value
        ' on a matched row does not change. New rows take CompID and BranchID from the source row.
        Com.CommandText = "MERGE INTO [" & QuoteIdentifier(BranchDBNm) & "].[dbo].[Offer] AS TARG
 Using [" & QuoteIdentifier(BranchIP) & "].[" & QuoteIdentifier(DBNameServer) & "].[dbo].[Offer] As SOR ON 
  SOR.Offer_Id = TARG.Offer_Id
  and SOR.CompID = TARG.CompID and SOR.BranchID = TARG.BranchID
    WHEN MATCHED THEN
        UPDATE SET 
  Offer_Id = SOR.Offer_Id,
Effective = SOR.Effective,
Show_Offer = SOR.Show_Offer,
    Offer_Name_A = SOR.Offer_Name_A,
Offer_Name_E = SOR.Offer_Name_E,
    Offer_Mode = SOR.Offer_Mode,
Offer_Period_M_Frome = SOR.Offer_Period_M_Frome,
Offer_Period_M_To =  SOR.Offer_Period_M_To,
   Offer_Period_H_Frome = SOR.Offer_Period_H_Frome,
Offer_Period_H_To = SOR.Offer_Period_H_To,  
Method_of_inclusion_in_display_screen_sales = SOR.Method_of_inclusion_in_display_screen_sales,
   Offer_ImageURL = SOR.Offer_ImageURL,
Sub_Cat_ID = SOR.Sub_Cat_ID,
Offer_Item_ID = SOR.Offer_Item_ID,
   Offer_Barcode = SOR.Offer_Barcode,
Gift_On_Price = SOR.Gift_On_Price,
   Gift_On_Qty = SOR.Gift_On_Qty,
Offer_Discount_Per = SOR.Offer_Discount_Per,  
Total_Offer_Price = SOR.Total_Offer_Price,  
Offer_First_Printer = SOR.Offer_First_Printer,
Offer_Secondary_Printer = SOR.Offer_Secondary_Printer
   When Not MATCHED BY TARGET 
    Then 
    INSERT  (Offer_Id, Effective, Show_Offer, Offer_Name_A, Offer_Name_E, Offer_Mode, Offer_Period_M_Frome, Offer_Period_M_To, Offer_Period_H_Frome, Offer_Period_H_To, Method_of_inclusion_in_display_screen_sales, 
   Offer_ImageURL, Sub_Cat_ID, Offer_Item_ID, Offer_Barcode, Gift_On_Price, Gift_On_Qty, Offer_Discount_Per, 
 Total_Offer_Price, Offer_First_Printer, Offer_Secondary_Printer,CompID,BranchID) VALUES  
   (SOR.Offer_Id, SOR.Effective, SOR.Show_Offer, SOR.Offer_Name_A,
 SOR.Offer_Name_E, SOR.Offer_Mode, SOR.Offer_Period_M_Frome, SOR.Offer_Period_M_To, 
SOR.Offer_Period_H_Frome, SOR.Offer_Period_H_To, SOR.Method_of_inclusion_in_display_screen_sales, 
 SOR.Offer_ImageURL, SOR.Sub_Cat_ID, SOR.Offer_Item_ID, SOR.Offer_Barcode, SOR.Gift_On_Price,
     SOR.Gift_On_Qty, SOR.Offer_Discount_Per, SOR.Total_Offer_Price,
 SOR.Offer_First_Printer, SOR.Offer_Secondary_Printer,SOR.CompID,SOR.BranchID); 
"
        Com.Parameters.AddWithValue("@BranchID", BranchID)
        Com.Parameters.AddWithValue("@CompID", CompID)
        Dim status As Integer = 1

        Try
            con.Open()
            Com.ExecuteNonQuery()
            status = 1 'Updated Sucessfuly
        Catch ex As Exception
            status = 0 'failed Updated
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
        Return status
    End Function
    ''' <summary>
    ''' Merges offer lines keyed by OfferNo and SrNo within a company and branch. Each line carries
    ''' an item, a quantity, a price and its active-price and choice flags.
    ''' </summary>
    Public Shared Function UpdateBranch_UpdateOffersDetails(CompID As Integer, BranchID As Integer, DBNameServer As String, BranchIP As String, BranchDBNm As String) As Integer
        Dim con As SqlConnection = New SqlConnection(SharedModule.ConStr(False))
        Dim Com As SqlCommand = New SqlCommand()
        Com.Connection = con
        Com.CommandType = CommandType.Text
        ' Nothing links this call to the Offer merge above; each runs on its own connection.
        ' Detail rows can therefore arrive for an offer header that has not been merged yet, and a
        ' failed header merge does not stop the details.
        Com.CommandText = "MERGE INTO [" & QuoteIdentifier(BranchDBNm) & "].[dbo].[OffersDetails] AS TARG
   Using [" & QuoteIdentifier(BranchIP) & "].[" & QuoteIdentifier(DBNameServer) & "].[dbo].[OffersDetails] As SOR ON 
  SOR.OfferNo = TARG.OfferNo AND SOR.SrNo = TARG.SrNo 
    and SOR.CompID = TARG.CompID and SOR.BranchID = TARG.BranchID
    WHEN MATCHED THEN
        UPDATE SET 
 ActiveOfferPrice = SOR.ActiveOfferPrice,
ChoseItems = SOR.ChoseItems, 
 ItemNo = SOR.ItemNo,
OfferQty = SOR.OfferQty,
OfferPrice = SOR.OfferPrice
   When Not MATCHED BY TARGET 
    Then 
    INSERT (OfferNo, SrNo, ActiveOfferPrice, ChoseItems, ItemNo, OfferQty, OfferPrice, CompID, BranchID) VALUES 
(SOR.OfferNo, SOR.SrNo, SOR.ActiveOfferPrice, SOR.ChoseItems, SOR.ItemNo, SOR.OfferQty, SOR.OfferPrice, SOR.CompID, SOR.BranchID); 
"
        Com.Parameters.AddWithValue("@BranchID", BranchID)
        Com.Parameters.AddWithValue("@CompID", CompID)
        Dim status As Integer = 1

        Try
            con.Open()
            Com.ExecuteNonQuery()
            status = 1 'Updated Sucessfuly
        Catch ex As Exception
            status = 0 'failed Updated
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
        Return status
    End Function
    ''' <summary>
    ''' Merges customer records into CustomersGroups keyed by Cust_ID and CompID only, with no
    ''' branch column in the match.
    ''' </summary>
    Public Shared Function UpdateBranch_UpdateCustomersGroups(CompID As Integer, BranchID As Integer, DBNameServer As String, BranchIP As String, BranchDBNm As String) As Integer
        Dim con As SqlConnection = New SqlConnection(SharedModule.ConStr(False))
        Dim Com As SqlCommand = New SqlCommand()
        Com.Connection = con
        Com.CommandType = CommandType.Text
        ' Because BranchID is not in the ON clause, a source customer matches the target row with
        ' the same Cust_ID and CompID from any branch, and the UPDATE leaves that row's BranchID
        ' as it was. If the source holds Cust_ID 7 for company 1 in both branch 2 and branch 3,
        ' and the target already has that customer, both source rows hit one target row. SQL
        ' Server then rejects the MERGE, and the method returns 0.
        Com.CommandText = "MERGE INTO [" & QuoteIdentifier(BranchDBNm) & "].[dbo].[CustomersGroups] AS TARG
   Using [" & QuoteIdentifier(BranchIP) & "].[" & QuoteIdentifier(DBNameServer) & "].[dbo].[CustomersGroups] As SOR ON 
  TARG.Cust_ID = SOR.Cust_ID
    and SOR.CompID = TARG.CompID 
 WHEN MATCHED THEN
        UPDATE SET 
  Cust_Grp_No = SOR.Cust_Grp_No, 
 Cust_SSN = SOR. Cust_SSN, 
      Cust_Name = SOR. Cust_Name, 
     Cust_Phone = SOR. Cust_Phone, 
     Cust_Fax = SOR. Cust_Fax, 
     Cust_Address = SOR. Cust_Address,  
     Cust_Email = SOR. Cust_Email, 
     Notes = SOR.Notes,  
       Contact_Person = SOR. Contact_Person, 
     Contact_SSN = SOR. Contact_SSN,  
       Contact_Mobile = SOR. Contact_Mobile, 
     Contact_Email = SOR. Contact_Email, 
     Cust_Max = SOR. Cust_Max,
Cust_Status_No = SOR. Cust_Status_No, 
     Discount = SOR. Discount, 
     Cust_Pay_Type = SOR. Cust_Pay_Type, NeedStamp = SOR. NeedStamp, TaxType = SOR. TaxType,  
     PriceType = SOR. PriceType,Client_Identifier_ID = SOR.Client_Identifier_ID, 
      Register_Date = SOR.Register_Date , PointsCard = SOR.PointsCard , 
     StartDate = SOR.StartDate ,EndDate = SOR.EndDate ,Phone2 = SOR.Phone2 , 
   CityID = SOR.CityID ,  RegionID = SOR.RegionID, ExpirationCard = SOR.ExpirationCard , CVV2 = SOR.CVV2,country_ID=SOR.country_ID,ZIP_ID=SOR.ZIP_ID,ApiVendor_id=SOR.ApiVendor_id,BranchIDCallCenter=SOR.BranchIDCallCenter  
  When Not MATCHED BY TARGET 
    Then 


    INSERT (
    Cust_Grp_No, Cust_SSN, Cust_Name, Cust_Phone, Cust_Fax, Cust_Address, 
   Cust_Email, Notes, Contact_Person, Contact_SSN, Contact_Mobile, Contact_Email, 
    Cust_Max, Cust_Status_No, Discount, Cust_Pay_Type, NeedStamp, TaxType, PriceType,  
     Client_Identifier_ID,Register_Date,PointsCard,StartDate, EndDate,Phone2,CityID,RegionID,Cust_ID,ExpirationCard,CVV2,country_ID,ZIP_ID,ApiVendor_id,BranchIDCallCenter,BranchID,CompID)
    VALUES  (SOR.Cust_Grp_No, SOR.Cust_SSN, SOR.Cust_Name, SOR.Cust_Phone, SOR.Cust_Fax, SOR.Cust_Address,  
 SOR.Cust_Email, SOR.Notes, SOR.Contact_Person, SOR.Contact_SSN, SOR.Contact_Mobile, SOR.Contact_Email, 
    SOR.Cust_Max, SOR.Cust_Status_No, SOR.Discount, SOR.Cust_Pay_Type, SOR.NeedStamp, SOR.TaxType, 
     SOR.PriceType,SOR.Client_Identifier_ID,SOR.Register_Date,SOR.PointsCard,SOR.StartDate,SOR.EndDate,SOR.Phone2, 
    SOR.CityID,SOR.RegionID,SOR.Cust_ID, SOR.ExpirationCard , SOR.CVV2,SOR.country_ID,SOR.ZIP_ID,SOR.ApiVendor_id,SOR.BranchIDCallCenter,SOR.BranchID,SOR.CompID ); 
"
        Com.Parameters.AddWithValue("@BranchID", BranchID)
        Com.Parameters.AddWithValue("@CompID", CompID)
        Dim status As Integer = 1

        Try
            con.Open()
            Com.ExecuteNonQuery()
            status = 1 'Updated Sucessfuly
        Catch ex As Exception
            status = 0 'failed Updated
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
        Return status
    End Function
    ''' <summary>
    ''' Applies the same column list and the same Cust_ID plus CompID key to the Customers table, so
    ''' the cross-branch matching described for CustomersGroups holds here too.
    ''' </summary>
    Public Shared Function UpdateBranch_UpdateCustomers(CompID As Integer, BranchID As Integer, DBNameServer As String, BranchIP As String, BranchDBNm As String) As Integer
        Dim con As SqlConnection = New SqlConnection(SharedModule.ConStr(False))
        Dim Com As SqlCommand = New SqlCommand()
        Com.Connection = con
        Com.CommandType = CommandType.Text
        ' New rows copy Cust_ID, BranchID and BranchIDCallCenter from the source row, so an
        ' inserted customer keeps the branch values it had at the source. Matched rows never have
        ' those branch columns rewritten.
        Com.CommandText = "MERGE INTO [" & QuoteIdentifier(BranchDBNm) & "].[dbo].[Customers] AS TARG
   Using [" & QuoteIdentifier(BranchIP) & "].[" & QuoteIdentifier(DBNameServer) & "].[dbo].[Customers] As SOR ON 
  TARG.Cust_ID = SOR.Cust_ID
    and SOR.CompID = TARG.CompID 
 WHEN MATCHED THEN
        UPDATE SET 
  Cust_Grp_No = SOR.Cust_Grp_No, 
 Cust_SSN = SOR. Cust_SSN, 
      Cust_Name = SOR. Cust_Name, 
     Cust_Phone = SOR. Cust_Phone, 
     Cust_Fax = SOR. Cust_Fax, 
     Cust_Address = SOR. Cust_Address,  
     Cust_Email = SOR. Cust_Email, 
     Notes = SOR.Notes, 
       Contact_Person = SOR. Contact_Person, 
     Contact_SSN = SOR. Contact_SSN,  
       Contact_Mobile = SOR. Contact_Mobile, 
     Contact_Email = SOR. Contact_Email, 
     Cust_Max = SOR. Cust_Max,
Cust_Status_No = SOR. Cust_Status_No, 
     Discount = SOR. Discount, 
     Cust_Pay_Type = SOR. Cust_Pay_Type, NeedStamp = SOR. NeedStamp, TaxType = SOR. TaxType,  
     PriceType = SOR. PriceType,Client_Identifier_ID = SOR.Client_Identifier_ID, 
      Register_Date = SOR.Register_Date , PointsCard = SOR.PointsCard , 
     StartDate = SOR.StartDate ,EndDate = SOR.EndDate ,Phone2 = SOR.Phone2 , 
   CityID = SOR.CityID ,  RegionID = SOR.RegionID, ExpirationCard = SOR.ExpirationCard , CVV2 = SOR.CVV2,country_ID=SOR.country_ID,ZIP_ID=SOR.ZIP_ID ,ApiVendor_id=SOR.ApiVendor_id,BranchIDCallCenter=SOR.BranchIDCallCenter  
  When Not MATCHED BY TARGET 
    Then 


    INSERT (
    Cust_Grp_No, Cust_SSN, Cust_Name, Cust_Phone, Cust_Fax, Cust_Address, 
   Cust_Email, Notes, Contact_Person, Contact_SSN, Contact_Mobile, Contact_Email, 
    Cust_Max, Cust_Status_No, Discount, Cust_Pay_Type, NeedStamp, TaxType, PriceType,  
     Client_Identifier_ID,Register_Date,PointsCard,StartDate, EndDate,Phone2,CityID,RegionID,Cust_ID,ExpirationCard,CVV2,country_ID,ZIP_ID,ApiVendor_id,BranchIDCallCenter,BranchID,CompID)
    VALUES  (SOR.Cust_Grp_No, SOR.Cust_SSN, SOR.Cust_Name, SOR.Cust_Phone, SOR.Cust_Fax, SOR.Cust_Address,  
 SOR.Cust_Email, SOR.Notes, SOR.Contact_Person, SOR.Contact_SSN, SOR.Contact_Mobile, SOR.Contact_Email, 
    SOR.Cust_Max, SOR.Cust_Status_No, SOR.Discount, SOR.Cust_Pay_Type, SOR.NeedStamp, SOR.TaxType, 
     SOR.PriceType,SOR.Client_Identifier_ID,SOR.Register_Date,SOR.PointsCard,SOR.StartDate,SOR.EndDate,SOR.Phone2, 
    SOR.CityID,SOR.RegionID,SOR.Cust_ID, SOR.ExpirationCard , SOR.CVV2,SOR.country_ID,SOR.ZIP_ID,SOR.ApiVendor_id,SOR.BranchIDCallCenter,SOR.BranchID,SOR.CompID ); 
"
        Com.Parameters.AddWithValue("@BranchID", BranchID)
        Com.Parameters.AddWithValue("@CompID", CompID)
        Dim status As Integer = 1

        Try
            con.Open()
            Com.ExecuteNonQuery()
            status = 1 'Updated Sucessfuly
        Catch ex As Exception
            status = 0 'failed Updated
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
        Return status
    End Function
    ''' <summary>
    ''' Merges user accounts keyed by Users_ID, CompID and BranchID. The login name, User_Pw and
    ''' profile fields are copied exactly as the source stores them.
    ''' </summary>
    Public Shared Function UpdateBranch_UpdateUsers(CompID As Integer, BranchID As Integer, DBNameServer As String, BranchIP As String, BranchDBNm As String) As Integer
        Dim con As SqlConnection = New SqlConnection(SharedModule.ConStr(False))
        Dim Com As SqlCommand = New SqlCommand()
        Com.Connection = con
        Com.CommandType = CommandType.Text
        ' Matched rows get every listed column from the source, including User_Pw and EndShift. A
        ' change made directly in the branch database to any of these columns is overwritten on
        ' the next run.
        Com.CommandText = "MERGE INTO [" & QuoteIdentifier(BranchDBNm) & "].[dbo].[Users] AS TARG
   Using [" & QuoteIdentifier(BranchIP) & "].[" & QuoteIdentifier(DBNameServer) & "].[dbo].[Users] As SOR ON 
  TARG.Users_ID = SOR.Users_ID
    and SOR.CompID = TARG.CompID  and SOR.BranchID = TARG.BranchID
    WHEN MATCHED THEN
        UPDATE SET 
   User_Login_Name = SOR.User_Login_Name,
User_Pw = SOR.User_Pw, 
     User_Full_Name = SOR.User_Full_Name,
User_Group_No = SOR.User_Group_No, 
     User_Status = SOR.User_Status,
Language_ID = SOR.Language_ID,
Phone_No = SOR.Phone_No,
Email_Address = SOR.Email_Address, 
     Address = SOR.Address,
User_Birthdate = SOR.User_Birthdate,
Hired_Date =  SOR.Hired_Date,
img_Path = SOR.img_Path,EndShift = SOR.EndShift
   When Not MATCHED BY TARGET 
    Then 
    INSERT (
    Users_ID,User_Login_Name, User_Pw,  
   User_Full_Name, User_Group_No, User_Status, Language_ID, Phone_No, Email_Address, 
   Address, User_Birthdate,Hired_Date, img_Path,EndShift,CompID,BranchID) 
    VALUES  ( SOR.Users_ID,SOR.User_Login_Name, SOR.User_Pw,
SOR.User_Full_Name, SOR.User_Group_No, 
   SOR.User_Status, SOR.Language_ID, SOR.Phone_No, SOR.Email_Address, SOR.Address, 
     SOR.User_Birthdate,SOR.Hired_Date, SOR.img_Path,SOR.EndShift,SOR.CompID,SOR.BranchID ); 
"
        Com.Parameters.AddWithValue("@BranchID", BranchID)
        Com.Parameters.AddWithValue("@CompID", CompID)
        Dim status As Integer = 1

        Try
            con.Open()
            Com.ExecuteNonQuery()
            status = 1 'Updated Sucessfuly
        Catch ex As Exception
            status = 0 'failed Updated
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
        Return status
    End Function
    ''' <summary>
    ''' Merges per-user permission rows keyed by User_ID, CompID and BranchID. Neither this method
    ''' nor UpdateBranch_UpdateUsers calls the other, so a caller wanting both accounts and
    ''' permissions in the branch must call both.
    ''' </summary>
    Public Shared Function UpdateBranch_UpdateUserPremissions(CompID As Integer, BranchID As Integer, DBNameServer As String, BranchIP As String, BranchDBNm As String) As Integer
        Dim con As SqlConnection = New SqlConnection(SharedModule.ConStr(False))
        Dim Com As SqlCommand = New SqlCommand()
        Com.Connection = con
        Com.CommandType = CommandType.Text
        ' The INSERT column list and the VALUES list are paired by position and must keep the same
        ' order and count. Otherwise SQL Server rejects the statement or writes values into the
        ' wrong columns. Adding a permission column means adding it to SET, INSERT and VALUES
        ' alike, since a column left out of SET is never refreshed on existing rows.
        Com.CommandText = "MERGE INTO [" & QuoteIdentifier(BranchDBNm) & "].[dbo].[UserPremissions] AS TARG
   Using [" & QuoteIdentifier(BranchIP) & "].[" & QuoteIdentifier(DBNameServer) & "].[dbo].[UserPremissions] As SOR ON 
  SOR.User_ID = TARG.User_ID
    and SOR.CompID = TARG.CompID  and SOR.BranchID = TARG.BranchID
    WHEN MATCHED THEN
        UPDATE SET 
   StaffMeals_Password = SOR.StaffMeals_Password,
Sample_Password = SOR.Sample_Password, 
    ReturnProduct_Password = SOR.ReturnProduct_Password, 
     DeleteItemOfGrid_Password = SOR.DeleteItemOfGrid_Password,
OpenCash_Password = SOR.OpenCash_Password,
    Wasted_Password = SOR.Wasted_Password,
         MaxDiscoun_Per = SOR.MaxDiscoun_Per,
AllowOpenCash = SOR.AllowOpenCash,
    AllowStaffOperation = SOR.AllowStaffOperation,
        AllowSampleOperation = SOR.AllowSampleOperation,
AllowReturnProductOperation = SOR.AllowReturnProductOperation,
 AllowWastedOperation = SOR.AllowWastedOperation, AllowDiscounOperation = SOR.AllowDiscounOperation, 
  PrintInvoice = SOR.PrintInvoice, 
    AllowPrintInvoice = SOR.AllowPrintInvoice,
AllowPremissionsEdit = SOR.AllowPremissionsEdit,
  AllowPremissionDelete = SOR.AllowPremissionDelete,
    AllowPremissionAdd = SOR.AllowPremissionAdd,
ReceiptVouchaers = SOR.ReceiptVouchaers,
  AllowReceiptVouchaers = SOR.AllowReceiptVouchaers,
PWAddNewItem = SOR.PWAddNewItem,
AllowAddNewItem = SOR.AllowAddNewItem, 
PrintProforma = SOR.PrintProforma,AllowPrintProforma = SOR.AllowPrintProforma, 
ChangePrice = SOR.ChangePrice, AllowChangePrice = SOR.AllowChangePrice,AllowEDitPriceCustomer = SOR.AllowEDitPriceCustomer,
AllowChangeSalePrice = SOR.AllowChangeSalePrice,PasswordChangeSalePrice = SOR.PasswordChangeSalePrice,
ChangeTotal = SOR.ChangeTotal, PrintGiftVoucher  = SOR.PrintGiftVoucher, 
  OnlyReturnProcess = SOR.OnlyReturnProcess,
AddIssues = SOR.AddIssues,
AddPurchases = SOR.AddPurchases, 
AddReceipts = SOR.AddReceipts,
AddReturnPurchases = SOR.AddReturnPurchases,
AddTransfer = SOR.AddTransfer,
PrintBarcode = SOR.PrintBarcode,
ExitFromSalesScreen = SOR.ExitFromSalesScreen
,GetBackup = SOR.GetBackup,PasswordDeleteItems = SOR.PasswordDeleteItems,OperSalesReport = SOR.OperSalesReport,ChangePermitions = SOR.ChangePermitions,AllowManufacturingQty = SOR.AllowManufacturingQty
,Gifts = SOR.Gifts , Gifts_Valus = SOR.Gifts_Valus , ReceivablesSales = SOR. ReceivablesSales , ShowStoreSale = SOR.ShowStoreSale  , ShowProducts = SOR.ShowProducts,
CaptenBackgroundHoldColor = SOR.CaptenBackgroundHoldColor,CaptenNameHoldColor = SOR.CaptenNameHoldColor,PWDBtnSplit = SOR.PWDBtnSplit,PwdChangeQty = SOR.PwdChangeQty,NoRePrintInvoices = SOR.NoRePrintInvoices   
When Not MATCHED BY TARGET 
    Then 
    INSERT (User_ID, StaffMeals_Password, Sample_Password, ReturnProduct_Password, DeleteItemOfGrid_Password, OpenCash_Password, Wasted_Password, 
                       MaxDiscoun_Per, AllowOpenCash, AllowStaffOperation, AllowSampleOperation, AllowReturnProductOperation, AllowWastedOperation, AllowDiscounOperation, 
                       PrintInvoice, AllowPrintInvoice, AllowPremissionsEdit, AllowPremissionDelete, AllowPremissionAdd, ReceiptVouchaers, AllowReceiptVouchaers, PWAddNewItem, 
 AllowAddNewItem, PrintProforma, AllowPrintProforma, ChangePrice, AllowChangePrice, AllowEDitPriceCustomer, AllowChangeSalePrice, PasswordChangeSalePrice,  
  ChangeTotal, PrintGiftVoucher, OnlyReturnProcess, AddIssues, AddPurchases, AddReceipts, AddReturnPurchases, AddTransfer, PrintBarcode, ExitFromSalesScreen,GetBackup,PasswordDeleteItems,OperSalesReport,ChangePermitions,AllowManufacturingQty
,Gifts,Gifts_Valus, ReceivablesSales, ShowStoreSale, ShowProducts,
 CaptenBackgroundHoldColor ,CaptenNameHoldColor ,PWDBtnSplit ,PwdChangeQty ,NoRePrintInvoices ,CompID ,BranchID ) 
 VALUES (SOR.User_ID, SOR.StaffMeals_Password, SOR.Sample_Password, SOR.ReturnProduct_Password, 
   SOR.DeleteItemOfGrid_Password, SOR.OpenCash_Password, SOR.Wasted_Password, 
 SOR.MaxDiscoun_Per, SOR.AllowOpenCash, 
 SOR.AllowStaffOperation, SOR.AllowSampleOperation, SOR.AllowReturnProductOperation, SOR.AllowWastedOperation, SOR.AllowDiscounOperation,SOR.PrintInvoice, SOR.AllowPrintInvoice, SOR.AllowPremissionsEdit, SOR.AllowPremissionDelete, SOR.AllowPremissionAdd, SOR.ReceiptVouchaers, SOR.AllowReceiptVouchaers, SOR.PWAddNewItem, 
 SOR.AllowAddNewItem, SOR.PrintProforma, SOR.AllowPrintProforma, SOR.ChangePrice, SOR.AllowChangePrice, SOR.AllowEDitPriceCustomer, SOR.AllowChangeSalePrice, SOR.PasswordChangeSalePrice, SOR.ChangeTotal, SOR.PrintGiftVoucher, SOR.OnlyReturnProcess, SOR.AddIssues, SOR.AddPurchases, SOR.AddReceipts, SOR.AddReturnPurchases, SOR.AddTransfer, SOR.PrintBarcode, SOR.ExitFromSalesScreen,SOR.GetBackup,SOR.PasswordDeleteItems,SOR.OperSalesReport,SOR.ChangePermitions,SOR.AllowManufacturingQty,SOR.Gifts,SOR.Gifts_Valus
, SOR.ReceivablesSales, SOR.ShowStoreSale, SOR.ShowProducts,
SOR.CaptenBackgroundHoldColor ,SOR.CaptenNameHoldColor ,SOR.PWDBtnSplit ,SOR.PwdChangeQty ,SOR.NoRePrintInvoices ,SOR.CompID ,SOR.BranchID); 
"
        Com.Parameters.AddWithValue("@BranchID", BranchID)
        Com.Parameters.AddWithValue("@CompID", CompID)
        Dim status As Integer = 1

        Try
            con.Open()
            Com.ExecuteNonQuery()
            status = 1 'Updated Sucessfuly
        Catch ex As Exception
            status = 0 'failed Updated
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
        Return status
    End Function
    ''' <summary>
    ''' Merges gift vouchers keyed by Gift_ID, CompID and BranchID, carrying both the issued
    ''' Gift_Value and the remaining CurrentValue.
    ''' </summary>
    Public Shared Function UpdateBranch_UpdateGiftVoucher(CompID As Integer, BranchID As Integer, DBNameServer As String, BranchIP As String, BranchDBNm As String) As Integer
        Dim con As SqlConnection = New SqlConnection(SharedModule.ConStr(False))
        Dim Com As SqlCommand = New SqlCommand()
        Com.Connection = con
        Com.CommandType = CommandType.Text
        ' Owner is bracketed in the INSERT list but bare in SET and VALUES. Brackets only mark it
        ' as an identifier and do not change which column is used. On a match CurrentValue is
        ' taken from the source, so a balance spent at the branch since the previous run is
        ' replaced by the source figure.
        Com.CommandText = "MERGE INTO [" & QuoteIdentifier(BranchDBNm) & "].[dbo].[Gift_Voucher] AS TARG
   Using [" & QuoteIdentifier(BranchIP) & "].[" & QuoteIdentifier(DBNameServer) & "].[dbo].[Gift_Voucher] As SOR ON 
  SOR.Gift_ID = TARG.Gift_ID 
  and SOR.CompID = TARG.CompID  and SOR.BranchID = TARG.BranchID
    WHEN MATCHED THEN
    UPDATE SET 
  Gift_Barcode = SOR.Gift_Barcode, 
 Owner = SOR.Owner,Phone_No = SOR.Phone_No,
Gift_Value = SOR.Gift_Value, 
    Create_Date = SOR.Create_Date,  
    Cashier_Name = SOR.Cashier_Name,
TaxFree_No = SOR.TaxFree_No, 
  Scan_Path = SOR.Scan_Path,  
    Customer_No = SOR.Customer_No, 
  Payment_Type_No = SOR.Payment_Type_No,  
    cheque_No = SOR.cheque_No, 
  CurrentValue = SOR.CurrentValue,PosNo = SOR.PosNo
  When Not MATCHED BY TARGET 
  Then  
  INSERT (Gift_ID, Gift_Barcode, [Owner], Phone_No, Gift_Value, Create_Date, Cashier_Name, 
  TaxFree_No, Scan_Path, Customer_No, Payment_Type_No, cheque_No,   
    CurrentValue,PosNo,CompID,BranchID) VALUES  
   (SOR.Gift_ID, SOR.Gift_Barcode, SOR.Owner, SOR.Phone_No, 
SOR.Gift_Value, SOR.Create_Date, SOR.Cashier_Name, 
    SOR.TaxFree_No, SOR.Scan_Path, SOR.Customer_No, SOR.Payment_Type_No, 
 SOR.cheque_No, SOR.CurrentValue,SOR.PosNo, SOR.CompID , SOR.BranchID); 
"
        Com.Parameters.AddWithValue("@BranchID", BranchID)
        Com.Parameters.AddWithValue("@CompID", CompID)
        Dim status As Integer = 1

        Try
            con.Open()
            Com.ExecuteNonQuery()
            ' As with every table here, 1 means the single MERGE completed. It says nothing about
            ' how many vouchers were inserted or updated.
            status = 1 'Updated Sucessfuly
        Catch ex As Exception
            status = 0 'failed Updated
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
        Return status
    End Function
End Class
