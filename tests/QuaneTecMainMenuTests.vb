Imports System.IO
Imports POSBuissnes
Imports QuaneTec

' The main window's menu items and keys that open the program's screens.
<Collection("WizardDatabase")>
Public Class QuaneTecMainMenuTests
    Public Sub New(db As WizardDatabase)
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

    ' The connection code typed on the main window opens the database connection window.
    <Fact>
    Public Sub TypedConnectionCodeOpensTheConnectionWindow()
        Screens.OnSta(Sub()
                          Using main As New MainForm("")
                              Dim opened = False
                              Screens.WhenOpen(Of frm_SetDatabaseConnection)(Sub(f)
                                                                                 opened = True
                                                                                 f.Close()
                                                                             End Sub)
                              For Each ch In "X" & vbBack & Branchs.SetDatabaseConnection
                                  Screens.CallPrivate(main, "MainForm_KeyDown", main.btnInvoice, New KeyEventArgs(If(ch = vbBack, Keys.Back, CType(AscW(ch), Keys))))
                              Next
                              Assert.True(opened)
                          End Using
                      End Sub)
    End Sub

    ' The main window fits a 1366x768 screen with every menu on its bar (MDepit too, as VisibleBtn
    ' shows it), the invoice button below the bar and the main buttons inside the window.
    <Fact>
    Public Sub MenusAndMainButtonsAreInReach()
        Screens.OnSta(Sub()
                          Using main As New MainForm("")
                              main.dtAdministratorInformation = User.GetUserInformations_ByIDAndPassword(1, "1", 1, 1).Tables(0)
                              main.Show()
                              main.ToolStripMenuItem2.Visible = True
                              main.MenuStrip1.PerformLayout()
                              Assert.True(main.Width <= 1366 AndAlso main.Height <= 768)
                              For Each item As ToolStripItem In main.MenuStrip1.Items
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
        Allert.Allert_Insert(Allert.GetMaxAllertNo() + 1, False, "a", "Call the supplier", Today, Today, Today, Today.AddSeconds(86399))
        Screens.OnSta(Sub()
                          Using main As New MainForm("")
                              main.dtAdministratorInformation = User.GetUserInformations_ByIDAndPassword(1, "1", 1, 1).Tables(0)
                              main.Show()
                              Assert.Equal(CStr(Allert.SelectAllertToMain(1).Rows.Count), main.Btn_Alerts.Text)
                              Assert.True(main.Btn_Alerts.Visible)
                              Using shot As New Bitmap(main.Btn_Alerts.Width, main.Btn_Alerts.Height)
                                  main.Btn_Alerts.DrawToBitmap(shot, main.Btn_Alerts.ClientRectangle)
                                  Assert.Contains(Enumerable.Range(0, shot.Width * shot.Height), Function(i) shot.GetPixel(i Mod shot.Width, i \ shot.Width).G > 200)
                              End Using
                              Screens.CallPrivate(main, "Btn_Alerts_Click", main.Btn_Alerts, EventArgs.Empty)
                              Assert.True(main.gv_data.Visible)
                          End Using
                      End Sub)
    End Sub
End Class
