Imports System.IO
Imports POSBuissnes
Imports QuaneTec

' The main window's menu opens each screen as its child window, once.
<Collection("WizardDatabase")>
Public Class QuaneTecMainFormTests
    Public Sub New(db As WizardDatabase)
        Directory.SetCurrentDirectory(db.Folder)
        PrintCrystalReport.r_CompID = 1
        PrintCrystalReport.r_BranchID = 1
    End Sub

    <Fact>
    Public Sub MenuItemOpensItsScreenAsAChildWindowOnce()
        Screens.OnSta(Sub()
                          Using main As New MainForm("")
                              main.تعريفالبنوكToolStripMenuItem.PerformClick()
                              main.تعريفالبنوكToolStripMenuItem.PerformClick()
                              Dim banks = main.MdiChildren.OfType(Of frm_Bank)().ToList()
                              Assert.Single(banks)
                          End Using
                      End Sub)
    End Sub
End Class
