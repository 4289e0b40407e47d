Imports System.IO
Imports POSBuissnes
Imports POSDataAccess
Imports QuaneTec

' The head office's screens that reach its branches. A second till's database, made on the SQL
' Server stand-in as the wizard makes one, is branch 2 of the wizard's database: the branch row and
' the points' rows name each branch's administration point, its server and its database.
<Collection("WizardDatabase")>
Public Class QuaneTecBranchesTests
    Private Shared branchDb As String
    Private ReadOnly db As WizardDatabase

    Public Sub New(db As WizardDatabase)
        Me.db = db
        Directory.SetCurrentDirectory(db.Folder)
        File.WriteAllText("pos.txt", "1")
        If branchDb IsNot Nothing Then Return
        branchDb = db.Name & "Branch2"
        BranchsData.CreateDB(db.Server, "pos", branchDb)
        BranchsData.ExecuteQuery(db.Server, "pos", branchDb, Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Script Resturant.sql"))
        Branchs.AddBranchs("2", "Branch 2", "Branch 2", 1, 1, 1, 2, 2, branchDb, "2", "", branchDb, "", 1)
        PointOfSales.UpdatePoints_Informations("1", "Pos1", "Pos1", 1, Net.Dns.GetHostName(), db.Server, db.Name, "pos", "", "", "", 1)
        PointOfSales.AddPoints_Informations("2", "Till 2", "Till 2", 2, "till2", db.Server, branchDb, "pos", "", "", "", 1)
    End Sub

    ' Runs the program's own code as the branch's till does, on its database (006 reads CS.txt from
    ' the working folder).
    Private Sub AtTheBranch(act As Action)
        Dim folder = Directory.CreateDirectory(Path.Combine(db.Folder, "branch")).FullName
        File.WriteAllText(Path.Combine(folder, "CS.txt"), SharedModule.Encrypt("Data Source=" & db.Server & ";User Id=sa;Password=pos;Connect Timeout=45;Initial Catalog=" & branchDb & ";"))
        Directory.SetCurrentDirectory(folder)
        Try
            act()
        Finally
            Directory.SetCurrentDirectory(db.Folder)
        End Try
    End Sub

    ' A query on the branch's database, on its own connection (the screens' workers read CS.txt).
    Private Function AtBranch(sql As String) As Object
        Using cn As New SqlClient.SqlConnection("Data Source=" & db.Server & ";User Id=sa;Password=pos;Initial Catalog=" & branchDb & ";"), cmd As New SqlClient.SqlCommand(sql, cn)
            cn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ' The head office's login, with branch 2 beside its own branch and the head office found on
    ' this machine, lists its users (the trial's dialogs closed as they come).
    <Fact>
    Public Sub HeadOfficeLoginWithABranchListsItsUsers()
        Screens.OnSta(Sub()
                          Dim closer As New System.Windows.Forms.Timer With {.Interval = 200}
                          AddHandler closer.Tick, Sub()
                                                      For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(o) Not TypeOf o Is frm_Login AndAlso o.Modal).ToList()
                                                          f.Close()
                                                      Next
                                                  End Sub
                          closer.Start()
                          Using login As New frm_Login
                              login.Show()
                              closer.Stop()
                              Assert.Contains("admin", login.cmdUsersName.Items.Cast(Of DataRowView)().Select(Function(r) r("User_Login_Name").ToString()))
                          End Using
                      End Sub)
        ' The login leaves a reader of pos.txt open, which the next tests write.
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub

    ' The branches' update, with branch 2 and the items ticked, puts the head office's items in
    ' the branch's database.
    <Fact>
    Public Sub BranchUpdatePutsTheHeadOfficeItemsInTheBranch()
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_Price1, P_Cost, CompID, BranchID) VALUES (N'BR01', N'BR01', N'Dates', N'Dates', 3, 2, 1, 1)")
        Screens.OnSta(Sub()
                          Using frm As New frm_BranchesUpdate
                              frm.Show()
                              Dim branch = frm.GV_TransferVouchers.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("Col_BranchNo").Value) = "2")
                              branch.Cells("chkCol").Value = True
                              frm.Btn_Update.PerformClick()
                              ' Until the branch's row shows that its items went over (in a test the worker's end
                              ' may be posted to an earlier test's thread).
                              While frm.BackgroundWorker1.IsBusy AndAlso CStr(branch.Cells("Col_StatusType").Value) <> "loader_big_black"
                                  Application.DoEvents()
                              End While
                          End Using
                      End Sub)
        AtTheBranch(Sub() Assert.Equal("Dates", db.Scalar("SELECT P_EDesc FROM Products WHERE P_ID = N'BR01'")))
    End Sub

    ' The branches' update with main groups, sub groups and items ticked brings a new main group,
    ' its sub group and two items to branch 2.
    <Fact>
    Public Sub BranchUpdateWithMainGroupsBringsTheGroupsAndItems()
        db.Scalar("INSERT INTO MainCategories (Cat_ID, Cat_ADesc, Cat_EDesc, CompID, BranchID) VALUES (2826, N'Bakery', N'Bakery', 1, 1)")
        db.Scalar("INSERT INTO SubCategories (Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Cat_No, MainCategory_ID, CompID, BranchID) VALUES (2827, N'Bread', N'Bread', 2826, 2826, 1, 1)")
        For Each id In {"BR2801", "BR2802"}
            db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_Cat_No, P_SubCat_No, P_Price1, CompID, BranchID) VALUES (N'" & id & "', N'" & id & "', N'Rolls', N'Rolls', 2826, 2827, 2, 1, 1)")
        Next
        Screens.OnSta(Sub()
                          Using frm As New frm_BranchesUpdate
                              frm.Show()
                              frm.CB_UpdateMainCat.Checked = True
                              frm.CB_UpdateSubCat.Checked = True
                              frm.GV_TransferVouchers.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("Col_BranchNo").Value) = "2").Cells("chkCol").Value = True
                              frm.Btn_Update.PerformClick()
                              Dim until = Date.Now.AddSeconds(60)
                              While frm.BackgroundWorker1.IsBusy AndAlso CInt(AtBranch("SELECT COUNT(*) FROM Products WHERE P_ID LIKE N'BR280%'")) < 2 AndAlso Date.Now < until
                                  Application.DoEvents()
                              End While
                          End Using
                      End Sub)
        Assert.Equal("Bakery", AtBranch("SELECT Cat_EDesc FROM MainCategories WHERE Cat_ID = 2826"))
        Assert.Equal("Bread", AtBranch("SELECT Sub_Cat_EDesc FROM SubCategories WHERE Sub_Cat_ID = 2827"))
        Assert.Equal(2, CInt(AtBranch("SELECT COUNT(*) FROM Products WHERE P_ID LIKE N'BR280%'")))
    End Sub

    ' The branches' update with customers ticked brings the head office's customer to branch 2.
    <Fact>
    Public Sub BranchUpdateWithCustomersBringsTheCustomers()
        db.Scalar("INSERT INTO Customers (Cust_ID, Cust_Name, CompID, BranchID) VALUES (2841, N'Rana', 1, 1)")
        Screens.OnSta(Sub()
                          Using frm As New frm_BranchesUpdate
                              frm.Show()
                              frm.CB_UpdateCustomer.Checked = True
                              frm.GV_TransferVouchers.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("Col_BranchNo").Value) = "2").Cells("chkCol").Value = True
                              frm.Btn_Update.PerformClick()
                              Dim until = Date.Now.AddSeconds(60)
                              While frm.BackgroundWorker1.IsBusy AndAlso AtBranch("SELECT Cust_Name FROM Customers WHERE Cust_ID = 2841") Is Nothing AndAlso Date.Now < until
                                  Application.DoEvents()
                              End While
                          End Using
                      End Sub)
        Assert.Equal("Rana", AtBranch("SELECT Cust_Name FROM Customers WHERE Cust_ID = 2841"))
    End Sub

    ' A transfer of store 2 sets branch 2's stock of an item to what the head office's store 2
    ' holds less what the branch sold of it: 12 less 5.
    <Fact>
    Public Sub TransferSetsTheBranchStockToTheStoreLessItsSales()
        db.Scalar("INSERT INTO Stores (Store_ID, Store_AName, Store_EName, BranchNo, CompID, BranchID) VALUES (2, N'Store 2', N'Store 2', 1, 1, 1)")
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, CompID, BranchID) VALUES (N'BR02', N'BR02', N'Figs', N'Figs', 1, 1)")
        db.Scalar("INSERT INTO MultiStoreQuantity (ProductNo, StoreNo, P_Current_Qnty, CompID, BranchID) VALUES (N'BR02', 2, 12, 1, 1)")
        db.Scalar("INSERT INTO SlaveInv (Inv_No, POSNo, BranchNo, Item_Barcode, Qty, CompID) VALUES (9292, 2, 2, N'BR02', 5, 1)")
        AtTheBranch(Sub() db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_Current_Qnty, CompID, BranchID) VALUES (N'BR02', N'BR02', N'Figs', 0, 1, 1)"))
        Screens.OnSta(Sub()
                          Using frm As New Frm_TranBranch
                              frm.Show()
                              frm.cmbAllStores.SelectedValue = 2
                              frm.Btn_Update.PerformClick()
                              frm.Btn_DeleteQtyProduct.PerformClick()
                          End Using
                      End Sub)
        AtTheBranch(Sub() Assert.Equal(7, CInt(db.Scalar("SELECT P_Current_Qnty FROM Products WHERE P_Barcode = N'BR02'"))))
    End Sub

    ' The branches' sales show branch 2's cash of the day: the 8.5 of the invoice its till saved.
    <Fact>
    Public Sub BranchesSalesShowTheCashOfTheBranchsDay()
        Dim lines As New DataTable
        For Each c In {"IndexRow", "IsReplP1P2", "SalePrice", "P2", "Tax", "Barcode", "ItemName", "G_ID", "Unit_No", "Quantity", "Services", "P_Cost", "Discount", "OfferQty", "OfferPrice", "P_ID"}
            lines.Columns.Add(c)
        Next
        lines.Rows.Add(1, False, 8.5, 8.5, 0, "BR03", "Tea", 1, 1, 1, 0, 2, 0, 0, 0, "BR03")
        AtTheBranch(Sub() Assert.Equal(1, New POSDataAccess.InvoiceDataAcces().AddNew_MasterInvoice(9293, Date.Today, Date.Now, 1, 1, 1, 1, 1, 1, 1, Date.Today.Year, 8.5, 1, 1, 1, -1, "-1", "-1", "-1", -1, -1, 8.5, "-1",
                                                                                         lines, "", "", "", "", "", "", "0", 1, 0, "", 0, 1, 1, -1, False, "0", False)))
        ' The shift's times, settings 147 and 148, as the login hands them to the screens.
        Dim settings = CType(ProgramSettingsDataAcces.GetAllSettings(1, 1, 1), String())
        Dim shift = GetType(frm_Msg).Assembly.GetType("QuaneTec.modGame")
        shift.GetField("StartTime").SetValue(Nothing, settings(146))
        shift.GetField("EndTime").SetValue(Nothing, settings(147))
        Screens.OnSta(Sub()
                          Using frm As New frm_CashInBranches
                              frm.Show()
                              Dim branch = frm.GV_CashInBranch.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("Col_BranchName").Value).StartsWith("Branch 2"))
                              Assert.Equal(8.5, CDbl(branch.Cells("Col_Value").Value))
                          End Using
                      End Sub)
    End Sub

    ' The branches' update sets the grid and the progress bar from its worker through the screen's
    ' thread, so with cross-thread calls checked it still brings the items and shows them sent.
    <Fact>
    Public Sub BranchUpdateReachesTheScreenThroughItsThread()
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_Price1, P_Cost, CompID, BranchID) VALUES (N'BR13', N'BR13', N'Olives', N'Olives', 3, 2, 1, 1)")
        Dim status As String = Nothing
        Control.CheckForIllegalCrossThreadCalls = True
        Try
            Screens.OnSta(Sub()
                              Using frm As New frm_BranchesUpdate
                                  frm.Show()
                                  Dim branch = frm.GV_TransferVouchers.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("Col_BranchNo").Value) = "2")
                                  branch.Cells("chkCol").Value = True
                                  frm.Btn_Update.PerformClick()
                                  Dim until = Date.Now.AddSeconds(30)
                                  While frm.BackgroundWorker1.IsBusy AndAlso CStr(branch.Cells("Col_StatusType").Value) <> "loader_big_black" AndAlso Date.Now < until
                                      Application.DoEvents()
                                  End While
                                  status = CStr(branch.Cells("Col_StatusType").Value)
                              End Using
                          End Sub)
        Finally
            Control.CheckForIllegalCrossThreadCalls = False
        End Try
        Assert.Equal("loader_big_black", status)
        Assert.Equal("Olives", AtBranch("SELECT P_EDesc FROM Products WHERE P_ID = N'BR13'"))
    End Sub
    ' The branches' update with users ticked brings the head office's user to branch 2.
    <Fact>
    Public Sub BranchUpdateWithUsersBringsTheUsers()
        db.Scalar("INSERT INTO Users (Users_ID, User_Login_Name, User_Full_Name, User_Pw, User_Group_No, User_Status, Language_ID, CompID, BranchID) VALUES (2842, N'sami', N'Sami', N'1', 2, 1, 1, 1, 1)")
        Screens.OnSta(Sub()
                          Using frm As New frm_BranchesUpdate
                              frm.Show()
                              frm.CB_UpdateUsers.Checked = True
                              frm.GV_TransferVouchers.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("Col_BranchNo").Value) = "2").Cells("chkCol").Value = True
                              frm.Btn_Update.PerformClick()
                              Dim until = Date.Now.AddSeconds(60)
                              While frm.BackgroundWorker1.IsBusy AndAlso Date.Now < until
                                  Application.DoEvents()
                              End While
                          End Using
                      End Sub)
        Assert.Equal("Sami", AtBranch("SELECT User_Full_Name FROM Users WHERE Users_ID = 2842"))
    End Sub
    ' The branches' update with gift vouchers ticked brings the head office's gift voucher to
    ' branch 2.
    <Fact>
    Public Sub BranchUpdateWithGiftVouchersBringsTheGiftVouchers()
        db.Scalar("INSERT INTO Gift_Voucher (Gift_ID, Gift_Barcode, Owner, Gift_Value, CurrentValue, Create_Date, CompID, BranchID) VALUES (2843, N'284300', N'Huda', 25, 25, '2024-01-02', 1, 1)")
        Try
            Screens.OnSta(Sub()
                              Using frm As New frm_BranchesUpdate
                                  frm.Show()
                                  frm.CB_UpdateGiftVoucher.Checked = True
                                  frm.GV_TransferVouchers.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("Col_BranchNo").Value) = "2").Cells("chkCol").Value = True
                                  frm.Btn_Update.PerformClick()
                                  Dim until = Date.Now.AddSeconds(60)
                                  While frm.BackgroundWorker1.IsBusy AndAlso Date.Now < until
                                      Application.DoEvents()
                                  End While
                              End Using
                          End Sub)
        Finally
            db.Scalar("DELETE FROM Gift_Voucher WHERE Gift_ID = 2843")
        End Try
        Assert.Equal("Huda", AtBranch("SELECT Owner FROM Gift_Voucher WHERE Gift_ID = 2843"))
    End Sub
End Class
