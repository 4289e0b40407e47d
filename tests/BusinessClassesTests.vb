Imports System.IO
Imports POSBuissnes

' The business classes that the program's screens call, each on the wizard's database through
' the data layer, with the company and branch that the login screen sets.
<Collection("WizardDatabase")>
Public Class BusinessClassesTests
    ''' <summary>
    ''' Shared by every class in the WizardDatabase collection; Scalar runs raw SQL for setting up
    ''' rows and checking results, and Folder is the database's folder.
    ''' </summary>
    Private ReadOnly db As WizardDatabase

    Public Sub New(db As WizardDatabase)
        Me.db = db
        ' Runs before each test, so files read relative to the current directory are looked up in
        ' the database folder. The statics below fix company 1 and branch 1 for the business
        ' classes.
        Directory.SetCurrentDirectory(db.Folder)
        PrintCrystalReport.r_CompID = 1
        PrintCrystalReport.r_BranchID = 1
        User._CompID = 1
        User._BranchID = 1
    End Sub

    <Fact>
    Public Sub LoginFindsTheUserOnlyWithItsPasswordAndReadsItsRights()
        ' A wrong password yields an empty table rather than an error. The right password is read
        ' from Users, so the test does not rest on a stored value.
        Assert.Equal(0, User.GetUserInformations_ByIDAndPassword(1, "wrong", 1, 1).Tables(0).Rows.Count)
        Dim password = db.Scalar("SELECT User_Pw FROM Users WHERE Users_ID = 1").ToString
        Assert.Equal("Admin", User.GetUserInformations_ByIDAndPassword(1, password, 1, 1).Tables(0).Rows(0)("User_Full_Name"))
        Dim rights = User.GetUserPermissionInformations_ByID(1, 1, 1).Tables(0)
        Assert.True(CBool(rights.Rows(0)("AllowOpenCash")))
        Assert.Equal(0, User.GetUserPermissionInformations_ByID(99, 1, 1).Tables(0).Rows.Count)
    End Sub

    ' A user number that another branch also has rights for: the login at branch 1 reads branch 1's.
    <Fact>
    Public Sub LoginReadsTheRightsOfTheUsersOwnBranch()
        db.Scalar("INSERT INTO Users (Users_ID, User_Login_Name, User_Full_Name, User_Pw, User_Group_No, User_Status, Language_ID, CompID, BranchID) VALUES (3701, N'b3701', N'B', N'pw3701', 2, 1, 1, 1, 1)")
        ' The branch 2 row (AllowOpenCash 0) is inserted before the branch 1 row (1), so reading 1
        ' at branch 1 shows the rights are picked by branch.
        db.Scalar("INSERT INTO UserPremissions (User_ID, CompID, BranchID, AllowOpenCash) VALUES (3701, 1, 2, 0), (3701, 1, 1, 1)")
        Assert.True(CBool(User.GetUserInformations_ByIDAndPassword(3701, "pw3701", 1, 1).Tables(0).Rows(0)("AllowOpenCash")))
    End Sub

    <Fact>
    Public Sub LoginLoadsThePointSettingsIntoTheScreensVariables()
        ' Indices 0 to 85 fill the ByRef arguments, except 1 and 11, whose places take the named
        ' strings letter and cashPrinter; formatDecimals is the last argument.
        Dim v(86) As Object
        Dim s = CType(programsettings.GetAllSettings(1, 1, 1), String())
        Dim formatDecimals As String = "", cashPrinter As String = "", letter As String = ""
        Dim ok = User.FillSettingsOfProgram(v(0), letter, v(2), v(3), v(4), v(5), v(6), v(7), v(8), v(9), v(10), cashPrinter, v(12), v(13), v(14), v(15), v(16), v(17), v(18), v(19),
            v(20), v(21), v(22), v(23), v(24), v(25), v(26), v(27), v(28), v(29), v(30), v(31), v(32), v(33), v(34), v(35), v(36), v(37), v(38), v(39),
            v(40), v(41), v(42), v(43), v(44), v(45), v(46), v(47), v(48), v(49), v(50), v(51), v(52), v(53), v(54), v(55), v(56), v(57), v(58), v(59),
            v(60), v(61), v(62), v(63), v(64), v(65), v(66), v(67), v(68), v(69), v(70), v(71), v(72), v(73), v(74), v(75), v(76), v(77), v(78), v(79),
            v(80), v(81), v(82), v(83), v(84), v(85), formatDecimals)
        Assert.True(ok)
        ' Each output is checked against the settings array: index 228 arrives in the last
        ' argument, 56 in the twelfth and 25 in the second.
        Assert.Equal(s(228), formatDecimals)
        Assert.Equal(s(56), cashPrinter)
        Assert.Equal(s(25), letter)
    End Sub

    <Fact>
    Public Sub CashReceiptTakesTheNextNumberAndCountsInItsDay()
        Dim no = RecepitCash.GetMaxRecepitCash()
        Dim day = Date.Today.ToShortDateString
        Dim before = RecepitCash.GetValueOfReceiptValue(day, day, "00:00", "23:59")
        ' The receipt is saved under the number GetMaxRecepitCash returned, and the next call then
        ' gives one more. So that call returns the next free number, not the highest one used.
        RecepitCash.SaveRecepitCash(no, Date.Now, 1, 1, 75.25, "", "1", "80", 100, 0)
        Assert.Equal(no + 1, RecepitCash.GetMaxRecepitCash())
        ' The day's total must grow by exactly 75.25; the comparison uses two decimal places
        ' because the sum is a Double.
        Assert.Equal(before + 75.25, RecepitCash.GetValueOfReceiptValue(day, day, "00:00", "23:59"), 2)
    End Sub

    <Fact>
    Public Sub SerialBoughtOnAPurchaseIsFoundByThatPurchase()
        ' 0 is the result this test expects from both the add and the delete. The third argument,
        ' 900, is the purchase that EditSerial(900) then finds; Trim ignores padding of the
        ' serial.
        Assert.Equal(0, Serial.AddSerialMove("SN-5001", "0", "900", "0", "0", "BAR-1"))
        Assert.Equal("SN-5001", Serial.EditSerial(900).Tables(0).Rows(0)("SerialNumberID").ToString.Trim)
        Assert.Equal(0, Serial.DeleteSerialMove(900))
        Assert.Equal(0, Serial.EditSerial(900).Tables(0).Rows.Count)
    End Sub
    <Fact>
    Public Sub ClosingTotalsCountOnlyTheInvoicesOfThePeriodAndPoint()
        ' Each tuple holds the invoice number, date and time, point, PointValue and VisitorNo. 701
        ' and 702 fall on 1 June; 703 falls on 3 June.
        For Each inv In {(701, New Date(2024, 6, 1, 9, 0, 0), 1, 5, 3), (702, New Date(2024, 6, 1, 18, 0, 0), 2, 7, 2), (703, New Date(2024, 6, 3, 9, 0, 0), 1, 11, 4)}
            db.Scalar($"INSERT INTO MasterInvoice (Invoice_No, point_No, Branch_No, Company_No, Sell_Date, Sell_Time, Customer_No, payment_type_No, Paid_Value, PointValue, VisitorNo) VALUES ({inv.Item1}, {inv.Item3}, 1, 1, '{inv.Item2:yyyy-MM-dd}', '{inv.Item2:yyyy-MM-dd HH:mm:ss}', 1, 1, 10, {inv.Item4}, {inv.Item5})")
        Next
        Dim day = New Date(2024, 6, 1).ToShortDateString
        ' With -1 in the filters and ":" for both times, the 1 June invoices on both points count:
        ' 5 + 7 = 12, and 703 on 3 June is left out.
        Assert.Equal(12, CInt(SalesReportMaker.dtAllPointValueData(day, day, ":", ":", -1, -1, -1, -1, -1, "Select All", 0, 0, -1, -1, "", False, 1).Rows(0)("PointValue")))
        ' With the hours 00:00 to 12:00 and the thirteenth argument 1, only 701 (09:00, point 1, 3
        ' visitors) remains. 702 at 18:00 on point 2 is left out.
        Assert.Equal(3, CInt(SalesReportMaker.GetAllVisitors(day, day, "00:00", "12:00", -1, -1, -1, -1, -1, "Select All", 0, 0, 1, -1, 0).Rows(0)("Vositors")))
    End Sub
    <Fact>
    Public Sub SplitPaymentsOfAnInvoiceAreDeletedAgain()
        Dim split As New DataTable
        ' The column names and types are the shape of split-payment table that
        ' AddNew_MultiPayments is given here: parts of 4 and 6 under payment types 1 and 3.
        split.Columns.Add("PayID", GetType(Short))
        split.Columns.Add("PaymentType", GetType(String))
        split.Columns.Add("PayValue", GetType(Double))
        split.Rows.Add(1, "1", 4)
        split.Rows.Add(2, "3", 6)
        Assert.True(CBool(Rest.AddNew_MultiPayments(8, 4611, split, 1, 1, 1)))
        ' One MixPayment row per table row; DeleteMultiPayment must then remove both for invoice
        ' 4611.
        Assert.Equal(2, CInt(db.Scalar("SELECT COUNT(*) FROM MixPayment WHERE Inv_No = 4611")))
        Rest.DeleteMultiPayment(4611, 1, 1)
        Assert.Equal(0, CInt(db.Scalar("SELECT COUNT(*) FROM MixPayment WHERE Inv_No = 4611")))
    End Sub

    <Fact>
    Public Sub ComponentWithNoProductLeavesTheItemsCost()
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_Cost, CompID, BranchID) VALUES (N'4612', N'4612', N'Tray', 3, 1, 1)")
        ' The component barcode 4612-none matches no product, so the item's cost of 3 must stay as
        ' it was.
        RelatedMaterialOfProduct.addBarcod("4612", "4612-none", 2, 1)
        Assert.Equal(3.0, CDbl(db.Scalar("SELECT P_Cost FROM Products WHERE P_ID = N'4612'")))
    End Sub

    <Fact>
    Public Sub LeastSoldItemsCountOnlyTheSalesOfThePeriod()
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_Current_Qnty, CompID, BranchID) VALUES (N'4613', N'4613', N'Jar', 9, 1, 1)")
        ' The only sale of 5 jars is dated 2020. A report for today must still list the jar
        ' exactly once, with quantity 0.
        db.Scalar("INSERT INTO MasterInvoice (Invoice_No, point_No, Company_No, Branch_No, Sell_Date, Sell_Time) VALUES (4613, 1, 1, 1, '2020-01-05', '2020-01-05 10:00:00')")
        db.Scalar("INSERT INTO SlaveInv (Inv_No, POSNo, BranchNo, CompID, Item_Barcode, Qty, Sell_Price) VALUES (4613, 1, 1, 1, N'4613', 5, 2)")
        Dim day = Date.Today.ToShortDateString
        Dim jar = SalesReportMaker.SelectGet_ReportOfProduct(day, day, 0, 0).Select("P_Barcode = '4613'")
        Assert.Equal(0.0, CDbl(Assert.Single(jar)("Quantity")))
    End Sub

    <Fact>
    Public Sub RoyaltySummaryAddsTheDaysReturnsOfAnItemOnce()
        Dim today = Date.Today.ToString("yyyy-MM-dd")
        For Each n In {4621, 4622}
            db.Scalar($"INSERT INTO MasterInvoice (Invoice_No, point_No, Company_No, Branch_No, Sell_Date, Sell_Time) VALUES ({n}, 1, 1, 1, '{today}', '{today} 10:00:00')")
            db.Scalar($"INSERT INTO SlaveInv (Inv_No, POSNo, BranchNo, CompID, Item_Barcode, Ptoducts_Desc, Sub_Cat_ID, Qty, Sell_Price, Discount_Per, Service_Per, Tax_Per) VALUES ({n}, 1, 1, 1, N'4621', N'Roll', 1, 1, 5, 0, 0, 0)")
        Next
        ' Two invoices each sell one roll at 5, and one return of one roll at 5 is made the same
        ' day. DISCOUNT summed over both invoices' rows must be 5, not 10.
        db.Scalar($"INSERT INTO MasterReturnsProduct (Master_No, point_No, Cashier_No, Company_No, Branch_No, Return_Date, Return_Time) VALUES (4621, 1, 1, 1, 1, '{today}', '{today} 11:00:00')")
        db.Scalar("INSERT INTO SlaveReturnsProduct (Slave_No, PosNo, BranchNo, Item_Barcode, Qty, Sell_Price, Service_Per, Discount_Per) VALUES (4621, 1, 1, N'4621', 1, 5, 0, 0)")
        Dim day = Date.Today.ToShortDateString
        Dim rows = CType(SalesReportMaker.dtAllInformationForSolleLix(day, day, ":", ":"), DataTable).Select("Inv_No IN (4621, 4622)")
        Assert.Equal(5.0, rows.Sum(Function(r) CDbl(r("DISCOUNT"))))
    End Sub

    <Fact>
    Public Sub GroupSalesOfAStorePriceTheUnitsSold()
        db.Scalar("INSERT INTO SubCategories (Sub_Cat_ID, Sub_Cat_ADesc, CompID, BranchID) VALUES (4614, N'Cups', 1, 1)")
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_SubCat_No, P_Current_Qnty, CompID, BranchID) VALUES (N'4614', N'4614', N'Cup', 4614, 50, 1, 1)")
        db.Scalar($"INSERT INTO MasterInvoice (Invoice_No, point_No, Company_No, Branch_No, Store_No, Cashier_No, Sell_Date, Sell_Time) VALUES (4614, 1, 1, 1, 1, 1, '{Date.Today:yyyy-MM-dd}', '{Date.Today:yyyy-MM-dd} 10:00:00')")
        ' 2 cups at a price of 10 must give 20, not the cost of 2 × 4 or the stock of 50.
        db.Scalar("INSERT INTO SlaveInv (Inv_No, POSNo, BranchNo, CompID, Item_Barcode, Ptoducts_Desc, Sub_Cat_ID, Qty, Sell_Price, Item_Cost) VALUES (4614, 1, 1, 1, N'4614', N'Cup', 4614, 2, 10, 4)")
        Dim day = Date.Today.ToShortDateString
        Dim rows = SalesReportMaker.Get_ReportOfGropSales(day, day, ":", ":", 4614, 1, -1).Rows
        Assert.Equal(20.0, CDbl(Assert.Single(rows.Cast(Of DataRow))("TotalPrice")))
    End Sub

    <Fact>
    Public Sub MixedCashOfATaxRateCountsACardReturnOnce()
        db.Scalar("INSERT INTO MasterInvoice (Invoice_No, point_No, Company_No, CompID, Branch_No, payment_type_No, Sell_Date, Sell_Time) VALUES (708, 1, 1, 1, 1, 8, '2021-03-04', '2021-03-04 10:00:00')")
        db.Scalar("INSERT INTO SlaveInv (Inv_No, POSNo, BranchNo, CompID, Item_Barcode, Qty, Sell_Price, Tax_Per) VALUES (708, 1, 1, 1, N'708', 1, 15, 0.15)")
        db.Scalar("INSERT INTO MasterReturnsProduct (Master_No, point_No, Branch_No, ReferanceInvoiceNo, Return_Date, Return_Time) VALUES (708, 1, 1, 708, '2021-03-04', '2021-03-04 11:00:00')")
        ' The split parts 4 + 6 + 5 sum to 15, the invoice line's value, and "15" selects the
        ' Tax_Per 0.15 line. The expected 15 means the same-day return of 708 does not add a
        ' second time.
        For Each part In {(1, 1, 4), (2, 2, 6), (3, 3, 5)}
            db.Scalar($"INSERT INTO MixPayment (PayID, Inv_No, CompID, BranchID, Payment_Type, Payment_Value) VALUES ({part.Item1}, 708, 1, 1, {part.Item2}, {part.Item3})")
        Next
        Dim day = New Date(2021, 3, 4).ToShortDateString
        Assert.Equal(15.0, CDbl(SalesReportMaker.Get_CashMulti(day, day, -1, -1, ":", ":", -1, -1, "15", -1).Rows(0)("SumCashMulti")))
    End Sub

    ' A rental instalment paid by a receipt voucher keeps its fraction.
    <Fact>
    Public Sub PaidRentalInstalmentKeepsItsFraction()
        Dim day = New Date(2024, 7, 1)
        Contract.InsertCustomerPayment(1, 4631, 33.25, day, 66.5, 0)
        ' The Contract update must keep 33.25 exactly, and the Customer update then writes 33.75,
        ' so neither path rounds to a whole number.
        Contract.UpdateCustomerPayment(1, 33.25, 4631, day, 1)
        Assert.Equal(33.25, CDbl(db.Scalar("SELECT P_value FROM RentalCustomer WHERE No = 4631")))
        Customer.UpdateCustomerPayment(1, 33.75, 4631, day, 1, 1, 1)
        Assert.Equal(33.75, CDbl(db.Scalar("SELECT P_value FROM RentalCustomer WHERE No = 4631")))
    End Sub

    <Fact>
    Public Sub CustomerMadeWithoutACompanyNumberIsSaved()
        ' The third argument is the empty string; the customer must still be saved as one
        ' Customers row.
        Dim c As New Customer(4632, 1, "", "Walk-in", "", "0794632", "", "", "", "", "", "", "", 0, 1, 0, 1, False, 1, 1, 0, Date.Today, "", Date.Today, Date.Today, "", 0, 0, 1)
        c.SaveCustomer()
        Assert.Equal(1, CInt(db.Scalar("SELECT COUNT(*) FROM Customers WHERE Cust_ID = 4632")))
    End Sub

    <Fact>
    Public Sub WeighedIncomingVoucherLineKeepsItsQuantity()
        ' A weighed quantity of 2.5 must be stored as 2.5, not rounded.
        Call New IncomingVoucher_Detail(0, 4633, 4633, 2.5, 4, 10, Date.Today).SaveIncomingVoucher_Detail()
        Assert.Equal(2.5, CDbl(db.Scalar("SELECT Product_Qnty FROM IncomingVoucher_Detail WHERE IncomVouch_M_No = 4633")))
    End Sub

    <Fact>
    Public Sub ProformaKeepsAChequeNumberWithLetters()
        Call New PreSalesInvoice With {.iCompany_No = 1, .iBranch_No = 1, .iCheque_No = "CH-04634"}.AddNew_SalveInv(New DataTable, 1, 1)
        ' The count is read before the delete and checked after it, so the proforma is removed
        ' even when the check fails.
        Dim saved = CInt(db.Scalar("SELECT COUNT(*) FROM PreMasterInvoice WHERE Cheque_No = N'CH-04634'"))
        PreSalesInvoice.DeleteProformaMastaer()
        Assert.Equal(1, saved)
    End Sub

    ' The point's settings come back as the rows that were loaded.
    <Fact>
    Public Sub PointSettingsComeBackAsLoaded()
        Dim first = programsettings.Get_AllSettingOfProgrameByPointNo(clsShared.Get_PointInfo(1).pointNo).Rows(0)
        Dim loaded As Object = clsShared.Get_stSettingProgram(1)
        ' The loaded settings are typed as Object and cast to the stSettingProgram array; the
        ' first element's Id must equal the ID of the point's first settings row.
        Assert.Equal(CInt(first("ID")), CType(loaded, clsShared.stSettingProgram())(0).Id)
    End Sub
End Class
