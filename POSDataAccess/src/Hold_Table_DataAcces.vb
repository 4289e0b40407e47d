Imports System.Data.SqlClient

''' <summary>
''' Held orders: the restaurant tables and holds (Hold_Table, SlaveTable), the delivery holds
''' (D_Table, SlaveDTable), the purchase holds (PurchaseHoldTable, PurchaseSlaveTable), the table
''' settings (HoldTableInfo), visitors, waiter colours and the holds numbered from BlackStart.
''' </summary>
Public Class Hold_Table_DataAcces

    ''' <summary>True when the command ran.</summary>
    Private Shared Function Exec(ByVal Sql As String, ByVal ParamArray p() As Object) As Boolean
        ' Success is judged only by the count being zero or more. An UPDATE or DELETE whose WHERE
        ' matches no row still returns True, so callers cannot use the result to learn whether a
        ' hold existed.
        Return ExecCount(Sql, p) >= 0
    End Function

#Region "Delivery holds"
    ''' <summary>Open delivery holds with their customer, time and total; BranchID -1 or an empty name takes all.</summary>
    Public Function Get_DTable(ByVal CustName As String, ByVal BranchID As Integer) As DataTable
        ' Lines are grouped per hold and per customer name and phone, so a hold whose lines carry
        ' two different names or phones gives two rows. SumTotal adds Qty × Sell_Price over the
        ' lines: 2 × 5.5 plus 1 × 10 gives 21. IsLocalOrder is cast to int because SQL Server's
        ' MAX does not accept bit. The INNER JOIN drops holds with no lines. The LEFT JOIN keeps
        ' lines whose branch is not found, with NULL branch names. A Nothing name is sent as "" so
        ' it also takes every customer.
        Return Fill("SELECT D_Table.Hold_Number, D_Table.Hold_Status, D_Table.SortedNo, D_Table.IsOrder, S.CustomerName, S.Phone1, MAX(S.Ddate) AS Ddate, MAX(S.Dtime) AS Dtime, " &
                    "MAX(CAST(S.IsLocalOrder AS int)) AS IsLocalOrder, MAX(S.NumberOfPrint) AS NumberOfPrint, SUM(S.Qty * S.Sell_Price) AS SumTotal, Branchs.BranchNameAr, Branchs.BranchNameEn " &
                    "FROM D_Table INNER JOIN SlaveDTable S ON S.Table_No = D_Table.Hold_Number LEFT JOIN Branchs ON Branchs.BranchNo = S.BranchID AND Branchs.CompID = S.CompID " &
                    "WHERE D_Table.Hold_Status = 0 AND (@CustName = '' OR S.CustomerName = @CustName) AND (@BranchID = -1 OR S.BranchID = @BranchID) " &
                    "GROUP BY D_Table.Hold_Number, D_Table.Hold_Status, D_Table.SortedNo, D_Table.IsOrder, S.CustomerName, S.Phone1, Branchs.BranchNameAr, Branchs.BranchNameEn ORDER BY D_Table.SortedNo",
                    "@CustName", If(CustName, ""), "@BranchID", BranchID)
    End Function

    ''' <summary>The branch of the customer with this phone.</summary>
    Public Function Get_CustBranch(ByVal Phone1 As String) As DataTable
        ' Matches either phone column, so several rows can come back when more than one customer
        ' shares the number. The result is empty when no customer's branch is found under the same
        ' company.
        Return Fill("SELECT Branchs.* FROM Customers INNER JOIN Branchs ON Branchs.BranchNo = Customers.BranchID AND Branchs.CompID = Customers.CompID WHERE Customers.Cust_Phone = @Phone1 OR Customers.Phone2 = @Phone1",
                    "@Phone1", Phone1)
    End Function

    Public Function Set_DTable() As DataTable
        ' Lists every delivery hold whatever its status, in display order, with no company or
        ' branch filter.
        Return Fill("SELECT Hold_Number, Hold_Status, IsOrder, SortedNo FROM D_Table ORDER BY SortedNo")
    End Function

    Public Function Update_Status_DTable(ByVal Hold_Status As Boolean, ByVal Hold_Number As Integer) As Boolean
        ' Keyed only by hold number, with no company or branch filter.
        Return Exec("UPDATE D_Table SET Hold_Status = @Hold_Status WHERE Hold_Number = @Hold_Number", "@Hold_Status", Hold_Status, "@Hold_Number", Hold_Number)
    End Function

    Public Shared Function GetSumOfTablesDValues() As DataTable
        ' Totals each hold over all its delivery lines, with no status filter. A hold with no
        ' lines is missing from the result rather than shown as zero.
        Return Fill("SELECT Table_No, SUM(Qty * Sell_Price) AS SumTotal FROM SlaveDTable GROUP BY Table_No")
    End Function

    ''' <summary>The shown number of a delivery hold: its SortedNo, else the hold number.</summary>
    Public Shared Function GetDName(ByVal HoldNumber As Object) As String
        Dim v As Object = Scalar("SELECT SortedNo FROM D_Table WHERE Hold_Number = @Hold_Number", "@Hold_Number", HoldNumber)
        ' A NULL SortedNo falls back to the hold number as text.
        Return If(IsDBNull(v), CStr(HoldNumber), CStr(v))
    End Function
#End Region

#Region "Table holds"
    ''' <summary>The next free hold number above the 300 table numbers.</summary>
    Public Function GetTabelNumber() As DataTable
        ' Only numbers above 300 are looked at. ISNULL supplies 300 when there are none, so the
        ' first result is 301; if the highest is 305 the result is 306. Numbers at or below 300
        ' never come from here.
        Return Fill("SELECT ISNULL(MAX(Hold_Number), 300) + 1 AS TabelNumber FROM Hold_Table WHERE Hold_Number > 300")
    End Function

    ''' <summary>
    ''' Every table, free (Hold_Status 0) or held (1), with the held order's customer, total, and its
    ''' last order-screen note and status; an empty name takes all.
    ''' </summary>
    Public Function Get_HoldTable(ByVal CustName As String) As DataTable
        ' SumTotal is NULL, not 0, for a table with no lines, because SUM over no rows is NULL.
        ' The notes and status come from the ScreensTransactions row with the highest trans_id for
        ' that table, and are '' when there is none. The LEFT JOIN keeps tables with no customer,
        ' but a non-empty name filter drops them because their name is NULL.
        Return Fill("SELECT Hold_Table.Hold_Number, Hold_Table.Hold_Status, Hold_Table.SortedNo, Hold_Table.btnPrintProfoma, Hold_Table.HoldTime, Hold_Table.CasheerNo, Hold_Table.Cust_CarNumber, Customers.Cust_Name AS CustomerName, " &
                    "(SELECT SUM(Qty * Sell_Price) FROM SlaveTable WHERE SlaveTable.Table_No = Hold_Table.Hold_Number) AS SumTotal, " &
                    "ISNULL((SELECT TOP 1 Notes FROM ScreensTransactions WHERE Table_No = Hold_Table.Hold_Number ORDER BY trans_id DESC), '') AS OrderNotes, " &
                    "ISNULL((SELECT TOP 1 OrderStatus FROM ScreensTransactions WHERE Table_No = Hold_Table.Hold_Number ORDER BY trans_id DESC), '') AS OrderStatus " &
                    "FROM Hold_Table LEFT JOIN Customers ON Customers.Cust_ID = Hold_Table.CustomerID " &
                    "WHERE (@CustName = '' OR Customers.Cust_Name = @CustName) ORDER BY Hold_Table.SortedNo",
                    "@CustName", If(CustName, ""))
    End Function

    ''' <summary>Opens (or updates) the hold row of a table with its customer, cashier and visitors.</summary>
    Public Function Update_Status_HoldTable(ByVal Hold_Status As Boolean, ByVal Hold_Number As Integer, ByVal btnPrintProfoma As Integer, ByVal Cust_CarNumber As String, ByVal CustomerID As Integer,
                                            ByVal CompID As Integer, ByVal BranchID As Integer, ByVal BlackStart As Integer, ByVal VisitorNo As Integer, ByVal UserID As Integer) As Boolean
        ' Upsert keyed on hold number plus CompID and BranchID. The UPDATE branch leaves HoldTime
        ' and SortedNo as they were. Only the INSERT branch stamps HoldTime with the server time,
        ' copies the hold number into SortedNo, and writes BranchID into both BranchNo and
        ' BranchID. A Nothing car number is stored as "".
        Return Exec("IF EXISTS (SELECT 1 FROM Hold_Table WHERE Hold_Number = @Hold_Number AND CompID = @CompID AND BranchID = @BranchID) " &
                    "UPDATE Hold_Table SET Hold_Status = @Hold_Status, btnPrintProfoma = @btnPrintProfoma, Cust_CarNumber = @Cust_CarNumber, CustomerID = @CustomerID, VisitorNo = @VisitorNo, CasheerNo = @UserID " &
                    "WHERE Hold_Number = @Hold_Number AND CompID = @CompID AND BranchID = @BranchID " &
                    "ELSE INSERT INTO Hold_Table (Hold_Status, Hold_Number, SortedNo, btnPrintProfoma, Cust_CarNumber, CustomerID, VisitorNo, CasheerNo, HoldTime, BranchNo, CompID, BranchID) " &
                    "VALUES (@Hold_Status, @Hold_Number, @Hold_Number, @btnPrintProfoma, @Cust_CarNumber, @CustomerID, @VisitorNo, @UserID, GETDATE(), @BranchID, @CompID, @BranchID)",
                    "@Hold_Status", Hold_Status, "@Hold_Number", Hold_Number, "@btnPrintProfoma", btnPrintProfoma, "@Cust_CarNumber", If(Cust_CarNumber, ""), "@CustomerID", CustomerID,
                    "@CompID", CompID, "@BranchID", BranchID, "@VisitorNo", VisitorNo, "@UserID", UserID)
    End Function

    Public Function UpdateVisitorHoldTable(ByVal Hold_Number As Object, ByVal VisitorNo As Object) As Boolean
        ' No company, branch or status filter, so every Hold_Table row with this number gets the
        ' visitor count.
        Return Exec("UPDATE Hold_Table SET VisitorNo = @VisitorNo WHERE Hold_Number = @Hold_Number", "@VisitorNo", VisitorNo, "@Hold_Number", Hold_Number)
    End Function

    Public Shared Function GetSumOfTablesValues() As DataTable
        ' Totals each table over all its lines. Tables without lines are simply missing from the
        ' result.
        Return Fill("SELECT Table_No, SUM(Qty * Sell_Price) AS SumTotal FROM SlaveTable GROUP BY Table_No")
    End Function

    Public Shared Function GetSumOfTablesValuesBlack(ByVal BlackStart As Integer) As DataTable
        ' Gives the same totals, limited to hold numbers at or above BlackStart, the boundary the
        ' delete methods below also use.
        Return Fill("SELECT Table_No, SUM(Qty * Sell_Price) AS SumTotal FROM SlaveTable WHERE Table_No >= @BlackStart GROUP BY Table_No", "@BlackStart", BlackStart)
    End Function

    Public Shared Function getIndexRowToSaveHoldNext() As Integer
        ' Gives the next entry order across the whole SlaveTable, not per table. It is 1 when the
        ' table is empty; otherwise it is the highest IndexRow plus 1.
        Return CInt(Scalar("SELECT ISNULL(MAX(IndexRow), 0) + 1 FROM SlaveTable"))
    End Function

    ''' <summary>The tables that hold items.</summary>
    Public Shared Function GetSlaveTable() As DataTable
        ' DISTINCT gives each table number once, however many lines it has.
        Return Fill("SELECT DISTINCT Table_No FROM SlaveTable")
    End Function

    ''' <summary>Closes the hold.</summary>
    Public Shared Function Update_StatusByHoldNo(ByVal Hold_Number As Object) As Boolean
        ' Sets Hold_Status to 1 on every row with this number, across all companies and branches.
        Return Exec("UPDATE Hold_Table SET Hold_Status = 1 WHERE Hold_Number = @Hold_Number", "@Hold_Number", Hold_Number)
    End Function

    Public Shared Function Update_StatusByHoldNo(ByVal TableNo As Object, ByVal Status As Object) As Boolean
        ' Overload that writes any status value, with the same number-only match.
        Return Exec("UPDATE Hold_Table SET Hold_Status = @Status WHERE Hold_Number = @TableNo", "@Status", Status, "@TableNo", TableNo)
    End Function

    Public Shared Function Update_HoldTableByHoldNo(ByVal Hold_Number As Object, ByVal customerId As Object, ByVal PointNo As Object, ByVal CompId As Object, ByVal BranchID As Object) As Boolean
        ' Unlike the two methods above, this also matches on company and branch. A wrong CompId or
        ' BranchID changes nothing, yet the call still returns True through Exec.
        Return Exec("UPDATE Hold_Table SET CustomerID = @CustomerID, PointNo = @PointNo WHERE Hold_Number = @Hold_Number AND CompID = @CompID AND BranchID = @BranchID",
                    "@CustomerID", customerId, "@PointNo", PointNo, "@Hold_Number", Hold_Number, "@CompID", CompId, "@BranchID", BranchID)
    End Function

    ''' <summary>
    ''' Adds the split rows (SlaveTable columns) to st.TableNoFromInsert; st is clsShared.stSlaveTableVariables.
    ''' </summary>
    Public Shared Function AddNew_SlaveTableFromSplit(ByVal dtBackFromSplit As DataTable, ByVal st As Object) As Boolean
        ' ok starts True and is combined with each insert's result, so an empty table inserts
        ' nothing and returns True.
        Dim ok As Boolean = True
        For Each r As DataRow In dtBackFromSplit.Rows
            ' VB's And evaluates both sides, so every row is still inserted after one fails, and
            ' ok ends False if any insert failed. QtyInHold gets the same value as Qty,
            ' NumberOfPrint starts at 0, and Sell_Time is the server time. IndexRow is read again
            ' before each row, so with a highest IndexRow of 7, three rows get 8, 9 and 10. st is
            ' read by late binding, so a member it lacks fails only at run time.
            ok = ok And Exec("INSERT INTO SlaveTable (Table_No, Item_ID, Item_Barcode, Ptoducts_Desc, Qty, QtyInHold, Sell_Price, Unit_Price, Item_Cost, Discount_Per, Tax_Per, Service_Per, serial, Sub_Cat_ID, Price_Type, " &
                             "WithService, CustomerName, CustomerID, OldHoldNumber, NumberOfPrint, IndexRow, Sell_Time, CompID, BranchID) VALUES (@Table_No, @Item_ID, @Item_Barcode, @Ptoducts_Desc, @Qty, @Qty, @Sell_Price, @Unit_Price, " &
                             "@Item_Cost, @Discount_Per, @Tax_Per, @Service_Per, @serial, @Sub_Cat_ID, @Price_Type, @WithService, @CustomerName, @CustomerID, @OldHoldNumber, 0, @IndexRow, GETDATE(), @CompID, @BranchID)",
                             "@Table_No", st.TableNoFromInsert, "@Item_ID", Col(r, "Item_ID"), "@Item_Barcode", Col(r, "Item_Barcode"), "@Ptoducts_Desc", Col(r, "Ptoducts_Desc"), "@Qty", Col(r, "Qty"),
                             "@Sell_Price", Col(r, "Sell_Price"), "@Unit_Price", Col(r, "Unit_Price"), "@Item_Cost", Col(r, "Item_Cost"), "@Discount_Per", Col(r, "Discount_Per"), "@Tax_Per", Col(r, "Tax_Per"),
                             "@Service_Per", Col(r, "Service_Per"), "@serial", Col(r, "serial"), "@Sub_Cat_ID", Col(r, "Sub_Cat_ID"), "@Price_Type", Col(r, "Price_Type"), "@WithService", st.withService,
                             "@CustomerName", st.customerName, "@CustomerID", st.customerId, "@OldHoldNumber", st.TableNoFromRetrieve, "@IndexRow", getIndexRowToSaveHoldNext(), "@CompID", st.compId, "@BranchID", st.branchId)
        Next
        Return ok
    End Function

    Private Shared Function Col(ByVal r As DataRow, ByVal Name As String) As Object
        ' Lets a split table carry only some of the SlaveTable columns. A missing column is sent
        ' as DBNull and inserts NULL.
        Return If(r.Table.Columns.Contains(Name), r(Name), DBNull.Value)
    End Function

    Public Shared Function Update_OldHoldNumberColumnInSlaveTable(ByVal dtBackFromSplit As DataTable, ByVal TableNo As Integer) As Boolean
        ' Sets OldHoldNumber to the table's own number on all of its lines.
        Return Exec("UPDATE SlaveTable SET OldHoldNumber = @TableNo WHERE Table_No = @TableNo", "@TableNo", TableNo)
    End Function

    Public Shared Function Delete_QuantityEqualZeroInSlaveTable() As Boolean
        ' Runs over every table at once and also removes lines with a negative quantity.
        Return Exec("DELETE FROM SlaveTable WHERE Qty <= 0")
    End Function

    Public Shared Function Delete_QuantityOfTheCombinedItem(ByVal TableNo As Object, ByVal ItemId As Object, ByVal SellPrice As Object) As Boolean
        ' Removes every line of that item at that price in the table, not a single unit.
        Return Exec("DELETE FROM SlaveTable WHERE Table_No = @TableNo AND Item_ID = @ItemId AND Sell_Price = @SellPrice", "@TableNo", TableNo, "@ItemId", ItemId, "@SellPrice", SellPrice)
    End Function

    Public Shared Function Get_TheTableContainsOrders(ByVal TableNo As Integer) As Boolean
        ' COUNT(*) returns one row even for a table with no lines, giving 0 and so False.
        Return CInt(Scalar("SELECT COUNT(*) FROM SlaveTable WHERE Table_No = @TableNo", "@TableNo", TableNo)) > 0
    End Function

    ''' <summary>Moves every item of st.TableNoFromRetrieve to st.TableNoFromInsert and closes the emptied hold.</summary>
    Public Shared Function Merage_Tables(ByVal dtBackFromSplit As DataTable, ByVal st As Object) As Boolean
        ' Two statements run in one batch. First every line of the source moves to the target,
        ' with OldHoldNumber set to the source number; then the source's Hold_Table row gets
        ' status 1. Merging 5 into 12 leaves lines with Table_No 12 and OldHoldNumber 5. Neither
        ' statement filters by company or branch.
        Return Exec("UPDATE SlaveTable SET Table_No = @ToTable, OldHoldNumber = @FromTable WHERE Table_No = @FromTable; UPDATE Hold_Table SET Hold_Status = 1 WHERE Hold_Number = @FromTable",
                    "@ToTable", st.TableNoFromInsert, "@FromTable", st.TableNoFromRetrieve)
    End Function

    Public Shared Function Get_SlaveTableByHOldNo(ByVal HoldNo As Object) As DataTable
        ' IndexRow order is the order numbers were handed out by getIndexRowToSaveHoldNext.
        Return Fill("SELECT * FROM SlaveTable WHERE Table_No = @HoldNo ORDER BY IndexRow", "@HoldNo", HoldNo)
    End Function

    Public Shared Function Update_HoldCompletedInScreen(ByVal HoldNo As Object) As Boolean
        ' Sets the flag that Get_CompleteOrders reads back.
        Return Exec("UPDATE Hold_Table SET CompletedInScreen = 1 WHERE Hold_Number = @HoldNo", "@HoldNo", HoldNo)
    End Function

    Public Shared Function Get_CompleteOrders() As DataTable
        ' Returns flagged holds that still have status 0, lowest number first.
        Return Fill("SELECT * FROM Hold_Table WHERE CompletedInScreen = 1 AND Hold_Status = 0 ORDER BY Hold_Number")
    End Function

    ''' <summary>The shown name of a hold: the table's name in HoldTableInfo, else its number.</summary>
    Public Shared Function GetHoldName(ByVal HoldNumber As Object) As String
        Dim v As Object = Scalar("SELECT TableName FROM HoldTableInfo WHERE TableNo = @HoldNumber", "@HoldNumber", HoldNumber)
        ' An empty or NULL table name both fall back to the number as text.
        Return If(IsDBNull(v) OrElse CStr(v) = "", CStr(HoldNumber), CStr(v))
    End Function

    ''' <summary>The waiter colours of the hold's cashier, else of UserId.</summary>
    Public Shared Function Get_WaiterColor(ByVal Tbl_no As Integer, ByVal UserId As Integer) As DataTable
        ' The cashier is taken only from a hold with status 0. When there is none, or its
        ' CasheerNo is NULL, ISNULL uses UserId instead. TOP 1 has no ORDER BY, so with several
        ' matching rows the one chosen is not fixed.
        Return Fill("SELECT CaptenBackgroundHoldColor, CaptenNameHoldColor FROM UserPremissions WHERE User_ID = ISNULL((SELECT TOP 1 CasheerNo FROM Hold_Table WHERE Hold_Number = @Tbl_no AND Hold_Status = 0), @UserId)",
                    "@Tbl_no", Tbl_no, "@UserId", UserId)
    End Function

    Public Shared Function Get_VisitorNumber(ByVal Hold_Number As Integer) As Integer
        ' ISNULL turns a NULL visitor count into 0, and only a row with status 0 is read.
        Dim v As Object = Scalar("SELECT ISNULL(VisitorNo, 0) FROM Hold_Table WHERE Hold_Number = @Hold_Number AND Hold_Status = 0", "@Hold_Number", Hold_Number)
        ' A DBNull result is also turned into 0 before the conversion.
        Return If(IsDBNull(v), 0, CInt(v))
    End Function

    ''' <summary>The visitors at all open holds.</summary>
    Public Shared Function Get_SumVisitorNumber() As String
        ' Rows with zero or NULL visitors are left out of the sum. When none remain, ISNULL gives
        ' 0, returned as the text "0".
        Return CStr(Scalar("SELECT ISNULL(SUM(VisitorNo), 0) FROM Hold_Table WHERE Hold_Status = 0 AND VisitorNo > 0"))
    End Function

    Public Shared Function Get_TableStatusVisirors(ByVal TableNo As Integer) As DataTable
        ' Returns one row per Hold_Table row with this number, or no rows; NULL visitor counts
        ' appear as 0.
        Return Fill("SELECT Hold_Number, Hold_Status, ISNULL(VisitorNo, 0) AS VisitorNo FROM Hold_Table WHERE Hold_Number = @TableNo", "@TableNo", TableNo)
    End Function

    Public Shared Function GetHoldTableInfo() As DataTable
        Return Fill("SELECT TableNo, ChairNo, ImagePath FROM HoldTableInfo ORDER BY TableNo")
    End Function

    Public Shared Function UpdateHoldTable(ByVal ChairNo As Integer, ByVal ImagePath As String, ByVal TabelNumber As String) As Boolean
        ' Only updates existing HoldTableInfo rows. An unknown table number changes nothing and
        ' still returns True. A Nothing image path is stored as "".
        Return Exec("UPDATE HoldTableInfo SET ChairNo = @ChairNo, ImagePath = @ImagePath WHERE TableNo = @TableNo", "@ChairNo", ChairNo, "@ImagePath", If(ImagePath, ""), "@TableNo", TabelNumber)
    End Function

    ''' <summary>Drops holds that are open but hold no items.</summary>
    Public Shared Function DeleteWaitFullSearch() As Boolean
        ' The correlated NOT EXISTS deletes only status-0 rows with no line in SlaveTable, across
        ' all companies and branches.
        Return Exec("DELETE FROM Hold_Table WHERE Hold_Status = 0 AND NOT EXISTS (SELECT 1 FROM SlaveTable WHERE SlaveTable.Table_No = Hold_Table.Hold_Number)")
    End Function
#End Region

#Region "Purchase holds"
    Public Function Update_Status_PurchaseHoldTable(ByVal Hold_Status As Boolean, ByVal Hold_Number As Integer) As Boolean
        ' Instance entry point that forwards to the shared upsert below.
        Return UpdateStatus_PurchaseHoldTable(Hold_Status, Hold_Number)
    End Function

    Public Shared Function UpdateStatus_PurchaseHoldTable(ByVal Hold_Status As Object, ByVal Hold_Number As Object) As Boolean
        ' Upsert keyed only on hold number. The INSERT branch fills just Hold_Number, Hold_Status
        ' and HoldTime, the server time. The master columns are left for
        ' UpdateStatus_PurchaseHoldTableWithMaster.
        Return Exec("IF EXISTS (SELECT 1 FROM PurchaseHoldTable WHERE Hold_Number = @Hold_Number) UPDATE PurchaseHoldTable SET Hold_Status = @Hold_Status WHERE Hold_Number = @Hold_Number " &
                    "ELSE INSERT INTO PurchaseHoldTable (Hold_Number, Hold_Status, HoldTime) VALUES (@Hold_Number, @Hold_Status, GETDATE())", "@Hold_Status", Hold_Status, "@Hold_Number", Hold_Number)
    End Function

    Public Shared Function UpdateStatus_PurchaseHoldTableWithMaster(ByVal New_Status As Object, ByVal Hold_Table As Object, ByVal MasterTransNo As Object, ByVal MasterTax As Object, ByVal MasterwithTax As Object,
                                                                   ByVal MasterSuplierNo As Object, ByVal MasterStoreNo As Object, ByVal MasterInvoiceNo As Object, ByVal MasterPay As Object, ByVal MasterDate As Object,
                                                                   ByVal MasterTransType As Object, ByVal MasterBranchNo As Object, ByVal MasterNote As Object, ByVal MasterDayCount As Object) As Boolean
        ' The array is passed whole as Exec's ParamArray, as name–value pairs in order.
        Dim p() As Object = {"@Hold_Status", New_Status, "@Hold_Number", Hold_Table, "@MasterTransNo", MasterTransNo, "@MasterTax", MasterTax, "@MasterwithTax", MasterwithTax, "@MasterSuplierNo", MasterSuplierNo,
                             "@MasterStoreNo", MasterStoreNo, "@MasterInvoiceNo", MasterInvoiceNo, "@MasterPay", MasterPay, "@MasterDate", MasterDate, "@MasterTransType", MasterTransType,
                             "@MasterBranchNo", MasterBranchNo, "@MasterNote", MasterNote, "@MasterDayCount", MasterDayCount}
        ' AndAlso runs the master update only after the upsert reports success, so the row exists
        ' when it is written. If the upsert fails, the master fields are left alone.
        ' MasterBranchNo is written to both MasterBranchNo and BranchNo.
        Return UpdateStatus_PurchaseHoldTable(New_Status, Hold_Table) AndAlso
            Exec("UPDATE PurchaseHoldTable SET MasterTransNo = @MasterTransNo, MasterTax = @MasterTax, MasterwithTax = @MasterwithTax, MasterSuplierNo = @MasterSuplierNo, MasterStoreNo = @MasterStoreNo, " &
                 "MasterInvoiceNo = @MasterInvoiceNo, MasterPay = @MasterPay, MasterDate = @MasterDate, MasterTransType = @MasterTransType, MasterBranchNo = @MasterBranchNo, BranchNo = @MasterBranchNo, " &
                 "MasterNote = @MasterNote, MasterDayCount = @MasterDayCount WHERE Hold_Number = @Hold_Number", p)
    End Function

    Public Shared Function deletePurchaseSlaveHold(ByVal Hold_Number As Object) As Boolean
        ' Deletes the lines before the header, in one batch.
        Return Exec("DELETE FROM PurchaseSlaveTable WHERE Table_No = @Hold_Number; DELETE FROM PurchaseHoldTable WHERE Hold_Number = @Hold_Number", "@Hold_Number", Hold_Number)
    End Function

    Public Shared Function Get_PurchaseHoldTable() As DataTable
        ' SumTotal prices the lines at Qty × P_Cost and is NULL for a hold with no lines. Only
        ' status-0 holds are listed.
        Return Fill("SELECT PurchaseHoldTable.*, (SELECT SUM(Qty * P_Cost) FROM PurchaseSlaveTable WHERE PurchaseSlaveTable.Table_No = PurchaseHoldTable.Hold_Number) AS SumTotal " &
                    "FROM PurchaseHoldTable WHERE Hold_Status = 0 ORDER BY Hold_Number")
    End Function

    Public Shared Function DeletePurchaseTableOrders(ByVal Table_No As Object) As Boolean
        ' Clears the lines but keeps the PurchaseHoldTable row.
        Return Exec("DELETE FROM PurchaseSlaveTable WHERE Table_No = @Table_No", "@Table_No", Table_No)
    End Function

    Public Shared Function AddNew_PurchaseSlaveTable(ByVal P_Cost As Object, ByVal OrderNo As Object, ByVal Barc As Object, ByVal I_Name As Object, ByVal G_ID As Object, ByVal Unit_No As Object, ByVal Qty As Object,
                                                     ByVal Serv As Object, ByVal CostSlave As Object, ByVal DSlave As Object, ByVal taxSlave As Object, ByVal isTax As Object, ByVal PriceTypSlave As Object,
                                                     ByVal P_ID As Object, ByVal NumberOfPrint As Object, ByVal OldHoldNumber As Object, ByVal QtyInHold As Object, ByVal Sl_No As Object,
                                                     ByVal isFamilyCombo As Object, ByVal ExpairyDate As Object, ByVal Bouns As Object, ByVal IsReplP1P2 As Object) As Boolean
        ' The argument names do not match the columns they fill. P_Cost goes into SalePrice,
        ' CostSlave into P_Cost, OrderNo into Table_No, DSlave into Discount, taxSlave into Tax,
        ' Serv into Services, and Sl_No into IndexRow.
        Return Exec("INSERT INTO PurchaseSlaveTable (Table_No, SalePrice, Item_Barcode, ItemName, G_ID, Unit_No, Qty, Services, P_Cost, Discount, Tax, isTax, Price_Type, P_ID, NumberOfPrint, OldHoldNumber, QtyInHold, IndexRow, " &
                    "isFamilyCombo, ExpairyDate, Bouns, IsReplP1P2) VALUES (@Table_No, @SalePrice, @Item_Barcode, @ItemName, @G_ID, @Unit_No, @Qty, @Services, @P_Cost, @Discount, @Tax, @isTax, @Price_Type, @P_ID, " &
                    "@NumberOfPrint, @OldHoldNumber, @QtyInHold, @IndexRow, @isFamilyCombo, @ExpairyDate, @Bouns, @IsReplP1P2)",
                    "@Table_No", OrderNo, "@SalePrice", P_Cost, "@Item_Barcode", Barc, "@ItemName", I_Name, "@G_ID", G_ID, "@Unit_No", Unit_No, "@Qty", Qty, "@Services", Serv, "@P_Cost", CostSlave,
                    "@Discount", DSlave, "@Tax", taxSlave, "@isTax", isTax, "@Price_Type", PriceTypSlave, "@P_ID", P_ID, "@NumberOfPrint", NumberOfPrint, "@OldHoldNumber", OldHoldNumber, "@QtyInHold", QtyInHold,
                    "@IndexRow", Sl_No, "@isFamilyCombo", isFamilyCombo, "@ExpairyDate", ExpairyDate, "@Bouns", Bouns, "@IsReplP1P2", IsReplP1P2)
    End Function

    ''' <summary>The held purchase lines, in the columns that AddNew_PurchaseSlaveTable reads back; SalePriceType = 1 gives the sale price as the cost.</summary>
    Public Shared Function Get_PurchaseSlaveTable(ByVal Table_No As Object, ByVal SalePriceType As Object) As DataTable
        ' Lines come back with the highest IndexRow first. SalePrice is returned with tax added:
        ' SalePrice 100 and Tax 15 give 115. The 100.0 forces decimal division, so an integer Tax
        ' is not truncated to 0. When SalePriceType is 1, the P_Cost column carries the stored
        ' sale price without tax.
        Return Fill("SELECT Item_Barcode AS Barcode, ItemName, G_ID, Unit_No, Qty AS Quantity, Services, CASE WHEN @SalePriceType = 1 THEN SalePrice ELSE P_Cost END AS P_Cost, " &
                    "SalePrice * (1 + Tax / 100.0) AS SalePrice, Discount, Tax, isTax, Price_Type, P_ID, NumberOfPrint, OldHoldNumber, QtyInHold, IndexRow, isFamilyCombo, ExpairyDate, Bouns, IsReplP1P2 " &
                    "FROM PurchaseSlaveTable WHERE Table_No = @Table_No ORDER BY IndexRow DESC", "@Table_No", Table_No, "@SalePriceType", SalePriceType)
    End Function

    Public Shared Function GetSavedPurchase(ByVal Purchase_No As Object) As DataTable
        ' Reads lines already saved in SlavePurchase; GetSavedPurchaseH below reads the held lines
        ' instead.
        Return Fill("SELECT * FROM SlavePurchase WHERE Purchase_No = @Purchase_No ORDER BY IndexRow", "@Purchase_No", Purchase_No)
    End Function

    Public Shared Function GetSavedPurchaseH(ByVal Purchase_No As Object) As DataTable
        ' Same query shape against the held lines, keyed by hold number.
        Return Fill("SELECT * FROM PurchaseSlaveTable WHERE Table_No = @Purchase_No ORDER BY IndexRow", "@Purchase_No", Purchase_No)
    End Function

    Public Shared Function GetMasterPurchaseH(ByVal TableNo As Object) As DataTable
        ' Returns the held header with the master fields written by
        ' UpdateStatus_PurchaseHoldTableWithMaster.
        Return Fill("SELECT * FROM PurchaseHoldTable WHERE Hold_Number = @TableNo", "@TableNo", TableNo)
    End Function

    Public Shared Function PrintHold(ByVal TableNo As Integer) As DataTable
        ' The LEFT JOIN keeps the lines even when no header row exists; the four master columns
        ' are then NULL.
        Return Fill("SELECT PurchaseSlaveTable.*, PurchaseHoldTable.MasterSuplierNo, PurchaseHoldTable.MasterStoreNo, PurchaseHoldTable.MasterDate, PurchaseHoldTable.MasterNote FROM PurchaseSlaveTable " &
                    "LEFT JOIN PurchaseHoldTable ON PurchaseHoldTable.Hold_Number = PurchaseSlaveTable.Table_No WHERE PurchaseSlaveTable.Table_No = @TableNo ORDER BY PurchaseSlaveTable.IndexRow", "@TableNo", TableNo)
    End Function
#End Region

#Region "Invoices and black holds"
    Public Shared Function deleteMasterInvoice(ByVal InvoiceNo As Object) As Boolean
        ' Deletes the lines first, then the header, in one batch.
        Return Exec("DELETE FROM SlaveInv WHERE Inv_No = @InvoiceNo; DELETE FROM MasterInvoice WHERE Invoice_No = @InvoiceNo", "@InvoiceNo", InvoiceNo)
    End Function

    Public Shared Function deleteSlaveItem(ByVal InvoiceNo As Object, ByVal ItemBarcode As Object, ByVal Ptoducts_Desc As Object) As Boolean
        ' Removes every line of the invoice with that barcode and description together. Two lines
        ' that differ only in description are therefore not both removed.
        Return Exec("DELETE FROM SlaveInv WHERE Inv_No = @InvoiceNo AND Item_Barcode = @ItemBarcode AND Ptoducts_Desc = @Ptoducts_Desc",
                    "@InvoiceNo", InvoiceNo, "@ItemBarcode", ItemBarcode, "@Ptoducts_Desc", Ptoducts_Desc)
    End Function

    ''' <summary>Drops the invoices sold between the two dates that hold no items.</summary>
    Public Shared Function DeleteNotExistInv(ByVal Date1 As Object, ByVal Date2 As Object) As Boolean
        ' Both date bounds are inclusive, and only invoices with no line in SlaveInv are removed.
        Return Exec("DELETE FROM MasterInvoice WHERE Sell_Date >= @Date1 AND Sell_Date <= @Date2 AND NOT EXISTS (SELECT 1 FROM SlaveInv WHERE SlaveInv.Inv_No = MasterInvoice.Invoice_No)",
                    "@Date1", Date1, "@Date2", Date2)
    End Function

    ''' <summary>Drops the holds numbered from BlackStart that were held in the period, with their items.</summary>
    Public Shared Function DeleteBlack(ByVal BlackStart As Integer, ByVal CompID As Integer, ByVal BranchID As Integer, ByVal StartDate As Date, ByVal StarTime As String, ByVal EndDate As Date, ByVal EndTime As String) As Boolean
        ' Formats each date as yyyy-MM-dd and appends the time text after a space, so a time of
        ' 08:00 yields the date followed by " 08:00". DeleteAllBlackEndDay turns the text back
        ' into a date.
        Return DeleteAllBlackEndDay(BlackStart, CompID, BranchID, StartDate.ToString("yyyy-MM-dd") & " " & StarTime, EndDate.ToString("yyyy-MM-dd") & " " & EndTime)
    End Function

    Public Shared Function DeleteAllBlack(ByVal BlackStart As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As Boolean
        ' No time window here: every line and hold numbered from BlackStart in this company and
        ' branch is removed, lines first.
        Return Exec("DELETE FROM SlaveTable WHERE Table_No >= @BlackStart AND CompID = @CompID AND BranchID = @BranchID; DELETE FROM Hold_Table WHERE Hold_Number >= @BlackStart AND CompID = @CompID AND BranchID = @BranchID",
                    "@BlackStart", BlackStart, "@CompID", CompID, "@BranchID", BranchID)
    End Function

    Public Shared Function DeleteAllBlackEndDay(ByVal BlackStart As Integer, ByVal CompID As Integer, ByVal BranchID As Integer, ByVal Start_Sell_Time As String, ByVal End_Sell_Time As String) As Boolean
        ' Lines are deleted first because their filter reads Hold_Table. Deleting the holds first
        ' would leave the subquery empty and the lines in place. Both time bounds are inclusive.
        ' CDate parses with the current culture and throws InvalidCastException if the text is not
        ' a date.
        Return Exec("DELETE FROM SlaveTable WHERE CompID = @CompID AND BranchID = @BranchID AND Table_No IN (SELECT Hold_Number FROM Hold_Table WHERE Hold_Number >= @BlackStart AND CompID = @CompID AND BranchID = @BranchID " &
                    "AND HoldTime >= @Start_Sell_Time AND HoldTime <= @End_Sell_Time); DELETE FROM Hold_Table WHERE Hold_Number >= @BlackStart AND CompID = @CompID AND BranchID = @BranchID " &
                    "AND HoldTime >= @Start_Sell_Time AND HoldTime <= @End_Sell_Time",
                    "@BlackStart", BlackStart, "@CompID", CompID, "@BranchID", BranchID, "@Start_Sell_Time", CDate(Start_Sell_Time), "@End_Sell_Time", CDate(End_Sell_Time))
    End Function
#End Region

End Class
