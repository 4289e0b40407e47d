Imports System.IO
Imports POSBuissnes
Imports QuaneTec

' The main window's menu items and keys that open the program's screens.
<Collection("WizardDatabase")>
Public Class QuaneTecMainMenuTests
    ''' <summary>
    ''' Fixture shared by every test in the "WizardDatabase" collection; tests insert rows into it
    ''' directly and leave most of them there.
    ''' </summary>
    Private ReadOnly db As WizardDatabase

    Public Sub New(db As WizardDatabase)
        Me.db = db
        ' The current directory is process-wide; it is set per test because the connection test
        ' moves it elsewhere.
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
                              ' Closed before the next click so that Single below sees only the
                              ' statement's Frm_Premiums and not two.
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
                              ' Checked while the voucher is still open; the check after Close
                              ' shows the buttons coming back.
                              Assert.False(main.btnInvoice.Visible)
                              voucher.Close()
                              Assert.True(main.btnInvoice.Visible)
                          End Using
                      End Sub)
    End Sub

    ' A supplier payment from the menu, with no purchase, starts with an empty statement; it is
    ' confirmed and the window goes on to the next number, so that a second payment is a voucher
    ' of its own.
    <Fact>
    Public Sub SupplierPaymentFromTheMenuGoesOnToTheNextNumber()
        ' Supplier 3903 must exist before the combo can take it as SelectedValue.
        db.Scalar("INSERT INTO Suppliers (Sup_ID, Sup_Name, CompID, BranchID) VALUES (3903, N'Grain 3903', 1, 1)")
        ' Both are written inside the delegate and asserted after OnSta returns.
        Dim confirmed = 0, statement As String = Nothing
        Screens.OnSta(Sub()
                          Using main As New MainForm("")
                              main.dtAdministratorInformation = User.GetUserInformations_ByIDAndPassword(1, "1", 1, 1).Tables(0)
                              main.Show()
                              main.تسديدذمةموردToolStripMenuItem.PerformClick()
                              Dim voucher = main.MdiChildren.OfType(Of frm_PaymentVoucher)().Single()
                              ' Read straight after opening, before any save can change the
                              ' statement.
                              statement = voucher.txtStatment.Text
                              ' Supplier and value are set again on each pass rather than relying
                              ' on the window keeping them after a save.
                              For Each value In {"10.5", "4"}
                                  voucher.cmbSupplier.SelectedValue = 3903
                                  voucher.txtValue.Text = value
                                  ' Registered on each pass before the save click, so each
                                  ' confirmation is closed and counted; two saves give 2.
                                  Screens.WhenOpen(Of frm_Msg)(Sub(m)
                                                                   confirmed += 1
                                                                   m.Close()
                                                               End Sub)
                                  voucher.btn_Save.PerformClick()
                              Next
                              Assert.True(voucher.Visible)
                          End Using
                      End Sub)
        Assert.Equal(2, confirmed)
        Assert.Equal("", statement)
        ' COUNT DISTINCT gives 2 only if the two saves got separate voucher IDs; one voucher
        ' holding both amounts would give 1.
        Assert.Equal(2, CInt(db.Scalar("SELECT COUNT(DISTINCT Pymnt_Vouch_ID) FROM Payment_Vouchers WHERE Paid_To = 3903")))
    End Sub

    ' The waiting report of the main menu lists the day's held orders, with the held order's total.
    <Fact>
    Public Sub WaitingReportListsTheHeldOrders()
        ' HoldTime is GETDATE() so the hold falls on the current day; SlaveTable.Table_No 4711
        ' ties the line to this hold.
        db.Scalar("INSERT INTO Hold_Table (Hold_Number, Hold_Status, HoldTime, CasheerNo, PointNo, BranchNo, CompID, BranchID) VALUES (4711, 1, GETDATE(), 1, 1, 1, 1, 1)")
        db.Scalar("INSERT INTO SlaveTable (Table_No, Item_Barcode, Ptoducts_Desc, Qty, Sell_Price, IndexRow, BranchID) VALUES (4711, '47110', N'Tea', 2, 1.5, 1, 1)")
        Screens.OnSta(Sub()
                          Using main As New MainForm("")
                              main.dtAdministratorInformation = User.GetUserInformations_ByIDAndPassword(1, "1", 1, 1).Tables(0)
                              main.Show()
                              main.تقريرالانتظارToolStripMenuItem.PerformClick()
                              Dim held = main.MdiChildren.OfType(Of Frm_HoldSMS)().Single().gv_master.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells("Col_Invoice_No").Value) = 4711)
                              ' The expected total is Qty 2 × Sell_Price 1.5 = 3.0.
                              Assert.Equal(3.0, CDbl(held.Cells("Col_SellInvValue").Value))
                          End Using
                      End Sub)
    End Sub

    ' The waiting report's send button texts the customers of the marked held orders only.
    <Fact>
    Public Sub WaitingReportTextsOnlyTheMarkedOrders()
        ' Distinct phone numbers let the gateway log show which customer was texted.
        db.Scalar("INSERT INTO Customers (Cust_ID, Cust_Name, Cust_Phone, CompID, BranchID) VALUES (721, N'Marked 721', N'0797210721', 1, 1), (722, N'Unmarked 722', N'0797220722', 1, 1)")
        db.Scalar("INSERT INTO Hold_Table (Hold_Number, Hold_Status, HoldTime, CasheerNo, PointNo, BranchNo, CustomerID, CompID, BranchID) VALUES (4721, 1, GETDATE(), 1, 1, 1, 721, 1, 1), (4722, 1, GETDATE(), 1, 1, 1, 722, 1, 1)")
        db.Scalar("INSERT INTO SlaveTable (Table_No, Item_Barcode, Ptoducts_Desc, Qty, Sell_Price, IndexRow, BranchID) VALUES (4721, '47210', N'Tea', 1, 1.5, 1, 1), (4722, '47220', N'Tea', 1, 1.5, 1, 1)")
        Dim gateway = If(Environment.GetEnvironmentVariable("POS_WEBAPI"), "http://127.0.0.1:5080/") & "sms"
        ' Eight hex characters from a new GUID make the text unique to this run. The log
        ' assertions then match only this run's messages, and Finally deletes only this row.
        Dim text = "Ready" & Guid.NewGuid().ToString("N").Substring(0, 8)
        ' The screen sends with the first SMS setting.
        db.Scalar("DELETE FROM Tbl_SMS")
        ' KeyNo 962 is expected in front of each phone, as in "962" + "0797210721" =
        ' "9620797210721" below. The table was emptied first so that this row is the only setting.
        db.Scalar("INSERT INTO Tbl_SMS (SendMsgToCust, KeyNo, MsgText, LinkUrl, SendTime, SubCat) VALUES (1, 962, N'" & text & "', N'" & gateway & "', GETDATE(), 0)")
        Try
            Screens.OnSta(Sub()
                              Using main As New MainForm("")
                                  main.dtAdministratorInformation = User.GetUserInformations_ByIDAndPassword(1, "1", 1, 1).Tables(0)
                                  main.Show()
                                  main.تقريرالانتظارToolStripMenuItem.PerformClick()
                                  Dim report = main.MdiChildren.OfType(Of Frm_HoldSMS)().Single()
                                  ' Only order 4721 is ticked in Col_Chk; 4722 stays unmarked to
                                  ' show it is not sent.
                                  report.gv_master.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells("Col_Invoice_No").Value) = 4721).Cells("Col_Chk").Value = True
                                  ' The screen shows the gateway's answer in a message box.
                                  Dim answer As New Windows.Forms.Timer With {.Interval = 200, .Enabled = True}
                                  ' A modal message box blocks PerformClick. A Windows Forms timer
                                  ' still ticks inside the box's modal loop, so every 200 ms it
                                  ' closes any form whose type name is MessageBoxForm and lets the
                                  ' click return.
                                  AddHandler answer.Tick, Sub() Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList().ForEach(Sub(f) f.Close())
                                  report.Button2.PerformClick()
                                  ' Disposed after the click so it stops closing message boxes for
                                  ' the rest of the test.
                                  answer.Dispose()
                              End Using
                          End Sub)
        Finally
            db.Scalar("DELETE FROM Tbl_SMS WHERE MsgText = N'" & text & "'")
        End Try
        ' Reads back from the same gateway URL the text the assertions search for the sent JSON
        ' fragments.
        Dim kept = New Net.WebClient().DownloadString(gateway)
        Assert.Contains("""mobile_number"":""9620797210721"",""msg"":""" & text & """", kept)
        Assert.DoesNotContain("""mobile_number"":""9620797220722"",""msg"":""" & text & """", kept)
    End Sub

    ' The connection code typed on the main window, after Shift, Ctrl and Alt alone and with Shift
    ' held, opens the connection window; it saves the server and the database in a new folder's
    ' CS.txt, and the program there lists that database's users.
    <Fact>
    Public Sub TypedConnectionCodeOpensTheConnectionWindowThatSavesTheDatabase()
        ' A fresh temp folder keeps the CS.txt written by the save away from the fixture's folder.
        Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName
        Try
            Screens.OnSta(Sub()
                              Using main As New MainForm("")
                                  ' Registered before the keys are sent. Inside it, the directory
                                  ' switches to the new folder before saving, so the relative
                                  ' CS.txt is written there.
                                  Screens.WhenOpen(Of frm_SetDatabaseConnection)(Sub(f)
                                                                                     Directory.SetCurrentDirectory(folder)
                                                                                     f.txtServerName.Text = db.Server
                                                                                     f.txtServerPassword.Text = "pos"
                                                                                     f.txtDBName.Text = db.Name
                                                                                     ' The save's confirmation message is closed by a
                                                                                     ' second handler, registered before the save click.
                                                                                     Screens.WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                                                                                     f.btn_Save.PerformClick()
                                                                                 End Sub)
                                  ' The three modifier presses come alone, then Back with Shift,
                                  ' then each character of Branchs.SetDatabaseConnection as its
                                  ' character code with Shift. For example, 'A' gives AscW 65,
                                  ' which is Keys.A.
                                  For Each k In {Keys.ShiftKey Or Keys.Shift, Keys.ControlKey Or Keys.Control, Keys.Menu Or Keys.Alt, Keys.Back Or Keys.Shift}.Concat(Branchs.SetDatabaseConnection.Select(Function(ch) CType(AscW(ch), Keys) Or Keys.Shift))
                                      ' The private handler is called directly, with btnInvoice as
                                      ' sender, so no window focus is needed.
                                      Screens.CallPrivate(main, "MainForm_KeyDown", main.btnInvoice, New KeyEventArgs(k))
                                  Next
                              End Using
                          End Sub)
            ' Back in the new folder, the data access call reads that folder's CS.txt. The first
            ' listed user's login must be "admin".
            Directory.SetCurrentDirectory(folder)
            Assert.Equal("admin", POSDataAccess.UserData.SelectAll_UserInformations(1, 1).Tables(0).Rows(0)("User_Login_Name"))
        Finally
            ' Restored even on failure, since the other tests in the collection expect the
            ' fixture's folder.
            Directory.SetCurrentDirectory(db.Folder)
        End Try
    End Sub

    ' The main window fits a 1366x768 screen with every menu on its bar (MDepit too, as VisibleBtn
    ' shows it), the invoice button below the bar and the main buttons inside the window.
    <Fact>
    Public Sub MenusAndMainButtonsAreInReach()
        Screens.OnSta(Sub()
                          Using main As New MainForm("")
                              main.dtAdministratorInformation = User.GetUserInformations_ByIDAndPassword(1, "1", 1, 1).Tables(0)
                              main.Show()
                              ' ToolStripMenuItem2 is made visible before layout so that it takes
                              ' part in the placement checks.
                              main.ToolStripMenuItem2.Visible = True
                              ' Layout is forced so that Placement and Bounds reflect the
                              ' visibility change before they are read.
                              main.MenuStrip1.PerformLayout()
                              Assert.True(main.Width <= 1366 AndAlso main.Height <= 768)
                              For Each item As ToolStripItem In main.MenuStrip1.Items
                                  ' Available items only. Main placement means the item was not
                                  ' pushed into overflow, and it must not cover Btn_Alerts. The
                                  ' item's Name labels any failure.
                                  If item.Available Then Assert.True(item.Placement = ToolStripItemPlacement.Main AndAlso Not item.Bounds.IntersectsWith(main.Btn_Alerts.Bounds), item.Name)
                              Next
                              Assert.True(main.btnInvoice.Top >= main.MenuStrip1.Bottom)
                              Assert.True(main.ClientRectangle.Contains(main.FlowLayoutPanel1.Bounds))
                          End Using
                      End Sub)
    End Sub

    ' The alerts badge shows the count of today's reminders and opens their list.
    <Fact>
    Public Sub AlertsBadgeCountsTodaysRemindersAndOpensTheirList()
        ' Max + 1 gives an unused number. The range runs from midnight to Today + 86399 s, which
        ' is 23:59:59, so the reminder counts as today's.
        Allert.Allert_Insert(Allert.GetMaxAllertNo() + 1, False, "a", "Call the supplier", Today, Today, Today, Today.AddSeconds(86399))
        Screens.OnSta(Sub()
                          Using main As New MainForm("")
                              main.dtAdministratorInformation = User.GetUserInformations_ByIDAndPassword(1, "1", 1, 1).Tables(0)
                              main.Show()
                              ' The expected text is the count returned by SelectAllertToMain(1),
                              ' so earlier reminders in the shared database do not break the test.
                              Assert.Equal(CStr(Allert.SelectAllertToMain(1).Rows.Count), main.Btn_Alerts.Text)
                              Assert.True(main.Btn_Alerts.Visible)
                              Using shot As New Bitmap(main.Btn_Alerts.Width, main.Btn_Alerts.Height)
                                  main.Btn_Alerts.DrawToBitmap(shot, main.Btn_Alerts.ClientRectangle)
                                  ' Scans every pixel by flat index i at (i Mod width, i \ width);
                                  ' for width 40, i = 85 is (5, 2). At least one pixel must have
                                  ' green above 200.
                                  Assert.Contains(Enumerable.Range(0, shot.Width * shot.Height), Function(i) shot.GetPixel(i Mod shot.Width, i \ shot.Width).G > 200)
                              End Using
                              ' The private click handler is called directly; the list grid
                              ' gv_data must then be visible.
                              Screens.CallPrivate(main, "Btn_Alerts_Click", main.Btn_Alerts, EventArgs.Empty)
                              Assert.True(main.gv_data.Visible)
                          End Using
                      End Sub)
    End Sub

    ' The menu's sale item opens the sales screen for the signed-in user, as the Invoice button does.
    <Fact>
    Public Sub SaleItemOpensTheSalesScreen()
        Screens.OnSta(Sub()
                          Using main As New MainForm("")
                              main.dtAdministratorInformation = User.GetUserInformations_ByIDAndPassword(1, "1", 1, 1).Tables(0)
                              main.Show()
                              Dim cashier As String = ""
                              ' Registered before the menu click; it records the cashier row's
                              ' login and closes the sales screen so the test can go on.
                              Screens.WhenOpen(Of frmFrontOffice)(Sub(f)
                                                                      cashier = CStr(f.dtCashier.Rows(0)("User_Login_Name"))
                                                                      f.Close()
                                                                  End Sub)
                              main.البيعToolStripMenuItem.PerformClick()
                              ' "admin" is the login of user 1, the same user loaded into
                              ' dtAdministratorInformation above.
                              Assert.Equal("admin", cashier)
                          End Using
                      End Sub)
    End Sub
End Class
