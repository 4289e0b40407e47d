' Runs the product queries and updates for balances, price changes, manufacturing quantities,
' clean-up deletes and spreadsheet-style exports, each scoped to one company and branch through
' the @CompID and @BranchID parameters. Every method is independent and builds its own
' SqlConnection from the shared ConStr. Read methods hand the command to a SqlDataAdapter, whose
' Fill opens and closes the connection itself. Write methods open the connection explicitly and
' close it in a Finally block. No method depends on another having run first, and callers pass the
' company and branch on every call.
Imports System.Data.SqlClient
Imports POSBuissnes

Partial Public Class ProductData
    Public Shared Function GetMaxBarcode(ByVal PrvSt As String, ByVal SubCatNo As String, ByVal CompID As Integer, ByVal BranchID As Integer)

        ' No Open call is needed, because Fill opens the closed connection and closes it again
        ' when it finishes.
        Dim Connection As New SqlConnection(ConStr)
        Dim Command As New SqlCommand
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter
        Command.Connection = Connection
        Command.CommandType = CommandType.Text
        Command.CommandText = PrvSt & " and CompID=@CompID and BranchID=@BranchID "
        Command.Parameters.AddWithValue("@CompID", CompID)
        Command.Parameters.AddWithValue("@BranchID", BranchID)
        Command.Parameters.AddWithValue("@SubCatNo", SubCatNo)
        da.SelectCommand = Command
        da.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Calls SP_GetItemBalance for one item and returns every result set the procedure produces.
    ''' Any exception is caught and discarded, so the caller receives Nothing instead of an error.
    ''' </summary>
    Public Shared Function SelectProductBalance(ByVal ItemNo As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet

        Try
            Dim Connection As New SqlConnection(ConStr)
            Dim Command As New SqlCommand
            Dim ds As New DataSet
            Dim da As New SqlDataAdapter
            Command.Connection = Connection
            Command.CommandType = CommandType.StoredProcedure
            Command.CommandText = "SP_GetItemBalance"
            Command.Parameters.AddWithValue("@ItemNo", ItemNo)
            Command.Parameters.AddWithValue("@CompID", CompID)
            Command.Parameters.AddWithValue("@BranchID", BranchID)
            da.SelectCommand = Command
            ' A DataSet is used instead of a DataTable so that each result set the procedure
            ' returns becomes its own table, in order.
            da.Fill(ds)
            Return ds
        Catch ex As Exception
        End Try

    End Function
    ''' <summary>
    ''' Returns the stored procedure's movements for one item in one store between FromDate and
    ''' ToDate. No try block is present, so database errors reach the caller.
    ''' </summary>
    Public Shared Function SelectProductTransaction(ByVal ItemNo As String, ByVal StoreNo As Integer, ByVal FromDate As Date, ByVal ToDate As Date, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet
        Dim Connection As New SqlConnection(ConStr)
        Dim Command As New SqlCommand
        Dim ds As New DataSet
        Dim da As New SqlDataAdapter
        Command.Connection = Connection
        Command.CommandType = CommandType.StoredProcedure
        Command.CommandText = "SP_GetItemTransaction"
        Command.Parameters.AddWithValue("@ItemNo", ItemNo)
        Command.Parameters.AddWithValue("@StoreNo", StoreNo)
        Command.Parameters.AddWithValue("@FromDate", FromDate)
        Command.Parameters.AddWithValue("@ToDate", ToDate)
        Command.Parameters.AddWithValue("@BranchID", BranchID)
        Command.Parameters.AddWithValue("@CompID", CompID)
        da.SelectCommand = Command
        da.Fill(ds)
        Return ds
    End Function
    ''' <summary>
    ''' Returns a supplier comparison for one item over a date range. WithTax is passed through as
    ''' an integer flag to the procedure.
    ''' </summary>
    Public Shared Function GetSuppliersCompare(ByVal ItemNo As String, ByVal FromDate As Date, ByVal ToDate As Date, ByVal StoreNo As Integer, ByVal WithTax As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet
        Dim Connection As New SqlConnection(ConStr)
        Dim Command As New SqlCommand
        Dim ds As New DataSet
        Dim da As New SqlDataAdapter
        Command.Connection = Connection
        Command.CommandType = CommandType.StoredProcedure
        ' CheckStoreNo decides which of the two procedures runs. Both receive exactly the same
        ' parameter set, so they must accept the same names.
        If CheckStoreNo(StoreNo, CompID, BranchID) Then
            Command.CommandText = "SP_GetSuppliersCompare"
        Else
            Command.CommandText = "SP_GetSuppliersCompare2"
        End If
        Command.Parameters.AddWithValue("@ItemNo", ItemNo)
        Command.Parameters.AddWithValue("@FromDate", FromDate)
        Command.Parameters.AddWithValue("@ToDate", ToDate)
        Command.Parameters.AddWithValue("@StoreNo", StoreNo)
        Command.Parameters.AddWithValue("@WithTax", WithTax)
        Command.Parameters.AddWithValue("@BranchID", BranchID)
        Command.Parameters.AddWithValue("@CompID", CompID)
        da.SelectCommand = Command
        da.Fill(ds)
        Return ds
    End Function


    ''' <summary>
    ''' Writes one sale price into all three price columns and replaces both descriptions of the
    ''' product matching the barcode in this company and branch. Errors are re-thrown to the caller.
    ''' </summary>
    Public Shared Function UpdatePrice(ByVal BarCode As String, ByVal SalePrice As String, ByVal EnDesk As String, ByVal ArDesk As String, ByVal CompID As Integer, ByVal BranchID As Integer)
        Dim Result As String()

        Try
            Dim Connection As New SqlConnection(ConStr)
            Dim Command As New SqlCommand
            ' SalePrice is a String, and the server converts it when it is stored in the price
            ' columns. A value that cannot be converted fails at ExecuteNonQuery.
            Dim Sprice = IIf(IsDBNull(SalePrice), 0, SalePrice)
            Command.Connection = Connection
            Command.CommandText = " UPDATE  Products  SET " _
                                    & "       P_Price1 = @PPrice1, P_Price2 = @PPrice1,P_Price3 = @PPrice1 ," _
                                        & "  P_ADesc=@ArDesk , P_EDesc =@EnDesk " _
                                        & " WHERE   (P_Barcode = @PBarcode) and CompID=@CompID and BranchID=@BranchID "
            Command.Parameters.AddWithValue("@PBarcode", BarCode)
            Command.Parameters.AddWithValue("@PPrice1", Sprice)
            Command.Parameters.AddWithValue("@EnDesk", EnDesk)
            Command.Parameters.AddWithValue("@ArDesk", ArDesk)
            Command.Parameters.AddWithValue("@CompID", CompID)
            Command.Parameters.AddWithValue("@BranchID", BranchID)

            ' The row count is not checked, so an unknown
            ' barcode changes nothing without notice.
            Try
                Connection.Open()
                Command.ExecuteNonQuery()
            Catch ex As Exception
                Throw
            Finally
                ' Closing in Finally releases the connection both after a successful update and
                ' after the re-thrown failure.
                If Connection.State = ConnectionState.Open Then Connection.Close()
            End Try
        Catch ex As Exception
            Throw
        End Try
        Return Result
    End Function
    ''' <summary>
    ''' Deletes zero-cost products of this company and branch whose P_Id does not appear as an
    ''' Item_Barcode in SlaveInv rows for the branch. This keeps products that are already
    ''' referenced by invoice lines. Failures are re-thrown.
    ''' </summary>
    Public Shared Function DeleteZeroCost(ByVal CompID As Integer, ByVal BranchID As Integer)
        Dim Result As String()

        Dim Connection As New SqlConnection(ConStr)
        Dim Command As New SqlCommand
        Command.Connection = Connection
        ' Under SQL NOT IN rules, a single NULL Item_Barcode returned by the subquery makes the
        ' condition unknown for every row, and then nothing is deleted.
        Command.CommandText = " Delete Products
Where P_Cost = 0 And P_Id Not In (SELECT Distinct Item_Barcode FROM SlaveInv where BranchNo =@BranchID )
and CompID=@CompID and BranchID=@BranchID 
"
        Try
            Connection.Open()
            Command.Parameters.AddWithValue("@CompID", CompID)
            Command.Parameters.AddWithValue("@BranchID", BranchID)
            Command.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            If Connection.State = ConnectionState.Open Then Connection.Close()
        End Try
        Return Result
    End Function
    ''' <summary>
    ''' Uses the same rule as DeleteZeroCost, but removes products whose current quantity is zero.
    ''' Unlike that method, any exception is caught and discarded, so a failed delete gives the
    ''' caller no sign.
    ''' </summary>
    Public Shared Function DeleteZeroQty(ByVal CompID As Integer, ByVal BranchID As Integer)
        Dim Result As String()

        Dim Connection As New SqlConnection(ConStr)
        Dim Command As New SqlCommand
        Command.Connection = Connection
        Command.CommandText = " Delete Products 
Where P_Current_Qnty = 0 And P_Id Not In (SELECT Distinct Item_Barcode FROM SlaveInv where BranchNo =@BranchID ) 
and CompID=@CompID and BranchID=@BranchID "

        Command.Parameters.AddWithValue("@CompID", CompID)
        Command.Parameters.AddWithValue("@BranchID", BranchID)
        Try
            Connection.Open()
            Command.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            If Connection.State = ConnectionState.Open Then Connection.Close()
        End Try
        Return Result
    End Function

    ''' <summary>
    ''' Sets the same P_Services value on every product of the company and branch, with no per-item
    ''' filter. ExportToExcel2 applies it as a fraction, so 0.05 raises a sale price by 5%.
    ''' </summary>
    Public Shared Function UpdateService(ByVal SrvVal As Double, ByVal CompID As Integer, ByVal BranchID As Integer) As Object
        Dim Connection As New SqlConnection(ConStr)
        Dim Command As New SqlCommand
        Command.Connection = Connection
        Command.CommandText = " UPDATE Products SET P_Services= @SrvVal WHERE CompID = @CompID and BranchID = @BranchID  "

        Command.Parameters.AddWithValue("@SrvVal", SrvVal)
        Command.Parameters.AddWithValue("@CompID", CompID)
        Command.Parameters.AddWithValue("@BranchID", BranchID)
        Try
            Connection.Open()
            Command.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            If Connection.State = ConnectionState.Open Then Connection.Close()
        End Try
    End Function
    ''' <summary>
    ''' Updates only P_Price1 for one barcode. When PriceType is 1, the incoming price is treated as
    ''' tax-inclusive and divided by (1 + Tax_Value). For example, SalePrice "115" with Tax_Value
    ''' 0.15 stores 100. Any other PriceType stores the price unchanged.
    ''' </summary>
    Public Shared Function UpdatePriceFromInvoice(ByVal BarCode As String, ByVal SalePrice As String, ByVal PriceType As Integer, ByVal Tax_Value As Double, ByVal CompID As Integer, ByVal BranchID As Integer)

        Dim Connection As New SqlConnection(ConStr)
        Dim Command As New SqlCommand

        Command.Connection = Connection
        If PriceType = 1 Then
            Command.CommandText = "UPDATE Products SET P_Price1 = @SalePrice / (@Tax_Value + 1) WHERE (P_Barcode = @P_Barcode)  and CompID=@CompID and BranchID=@BranchID "
        Else
            Command.CommandText = " UPDATE Products " _
                         & " SET P_Price1 = @SalePrice" _
                         & " WHERE (P_Barcode = @P_Barcode)  and CompID=@CompID and BranchID=@BranchID "
        End If
        Command.Parameters.AddWithValue("@P_Barcode", BarCode)
        Command.Parameters.AddWithValue("@SalePrice", SalePrice)
        ' @Tax_Value is added even when the chosen statement does not use it. Extra parameters are
        ' allowed by SqlCommand.
        Command.Parameters.AddWithValue("@Tax_Value", Tax_Value)
        Command.Parameters.AddWithValue("@CompID", CompID)
        Command.Parameters.AddWithValue("@BranchID", BranchID)
        Try
            Connection.Open()
            Command.ExecuteNonQuery()
        Catch ex As Exception
            ' Errors are only written to the debug output and are not re-thrown, so the caller
            ' cannot tell whether the price changed.
            Debug.Print(ex.Message)
        Finally
            If Connection.State = ConnectionState.Open Then Connection.Close()
        End Try

    End Function
    ''' <summary>
    ''' Decreases the current quantity of the product whose P_Id matches Barcod_Altrat by
    ''' P_Current_Qnty. This is done in one UPDATE, so the subtraction happens on the server against
    ''' the current stored value. There is no floor check, and the quantity can become negative.
    ''' </summary>
    Public Shared Function UpdateAltrativbyManufacturingQty(ByVal Barcod_Altrat As String, ByVal P_Current_Qnty As Double, ByVal CompID As Integer, ByVal BranchID As Integer)
        Dim Connection As New SqlConnection(ConStr)
        Dim Command As New SqlCommand

        Command.Connection = Connection
        ' The relative SET (column minus parameter) avoids a separate read-then-write round trip.
        ' A negative argument would increase the stock instead.
        Command.CommandText = " UPDATE Products" _
                         & " SET P_Current_Qnty = P_Current_Qnty - @P_Current_Qnty" _
                         & " WHERE (P_Id = @p_BarCode)   and CompID=@CompID and BranchID=@BranchID "
        Command.Parameters.AddWithValue("@P_Barcode", Barcod_Altrat)
        Command.Parameters.AddWithValue("@P_Current_Qnty", P_Current_Qnty)
        Command.Parameters.AddWithValue("@CompID", CompID)
        Command.Parameters.AddWithValue("@BranchID", BranchID)
        Try
            Connection.Open()
            Command.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            If Connection.State = ConnectionState.Open Then Connection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Adds the produced quantity to both P_Current_Qnty and ManufacturingQty of the product with
    ''' the given P_ID in one statement, so the two columns move together. Errors are re-thrown.
    ''' </summary>
    Public Shared Function UpdateProductManufacturingQty(ByVal p_BarCode As String, ByVal P_Current_Qnty As Double, ByVal CompID As Integer, ByVal BranchID As Integer)
        Dim Connection As New SqlConnection(ConStr)
        Dim Command As New SqlCommand

        Command.Connection = Connection
        Command.CommandText = " UPDATE Products" _
                         & " SET P_Current_Qnty = P_Current_Qnty + @P_Current_Qnty, ManufacturingQty = ManufacturingQty + @P_Current_Qnty" _
                         & " WHERE (P_ID = @p_BarCode)  and CompID=@CompID and BranchID=@BranchID "
        Command.Parameters.AddWithValue("@P_Barcode", p_BarCode)
        Command.Parameters.AddWithValue("@P_Current_Qnty", P_Current_Qnty)
        Command.Parameters.AddWithValue("@CompID", CompID)
        Command.Parameters.AddWithValue("@BranchID", BranchID)
        Try
            Connection.Open()
            Command.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            If Connection.State = ConnectionState.Open Then Connection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Lists each row of Altratv_item_of_prodact for the given P_Barcod, together with the linked
    ''' product's current quantity. Callers can compare the Quntity value in a row against the stock
    ''' on hand.
    ''' </summary>
    Public Shared Function SelectQtyFromAlternative(ByVal P_Barcod As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable

        Dim Connection As New SqlConnection(ConStr)
        Dim Command As New SqlCommand()
        Dim dt As New DataTable()
        Dim da As New SqlDataAdapter()

        Command.Connection = Connection

        ' The join also matches CompID and BranchID, so a product row from another company or
        ' branch with the same P_ID is never paired.
        Command.CommandText = " SELECT Altratv_item_of_prodact.Quntity, Products.P_Current_Qnty 
FROM Altratv_item_of_prodact 
INNER JOIN Products ON Altratv_item_of_prodact.P_Barcod = Products.P_ID  and Altratv_item_of_prodact.CompID = Products.CompID and Altratv_item_of_prodact.BranchID = Products.BranchID 
WHERE Altratv_item_of_prodact.P_Barcod = @P_Barcod and Altratv_item_of_prodact.CompID = @CompID and Altratv_item_of_prodact.BranchID = @BranchID "
        Command.Parameters.AddWithValue("@P_Barcod", P_Barcod)
        Command.Parameters.AddWithValue("@CompID", CompID)
        Command.Parameters.AddWithValue("@BranchID", BranchID)
        da.SelectCommand = Command
        da.Fill(dt)
        Return dt
    End Function

    ''' <summary>
    ''' Finds the Tax_ID whose Tax_Value equals TaxVal exactly. Because the comparison is on a
    ''' Double, the value must match the stored rate precisely. The query has no company or branch
    ''' filter. If several rows match, the first returned row wins.
    ''' </summary>
    Public Shared Function GetTaxId(ByVal TaxVal As Double) As Integer

        Dim ID As Integer
        Try
            Dim Connection As New SqlConnection(ConStr)
            Dim Command As New SqlCommand()
            Dim dt As New DataTable()
            Dim da As New SqlDataAdapter()
            Command.Connection = Connection
            Command.CommandText = "Select Tax_ID from tax where Tax_Value=@TaxVal"
            Command.Parameters.AddWithValue("@TaxVal", TaxVal)
            da.SelectCommand = Command
            da.Fill(dt)
            ' The result is -1 when no rate matches and 0 when the query throws. Callers must
            ' treat both as "not found", and 0 must not be mistaken for a real Tax_ID.
            If dt.Rows.Count <> 0 Then
                ID = dt.Rows(0)("Tax_ID")
            Else
                ID = -1
            End If
        Catch ex As Exception
            ID = 0
        End Try

        Return ID
    End Function
    ''' <summary>
    ''' Exports scale items (IsScale = 1) with a five-character short barcode, the English
    ''' description, a computed sale price and a unit code. The result feeds a spreadsheet or scale
    ''' file. The query is picked from the tax settings, and a shared WHERE clause is spliced into
    ''' whichever query is chosen.
    ''' </summary>
    Public Shared Function ExportToExcel2(ByVal CompanyIncludeTax As Boolean, ByVal SalePriceType As Integer, ByVal ScaleClass As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable

        Dim Connection As New SqlConnection(ConStr)
        Dim Command As New SqlCommand
        Dim da As New SqlDataAdapter
        Command.Connection = Connection
        Dim where As String


        ' A non-zero ScaleClass keeps only barcodes whose first two characters equal it. SQL
        ' converts the string to a number for the comparison, so ScaleClass 21 matches a barcode
        ' such as "2100123". A value of 0 exports every scale item.
        If ScaleClass <> 0 Then
            where = " WHERE     (Products.IsScale = 1) AND LEFT(Products.P_Barcode,2) = @ScaleClass and Products.CompID=@CompID and Products.BranchID=@BranchID "

        Else
            where = " WHERE     (Products.IsScale = 1)   and Products.CompID=@CompID and Products.BranchID=@BranchID "

        End If

        ' When prices are stored without tax (and also when SalePriceType is 1), the price is
        ' grossed up by the tax percentage. For example, P_Price1 100, Tax_Value 15, P_Discount
        ' 0.1 and P_Services 0.05 give 100 × 1.15 × 0.9 × 1.05 = 108.675. The remaining case
        ' leaves out the tax factor.
        If CompanyIncludeTax = False Then
            ' The Unit column maps P_Unit_No 2 to 1 and every other unit to 2. The inner join to
            ' Units drops products whose unit is not in that table.
            Command.CommandText = " SELECT RIGHT(P_Barcode ,5) AS P_Barcode, Products.P_EDesc, (Products.P_Price1) * (1 + Tax.Tax_Value * .01) * (1 - Products.P_Discount) * (1 + Products.P_Services) AS SaleProduct, " _
                              & "  CASE Products.P_Unit_No WHEN 2 THEN 1 ELSE 2 END AS Unit " _
                                 & " FROM         Products INNER JOIN  " _
                                & "  Tax ON Products.P_Tax = Tax.Tax_ID INNER JOIN  " _
                                & "  Units ON Products.P_Unit_No = Units.Unit_ID  " & where _
                                & "ORDER BY Products.P_Barcode "

        Else
            If SalePriceType = 1 Then
                Command.CommandText = " SELECT  RIGHT(P_Barcode ,5) AS P_Barcode, Products.P_EDesc, (Products.P_Price1) * (1 + Tax.Tax_Value * .01) * (1 - Products.P_Discount) * (1 + Products.P_Services) AS SaleProduct, " _
                              & "  CASE Products.P_Unit_No WHEN 2 THEN 1 ELSE 2 END AS Unit  " _
                                     & "  FROM         Products INNER JOIN  " _
                                    & "  Tax ON Products.P_Tax = Tax.Tax_ID INNER JOIN  " _
                                    & "  Units ON Products.P_Unit_No = Units.Unit_ID  " & where _
                                    & "ORDER BY Products.P_Barcode "
            Else
                Command.CommandText = " SELECT  RIGHT(P_Barcode ,5) AS P_Barcode, Products.P_EDesc, (Products.P_Price1)  * (1 - Products.P_Discount) * (1 + Products.P_Services) AS SaleProduct, " _
                                & "  CASE Products.P_Unit_No WHEN 2 THEN 1 ELSE 2 END AS Unit  " _
                                       & "  FROM         Products INNER JOIN  " _
                                      & "  Tax ON Products.P_Tax = Tax.Tax_ID INNER JOIN  " _
                                      & "  Units ON Products.P_Unit_No = Units.Unit_ID  " & where _
                                      & "ORDER BY Products.P_Barcode "
            End If
        End If
        ' @ScaleClass is always added, even when the chosen WHERE clause does not reference it.
        Command.Parameters.AddWithValue("@ScaleClass", ScaleClass)
        Command.Parameters.AddWithValue("@CompID", CompID)
        Command.Parameters.AddWithValue("@BranchID", BranchID)
        ' The timeout is raised to 120 seconds from the default 30, which gives the joined export
        ' more time on large product tables.
        Command.CommandTimeout = 120
        da.SelectCommand = Command
        Dim dt As New DataTable
        da.Fill(dt)
        ' The command, connection and adapter are disposed once Fill has returned. The DataTable
        ' stays usable because it holds its own copy of the rows.
        Command.Dispose()

        Connection.Dispose()
        da.Dispose()

        Return dt
    End Function
    ''' <summary>
    ''' Marks one invoice at one point of sale as printed by setting Print_copy to 1. MasterInvoice
    ''' uses Company_No and Branch_No instead of CompID and BranchID. Exceptions are swallowed, so a
    ''' failed update is silent.
    ''' </summary>
    Public Shared Function UpdatePrintInvoice(ByVal Invoice_No As String, ByVal point_No As String, ByVal CompID As Integer, ByVal BranchID As Integer)
        Dim Result As String()

        Dim Connection As New SqlConnection(ConStr)
        Dim Command As New SqlCommand
        Command.Connection = Connection
        Command.CommandText = " UPDATE MasterInvoice SET Print_copy = 1 WHERE (Invoice_No = @Invoice_No) AND (point_No = @point_No) and Company_No = @CompID and Branch_No =@BranchID  "

        Command.Parameters.AddWithValue("@Invoice_No", Invoice_No)
        Command.Parameters.AddWithValue("@point_No", point_No)
        Command.Parameters.AddWithValue("@CompID", CompID)
        Command.Parameters.AddWithValue("@BranchID", BranchID)
        Try
            Connection.Open()
            Command.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            If Connection.State = ConnectionState.Open Then Connection.Close()
        End Try
        Return Result
    End Function
    ''' <summary>
    ''' Builds a cost-and-profit report of products with their subcategory, for export to a
    ''' spreadsheet. ShowZeroQty chooses whether zero-stock items appear. WithTax and PriceType
    ''' decide whether cost and price are shown grossed up by tax. The optional category filters and
    ''' the sort order are appended last.
    ''' </summary>
    Public Shared Function SelectProductCostInformationsToExcel(ByVal WithTax As Boolean, ByVal PriceType As Integer, ByVal ShowZeroQty As Boolean, ByVal CompID As Integer, ByVal BranchID As Integer, Optional ByVal Sub_CatNo As Integer = -1, Optional ByVal P_Cat_No As Integer = -1) As DataTable
        Dim Connection As New SqlConnection(ConStr)
        Dim Command As New SqlCommand
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter
        Command.Connection = Connection
        ' Each branch below holds a complete query. The three queries here add P_Current_Qnty <> 0
        ' to the company and branch filter, and the three in the other branch differ only by
        ' leaving that condition out.
        If Not ShowZeroQty Then 'ShoW Only Qty<>NONE

            ' With WithTax off, and also with PriceType 1, cost and price are multiplied by
            ' (Tax_Value / 100 + 1). For example, P_Price1 10, P_Cost 8 and Tax_Value 15 give
            ' Price 11.500, Cost 9.2000 and Total profit 2.300. Otherwise the raw stored values
            ' are shown.
            If Not WithTax Then
                ' This query keeps nine right-hand barcode characters, while the others keep
                ' seven.
                Command.CommandText = " SELECT    RIGHT(Products.P_Barcode,9) AS Barcode, Products.P_ADesc As Descriptions,Sub_Cat_ADesc AS Categoriy, CONVERT(DECIMAL(18, 4), Products.P_Cost * (Tax.Tax_Value / 100 + 1)) AS Cost, Products.P_Current_Qnty AS Quantity, CONVERT(DECIMAL(18, 3),                     Products.P_Price1 * (Tax.Tax_Value / 100 + 1)) AS Price, P_Price3 as  Price3," _
                    & "CONVERT(DECIMAL(18, 3), Products.P_Price1 * (Tax.Tax_Value / 100 + 1) - Products.P_Cost * (Tax.Tax_Value / 100 + 1))" _
                  & "                 AS [Total profit] ,Tax.Tax_Value AS [Tax%]  FROM         Products INNER JOIN" _
                  & "            Tax ON Products.P_Tax = Tax.Tax_ID INNER JOIN SubCategories ON Products. P_SubCat_No = SubCategories.Sub_Cat_ID  and Products.BranchID=SubCategories.BranchID " _
                  & " WHERE     (Products.P_Current_Qnty <> 0)   and Products.CompID=@CompID and Products.BranchID=@BranchID "

            Else
                If PriceType = 1 Then
                    ' The price column in this query is named PriceSale instead of Price.
                    ' Consumers that read columns by name see a different header in this one case.
                    Command.CommandText = " SELECT     RIGHT(Products.P_Barcode,7) AS Barcode, Products.P_ADesc As Descriptions,Sub_Cat_ADesc AS Categoriy, CONVERT(DECIMAL(18, 4), Products.P_Cost * (Tax.Tax_Value / 100 + 1)) AS Cost, Products.P_Current_Qnty AS Quantity, CONVERT(DECIMAL(18, 3),                     Products.P_Price1 * (Tax.Tax_Value / 100 + 1)) AS PriceSale,P_Price3 as  Price3," _
                        & "CONVERT(DECIMAL(18, 3), Products.P_Price1 * (Tax.Tax_Value / 100 + 1) - Products.P_Cost * (Tax.Tax_Value / 100 + 1))" _
                  & "                 AS [Total profit]  ,Tax.Tax_Value  AS [Tax%]  FROM         Products INNER JOIN" _
                  & "            Tax ON Products.P_Tax = Tax.Tax_ID INNER JOIN SubCategories ON Products. P_SubCat_No = SubCategories.Sub_Cat_ID    and Products.BranchID=SubCategories.BranchID  " _
                  & " WHERE     (Products.P_Current_Qnty <> 0)  and Products.CompID=@CompID and Products.BranchID=@BranchID "

                Else
                    Command.CommandText = " SELECT     RIGHT(Products.P_Barcode,7) AS Barcode, Products.P_ADesc As Descriptions,Sub_Cat_ADesc AS Categoriy, CONVERT(DECIMAL(18, 4), Products.P_Cost) AS Cost, Products.P_Current_Qnty AS Quantity, CONVERT(DECIMAL(18, 3),                     Products.P_Price1 ) AS Price,P_Price3 as  Price3," _
                    & "CONVERT(DECIMAL(18, 3), Products.P_Price1  - Products.P_Cost)" _
                  & "                 AS [Total profit]  ,Tax.Tax_Value  AS [Tax%]  FROM         Products INNER JOIN" _
                  & "            Tax ON Products.P_Tax = Tax.Tax_ID INNER JOIN SubCategories ON Products. P_SubCat_No = SubCategories.Sub_Cat_ID  and Products.BranchID=SubCategories.BranchID  " _
                  & " WHERE     (Products.P_Current_Qnty <> 0)  and Products.CompID=@CompID and Products.BranchID=@BranchID "

                End If
            End If
        Else
            If Not WithTax Then
                Command.CommandText = " SELECT     RIGHT(Products.P_Barcode,7) AS Barcode, Products.P_ADesc As Descriptions,Sub_Cat_ADesc AS Categoriy, CONVERT(DECIMAL(18, 4), Products.P_Cost * (Tax.Tax_Value / 100 + 1)) AS Cost, Products.P_Current_Qnty AS Quantity, CONVERT(DECIMAL(18, 3),                     Products.P_Price1 * (Tax.Tax_Value / 100 + 1)) AS Price,P_Price3 as  Price3," _
                    & "CONVERT(DECIMAL(18, 3), Products.P_Price1 * (Tax.Tax_Value / 100 + 1) - Products.P_Cost * (Tax.Tax_Value / 100 + 1))" _
                  & "                 AS [Total profit] ,Tax.Tax_Value AS [Tax%]   FROM         Products INNER JOIN" _
                  & "            Tax ON Products.P_Tax = Tax.Tax_ID INNER JOIN SubCategories ON Products. P_SubCat_No = SubCategories.Sub_Cat_ID   and Products.BranchID=SubCategories.BranchID  where   Products.CompID=@CompID And Products.BranchID=@BranchID "
            Else
                If PriceType = 1 Then
                    Command.CommandText = " Select     RIGHT(Products.P_Barcode,7) As Barcode, Products.P_ADesc As Descriptions,Sub_Cat_ADesc As Categoriy, CONVERT(Decimal(18, 4), Products.P_Cost * (Tax.Tax_Value / 100 + 1)) As Cost, Products.P_Current_Qnty As Quantity, CONVERT(Decimal(18, 3),                     Products.P_Price1 * (Tax.Tax_Value / 100 + 1)) As Price,P_Price3 As  Price3," _
                        & "CONVERT(Decimal(18, 3), Products.P_Price1 * (Tax.Tax_Value / 100 + 1) - Products.P_Cost * (Tax.Tax_Value / 100 + 1))" _
                  & "                 As [Total profit]  ,Tax.Tax_Value As [Tax%]   FROM         Products INNER JOIN" _
                  & "            Tax On Products.P_Tax = Tax.Tax_ID INNER JOIN SubCategories On Products. P_SubCat_No = SubCategories.Sub_Cat_ID  and Products.BranchID=SubCategories.BranchID " _
                  & "                where   Products.CompID=@CompID And Products.BranchID=@BranchID "
                Else
                    Command.CommandText = " Select     RIGHT(Products.P_Barcode,7) As Barcode, Products.P_ADesc As Descriptions,Sub_Cat_ADesc As Categoriy, CONVERT(Decimal(18, 4), Products.P_Cost) As Cost, Products.P_Current_Qnty As Quantity, CONVERT(Decimal(18, 3),                     Products.P_Price1 ) As Price,P_Price3 As  Price3," _
                        & "CONVERT(Decimal(18, 3), Products.P_Price1  - Products.P_Cost)" _
                  & "                 As [Total profit]  ,Tax.Tax_Value As [Tax%]   FROM         Products INNER JOIN" _
                  & "            Tax On Products.P_Tax = Tax.Tax_ID INNER JOIN SubCategories On Products. P_SubCat_No = SubCategories.Sub_Cat_ID  and Products.BranchID=SubCategories.BranchID  " _
                  & "  where   Products.CompID=@CompID And Products.BranchID=@BranchID "
                End If
            End If

        End If


        ' Every query above ends inside its WHERE clause, so these filters can be appended with
        ' "And". A value of -1 means no filter. Sub_CatNo is compared with P_Cat_No and P_Cat_No
        ' with P_SubCat_No, as written.
        If Sub_CatNo <> -1 Then
            Command.CommandText &= " And(Products.P_Cat_No  = @Sub_CatNo)"
            Command.Parameters.AddWithValue("@Sub_CatNo", Sub_CatNo)
        End If
        If P_Cat_No <> -1 Then
            Command.CommandText &= " And(Products.P_SubCat_No  = @P_Cat_No)"
            Command.Parameters.AddWithValue("@P_Cat_No", P_Cat_No)
        End If
        ' ORDER BY has to come after all optional filters, because appending a condition after it
        ' would produce invalid SQL.
        Command.CommandText &= " ORDER BY P_Cost "
        Command.Parameters.AddWithValue("@CompID", CompID)
        Command.Parameters.AddWithValue("@BranchID", BranchID)
        da.SelectCommand = Command
        da.Fill(dt)
        Return dt
    End Function

End Class
