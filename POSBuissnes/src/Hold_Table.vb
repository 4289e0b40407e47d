' Passes hold-table (parked order) operations from the business layer to
' POSDataAccess.Hold_Table_DataAcces, returning its DataTables and flags without changing them.
' Instance members read the public properties. Callers set hHold_Status and hHold_Number, plus the
' customer, car, proforma, visitor and user properties for Update_Status_HoldTable, and then call
' the update method that passes them on. Shared members call the data-access type's shared methods
' directly and need no setup. Only AddNew_PurchaseSlaveTable does work of its own: it clears a
' purchase hold's lines and writes them again, row by row, from a DataTable.
Imports POSDataAccess
Public Class Hold_Table

    ''' <summary>
    ''' Cust_CarNumber, CustomerID and btnPrintProfoma are read only by Update_Status_HoldTable, so
    ''' assign them before calling it.
    ''' </summary>
    Public Property Cust_CarNumber As String = ""
    Public Property CustomerID As Integer = 0
    Public Property btnPrintProfoma As Integer = 0
    ''' <summary>
    ''' Stays at -1 until a caller assigns it, and the three instance update methods pass it on as
    ''' it is. Set it before calling any of them.
    ''' </summary>
    Public Property hHold_Number As Integer = -1
    Public Property hHold_Status As Boolean = False
    Public Property hChairNo As Integer = -1
    Public Property hImagePath As String = ""
    ''' <summary>
    ''' hVisitorNo and UserID are passed on by Update_Status_HoldTable through Me, next to the
    ''' values it gets as arguments.
    ''' </summary>
    Public Property hVisitorNo As Integer = -1
    Public Property UserID As Short = -1
    ''' <summary>
    ''' Each Hold_Table gets its own data-access object, and only the instance methods use it. The
    ''' shared methods call the type's shared members instead.
    ''' </summary>
    Dim oHold_Table_DataAcces As New POSDataAccess.Hold_Table_DataAcces
    ''' <summary>
    ''' BranchID defaults to -1 and is passed on unchanged, so the data-access method decides how -1
    ''' is handled.
    ''' </summary>
    Public Function Get_DTable(CustName As String, Optional BranchID As Integer = -1) As DataTable
        Return oHold_Table_DataAcces.Get_DTable(CustName, BranchID)
    End Function
    Public Function Get_CustBranch(Phone1 As String) As DataTable
        Return oHold_Table_DataAcces.Get_CustBranch(Phone1)
    End Function
    Public Function Set_DTable() As DataTable
        Return oHold_Table_DataAcces.Set_DTable()
    End Function
    Public Function GetTabelNumber() As DataTable
        Return oHold_Table_DataAcces.GetTabelNumber()
    End Function
    Public Function Get_HoldTable(CustName As String) As DataTable
        Return oHold_Table_DataAcces.Get_HoldTable(CustName)
    End Function
    ''' <summary>
    ''' Reads the auto-property backing fields _hHold_Status and _hHold_Number, which hold the same
    ''' values as the hHold_Status and hHold_Number properties.
    ''' </summary>
    Public Function Update_Status_DTable() As Boolean
        oHold_Table_DataAcces.Update_Status_DTable(_hHold_Status, _hHold_Number)
    End Function
    ''' <summary>
    ''' Mixes instance state with the three arguments in one positional call, so the argument order
    ''' must match the data-access signature exactly.
    ''' </summary>
    Public Function Update_Status_HoldTable(CompID As Integer, BranchID As Integer, BlackStart As Integer) As Boolean
        oHold_Table_DataAcces.Update_Status_HoldTable(_hHold_Status, _hHold_Number, btnPrintProfoma, Cust_CarNumber, CustomerID, CompID, BranchID, BlackStart, Me.hVisitorNo, Me.UserID)
    End Function
    ''' <summary>
    ''' Hold_Number and VisitorNo have no declared type, so they are Object and go through as given.
    ''' VisitorNo defaults to -1.
    ''' </summary>
    Public Function UpdateVisitorHoldTable(Hold_Number, Optional VisitorNo = -1) As Boolean

        oHold_Table_DataAcces.UpdateVisitorHoldTable(Hold_Number, VisitorNo)

    End Function
    Public Function Update_Status_PurchaseHoldTable() As Boolean
        oHold_Table_DataAcces.Update_Status_PurchaseHoldTable(_hHold_Status, _hHold_Number)
    End Function
    ''' <summary>
    ''' A shared form of the purchase-hold status update. It takes status and number as arguments
    ''' instead of from properties, and calls the data-access member UpdateStatus_PurchaseHoldTable.
    ''' </summary>
    Public Shared Function Update_Status_PurchaseSlaveTable(Hold_Status, Hold_Number) As Boolean
        Hold_Table_DataAcces.UpdateStatus_PurchaseHoldTable(Hold_Status, Hold_Number)
    End Function
    ''' <summary>
    ''' Sends the new status, the hold table and every master purchase field in one positional call.
    ''' Adding or reordering a field means changing both signatures together.
    ''' </summary>
    Public Shared Function UpdateStatus_PurchaseHoldTableWithMaster(New_Status, Hold_Table, MasterTransNo, MasterTax, MasterwithTax, MasterSuplierNo, MasterStoreNo, MasterInvoiceNo, MasterPay, MasterDate, MasterTransType, MasterBranchNo, MasterNote, MasterDayCount) As Boolean
        Hold_Table_DataAcces.UpdateStatus_PurchaseHoldTableWithMaster(New_Status, Hold_Table, MasterTransNo, MasterTax, MasterwithTax, MasterSuplierNo, MasterStoreNo, MasterInvoiceNo, MasterPay, MasterDate, MasterTransType, MasterBranchNo, MasterNote, MasterDayCount)
    End Function
    Public Shared Function GetSumOfTablesValues() As DataTable
        Return Hold_Table_DataAcces.GetSumOfTablesValues()
    End Function

    Public Shared Function GetSumOfTablesValuesBlack(BlackStart As Integer) As DataTable
        Return Hold_Table_DataAcces.GetSumOfTablesValuesBlack(BlackStart)
    End Function

    Public Shared Function getIndexRowToSaveHoldNext() As Integer
        Return Hold_Table_DataAcces.getIndexRowToSaveHoldNext()
    End Function

    Public Shared Function GetSumOfTablesDValues() As DataTable
        Return Hold_Table_DataAcces.GetSumOfTablesDValues()
    End Function
    Public Shared Function GetSlaveTable() As DataTable
        Return Hold_Table_DataAcces.GetSlaveTable()
    End Function
    ''' <summary>
    ''' Overloaded: one argument reaches this version and two arguments reach the TableNo/Status
    ''' version below. The choice depends only on the argument count.
    ''' </summary>
    Public Shared Function Update_StatusByHoldNo(Hold_Number) As Boolean
        Return Hold_Table_DataAcces.Update_StatusByHoldNo(Hold_Number)
    End Function
    Public Shared Function Update_HoldTableByHoldNo(Hold_Number, customerId, PointNo, CompId, BranchID) As Boolean
        Return Hold_Table_DataAcces.Update_HoldTableByHoldNo(Hold_Number, customerId, PointNo, CompId, BranchID)
    End Function

    Public Shared Function Update_StatusByHoldNo(TableNo, Status) As Boolean
        Return Hold_Table_DataAcces.Update_StatusByHoldNo(TableNo, Status)
    End Function
    ''' <summary>
    ''' The split and merge helpers below all take the DataTable returned by a split.
    ''' stSlaveTableVariables is untyped and passed on as it is.
    ''' </summary>
    Public Shared Function AddNew_SlaveTablFromSplit(dtBackFromSplit, stSlaveTableVariables) As Boolean
        Return Hold_Table_DataAcces.AddNew_SlaveTableFromSplit(dtBackFromSplit, stSlaveTableVariables)
    End Function
    Public Shared Function Update_OldHoldNumberColumnInSlaveTable(ByVal dtBackFromSplit As DataTable, TableNo As Integer) As Boolean
        Return Hold_Table_DataAcces.Update_OldHoldNumberColumnInSlaveTable(dtBackFromSplit, TableNo)
    End Function
    Public Shared Function Delete_QuantityEqualZeroInSlaveTable() As Boolean
        Return Hold_Table_DataAcces.Delete_QuantityEqualZeroInSlaveTable()
    End Function
    ''' <summary>
    ''' Passes the table, item id and sell price to the data-access method
    ''' Delete_QuantityOfTheCombinedItem, whose name differs from this one.
    ''' </summary>
    Public Shared Function Delete_TheSoldItemFromTheTableAfterSplit(TableNo, ItemId, SellPrice) As Boolean
        Return Hold_Table_DataAcces.Delete_QuantityOfTheCombinedItem(TableNo, ItemId, SellPrice)
    End Function
    Public Shared Function Get_TheTableContainsOrders(TableNo As Integer) As Boolean
        Return Hold_Table_DataAcces.Get_TheTableContainsOrders(TableNo)
    End Function
    Public Shared Function Merage_Tables(dtBackFromSplit, stSlaveTableVariable) As Boolean
        Return Hold_Table_DataAcces.Merage_Tables(dtBackFromSplit, stSlaveTableVariable)
    End Function
    Public Shared Function Get_SlaveTableByHoldNo(HoldNo) As DataTable
        Return Hold_Table_DataAcces.Get_SlaveTableByHOldNo(HoldNo)
    End Function
    Public Shared Function Update_HoldCompletedInScreen(HoldNo) As Boolean
        Return Hold_Table_DataAcces.Update_HoldCompletedInScreen(HoldNo)
    End Function
    Public Shared Function Get_CompleteOrders() As DataTable
        Return POSDataAccess.Hold_Table_DataAcces.Get_CompleteOrders()
    End Function
    Public Shared Function deletePurchaseSlaveHold(Hold_Number As Object) As Boolean
        Return POSDataAccess.Hold_Table_DataAcces.deletePurchaseSlaveHold(Hold_Number)

    End Function

#Region "Purchase  Hold "
    Public Shared Function Get_PurchaseHoldTable() As DataTable
        Return POSDataAccess.Hold_Table_DataAcces.Get_PurchaseHoldTable()
    End Function
    ''' <summary>
    ''' dtInformation has no type, so its Rows and columns are resolved at run time. Each row must
    ''' have every column read below, or the loop fails at that row.
    ''' </summary>
    Public Shared Sub AddNew_PurchaseSlaveTable(ByRef dtInformation, Table_No)
        Dim oInvoiceDataAcces As New InvoiceDataAcces
        ' Runs before the loop, so every insert lands after whatever this call clears for
        ' Table_No. An empty dtInformation leaves only this call's effect.
        POSDataAccess.Hold_Table_DataAcces.DeletePurchaseTableOrders(Table_No)
        For i = 0 To dtInformation.Rows.Count - 1
            ' Removes tax from the sale price: SalePrice 115 with Tax 15 gives 115 / 1.15 = 100.
            Dim P_Cost As Object = (dtInformation.Rows(i).Item("SalePrice") / (1 + (dtInformation.Rows(i).Item("Tax") / 100)))
            ' Every row of the hold is stored under the same order number, Table_No.
            Dim OrderNo As Object = Table_No
            Dim Barc As Object = dtInformation.Rows(i).Item("Barcode")
            Dim I_Name As Object = dtInformation.Rows(i).Item("ItemName")
            Dim G_ID As Object = dtInformation.Rows(i).Item("G_ID")
            Dim Unit_No As Object = dtInformation.Rows(i).Item("Unit_No")
            Dim Qty As Object = dtInformation.Rows(i).Item("Quantity")
            Dim Serv As Object = dtInformation.Rows(i).Item("Services")
            Dim CostSlave As Object = dtInformation.Rows(i).Item("P_Cost")
            Dim DSlave = dtInformation.Rows(i).Item("Discount")
            ' A Tax of -1 is stored as 0. Any other tax value is kept.
            Dim taxSlave As Object = IIf(dtInformation.Rows(i).Item("Tax") <> -1, dtInformation.Rows(i).Item("Tax"), 0)
            ' Each line is always written with isTax True, whatever the row holds.
            Dim isTax As Object = True
            Dim PriceTypSlave As Object = dtInformation.Rows(i).Item("Price_Type")
            Dim P_ID As Object = dtInformation.Rows(i).Item("P_ID")
            ' Turns the print count into a flag: DBNull gives 0, and any other value, including 0
            ' or 3, gives 1.
            Dim NumberOfPrint = IIf(IsDBNull(dtInformation.Rows(i).Item("NumberOfPrint")), 0, 1)
            ' Rows with no old hold number are tagged with the current Table_No.
            Dim OldHoldNumber = IIf(IsDBNull(dtInformation.Rows(i).Item("OldHoldNumber")), Table_No, dtInformation.Rows(i).Item("OldHoldNumber"))
            ' When QtyInHold is DBNull, the row's Quantity is used instead.
            Dim QtyInHold = IIf(IsDBNull(dtInformation.Rows(i).Item("QtyInHold")), dtInformation.Rows(i).Item("Quantity"), dtInformation.Rows(i).Item("QtyInHold"))

            ' Serial numbers count down: three rows get 3, 2, 1, so the first row gets the highest
            ' number.
            Dim Sl_No As Object = (dtInformation.Rows.Count - i)

            Dim isFamilyCombo = dtInformation.Rows(i).Item("isFamilyCombo")
            Dim ExpairyDate As Object = dtInformation.Rows(i).Item("ExpairyDate")
            Dim Bouns As Object = dtInformation.Rows(i).Item("Bouns")
            Dim IsReplP1P2 As Object = dtInformation.Rows(i).Item("IsReplP1P2")
            ' The call is positional, so the argument order here must match the data-access
            ' AddNew_PurchaseSlaveTable parameter list.
            POSDataAccess.Hold_Table_DataAcces.AddNew_PurchaseSlaveTable(P_Cost, OrderNo, Barc, I_Name, G_ID, Unit_No, Qty, Serv, CostSlave, DSlave, taxSlave, isTax, PriceTypSlave _
                                                , P_ID, NumberOfPrint,
                                                OldHoldNumber, QtyInHold, Sl_No, isFamilyCombo, ExpairyDate, Bouns, IsReplP1P2)
        Next

    End Sub
    ''' <summary>
    ''' SalePriceType is passed through unchanged. How it affects the rows is decided by the
    ''' data-access method.
    ''' </summary>
    Public Shared Function Get_PurchaseSlaveTable(Table_No, SalePriceType) As DataTable
        Return POSDataAccess.Hold_Table_DataAcces.Get_PurchaseSlaveTable(Table_No, SalePriceType)
    End Function
    ''' <summary>
    ''' GetSavedPurchase and GetSavedPurchaseH both read by Purchase_No and call separate
    ''' data-access methods.
    ''' </summary>
    Public Shared Function GetSavedPurchase(Purchase_No) As DataTable
        Return POSDataAccess.Hold_Table_DataAcces.GetSavedPurchase(Purchase_No)
    End Function
    Public Shared Function GetSavedPurchaseH(Purchase_No) As DataTable
        Return POSDataAccess.Hold_Table_DataAcces.GetSavedPurchaseH(Purchase_No)
    End Function


    Public Shared Function GetMasterPurchaseH(TableNo) As DataTable

        Return POSDataAccess.Hold_Table_DataAcces.GetMasterPurchaseH(TableNo)

    End Function
#End Region


    ''' <summary>
    ''' Returns the DataTable from the data-access PrintHold for one table number.
    ''' </summary>
    Public Shared Function PrintHold(TableNo As Integer) As DataTable
        Return POSDataAccess.Hold_Table_DataAcces.PrintHold(TableNo)
    End Function

    Public Shared Function Get_WaiterColor(Tbl_no As Integer, UserId As Integer) As DataTable
        Return POSDataAccess.Hold_Table_DataAcces.Get_WaiterColor(Tbl_no, UserId)

    End Function
    ''' <summary>
    ''' Returns the data-access Integer directly, with no conversion or default here.
    ''' </summary>
    Public Shared Function Get_VisitorNo(_Hold_Number As Integer) As Integer
        Return POSDataAccess.Hold_Table_DataAcces.Get_VisitorNumber(_Hold_Number)
    End Function
    ''' <summary>
    ''' The visitor total comes back as a String, not a number, so callers must convert it before
    ''' doing arithmetic.
    ''' </summary>
    Public Shared Function Get_SumVisitorNumber() As String
        Return POSDataAccess.Hold_Table_DataAcces.Get_SumVisitorNumber()
    End Function
    Public Shared Function GetHoldTableInfo() As DataTable
        Return POSDataAccess.Hold_Table_DataAcces.GetHoldTableInfo()
    End Function
    ''' <summary>
    ''' TabelNumber is a String here, while other methods in this class take table numbers as
    ''' Integer.
    ''' </summary>
    Public Shared Function UpdateHoldTable(ChairNo As Integer, ImagePath As String, TabelNumber As String) As Boolean
        Return POSDataAccess.Hold_Table_DataAcces.UpdateHoldTable(ChairNo, ImagePath, TabelNumber)
    End Function

    Public Shared Function deleteMasterInvoice(InvoiceNo As Object) As Boolean
        Return POSDataAccess.Hold_Table_DataAcces.deleteMasterInvoice(InvoiceNo)

    End Function

    Public Shared Function deleteSlaveItem(InvoiceNo As Object, ItemBarcode As Object, Ptoducts_Desc As Object) As Boolean
        Return POSDataAccess.Hold_Table_DataAcces.deleteSlaveItem(InvoiceNo, ItemBarcode, Ptoducts_Desc)


    End Function

    Public Shared Function Get_TableStatusVisirors(TableNo As Integer) As DataTable

        Return POSDataAccess.Hold_Table_DataAcces.Get_TableStatusVisirors(TableNo)

    End Function


    ''' <summary>
    ''' Declared with no access modifier, so this and the following Shared functions are Public, the
    ''' default for class procedures.
    ''' </summary>
    Shared Function DeleteNotExistInv(Date1 As Object, Date2 As Object) As Boolean

        Return POSDataAccess.Hold_Table_DataAcces.DeleteNotExistInv(Date1, Date2)

    End Function
    ''' <summary>
    ''' The range is given as separate date and string-time parts for both start and end, passed on
    ''' together with BlackStart, company and branch.
    ''' </summary>
    Shared Function DeleteBlack(BlackStart As Integer, CompID As Integer, BranchID As Integer, StartDate As Date, StarTime As String, EndDate As Date, EndTime As String) As Boolean

        Return POSDataAccess.Hold_Table_DataAcces.DeleteBlack(BlackStart, CompID, BranchID, StartDate, StarTime, EndDate, EndTime)


    End Function

    Shared Function DeleteAllBlack(BlackStart As Integer, CompID As Integer, BranchID As Integer) As Boolean

        Return POSDataAccess.Hold_Table_DataAcces.DeleteAllBlack(BlackStart, CompID, BranchID)


    End Function


    ''' <summary>
    ''' Like DeleteAllBlack, but also passes the selling-day start and end times.
    ''' </summary>
    Shared Function DeleteAllBlackEndDay(BlackStart As Integer, CompID As Integer, BranchID As Integer, Start_Sell_Time As String, End_Sell_Time As String) As Boolean

        Return POSDataAccess.Hold_Table_DataAcces.DeleteAllBlackEndDay(BlackStart, CompID, BranchID, Start_Sell_Time, End_Sell_Time)


    End Function

    ''' <summary>
    ''' Takes no arguments, so its scope is decided entirely by the data-access method.
    ''' </summary>
    Shared Function DeleteWaitFullSearch() As Boolean

        Return POSDataAccess.Hold_Table_DataAcces.DeleteWaitFullSearch()


    End Function

End Class
