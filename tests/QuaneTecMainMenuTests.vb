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
End Class
