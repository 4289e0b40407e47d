Imports System.IO
Imports POSBuissnes
Imports QuaneTec

' The main window's menu items and keys that open the program's screens.
<Collection("WizardDatabase")>
Public Class QuaneTecMainMenuTests
    Private ReadOnly db As WizardDatabase

    Public Sub New(db As WizardDatabase)
        Me.db = db
        Directory.SetCurrentDirectory(db.Folder)
        File.WriteAllText("pos.txt", "1")
        PrintCrystalReport.r_CompID = 1
        PrintCrystalReport.r_BranchID = 1
    End Sub

    ' Entering instalments opens the instalments screen ready to save; the statement lists them.
    <Fact>
    Public Sub InstalmentEntryAndStatementOpenTheirModes()
        Screens.OnSta(Sub()
                          Using main As New MainForm("")
                              main.ادخالالاقساطToolStripMenuItem.PerformClick()
                              Dim entry = main.MdiChildren.OfType(Of Frm_Premiums)().Single()
                              Assert.False(entry.IsDetails)
                              entry.Close()
                              main.كشفالاقساطToolStripMenuItem.PerformClick()
                              Assert.True(main.MdiChildren.OfType(Of Frm_Premiums)().Single().IsDetails)
                          End Using
                      End Sub)
    End Sub

    ' A screen opened from the menu hides the main buttons while it is open and brings them back
    ' when it closes.
    <Fact>
    Public Sub MainButtonsComeBackWhenTheScreenCloses()
        Screens.OnSta(Sub()
                          Using main As New MainForm("")
                              main.dtAdministratorInformation = User.GetUserInformations_ByIDAndPassword(1, "1", 1, 1).Tables(0)
                              main.Show()
                              main.تسديدذمةموردToolStripMenuItem.PerformClick()
                              Dim voucher = main.MdiChildren.OfType(Of frm_PaymentVoucher)().Single()
                              Assert.False(main.btnInvoice.Visible)
                              voucher.Close()
                              Assert.True(main.btnInvoice.Visible)
                          End Using
                      End Sub)
    End Sub

    ' The waiting report of the main menu lists the day's held orders, with the held order's total.
    <Fact>
    Public Sub WaitingReportListsTheHeldOrders()
        db.Scalar("INSERT INTO Hold_Table (Hold_Number, Hold_Status, HoldTime, CasheerNo, PointNo, BranchNo, CompID, BranchID) VALUES (4711, 1, GETDATE(), 1, 1, 1, 1, 1)")
        db.Scalar("INSERT INTO SlaveTable (Table_No, Item_Barcode, Ptoducts_Desc, Qty, Sell_Price, IndexRow, BranchID) VALUES (4711, '47110', N'Tea', 2, 1.5, 1, 1)")
        Screens.OnSta(Sub()
                          Using main As New MainForm("")
                              main.dtAdministratorInformation = User.GetUserInformations_ByIDAndPassword(1, "1", 1, 1).Tables(0)
                              main.Show()
                              main.تقريرالانتظارToolStripMenuItem.PerformClick()
                              Dim held = main.MdiChildren.OfType(Of Frm_HoldSMS)().Single().gv_master.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells("Col_Invoice_No").Value) = 4711)
                              Assert.Equal(3.0, CDbl(held.Cells("Col_SellInvValue").Value))
                          End Using
                      End Sub)
    End Sub

    ' The connection code typed on the main window, after Shift, Ctrl and Alt alone and with Shift
    ' held, opens the connection window; it saves the server and the database in a new folder's
    ' CS.txt, and the program there lists that database's users.
    <Fact>
    Public Sub TypedConnectionCodeOpensTheConnectionWindowThatSavesTheDatabase()
        Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName
        Try
            Screens.OnSta(Sub()
                              Using main As New MainForm("")
                                  Screens.WhenOpen(Of frm_SetDatabaseConnection)(Sub(f)
                                                                                     Directory.SetCurrentDirectory(folder)
                                                                                     f.txtServerName.Text = db.Server
                                                                                     f.txtServerPassword.Text = "pos"
                                                                                     f.txtDBName.Text = db.Name
                                                                                     Screens.WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                                                                                     f.btn_Save.PerformClick()
                                                                                 End Sub)
                                  For Each k In {Keys.ShiftKey Or Keys.Shift, Keys.ControlKey Or Keys.Control, Keys.Menu Or Keys.Alt, Keys.Back Or Keys.Shift}.Concat(Branchs.SetDatabaseConnection.Select(Function(ch) CType(AscW(ch), Keys) Or Keys.Shift))
                                      Screens.CallPrivate(main, "MainForm_KeyDown", main.btnInvoice, New KeyEventArgs(k))
                                  Next
                              End Using
                          End Sub)
            Directory.SetCurrentDirectory(folder)
            Assert.Equal("admin", POSDataAccess.UserData.SelectAll_UserInformations(1, 1).Tables(0).Rows(0)("User_Login_Name"))
        Finally
            Directory.SetCurrentDirectory(db.Folder)
        End Try
    End Sub
End Class
