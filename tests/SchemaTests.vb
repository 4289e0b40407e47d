Imports System.Data.SqlClient
Imports System.IO
Imports POSDataAccess

' A database made the way the first-run wizard makes it (frm_DbName): BranchsData.CreateDB, the
' schema file "Script Resturant.sql" run by BranchsData.ExecuteQuery, the connection file, then
' BranchsData.InsertData. It runs on the SQL Server stand-in, at 127.0.0.1 on SQLSTANDIN_PORT
' (1433 when unset).
Public Class WizardDatabase
    Implements IDisposable

    Public ReadOnly Server As String = "127.0.0.1," & If(Environment.GetEnvironmentVariable("SQLSTANDIN_PORT"), "1433")
    ''' <summary>
    ''' Each fixture gets its own name, "SchemaTest" plus the first 8 hex digits of a new Guid, so
    ''' CreateDB is asked for a new database rather than one a run made before.
    ''' </summary>
    Public ReadOnly Name As String = "SchemaTest" & Guid.NewGuid().ToString("N").Substring(0, 8)
    ''' <summary>
    ''' This new temporary folder becomes the working folder, where CS.txt and Tos.txt are written
    ''' and later looked up.
    ''' </summary>
    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' Created, ScriptRan and DataInserted keep the results of the wizard steps; they are asserted
    ''' in WizardCreatesTheDatabaseWithItsFirstRows, not in the constructor.
    ''' </summary>
    Public ReadOnly Created As Integer
    Public ReadOnly ScriptRan As Boolean
    Public ReadOnly DataInserted As Boolean
    ''' <summary>
    ''' Field initializers run before the constructor body, so this holds the working folder from
    ''' before the change to Folder, and Dispose puts it back.
    ''' </summary>
    Private ReadOnly before As String = Directory.GetCurrentDirectory()

    Public Sub New()
        ' The schema script is found beside the test assembly and resolved to a full path before
        ' the working folder moves to Folder.
        Dim script = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Script Resturant.sql")
        Directory.CreateDirectory(Folder)
        ' CreateDB and ExecuteQuery take the server and name as arguments, but
        ' SharedModule.ConStr, used by Scalar and the tests, is read against the working folder,
        ' so Folder must be current from here on.
        Directory.SetCurrentDirectory(Folder)
        Created = BranchsData.CreateDB(Server, "pos", Name)
        ScriptRan = BranchsData.ExecuteQuery(Server, "pos", Name, script)
        ' The same connection string as the wizard's CreateCSFile.
        Dim cs = "Data Source=" & Server & ";User Id=sa;Password=pos;Connect Timeout=45;Initial Catalog=" & Name & ";"
        ' The encrypted text must match what the program itself writes; UpdaterTests checks this
        ' by comparing SharedModule.ConStr(False) with the updater's connection string. It is
        ' written after the schema exists and before InsertData and the point calls.
        File.WriteAllText(Path.Combine(Folder, "CS.txt"), SharedModule.Encrypt(cs))
        ' A till, not the head office; written once, since the login leaves its reader of it open.
        File.WriteAllText(Path.Combine(Folder, "Tos.txt"), "till")
        ' The test reads back what InsertData wrote: this database's name as the local branch's
        ' CompNote, and admin as the first user.
        DataInserted = BranchsData.InsertData("superdemo", Name, Net.Dns.GetHostName(), "")
        ' Point 1 of company 1, branch 1 is written after the delete call and tied to this host
        ' name, server and database; the tests' user lookups pass point 1.
        PointOfSalesData.DeletePoints_Informations(1, 1)
        PointOfSalesData.AddPoints_Informations("1", "Pos1", "Pos1", 1, Net.Dns.GetHostName(), Server, Name, "", "", "", "", 1)
    End Sub

    ''' <summary>
    ''' Each call opens and closes its own connection from SharedModule.ConStr(False), so it depends
    ''' on Folder being the working folder. ExecuteScalar returns the first column of the first row,
    ''' or Nothing for a statement such as INSERT that returns no rows, which is why the tests also
    ''' use it for writes.
    ''' </summary>
    Public Function Scalar(sql As String) As Object
        Using cn As New SqlConnection(SharedModule.ConStr(False)), cmd As New SqlCommand(sql, cn)
            cn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ' 006 reads CS.txt from the working folder on every call.
    Public Sub InFolder(action As Action)
        ' The working folder belongs to the whole process, and Dispose or another class may have
        ' moved it, so it is set again before each action; it is not restored afterwards.
        Directory.SetCurrentDirectory(Folder)
        action()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Only the working folder is restored; xUnit calls this once, after the last test of the
        ' collection.
        Directory.SetCurrentDirectory(before)
    End Sub
End Class

''' <summary>
''' xUnit builds one WizardDatabase for every class marked Collection("WizardDatabase") and passes
''' it to their constructors. Turning off parallel runs keeps two tests from using the process-wide
''' working folder and the single database at the same time.
''' </summary>
<CollectionDefinition("WizardDatabase", DisableParallelization:=True)>
Public Class WizardDatabaseCollection
    Implements ICollectionFixture(Of WizardDatabase)
End Class

''' <summary>
''' Every test in this collection shares one database, so each test uses different numbers (units 20
''' and 21, customer 30, invoices 60, 81, 82, 87, 88 and 89) so that their rows do not meet.
''' </summary>
<Collection("WizardDatabase")>
Public Class SchemaTests
    Private ReadOnly db As WizardDatabase

    Public Sub New(db As WizardDatabase)
        Me.db = db
        ' xUnit makes a new instance for each test, so the folder is set back to this database's
        ' folder before every test, wherever another class left it.
        Directory.SetCurrentDirectory(db.Folder)
    End Sub

    <Fact>
    Public Sub WizardCreatesTheDatabaseWithItsFirstRows()
        ' The first CreateDB returned 1; a second call with the same name returns -1, the result
        ' for a database that already exists.
        Assert.Equal(1, db.Created)
        Assert.True(db.ScriptRan)
        Assert.True(db.DataInserted)
        Assert.Equal(-1, BranchsData.CreateDB(db.Server, "pos", db.Name))
        ' GetAllSettings returns an Object that here holds a String array read by position; CType
        ' throws InvalidCastException if it holds anything else.
        Dim settings = CType(ProgramSettingsDataAcces.GetAllSettings(1, 1, 1), String())
        Assert.Equal("0", settings(263))
        Assert.Equal(db.Name, db.Scalar("SELECT CompNote FROM Branchs WHERE LocalBranch = 1"))
        Assert.Equal(0, CInt(db.Scalar("SELECT COUNT(*) FROM AuthorityToUseTheProgram")))
        ' The login screen lists the first user of this computer's point; its password is 1.
        Assert.Equal("admin", UserData.SelectAll_UserInformations(1, 1).Tables(0).Rows(0)("User_Login_Name"))
        Assert.Equal(1, UserData.SelectUserInformations_ByIDAndPassword(1, "1", 1, 1).Tables(0).Rows.Count)
    End Sub

    <Fact>
    Public Sub UnitIsSavedOnceAndDeletedWhileNoProductUsesIt()
        ' AddUnit returns 0 when it saves. A second unit with the new ID 21 but the same "Box" as
        ' its second argument is refused with -1.
        Assert.Equal(0, CInt(UnitData.AddUnit(20, "Box", "Box")))
        Assert.Equal(-1, CInt(UnitData.AddUnit(21, "Box", "Carton")))
        Assert.Equal("Box", UnitData.SelectUnitInformations_ByID(20).Rows(0)("Unit_EDesc"))
        ' CheckUnitChild gives 0 while no product uses unit 20; only then is the delete expected
        ' to succeed, with DeleteUnit returning 1 and the lookup coming back empty.
        Assert.Equal(0, UnitData.CheckUnitChild(20))
        Assert.Equal(1, UnitData.DeleteUnit(20))
        Assert.Equal(0, UnitData.SelectUnitInformations_ByID(20).Rows.Count)
    End Sub

    <Fact>
    Public Sub CustomerIsSavedAndReadBack()
        Dim id = 30
        ' The customer's city and region are joined into the read-back, so they come first.
        Assert.Equal(0, CitiesData.AddCities(31, "City", "City", 1, 1))
        RegionData.Region_Insert(32, 31, "Region", "Region", "0", "0", "", "", "1", False, False, True, 0, 1, 1, "", 1, 0, 1)
        ' The 31 and 32 further along point the customer at the city and region just added.
        Dim result = CustomerData.AddCustomer(id, 1, "", "Customer 30", "0500", "", "Street 1", "", "", "", "", "", "", 500, 1, 0, 1, False, 1, 1, 0,
                                              Date.Today, "", Date.Today, Date.Today.AddYears(1), "", 31, 32, 1, "", "", 0, 0, 0, 0, 1, "")
        Assert.Equal(0, result)
        Dim row = CustomerData.SelectCustomerInformations_ByID(id, 1, 1).Tables(0).Rows(0)
        Assert.Equal("Customer 30", row("Cust_Name"))
        Assert.Equal("0500", row("Cust_Phone"))
        Assert.Equal("City", row("CityName"))
    End Sub

    <Fact>
    Public Sub ReceiptVoucherIsSavedAndReadBack()
        ' 125.5 is exact in binary, so the Double comparison after CDbl holds whatever numeric
        ' type the column has.
        ReceiptVoucherData.AddReceiptVoucher(40, Date.Today, 1, 125.5, "Paid on account", 1, 0, "", Date.Today)
        Dim row = ReceiptVoucherData.SelectReceiptVouchInformations_ByID(40).Tables(0).Rows(0)
        Assert.Equal(125.5, CDbl(row("Receipt_Voucher_Val")))
        Assert.Equal("Paid on account", row("Statment"))
    End Sub

    <Fact>
    Public Sub ExpenseTypeWithExpensesCannotBeDeleted()
        ExpenseTypeData.AddExpenseType(50, "Rent", "Rent", True, 1, 1)
        ' CheckExpenseChild turns from 0 to 1 once expense 51 of type 50 exists, which marks the
        ' type as one that cannot be deleted.
        Assert.Equal(0, ExpenseTypeData.CheckExpenseChild(50, 1, 1))
        ExpenseData.AddExpense(51, 50, 900, Date.Today, "", False, 1, 1, 1, 1)
        Assert.Equal(1, ExpenseTypeData.CheckExpenseChild(50, 1, 1))
    End Sub

    <Fact>
    Public Sub TaxReportTakesTheTaxOutOfTheSellingPrices()
        ' The rows are inserted directly with parameters rather than through the invoice saver, so
        ' only the listed columns are filled.
        Using cn As New SqlConnection(SharedModule.ConStr(False))
            cn.Open()
            Dim master As New SqlCommand("INSERT INTO MasterInvoice (Invoice_No, point_No, Branch_No, Company_No, Sell_Date, Sell_Time, Customer_No, payment_type_No, Paid_Value) VALUES (@No, 1, 1, 1, @Day, @Time, 1, 1, 115)", cn)
            master.Parameters.AddWithValue("@No", 60)
            master.Parameters.AddWithValue("@Day", New Date(2024, 3, 5))
            master.Parameters.AddWithValue("@Time", New Date(2024, 3, 5, 10, 0, 0))
            master.ExecuteNonQuery()
            ' 2 x 57.5 = 115 includes 15% tax: 115 / 1.15 = 100 net and 15 tax, which the report
            ' must return; Paid_Value 115 matches.
            Dim line As New SqlCommand("INSERT INTO SlaveInv (Inv_No, POSNo, BranchNo, IndexRow, Item_Barcode, Qty, Sell_Price, Tax_Per, Discount_Per) VALUES (60, 1, 1, 1, @Barcode, 2, 57.5, 0.15, 0)", cn)
            line.Parameters.AddWithValue("@Barcode", "1001")
            line.ExecuteNonQuery()
        End Using
        ' The March 2024 range takes in the sale of 5 March. The filter skips rows with Tax_Per 0,
        ' and values are rounded to 2 places before comparing.
        Dim report As DataTable = SalesReportMakerDataAcces.printtaxreportNew(New Date(2024, 3, 1), New Date(2024, 3, 31), 1)
        Dim row = report.Select("Tax_Per > 0")(0)
        Assert.Equal(100.0, Math.Round(CDbl(row("NetValue")), 2))
        Assert.Equal(15.0, Math.Round(CDbl(row("TaxValue")), 2))
    End Sub

    ' The report's items of an invoice of till 2, filtered by its letter barcode, are that
    ' invoice's line: the till asked for is kept and the barcode is compared as text.
    <Fact>
    Public Sub InvoiceItemsOfAnotherTillAreFoundByTheirBarcode()
        db.Scalar("INSERT INTO MasterInvoice (Invoice_No, point_No, Branch_No, Company_No, Cashier_No, Customer_No, payment_type_No, Sell_Date, Sell_Time) VALUES (87, 2, 1, 1, 1, 1, 1, '2023-02-07', '2023-02-07 10:00:00')")
        db.Scalar("INSERT INTO SubCategories (Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Cat_No, CompID, BranchID) VALUES (8701, N'Cold', N'Cold', 1, 1, 1)")
        db.Scalar("INSERT INTO SlaveInv (Inv_No, POSNo, BranchNo, CompID, IndexRow, Item_Barcode, Qty, Sell_Price, Unit_Price, Sub_Cat_ID) VALUES (87, 2, 1, 1, 1, N'A87', 1, 10, 1, 8701)")
        ' The 2 is the till and "A87" the barcode; Single fails when there is no row or more than
        ' one.
        Dim items = SalesReportMakerDataAcces.dtGetSlaveInvInformation(87, "Select All", "A87", True, 2, "", "", -1)
        Assert.Equal("A87", items.Rows.Cast(Of DataRow)().Single()("Item_Barcode"))
    End Sub

    ' An end discount of 0 bounds nothing; 0.5 leaves out the line discounted by 60%.
    <Fact>
    Public Sub SalesTotalsKeepToTheUpperDiscountBound()
        db.Scalar("INSERT INTO MasterInvoice (Invoice_No, point_No, Branch_No, Company_No, Sell_Date, Sell_Time) VALUES (88, 3, 1, 1, '2023-02-08', '2023-02-08 10:00:00')")
        db.Scalar("INSERT INTO SlaveInv (Inv_No, POSNo, BranchNo, IndexRow, Item_Barcode, Qty, Sell_Price, Discount_Per) VALUES (88, 3, 1, 1, N'88', 1, 10, 0), (88, 3, 1, 2, N'88', 1, 10, 0.6)")
        ' Dates go in as day/month/year text, 08/02/2023 for 8 February, with empty times ":" and
        ' till 3; the bound goes in after the 0.
        Dim total = Function(bound As Double) CDbl(SalesReportMakerDataAcces.dtAllCostAndTotalPayment("08/02/2023", "08/02/2023", ":", ":", -1, -1, -1, -1, -1, "Select All", 0, bound, 3, -1, "").Rows(0)("TotalPrice"))
        Assert.Equal(14.0, Math.Round(total(0), 2))
        Assert.Equal(10.0, Math.Round(total(0.5), 2))
    End Sub

    ' The full search with the time boxes left empty (":") covers the whole day, its last
    ' minute too.
    <Fact>
    Public Sub FullSalesSearchWithoutTimesTakesTheLastMinute()
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_SubCat_No, P_Cat_No, P_Unit_No, P_Tax, P_Price1, CompID, BranchID) VALUES (N'89', N'89', N'Tea', N'Tea', 1, 1, 1, 1, 5, 1, 1)")
        ' The sale is at 23:59:30 on 9 February, inside the day's last minute, so a day ending at
        ' 23:59:00 would not hold it.
        db.Scalar("INSERT INTO MasterInvoice (Invoice_No, point_No, Branch_No, Company_No, Cashier_No, Customer_No, Sell_Date, Sell_Time) VALUES (89, 1, 1, 1, 1, 1, '2023-02-09', '2023-02-09 23:59:30')")
        db.Scalar("INSERT INTO SlaveInv (Inv_No, POSNo, BranchNo, IndexRow, Item_Barcode, Qty, Sell_Price) VALUES (89, 1, 1, 1, N'89', 1, 5)")
        ' 09/02/2023 is day/month/year; Single fails unless invoice 89 is the only row found.
        Dim found = SalesReportMakerDataAcces.dtAllMasterInvoicesFullSearch("09/02/2023", "09/02/2023", ":", ":", -1, -1, -1, -1, "-1", -1, -1, 0, 0, -1, -1, "Invoice_No", "", 0, 0, 0, 0, -1, -1, False)
        Assert.Equal(89, CInt(found.Rows.Cast(Of DataRow)().Single()("Invoice_No")))
    End Sub

    <Fact>
    Public Sub SalesByPaymentTypeOfABranchCountItsInvoices()
        db.Scalar("INSERT INTO MasterInvoice (Invoice_No, point_No, Company_No, CompID, Branch_No, payment_type_No, Paid_Value, Sell_Date, Sell_Time) VALUES (709, 1, 1, 1, 1, 1, 10, '2021-03-05', '2021-03-05 10:00:00')")
        ' ToShortDateString formats by the current culture, so the day's text follows the
        ' machine's date format rather than a fixed one.
        Dim day = New Date(2021, 3, 5).ToShortDateString
        ' Assert.Single fails unless the branch's day has exactly one cash row; its SalesValue
        ' must equal the invoice's Paid_Value of 10.
        Dim cash = SalesReportMakerDataAcces.Get_VlaueOfSaleByPaymentsTypeAndRetuns(day, day, -1, -1, ":", ":", 1).Select("Pymnt_Type_ID = 1")
        Assert.Equal(10.0, CDbl(Assert.Single(cash)("SalesValue")))
    End Sub

    <Fact>
    Public Sub InvoiceIsSavedAndTakesItsItemsOutOfStock()
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_SubCat_No, P_Cat_No, P_Unit_No, P_Tax, P_Price1, P_Cost, P_Current_Qnty, CompID, BranchID) VALUES (N'80', N'80', N'Tea', N'Tea', 1, 1, 1, 1, 5, 2, 10, 1, 1)")
        Dim lines As New DataTable
        ' Columns added by name alone are String columns, so the row's numbers and False are kept
        ' as their text for AddNew_MasterInvoice to read.
        For Each c In {"IndexRow", "IsReplP1P2", "SalePrice", "P2", "Tax", "Barcode", "ItemName", "G_ID", "Unit_No", "Quantity", "Services", "P_Cost", "Discount", "OfferQty", "OfferPrice", "P_ID"}
            lines.Columns.Add(c)
        Next
        ' One line for barcode 80: price 5, quantity 2, cost 2, which makes the 10 passed as the
        ' invoice's amounts.
        lines.Rows.Add(1, False, 5, 5, 0, "80", "Tea", 1, 1, 2, 0, 2, 0, 0, 0, "80")
        Dim saved = New InvoiceDataAcces().AddNew_MasterInvoice(81, Date.Today, Date.Now, 1, 1, 1, 1, 1, 1, 1, Date.Today.Year, 10, 1, 1, 1, -1, "-1", "-1", "-1", -1, -1, 10, "-1",
                                                              lines, "", "", "", "", "", "", "0", 1, 0, "", 0, 1, 1, -1, False, "0", False)
        ' A result of 1 means the invoice was saved, and the stock then falls by the line's
        ' quantity, 10 - 2 = 8.
        Assert.Equal(1, saved)
        ' Store 1 is the sales store, whose stock is the product's own quantity.
        Assert.Equal(8, CInt(db.Scalar("SELECT P_Current_Qnty FROM Products WHERE P_ID = N'80'")))
        Dim items As DataTable = SalesReportMakerDataAcces.SP_Select_InvoicesItems(1, -1, -1, Date.Today, Date.Today, ":", ":", 1, 1)
        Assert.Equal(2, CInt(items.Select("Item_Barcode = '80'")(0)("Qty")))
        ' Other tests also add a product named Tea, so only the English name is checked, not which
        ' row comes first.
        Assert.Equal("Tea", ProductData.SearchProductByName("Te", 1, 1).Tables(0).Rows(0)("P_EDesc"))
    End Sub

    ' Two lines sold as the parts of one base product (8210: 8211 x2 and 8212 x4) each take their
    ' own share of the base out of stock: 4 / 2 + 4 / 4 = 3.
    <Fact>
    Public Sub InvoiceLinesOfOneBaseProductEachTakeTheirOwnShare()
        For Each p In {"8210", "8211", "8212"}
            db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_SubCat_No, P_Cat_No, P_Unit_No, P_Tax, P_Price1, P_Cost, P_Current_Qnty, CompID, BranchID) VALUES (N'" & p & "', N'" & p & "', N'Part', N'Part', 1, 1, 1, 1, 5, 2, 10, 1, 1)")
        Next
        ' Each row ties a part to base 8210 with how many parts make one base: 2 for 8211 and 4
        ' for 8212.
        db.Scalar("INSERT INTO Altratv_item_of_prodact (P_Barcod, Barcod_Altrat, Quntity, Sub_Cat_ID, CompID, BranchID) VALUES (N'8210', N'8211', 2, 1, 1, 1)")
        db.Scalar("INSERT INTO Altratv_item_of_prodact (P_Barcod, Barcod_Altrat, Quntity, Sub_Cat_ID, CompID, BranchID) VALUES (N'8210', N'8212', 4, 1, 1, 1)")
        Dim lines As New DataTable
        For Each c In {"IndexRow", "IsReplP1P2", "SalePrice", "P2", "Tax", "Barcode", "ItemName", "G_ID", "Unit_No", "Quantity", "Services", "P_Cost", "Discount", "OfferQty", "OfferPrice", "P_ID"}
            lines.Columns.Add(c)
        Next
        lines.Rows.Add(1, False, 5, 5, 0, "8211", "Part", 1, 1, 4, 0, 2, 0, 0, 0, "8211")
        lines.Rows.Add(2, False, 5, 5, 0, "8212", "Part", 1, 1, 4, 0, 2, 0, 0, 0, "8212")
        ' The two 40s match the lines' 4 x 5 + 4 x 5; base 8210 then falls from 10 to 7.
        Assert.Equal(1, New InvoiceDataAcces().AddNew_MasterInvoice(82, Date.Today, Date.Now, 1, 1, 1, 1, 1, 1, 1, Date.Today.Year, 40, 1, 1, 1, -1, "-1", "-1", "-1", -1, -1, 40, "-1",
                                                                   lines, "", "", "", "", "", "", "0", 1, 0, "", 0, 1, 1, -1, False, "0", False))
        Assert.Equal(7, CInt(db.Scalar("SELECT P_Current_Qnty FROM Products WHERE P_ID = N'8210'")))
    End Sub

    <Fact>
    Public Sub PurchaseLinesArePrintedWithTheirSupplier()
        db.Scalar("INSERT INTO Suppliers (Sup_ID, Sup_Name, CompID, BranchID) VALUES (90, N'Supplier 90', 1, 1)")
        db.Scalar("INSERT INTO MasterPurchase (Purchase_No, Supplier_No, Company_No, Branch_No, Sell_Date, Paid_Value) VALUES (91, 90, 1, 1, GETDATE(), 46)")
        Using cn As New SqlConnection(SharedModule.ConStr(False))
            cn.Open()
            ' AddNew_SalvePurchase writes on the caller's open connection, which the Using block
            ' closes afterwards.
            Assert.True(PurchaseDataAccess.AddNew_SalvePurchase(91, "80", "Tea", 1, 1, 20, 0, 2, 0, 0.15, False, 2, 1, cn, "", 0, 1, 1))
        End Using
        ' The printed rows carry supplier 90's name, and TotalValue agrees with the master's
        ' Paid_Value of 46.
        Dim printed As DataTable = PurchaseDataAccess.PrintPurchases(91, 1, 1)
        Assert.Equal("Supplier 90", printed.Rows(0)("Sup_Name"))
        Assert.Equal(46.0, Math.Round(CDbl(printed.Rows(0)("TotalValue")), 2))
    End Sub

    <Fact>
    Public Sub IntegrationSettingsAreKeptInTheirOwnDatabase()
        ' frm_ProgramSettings keeps the server and login of CS.txt and names MassIntegrationDb.
        Dim cs = "Data Source=" & db.Server & ";User Id=sa;Password=pos;Initial Catalog=MassIntegrationDb;"
        ' The title carries this database's name so that the row read back can be told apart from
        ' those of other runs in the same integration database.
        Dim terminal As New QuariLia.DALDTO With {.Title = "Terminal " & db.Name, .BaseURL = "http://127.0.0.1/", .Settings = "{}", .Links = "[]",
                                                  .Type = QuariLia.IntegrationEnum.Dejavoo, .RequestType = QuariLia.RequestType.HttpPost, .IsActive = True}
        Assert.Equal(1, QuariLia.IntegrationDAL.CreateNew(cs, terminal, db.Name))
        Dim row = QuariLia.IntegrationDAL.GetActiveIntegration(cs, db.Name, Nothing, Nothing, Nothing).Rows(0)
        Assert.Equal("Terminal " & db.Name, row("Title"))
        ' Type is compared as an integer, the enum's underlying value.
        Assert.Equal(CInt(QuariLia.IntegrationEnum.Dejavoo), CInt(row("Type")))
    End Sub

    <Fact>
    Public Sub SplitAndOrderScreenFunctionsReturnTheirRows()
        ' Split cuts "4,5,6" at the commas into 3 rows.
        Assert.Equal(3, CInt(db.Scalar("SELECT COUNT(*) FROM dbo.Split(N'4,5,6', N',')")))
        db.Scalar("INSERT INTO TempSlaveTable (Order_No, Table_No, IndexRow, Sell_Time, StatusType) VALUES (70, 7, 1, GETDATE(), 2)")
        ' The window runs from a day before to a day after the server's current time, so the order
        ' written with GETDATE() falls inside it; the WHERE keeps only table 7's row.
        Dim count = db.Scalar("SELECT COUNT(*) FROM GetScreenOrder1WithTables(0, DATEADD(day, -1, GETDATE()), DATEADD(day, 1, GETDATE())) WHERE ReturnToOrderScreen1 = 1 AND IsTable = 1 AND TableNo = 7")
        Assert.Equal(1, CInt(count))
    End Sub
End Class
