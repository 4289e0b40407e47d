Imports System.IO
Imports POSBuissnes
Imports QuaneTec

' The sales report maker's buttons on three sales of an item of their own (1, 2 and 3 at 2.000),
' the main window's reminders and the accounting settings of a new database.
<Collection("WizardDatabase")>
Public Class QuaneTecReportsAccountsTests
    ''' <summary>
    ''' The collection fixture shared by every test in the "WizardDatabase" collection; it gives the
    ''' folder the tests run in and the Scalar call used both to seed rows and to read results back.
    ''' </summary>
    Private ReadOnly db As WizardDatabase

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this runs before every test; the seeding below
    ''' runs only on the first pass, because the database outlives the instances.
    ''' </summary>
    Public Sub New(db As WizardDatabase)
        Me.db = db
        ' Tests that cut the connection move into an empty NoCS subfolder and return here in
        ' Finally, so each test starts from this folder.
        Directory.SetCurrentDirectory(db.Folder)
        ' Written on every construction, before the early return below, so the file is in place
        ' even when the seed data already exists.
        File.WriteAllText(Path.Combine(db.Folder, "pos.txt"), "1")
        ' Report company and branch are set to 1 to match the CompID and BranchID of every row
        ' seeded here.
        PrintCrystalReport.r_CompID = 1
        PrintCrystalReport.r_BranchID = 1
        ' Product 3001 marks the whole seed, invoices included, as done; later constructions
        ' return here and reuse the three invoices.
        If CInt(db.Scalar("SELECT COUNT(*) FROM Products WHERE P_ID = N'3001'")) > 0 Then Return
        ' Item 3001 sells at 2 with cost 1 and a stock of 50, so each invoice line below is worth
        ' 2 times its quantity.
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_SubCat_No, P_Cat_No, P_Unit_No, P_Tax, P_Price1, P_Cost, P_Current_Qnty, CompID, BranchID) VALUES (N'3001', N'3001', N'Tea30', N'Tea30', 1, 1, 1, 1, 2, 1, 50, 1, 1)")
        Dim lines As New DataTable
        ' Columns added by name alone are string columns, so the values of the row below are
        ' stored as text.
        For Each c In {"IndexRow", "IsReplP1P2", "SalePrice", "P2", "Tax", "Barcode", "ItemName", "G_ID", "Unit_No", "Quantity", "Services", "P_Cost", "Discount", "OfferQty", "OfferPrice", "P_ID"}
            lines.Columns.Add(c)
        Next
        ' One line of item 3001 at sale price 2 and cost 1; its Quantity is overwritten on each
        ' pass of the loop.
        lines.Rows.Add(1, False, 2, 2, 0, "3001", "Tea30", 1, 1, 1, 0, 1, 0, 0, 0, "3001")
        ' Quantities 1, 2 and 3 make invoices 3001, 3002 and 3003 worth 2, 4 and 6, the totals
        ' PaidValuesAreRecalculatedPerInvoice expects.
        For qty = 1 To 3
            ' The same row is reused, so each invoice is saved with the quantity set just before
            ' its call.
            lines.Rows(0)("Quantity") = qty
            ' 2 * qty is passed in two places; for qty 2 that is invoice 3002 with a value of 4.
            Call New POSDataAccess.InvoiceDataAcces().AddNew_MasterInvoice(3000 + qty, Date.Today, Date.Now, 0, 1, 1, 1, 1, 1, 1, Date.Today.Year, 2 * qty, 1, 1, 1, -1, "-1", "-1", "-1", -1, -1, 2 * qty, "-1",
                                                                      lines, "", "", "", "", "", "", "0", 1, 0, "", 0, 1, 1, -1, False, "0", False)
        Next
    End Sub

    ' After SalesByDay's preview, a report button that waits for no other report still shows its.
    <Fact>
    Public Sub ReportButtonsShowTheirReportsAfterTheSalesByDayPreview()
        ' Each form is created, shown and disposed inside the body run by Screens.OnSta.
        Screens.OnSta(Sub()
                          Using frm As New frm_salesreportmaker
                              frm.Show()
                              ' Registered before any button is clicked, so the printer settings
                              ' window that a report opens gets its preview button pressed.
                              Screens.WhenOpen(Of frm_PrinterSettings)(Sub(p) Screens.Press(p, "btnPrivew"))
                              ' SalesByDay goes first, so the second assertion checks a button
                              ' clicked after that preview has run.
                              Assert.Contains("Report: ", QuaneTecReportButtonsTests.Shown(frm.btn_SalesByDay))
                              Assert.Contains("Report: ", QuaneTecReportButtonsTests.Shown(frm.btn_DailyReportTotalSalesByUsers))
                          End Using
                      End Sub)
    End Sub

    ' On a new window, the invoice receipt button prints the invoice of the grid's current row.
    <Fact>
    Public Sub InvoiceReceiptButtonPrintsTheChosenInvoice()
        ' The invoice button's output is expected in this folder as exactly one file.
        Dim folder = NewSpool()
        Screens.OnSta(Sub()
                          Using frm As New frm_salesreportmaker
                              frm.Show()
                              ' Invoice 3002 is the middle one, so neither the first nor the last
                              ' row would pass by default.
                              Dim row = frm.gvAllMasterInvoice.Rows.Cast(Of DataGridViewRow)().First(Function(r) CInt(r.Cells("Col_SellInvNo").Value) = 3002)
                              ' Setting CurrentCell moves the grid's current row, which is what
                              ' the receipt button prints.
                              frm.gvAllMasterInvoice.CurrentCell = row.Cells("Col_SellInvNo")
                              frm.Button2.PerformClick()
                          End Using
                      End Sub)
        ' Single fails if the click printed nothing or more than one file.
        Dim printed = File.ReadAllText(Directory.GetFiles(folder).Single())
        Assert.Contains("(1 rows)", printed)
        ' The printed row must start with the invoice number and show item Tea30, so a different
        ' invoice fails.
        Assert.Matches("\n  3002 \|.*\| Tea30 \|", printed)
    End Sub

    ' With the invoices sorted by number the other way round, the invoice receipt button prints the
    ' invoice of the grid's current row.
    <Fact>
    Public Sub InvoiceReceiptButtonPrintsTheChosenInvoiceOfASortedGrid()
        Dim folder = NewSpool()
        Dim chosen As Integer
        Screens.OnSta(Sub()
                          Using frm As New frm_salesreportmaker
                              frm.Show()
                              Dim rows = frm.gvAllMasterInvoice.Rows
                              ' up compares the first and last invoice numbers to find the present
                              ' order; if rows run 3001 to 3003, up is True and the sort turns
                              ' descending, putting 3003 first.
                              Dim up = CInt(rows(0).Cells("Col_SellInvNo").Value) < CInt(rows(rows.Count - 1).Cells("Col_SellInvNo").Value)
                              frm.gvAllMasterInvoice.Sort(frm.Col_SellInvNo, If(up, ComponentModel.ListSortDirection.Descending, ComponentModel.ListSortDirection.Ascending))
                              ' Read after the sort, since Rows follows the displayed order.
                              chosen = CInt(rows(0).Cells("Col_SellInvNo").Value)
                              frm.gvAllMasterInvoice.CurrentCell = rows(0).Cells("Col_SellInvNo")
                              frm.Button2.PerformClick()
                          End Using
                      End Sub)
        Dim printed = File.ReadAllText(Directory.GetFiles(folder).Single())
        ' The number read from the sorted grid must head a printed row, so a button that used the
        ' data's unsorted order would print another invoice.
        Assert.Matches("\n  " & chosen & " \|", printed)
    End Sub

    ' With the returns sorted by number the other way round, a click on the first row shows the
    ' items of that return.
    <Fact>
    Public Sub ClickedReturnOfASortedGridShowsItsItems()
        ' Returns 3001 and 3002 each refer to the invoice of their own number and carry one line
        ' of item 3001, so a wrong row would show another Slave_No.
        For n = 3001 To 3002
            db.Scalar("INSERT INTO MasterReturnsProduct (Master_No, point_No, Cashier_No, Company_No, Branch_No, ReferanceInvoiceNo, Return_Date, Return_Time) VALUES (" & n & ", 1, 1, 1, 1, " & n & ", GETDATE(), GETDATE())")
            db.Scalar("INSERT INTO SlaveReturnsProduct (Slave_No, PosNo, BranchNo, Item_Barcode, Ptoducts_Desc, Qty, Sell_Price) VALUES (" & n & ", 1, 1, N'3001', N'Tea30', 1, 2)")
        Next
        Dim chosen As Integer, shown As DataTable = Nothing
        Screens.OnSta(Sub()
                          Using frm As New frm_salesreportmaker
                              frm.Show()
                              frm.TabControl1.SelectedTab = frm.TabP_ReturnItems
                              ' Selecting the tab alone is not relied on to fill the returns grid,
                              ' so its fill method is called directly.
                              Screens.CallPrivate(frm, "FilldataMasterReturnProducts")
                              Dim rows = frm.dtMasterReturnProduct.Rows
                              ' Same reversal as for invoices: sort against the present order so
                              ' row 0 changes.
                              Dim up = CInt(rows(0).Cells("Col_ReturnNo").Value) < CInt(rows(rows.Count - 1).Cells("Col_ReturnNo").Value)
                              frm.dtMasterReturnProduct.Sort(frm.Col_ReturnNo, If(up, ComponentModel.ListSortDirection.Descending, ComponentModel.ListSortDirection.Ascending))
                              chosen = CInt(rows(0).Cells("Col_ReturnNo").Value)
                              frm.dtMasterReturnProduct.CurrentCell = rows(0).Cells("Col_ReturnNo")
                              ' Setting CurrentCell does not raise a click, so the CellClick
                              ' handler is invoked directly for row 0, column 0.
                              Screens.CallPrivate(frm, "dtMasterReturnProduct_CellClick", frm.dtMasterReturnProduct, New DataGridViewCellEventArgs(0, 0))
                              ' The item grid's DataSource is cast to DataTable; the cast fails if
                              ' it is bound to anything else.
                              shown = CType(frm.dtSlaveReturnProduct.DataSource, DataTable)
                          End Using
                      End Sub)
        ' Checked before the All assertion, which would pass on an empty table.
        Assert.NotEmpty(shown.Rows)
        Assert.All(shown.Rows.Cast(Of DataRow)(), Sub(r) Assert.Equal(chosen, CInt(r("Slave_No"))))
    End Sub

    ' A business day that starts at 06:00 runs over two dates; checking By Shift and unchecking it
    ' again, twice, keeps the report to those two dates.
    <Fact>
    Public Sub ByShiftCheckedAndUncheckedTwiceKeepsOneBusinessDay()
        ' modGame's times are shared by every test, so both are saved here and put back in
        ' Finally.
        Dim saved = {modGame.StartTime, modGame.EndTime}
        ' A business day from 06:00 to 05:59 ends on the date after it starts, which the assertion
        ' expects as a one-day gap.
        modGame.StartTime = "06:00"
        modGame.EndTime = "05:59"
        Dim days As Integer
        Try
            Screens.OnSta(Sub()
                              Using frm As New frm_salesreportmaker
                                  frm.Show()
                                  For i = 1 To 2
                                      ' Each change of CheckState raises the box's change events,
                                      ' so two full check-uncheck rounds replay the form's date
                                      ' handling four times.
                                      frm.CB_ByShift.CheckState = CheckState.Checked
                                      frm.CB_ByShift.CheckState = CheckState.Unchecked
                                  Next
                                  ' Only the date parts are compared: a start on one date and an
                                  ' end on the next give 1.
                                  days = (frm.dtpEndDate.Value.Date - frm.dtpStartDate.Value.Date).Days
                              End Using
                          End Sub)
        Finally
            modGame.StartTime = saved(0)
            modGame.EndTime = saved(1)
        End Try
        Assert.Equal(1, days)
    End Sub

    ' The maintenance button gives each invoice the total of its own lines.
    <Fact>
    Public Sub PaidValuesAreRecalculatedPerInvoice()
        ' Zeroing first means the assertion only passes if the button writes the values back.
        db.Scalar("UPDATE MasterInvoice SET Paid_Value = 0 WHERE Invoice_No IN (3001, 3002, 3003)")
        Screens.OnSta(Sub()
                          Using frm As New frm_salesreportmaker
                              frm.Show()
                              ' The message window is closed as soon as it opens so the handler's
                              ' run can finish.
                              Screens.WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                              ' The click handler is called directly, with the form as sender.
                              Screens.CallPrivate(frm, "btn_UpdateMasterIvoice_Click", frm, EventArgs.Empty)
                          End Using
                      End Sub)
        For qty = 1 To 3
            ' Expected values are 2, 4 and 6 for invoices 3001 to 3003, compared to three decimal
            ' places.
            Assert.Equal(2.0 * qty, CDbl(db.Scalar("SELECT Paid_Value FROM MasterInvoice WHERE Invoice_No = " & 3000 + qty)), 3)
        Next
    End Sub

    ' Today's reminders, as the main window lists them, show their times as h:mmAM (time(0) rounds
    ' 00:01:59.7 up to the next minute).
    <Fact>
    Public Sub RemindersShowTheirTimesInTwelveHourStyle()
        ' End time is midnight plus 1439 minutes, 23:59, which shows as 11:59PM; the start at
        ' midnight shows as 12:00AM.
        Allert.Allert_Insert(3001, False, "حليب", "Milk30", Date.Today, Date.Today, Date.Today, Date.Today.AddMinutes(23 * 60 + 59))
        ' 119700 ms is 00:01:59.7, which time(0) rounds up to 00:02 and shows as 12:02AM.
        Allert.Allert_Insert(3002, False, "صندوق", "Cash30", Date.Today, Date.Today, Date.Today.AddMilliseconds(119700), Date.Today.AddMinutes(23 * 60 + 59))
        ' Sorting by Name puts Cash30 before Milk30, which fixes the order of the expected array.
        Dim shown = Allert.SelectAllertToMain(1).Select("Name IN ('Milk30', 'Cash30')", "Name")
        ' Cash30's start and end first, then Milk30's.
        Assert.Equal({"12:02AM", "11:59PM", "12:00AM", "11:59PM"}, {shown(0)("StartTime"), shown(0)("EndTime"), shown(1)("StartTime"), shown(1)("EndTime")})
    End Sub

    ' A new database's accounting settings list its accounts; the cash account saved there is the
    ' one that a supplier's cash payment is posted against.
    <Fact>
    Public Sub SupplierPaymentIsPostedToTheChosenCashAccount()
        Screens.OnSta(Sub()
                          Using frm As New AccountSetting
                              frm.Show()
                              ' Single demands exactly one cash account in a new database; the
                              ' assertion reads its accountNo column.
                              Assert.Equal("الصندوق", CType(frm.cmb_Cash.DataSource, DataTable).Rows.Cast(Of DataRow)().Single()("accountNo"))
                              ' 1101 is the account the posting below is looked up under.
                              frm.cmb_Cash.SelectedValue = "1101"
                              Screens.WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                              ' The save runs after the message handler is in place, so its
                              ' confirmation closes by itself.
                              frm.btnSaveAccInteg.PerformClick()
                          End Using
                      End Sub)
        ' The transaction uses the connection string that the settings screen above saved through.
        Dim trans As New ValroNex.Transaction(POSDataAccess.SharedModule.ConStr(False), Nothing)
        ' Voucher 3001 for 12.5 is posted to account 210103001; the assertion finds the matching
        ' credit on the saved cash account 1101.
        trans.TransVoucher(3001, Date.Today, 12.5, 1, 1, "210103001", "", "Flour ", "", 1, 1)
        ' The credit is sought under voucher type 3 on account 1101, so a posting to any other
        ' account leaves no row.
        Assert.Equal(12.5, CDbl(db.Scalar("SELECT Credit FROM Acc_Tran_day WHERE Vo_no = 3001 AND VoutcherTypeNo = 3 AND AccountDetailNO = '1101'")), 3)
    End Sub

    ' The accounting settings open with the accounts saved there, and saving them again keeps them.
    <Fact>
    Public Sub AccountSettingsShowTheSavedAccountsAndSaveThemAgain()
        ' Written straight to the table so the form must read them when it opens.
        db.Scalar("UPDATE SettingAccount SET PurchaseAccount = 5101, Suppliers = 2101 WHERE BranchNo = 1")
        Screens.OnSta(Sub()
                          Using frm As New AccountSetting
                              frm.Show()
                              ' Compared with the string "5101", so the combo's selected value is
                              ' text, not a number.
                              Assert.Equal("5101", frm.cmb_Purchase.SelectedValue)
                              Screens.WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                              frm.btnSaveAccInteg.PerformClick()
                          End Using
                      End Sub)
        ' Suppliers is not touched on the form, yet must still be 2101 after the save.
        Assert.Equal(2101, CInt(db.Scalar("SELECT Suppliers FROM SettingAccount WHERE BranchNo = 1")))
    End Sub

    ' Two branches' returns of one number count only their own lines: 4 and 6.
    <Fact>
    Public Sub ReturnsByDateCountEachBranchsOwnLines()
        For b = 1 To 2
            ' Return 6431 exists in branches 1 and 2, with one line each priced 2*b+2, that is 4
            ' and 6.
            db.Scalar("INSERT INTO MasterReturnsProduct (Master_No, point_No, Company_No, Branch_No, CustomerNo, Return_Date, Return_Time) VALUES (6431, 1, 1, " & b & ", 6431, '2020-01-01', '2020-01-01 10:00')")
            db.Scalar("INSERT INTO SlaveReturnsProduct (Slave_No, PosNo, BranchNo, Item_Barcode, Qty, Sell_Price) VALUES (6431, 1, " & b & ", N'3001', 1, " & 2 * b + 2 & ")")
        Next
        ' 4 + 6 = 10; if each branch's return also counted the other branch's line, the sum would
        ' be 20.
        Assert.Equal(10.0, POSDataAccess.SalesReportMakerDataAcces.dtAllCostAndTotalValueOfReturnProductFoCustomersByDatetime(6431, "01/01/2020", "01/01/2020", ":", ":"), 3)
    End Sub

    ' The Z report's discounts are not read as none when their query fails (here, no connection).
    <Fact>
    Public Sub ZDiscountsQueryFailureReachesTheCaller()
        ' A new empty NoCS folder becomes the current directory, and Finally returns to the
        ' database folder whatever happens.
        Directory.SetCurrentDirectory(Directory.CreateDirectory(Path.Combine(db.Folder, "NoCS")).FullName)
        Try
            ' ThrowsAny accepts any exception type, so only that the failure surfaces is checked,
            ' not its kind.
            Assert.ThrowsAny(Of Exception)(Function() POSDataAccess.SalesReportMakerDataAcces.printZDiscountreport("01/01/2020", "01/01/2020", ":", ":", -1, 1, 1, 1))
        Finally
            Directory.SetCurrentDirectory(db.Folder)
        End Try
    End Sub

    ' Two lines of one item on one invoice are two rows of the Z report's discounts, not one.
    <Fact>
    Public Sub ZDiscountsKeepTwoLinesOfOneItem()
        db.Scalar("INSERT INTO MasterInvoice (Invoice_No, point_No, Company_No, Branch_No, Cashier_No, Sell_Date, Sell_Time) VALUES (6461, 1, 1, 1, 1, '2019-03-03', '2019-03-03 10:00')")
        For i = 1 To 2
            ' The two lines differ only in IndexRow, so two rows mean equal lines are not merged.
            db.Scalar("INSERT INTO SlaveInv (Inv_No, POSNo, CompID, BranchNo, IndexRow, Item_Barcode, Qty, Sell_Price) VALUES (6461, 1, 1, 1, " & i & ", N'3001', 1, 5)")
        Next
        ' The date string is day-first, matching the invoice inserted above.
        Assert.Equal(2, POSDataAccess.SalesReportMakerDataAcces.printZDiscountreport("03/03/2019", "03/03/2019", ":", ":", -1, 1, 1, 1).Rows.Count)
    End Sub

    ' A customer's credit statement for all branches (-1) lists his credit invoice, less its return: 10 - 4.
    <Fact>
    Public Sub CreditStatementOfAllBranchesListsTheInvoices()
        db.Scalar("INSERT INTO Customers (Cust_ID, Cust_Name, CompID, BranchID) VALUES (6901, N'Statement 6901', 1, 1)")
        ' Payment type 7 makes this the credit invoice of the test's comment, paid value 10.
        db.Scalar("INSERT INTO MasterInvoice (Invoice_No, point_No, Company_No, Branch_No, Customer_No, payment_type_No, Paid_Value, PointValue, Sell_Date, Sell_Time) VALUES (6901, 1, 1, 1, 6901, 7, 10, 0, '2019-06-09', '2019-06-09 10:00')")
        db.Scalar("INSERT INTO MasterReturnsProduct (Master_No, point_No, Company_No, Branch_No, ReferanceInvoiceNo, Return_Date, Return_Time) VALUES (6901, 1, 1, 1, 6901, '2019-06-09', '2019-06-09 11:00')")
        ' One returned unit at 4 with no tax or discount, so the return takes 4 off the invoice.
        db.Scalar("INSERT INTO SlaveReturnsProduct (Slave_No, PosNo, BranchNo, Item_Barcode, Qty, Sell_Price, Tax_Per, Discount_Per) VALUES (6901, 1, 1, N'3001', 1, 4, 0, 0)")
        ' The last argument -1 asks for all branches, and only rows with vType 1 are kept.
        Dim rows = CType(POSDataAccess.ReceiptVoucherData.ReturnCustomerCreditInformationprint(6901, #6/9/2019#, #6/9/2019#, 1, -1), DataTable).Select("vType = 1")
        ' 10 - 4 = 6.
        Assert.Equal(6.0, CDbl(rows.Single()("Paid_Value")), 3)
    End Sub

    ' A customer's returned profit is his cash return's 3 and his credit return's 1: another
    ' customer's credit return (9) and another branch's (20) add nothing, nor, with cash chosen,
    ' his own credit return.
    <Fact>
    Public Sub ReturnedProfitOfACustomerTakesOnlyHisCreditReturns()
        ' Each array is return number, customer, pay type, branch, price and cost; profits are 3
        ' (7001, cash), 9 (another customer), 20 (branch 2) and 1 (7004, credit).
        For Each r In {({7001, 7001, 1, 1, 5, 2}), ({7002, 7002, 7, 1, 10, 1}), ({7003, 7001, 7, 2, 20, 0}), ({7004, 7001, 7, 1, 6, 5})}
            db.Scalar($"INSERT INTO MasterReturnsProduct (Master_No, point_No, Company_No, Branch_No, CustomerNo, PayType, ReferanceInvoiceNo, Return_Date, Return_Time) VALUES ({r(0)}, 1, 1, {r(3)}, {r(1)}, {r(2)}, {r(0)}, '2018-02-02', '2018-02-02 10:00')")
            db.Scalar($"INSERT INTO SlaveReturnsProduct (Slave_No, PosNo, BranchNo, Item_Barcode, Qty, Sell_Price, Item_Cost, Tax_Per, Service_Per, Discount_Per) VALUES ({r(0)}, 1, {r(3)}, N'3001', 1, {r(4)}, {r(5)}, 0, 0, 0)")
        Next
        ' Output arguments shared by the three calls below; each call refills profit.
        Dim profit As Object = 0, value As Object = 0, withTax As Object = 0, cost As Object = 0
        ' Returns 7001 to 7004 for customer 7001 give 3 + 1 = 4; the other customer's 9 and branch
        ' 2's 20 must be left out.
        POSDataAccess.SalesReportMakerDataAcces.dtAllCostAndTotalValueOfReturnProductBetweenInv(7001, 7004, ":", ":", profit, value, withTax, cost, -1, False, 1, -1, -1, 7001, -1, -1, -1, -1, 1, 1)
        Assert.Equal(4.0, CDbl(profit), 3)
        ' The same filters by date instead of by number must give the same 4.
        POSDataAccess.SalesReportMakerDataAcces.dtAllCostAndTotalValueOfReturnProduct("02/02/2018", "02/02/2018", ":", ":", profit, value, withTax, cost, -1, False, 1, -1, -1, 7001, -1, -1, -1, -1, 0, 1, 1)
        Assert.Equal(4.0, CDbl(profit), 3)
        ' Only the argument turned from -1 to 1 differs from the call above; with cash chosen only
        ' return 7001 counts, so 3.
        POSDataAccess.SalesReportMakerDataAcces.dtAllCostAndTotalValueOfReturnProduct("02/02/2018", "02/02/2018", ":", ":", profit, value, withTax, cost, -1, False, 1, -1, -1, 7001, -1, -1, -1, 1, 0, 1, 1)
        Assert.Equal(3.0, CDbl(profit), 3)
    End Sub

    ' Two branches' invoice 7201 of till 1 and cashier 7202, one line each, are two rows of the
    ' all-branches tax report.
    <Fact>
    Public Sub TaxReportOfAllBranchesListsEachLineOnce()
        For b = 1 To 2
            ' The cashier exists in both branches, so two rows rather than four show each line
            ' meets only its own branch's invoice and user.
            db.Scalar("INSERT INTO Users (Users_ID, User_Full_Name, CompID, BranchID) VALUES (7202, N'Cashier 7202', 1, " & b & ")")
            db.Scalar("INSERT INTO MasterInvoice (Invoice_No, point_No, Company_No, Branch_No, Cashier_No, Sell_Date, Sell_Time) VALUES (7201, 1, 1, " & b & ", 7202, '2017-07-02', '2017-07-02 10:00')")
            db.Scalar("INSERT INTO SlaveInv (Inv_No, POSNo, CompID, BranchNo, Item_Barcode, Qty, Sell_Price, Tax_Per, Service_Per, Discount_Per) VALUES (7201, 1, 1, " & b & ", N'3001', 1, " & 5 * b & ", 0, 0, 0)")
        Next
        ' The date string is day-first, matching the rows inserted above.
        Dim dt = CType(POSDataAccess.SalesReportMakerDataAcces.printtaxreport("02/07/2017", "02/07/2017", ":", ":", -1), DataTable)
        ' Sorted first, so the rows may come back in any order.
        Assert.Equal({5.0, 10.0}, dt.Rows.Cast(Of DataRow)().Select(Function(r) CDbl(r("TotalSellPrice"))).OrderBy(Function(v) v))
    End Sub

    ' Two like lines of one invoice and of one return are two rows each of both net tax reports.
    <Fact>
    Public Sub NetTaxReportKeepsTwoLikeLinesOfOneInvoiceAndOneReturn()
        db.Scalar("INSERT INTO Users (Users_ID, User_Full_Name, CompID, BranchID) VALUES (6972, N'Cashier 6972', 1, 1)")
        ' Invoice and return share number 6971 and cashier 6972, so both show under one cashier
        ' name.
        db.Scalar("INSERT INTO MasterInvoice (Invoice_No, point_No, Company_No, Branch_No, Cashier_No, Sell_Date, Sell_Time) VALUES (6971, 1, 1, 1, 6972, '2016-04-04', '2016-04-04 10:00')")
        db.Scalar("INSERT INTO MasterReturnsProduct (Master_No, point_No, Company_No, Branch_No, Cashier_No, Return_Date, Return_Time) VALUES (6971, 1, 1, 1, 6972, '2016-04-04', '2016-04-04 11:00')")
        For i = 1 To 2
            db.Scalar("INSERT INTO SlaveInv (Inv_No, POSNo, CompID, BranchNo, IndexRow, Item_Barcode, Qty, Sell_Price, Tax_Per, Service_Per, Discount_Per) VALUES (6971, 1, 1, 1, " & i & ", N'3001', 1, 5, 0, 0, 0)")
            ' Each invoice line has a matching return line at 5; returns come out negative, hence
            ' -5, -5, 5, 5.
            db.Scalar("INSERT INTO SlaveReturnsProduct (Slave_No, PosNo, BranchNo, IndexRow, Item_Barcode, Qty, Sell_Price, Tax_Per, Service_Per, Discount_Per) VALUES (6971, 1, 1, " & i & ", N'3001', 1, 5, 0, 0, 0)")
        Next
        Try
            ' Both data-access classes' net tax reports run on the same rows and must give the
            ' same four values.
            For Each report In {POSDataAccess.SalesReportMaker_CustomerCarsDataAcces.printNetTaxReport("04/04/2016", "04/04/2016"), POSDataAccess.SalesReportMakerDataAcces.printNetTaxReport("04/04/2016", "04/04/2016")}
                Dim dt = CType(report, DataTable)
                Assert.Equal({-5.0, -5.0, 5.0, 5.0}, dt.Select("User_Full_Name = 'Cashier 6972'").Select(Function(r) CDbl(r("TotalSellPrice"))).OrderBy(Function(v) v))
            Next
        Finally
            ' These rows are removed in Finally so they cannot reach other tests that share the
            ' database.
            db.Scalar("DELETE FROM SlaveInv WHERE Inv_No = 6971; DELETE FROM SlaveReturnsProduct WHERE Slave_No = 6971; DELETE FROM MasterInvoice WHERE Invoice_No = 6971; DELETE FROM MasterReturnsProduct WHERE Master_No = 6971; DELETE FROM Users WHERE Users_ID = 6972")
        End Try
    End Sub

    ' A statement's opening balance counts the customer's earlier credit invoice (8), not his
    ' earlier cash one (10).
    <Fact>
    Public Sub StatementOpeningBalanceCountsOnlyEarlierCreditInvoices()
        db.Scalar("INSERT INTO Customers (Cust_ID, Cust_Name, CompID, BranchID) VALUES (6975, N'Statement 6975', 1, 1)")
        ' Each array is invoice, payment type, paid value and day; 6975 is cash for 10 and 6976 is
        ' credit for 8, both before the period, while 6977, credit for 3, falls inside it.
        For Each r In {({6975, 1, 10, 4}), ({6976, 7, 8, 4}), ({6977, 7, 3, 5})}
            ' The day is put after a fixed 0, which holds only for single-digit days.
            db.Scalar($"INSERT INTO MasterInvoice (Invoice_No, point_No, Company_No, Branch_No, Customer_No, payment_type_No, Paid_Value, PointValue, Sell_Date, Sell_Time) VALUES ({r(0)}, 1, 1, 1, 6975, {r(1)}, {r(2)}, 0, '2016-05-0{r(3)}', '2016-05-0{r(3)} 10:00')")
        Next
        Try
            Dim dt = POSDataAccess.ReceiptVoucherData.SP_StatmentOfAccount(#5/5/2016#, #5/5/2016#, 6975)
            ' Only the earlier credit invoice counts: -8, not -18 with the cash one, and 6977's 3
            ' is not opening balance.
            Assert.Equal(-8.0, CDbl(dt.Rows(0)("BYBalance")), 3)
        Finally
            db.Scalar("DELETE FROM MasterInvoice WHERE Invoice_No IN (6975, 6976, 6977); DELETE FROM Customers WHERE Cust_ID = 6975")
        End Try
    End Sub

    ' When the sales report's totals can't be read (here, no connection), the screen says so.
    <Fact>
    Public Sub SalesReportTotalsFailureIsShown()
        ' Counts the message windows the timer below closes.
        Dim shown = 0
        Screens.OnSta(Sub()
                          Using frm As New frm_salesreportmaker
                              frm.Show()
                              ' A WinForms timer ticks on the UI thread, so it runs while a
                              ' message box waits and closes each form whose type name is
                              ' MessageBoxForm.
                              Dim answer As New Windows.Forms.Timer With {.Interval = 200, .Enabled = True}
                              AddHandler answer.Tick, Sub() Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList().ForEach(Sub(f)
                                                                                                                                                            shown += 1
                                                                                                                                                            f.Close()
                                                                                                                                                        End Sub)
                              ' Switched only after the form has loaded, so just the fill called
                              ' below meets the missing connection.
                              Directory.SetCurrentDirectory(Directory.CreateDirectory(Path.Combine(db.Folder, "NoCS")).FullName)
                              Try
                                  Screens.CallPrivate(frm, "FillExpenses")
                              Finally
                                  Directory.SetCurrentDirectory(db.Folder)
                                  ' Disposed in Finally so the timer stops before the form goes
                                  ' away.
                                  answer.Dispose()
                              End Try
                          End Using
                      End Sub)
        ' Exactly one message: none means the failure was hidden, more means it was reported
        ' twice.
        Assert.Equal(1, shown)
    End Sub

    ' A branch's stock that can't be set (its server does not answer) is not taken as set.
    <Fact>
    Public Sub BranchStockUpdateFailureReachesTheCaller()
        ' The connection string points at port 1 of the local machine with a five-second connect
        ' timeout, so the call fails within seconds rather than waiting long.
        Assert.ThrowsAny(Of Exception)(Function() POSDataAccess.TrnBranch.UpdateProdect("3001", 5, "Data Source=127.0.0.1,1;User Id=sa;Password=pos;Connect Timeout=5;Initial Catalog=None;"))
    End Sub
End Class
