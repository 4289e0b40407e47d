Imports System.IO
Imports POSDataAccess

' Changes the working folder, so it runs apart from the other tests.
<CollectionDefinition("WorkingFolder", DisableParallelization:=True)>
Public Class WorkingFolderCollection
End Class

<Collection("WorkingFolder")>
Public Class POSDataAccessTests
    Implements IClassFixture(Of WizardDatabase)
    Private ReadOnly fx As WizardDatabase

    Public Sub New(fixture As WizardDatabase)
        fx = fixture
        Directory.SetCurrentDirectory(fx.Folder)
        POSBuissnes.PrintCrystalReport.r_CompID = 1
        POSBuissnes.PrintCrystalReport.r_BranchID = 1
    End Sub

    ' Every data call takes its connection string from the first line of CS.txt in the working
    ' folder, which the program writes with its own Encrypt.
    <Fact>
    Public Sub ConnectionStringIsReadBackFromTheConnectionFile()
        Dim cs = "Data Source=127.0.0.1,1433;Initial Catalog=POS;User Id=sa;Password=pos;"
        Dim folder = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim before = Directory.GetCurrentDirectory()
        Try
            Directory.SetCurrentDirectory(folder)
            File.WriteAllText(Path.Combine(folder, "CS.txt"), SharedModule.Encrypt(cs) & vbCrLf & "second line" & vbCrLf)
            Assert.Equal(cs, SharedModule.ConStr(False))
        Finally
            Directory.SetCurrentDirectory(before)
            Directory.Delete(folder, True)
        End Try
    End Sub

    ' A sale is numbered from the highest invoice number: when that read fails, the error comes
    ' through instead of 0, from which numbering would start again at 1.
    <Fact>
    Public Sub FailedReadOfTheHighestInvoiceNumberIsNoZero()
        Dim folder = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim before = Directory.GetCurrentDirectory()
        Try
            Directory.SetCurrentDirectory(folder)
            File.WriteAllText(Path.Combine(folder, "CS.txt"), SharedModule.Encrypt("Data Source=127.0.0.1,1;Initial Catalog=POS;User Id=sa;Password=pos;Connect Timeout=2;"))
            Assert.ThrowsAny(Of Exception)(Function() InvoiceDataAcces.GetMaxInvoice(1, 1))
        Finally
            Directory.SetCurrentDirectory(before)
            Directory.Delete(folder, True)
        End Try
    End Sub

    ' A branch's new database and server go to that company's branch alone (find 34).
    <Fact>
    Public Sub BranchDatabaseChangesInItsOwnCompanyOnly()
        fx.Scalar("INSERT INTO Branchs (CompID, BranchNo, DBName, IPAdress) VALUES (3401, 34, N'Old', N'a'), (3402, 34, N'Other', N'b')")
        Assert.True(BranchsData.UpdateBranchsDB("New", "srv", 3401, 34))
        Assert.Equal("New", fx.Scalar("SELECT DBName FROM Branchs WHERE CompID = 3401"))
        Assert.Equal("Other", fx.Scalar("SELECT DBName FROM Branchs WHERE CompID = 3402"))
    End Sub

    ' A rental instalment is kept under the login's company and branch, whose list then shows it (find 35).
    <Fact>
    Public Sub RentalInstalmentIsListedUnderTheLoginsCompany()
        POSBuissnes.PrintCrystalReport.r_CompID = 35
        POSBuissnes.Customer.InsertCustomerPayment(1, 3501, 60.5, Date.Today, 121, 0)
        POSBuissnes.PrintCrystalReport.r_CompID = 1
        Assert.Equal(1, POSBuissnes.Customer.SelectAll_RentCustomerPayment(3501, 35, 1).Tables(0).Rows.Count)
    End Sub

    ' Each line of the invoice takes the quantity of its own row (find 36).
    <Fact>
    Public Sub SlaveInvoiceLinesTakeTheirOwnRowsQuantities()
        fx.Scalar("INSERT INTO SlaveInv (Inv_No, IndexRow, Qty) VALUES (3611, 1, 1), (3611, 2, 1)")
        Dim rows As New DataTable
        For Each c In {"IndexRow", "Quantity", "DiscountV", "TaxV", "ServicesV", "SalePrice"} : rows.Columns.Add(c, GetType(Double)) : Next
        rows.Rows.Add(1, 2, 0, 0, 0, 5)
        rows.Rows.Add(2, 3, 0, 0, 0, 5)
        Assert.Equal(1, New InvoiceDataAcces().UpdateSlaveInvoice(3611, rows))
        Assert.Equal(2.0, CDbl(fx.Scalar("SELECT Qty FROM SlaveInv WHERE Inv_No = 3611 AND IndexRow = 1")))
        Assert.Equal(3.0, CDbl(fx.Scalar("SELECT Qty FROM SlaveInv WHERE Inv_No = 3611 AND IndexRow = 2")))
    End Sub

    ' An edit rewrites its own branch's lines; another branch's invoice of that number keeps its line (find 37).
    <Fact>
    Public Sub EditedInvoiceLeavesAnotherBranchsLinesOfItsNumber()
        fx.Scalar("INSERT INTO SlaveInv (Inv_No, Item_Barcode, CompID, BranchNo) VALUES (3711, N'3711', 1, 1), (3711, N'3712', 1, 2)")
        Dim lines As New DataTable, before As New DataTable, edit As New POSBuissnes.Invoice With {.iCompany_No = 1, .iBranch_No = 1}
        lines.Columns.Add("Barcode") : lines.Columns.Add("IsReplP1P2", GetType(Boolean)) : before.Columns.Add("Barcode") : before.Columns.Add("Qty", GetType(Double)) : before.Rows.Add("3711", 1)
        Assert.Equal(1, edit.Update_SalveInv(3711, lines, 1, 0, "", 0, 1, "", "", "0", "0", "0", 0, "", 0, before, 1, 1, "0", False))
        Assert.Equal("3712", fx.Scalar("SELECT Item_Barcode FROM SlaveInv WHERE Inv_No = 3711"))
    End Sub

    ' Each check-in gives its connection back, so a pool of one connection serves the next (find 47).
    <Fact>
    Public Sub CheckInsGiveTheirConnectionBack()
        Dim folder = Directory.CreateDirectory(Path.Combine(fx.Folder, "pool")).FullName
        File.WriteAllText(Path.Combine(folder, "CS.txt"), SharedModule.Encrypt(SharedModule.ConStr(False).Replace("Connect Timeout=45", "Connect Timeout=2;Max Pool Size=1")))
        Try
            Directory.SetCurrentDirectory(folder)
            Assert.True(DailyWorkDataAcces.Check_In(4701, "Pool", Date.Now))
            Assert.True(DailyWorkDataAcces.Check_In(4701, "Pool", Date.Now))
        Finally
            Directory.SetCurrentDirectory(fx.Folder)
        End Try
    End Sub

    ' Another branch's unpaid instalments of the same rental number are neither marked paid nor deleted (find 66).
    <Fact>
    Public Sub RentalInstalmentsOfAnotherBranchStayAsTheyAre()
        CustomerData.InsertCustomerPayment(1, 6601, 50, Date.Today, 100, 0, 1, 1)
        CustomerData.InsertCustomerPayment(1, 6601, 50, Date.Today, 100, 0, 1, 2)
        CustomerData.UpdateCustomerPayment(1, 50, 6601, Date.Today, 1, 1, 1)
        CustomerData.DeleteCustomerPayment(6601, 1, 1)
        Assert.Equal(1, CInt(fx.Scalar("SELECT COUNT(*) FROM RentalCustomer WHERE No = 6601 AND BranchID = 1 AND P_statuse = 1")))
        Assert.Equal(1, CInt(fx.Scalar("SELECT COUNT(*) FROM RentalCustomer WHERE No = 6601 AND BranchID = 2 AND P_statuse = 0")))
    End Sub

    ' An offer running at another branch under the same offer number is not this branch's invoice's offer (find 67).
    <Fact>
    Public Sub AnotherBranchsOfferIsNoOfferOnThisBranchsInvoice()
        fx.Scalar("INSERT INTO MasterInvoice (Invoice_No, Company_No, Branch_No, Sell_Time) VALUES (6701, 1, 1, GETDATE())")
        fx.Scalar("INSERT INTO Offer (Offer_Id, CompID, BranchID, Effective, Offer_Period_M_Frome, Offer_Period_M_To) VALUES (6701, 1, 2, 0, DATEADD(day, -1, GETDATE()), DATEADD(day, 1, GETDATE()))")
        fx.Scalar("INSERT INTO OffersDetails (OfferNo, CompID, BranchID, ActiveOfferPrice) VALUES (6701, 1, 2, 1)")
        Assert.Equal(0, Offer.SelectActiveSaleOfferForPrinting(6701, 1, 1).Rows.Count)
    End Sub

    ' A branch's new address goes to the server that the caller names (find 65).
    <Fact>
    Public Sub BranchAddressGoesToTheCallersServer()
        fx.Scalar("INSERT INTO Branchs (CompID, BranchNo, IPAdress) VALUES (6501, 65, N'old')")
        Assert.True(BranchsData.UpdateBranchsIP(fx.Server, fx.Name, "branch65", 6501, 65, "pos"))
        Assert.Equal("branch65", fx.Scalar("SELECT IPAdress FROM Branchs WHERE CompID = 6501"))
    End Sub

    ' A sign-out that is not saved reaches the caller as an error, not as Nothing (find 51).
    <Fact>
    Public Sub UnsavedSignOutIsNoSilentNothing()
        Dim folder = Directory.CreateDirectory(Path.Combine(fx.Folder, "down")).FullName
        File.WriteAllText(Path.Combine(folder, "CS.txt"), SharedModule.Encrypt("Data Source=127.0.0.1,1;Initial Catalog=POS;User Id=sa;Password=pos;Connect Timeout=2;"))
        Try
            Directory.SetCurrentDirectory(folder)
            Assert.ThrowsAny(Of Exception)(Function() UserInOutData.AddUserInOut(5101, Date.Today, Date.Today, Date.Now, 2))
        Finally
            Directory.SetCurrentDirectory(fx.Folder)
        End Try
    End Sub

    ' Screen settings that are not saved reach the caller as an error, not as Nothing (find 80).
    <Fact>
    Public Sub UnsavedScreenSettingsAreNoSilentNothing()
        Dim folder = Directory.CreateDirectory(Path.Combine(fx.Folder, "down")).FullName
        File.WriteAllText(Path.Combine(folder, "CS.txt"), SharedModule.Encrypt("Data Source=127.0.0.1,1;Initial Catalog=POS;User Id=sa;Password=pos;Connect Timeout=2;"))
        Try
            Directory.SetCurrentDirectory(folder)
            Assert.ThrowsAny(Of Exception)(Function() POSBuissnes.ScrrensSettings.UpdateScrrensSettings("1", "Screen 1", "0", "0", "1", "0", "0", "0"))
        Finally
            Directory.SetCurrentDirectory(fx.Folder)
        End Try
    End Sub

    ' A script's name holding the letters GO, such as CATEGORY, stays whole in its batch (find 92).
    <Fact>
    Public Sub ScriptNameHoldingGoStaysInItsBatch()
        Dim script = Path.Combine(fx.Folder, "go92.sql")
        File.WriteAllText(script, "CREATE TABLE CATEGORY92 (ID int)" & vbCrLf & "GO" & vbCrLf & "INSERT INTO CATEGORY92 (ID) VALUES (92)" & vbCrLf & "GO" & vbCrLf)
        BranchsData.ExecuteQuery(fx.Server, "pos", fx.Name, script)
        Assert.Equal(92, CInt(fx.Scalar("SELECT ID FROM CATEGORY92")))
        fx.Scalar("DROP TABLE CATEGORY92")
    End Sub

    ' Deleting one table's order leaves another table's order of the same number (find 94).
    <Fact>
    Public Sub DeletedTableOrderLeavesAnotherTablesOrderOfItsNumber()
        fx.Scalar("INSERT INTO TempSlaveTable (Table_No, Order_No, Item_Barcode) VALUES (9401, 1, N'9401'), (9402, 1, N'9402')")
        InvoiceDataAcces.DeleteOrders(9401, 1)
        Assert.Equal("9402", fx.Scalar("SELECT Item_Barcode FROM TempSlaveTable WHERE Table_No IN (9401, 9402)"))
        InvoiceDataAcces.DeleteTempTableOrders(9402)
    End Sub

End Class
