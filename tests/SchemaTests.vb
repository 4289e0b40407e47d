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
    Public ReadOnly Name As String = "SchemaTest" & Guid.NewGuid().ToString("N").Substring(0, 8)
    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
    Public ReadOnly Created As Integer
    Public ReadOnly ScriptRan As Boolean
    Public ReadOnly DataInserted As Boolean
    Private ReadOnly before As String = Directory.GetCurrentDirectory()

    Public Sub New()
        Dim script = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Script Resturant.sql")
        Directory.CreateDirectory(Folder)
        Directory.SetCurrentDirectory(Folder)
        Created = BranchsData.CreateDB(Server, "pos", Name)
        ScriptRan = BranchsData.ExecuteQuery(Server, "pos", Name, script)
        ' The same connection string as the wizard's CreateCSFile.
        Dim cs = "Data Source=" & Server & ";User Id=sa;Password=pos;Connect Timeout=45;Initial Catalog=" & Name & ";"
        File.WriteAllText(Path.Combine(Folder, "CS.txt"), SharedModule.Encrypt(cs))
        DataInserted = BranchsData.InsertData("superdemo", Name, "till1", "")
    End Sub

    Public Function Scalar(sql As String) As Object
        Using cn As New SqlConnection(SharedModule.ConStr(False)), cmd As New SqlCommand(sql, cn)
            cn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.SetCurrentDirectory(before)
    End Sub
End Class

<CollectionDefinition("WizardDatabase", DisableParallelization:=True)>
Public Class WizardDatabaseCollection
    Implements ICollectionFixture(Of WizardDatabase)
End Class

<Collection("WizardDatabase")>
Public Class SchemaTests
    Private ReadOnly db As WizardDatabase

    Public Sub New(db As WizardDatabase)
        Me.db = db
        Directory.SetCurrentDirectory(db.Folder)
    End Sub

    <Fact>
    Public Sub WizardCreatesTheDatabaseWithItsFirstRows()
        Assert.Equal(1, db.Created)
        Assert.True(db.ScriptRan)
        Assert.True(db.DataInserted)
        Assert.Equal(-1, BranchsData.CreateDB(db.Server, "pos", db.Name))
        Dim settings = CType(ProgramSettingsDataAcces.GetAllSettings(1, 1, 1), String())
        Assert.Equal("0", settings(263))
        Assert.Equal(db.Name, db.Scalar("SELECT CompNote FROM Branchs WHERE LocalBranch = 1"))
        Assert.Equal(0, CInt(db.Scalar("SELECT COUNT(*) FROM AuthorityToUseTheProgram")))
    End Sub

    <Fact>
    Public Sub UnitIsSavedOnceAndDeletedWhileNoProductUsesIt()
        Assert.Equal(0, CInt(UnitData.AddUnit(20, "Box", "Box")))
        Assert.Equal(-1, CInt(UnitData.AddUnit(21, "Box", "Carton")))
        Assert.Equal("Box", UnitData.SelectUnitInformations_ByID(20).Rows(0)("Unit_EDesc"))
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
        ReceiptVoucherData.AddReceiptVoucher(40, Date.Today, 1, 125.5, "Paid on account", 1, 0, "", Date.Today)
        Dim row = ReceiptVoucherData.SelectReceiptVouchInformations_ByID(40).Tables(0).Rows(0)
        Assert.Equal(125.5, CDbl(row("Receipt_Voucher_Val")))
        Assert.Equal("Paid on account", row("Statment"))
    End Sub

    <Fact>
    Public Sub ExpenseTypeWithExpensesCannotBeDeleted()
        ExpenseTypeData.AddExpenseType(50, "Rent", "Rent", True, 1, 1)
        Assert.Equal(0, ExpenseTypeData.CheckExpenseChild(50, 1, 1))
        ExpenseData.AddExpense(51, 50, 900, Date.Today, "", False, 1, 1, 1, 1)
        Assert.Equal(1, ExpenseTypeData.CheckExpenseChild(50, 1, 1))
    End Sub

    <Fact>
    Public Sub TaxReportTakesTheTaxOutOfTheSellingPrices()
        Using cn As New SqlConnection(SharedModule.ConStr(False))
            cn.Open()
            Dim master As New SqlCommand("INSERT INTO MasterInvoice (Invoice_No, point_No, Branch_No, Company_No, Sell_Date, Sell_Time, Customer_No, payment_type_No, Paid_Value) VALUES (@No, 1, 1, 1, @Day, @Time, 1, 1, 115)", cn)
            master.Parameters.AddWithValue("@No", 60)
            master.Parameters.AddWithValue("@Day", New Date(2024, 3, 5))
            master.Parameters.AddWithValue("@Time", New Date(2024, 3, 5, 10, 0, 0))
            master.ExecuteNonQuery()
            Dim line As New SqlCommand("INSERT INTO SlaveInv (Inv_No, POSNo, BranchNo, IndexRow, Item_Barcode, Qty, Sell_Price, Tax_Per, Discount_Per) VALUES (60, 1, 1, 1, @Barcode, 2, 57.5, 0.15, 0)", cn)
            line.Parameters.AddWithValue("@Barcode", "1001")
            line.ExecuteNonQuery()
        End Using
        Dim report As DataTable = SalesReportMakerDataAcces.printtaxreportNew(New Date(2024, 3, 1), New Date(2024, 3, 31), 1)
        Dim row = report.Select("Tax_Per > 0")(0)
        Assert.Equal(100.0, Math.Round(CDbl(row("NetValue")), 2))
        Assert.Equal(15.0, Math.Round(CDbl(row("TaxValue")), 2))
    End Sub

    <Fact>
    Public Sub SplitAndOrderScreenFunctionsReturnTheirRows()
        Assert.Equal(3, CInt(db.Scalar("SELECT COUNT(*) FROM dbo.Split(N'4,5,6', N',')")))
        db.Scalar("INSERT INTO TempSlaveTable (Order_No, Table_No, IndexRow, Sell_Time, StatusType, ReturnToOrderScreen1) VALUES (70, 7, 1, GETDATE(), 2, 1)")
        Dim count = db.Scalar("SELECT COUNT(*) FROM GetScreenOrder1WithTables(0, DATEADD(day, -1, GETDATE()), DATEADD(day, 1, GETDATE())) WHERE IsTable = 1 AND TableNo = 7")
        Assert.Equal(1, CInt(count))
    End Sub
End Class
