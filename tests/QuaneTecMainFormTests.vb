Imports System.IO
Imports POSBuissnes
Imports QuaneTec

' The main window's menu opens each screen as its child window, once.
<Collection("WizardDatabase")>
Public Class QuaneTecMainFormTests
    ''' <summary>
    ''' Fixture shared by every test in the "WizardDatabase" collection; its Folder and the
    ''' SettingsProgram rows are changed and put back by these tests.
    ''' </summary>
    Private ReadOnly db As WizardDatabase

    Public Sub New(db As WizardDatabase)
        Me.db = db
        ' The current directory is process-wide, so the relative "pos.txt" written next lands in
        ' the fixture's folder and not wherever the runner started.
        Directory.SetCurrentDirectory(db.Folder)
        File.WriteAllText("pos.txt", "1")
        ' Company and branch 1 match the CompID and BranchID values the tests query and insert.
        PrintCrystalReport.r_CompID = 1
        PrintCrystalReport.r_BranchID = 1
    End Sub

    <Fact>
    Public Sub MenuItemOpensItsScreenAsAChildWindowOnce()
        Screens.OnSta(Sub()
                          Using main As New MainForm("")
                              main.تعريفالبنوكToolStripMenuItem.PerformClick()
                              ' The second click is what tests the once rule: if each click built
                              ' a new frm_Bank, Single would find two.
                              main.تعريفالبنوكToolStripMenuItem.PerformClick()
                              Dim banks = main.MdiChildren.OfType(Of frm_Bank)().ToList()
                              Assert.Single(banks)
                          End Using
                      End Sub)
    End Sub

    ' With purchases (GSShowPurch, as the login reads it) and accounting (setting 218) on, the
    ' main window opens with every button of its panel shown, none over another.
    <Fact>
    Public Sub ButtonsAreApartWithPurchasesAndAccountingOn()
        ' Saved before the update so Finally can restore it.
        Dim shownAcc = db.Scalar("SELECT Status FROM SettingsProgram WHERE ID = 218 AND PointNumber = 1").ToString()
        Dim purchases = modGame.GSShowPurch
        db.Scalar("UPDATE SettingsProgram SET Status = '1' WHERE ID = 218")
        modGame.GSShowPurch = True
        QuaneTec.My.MySettings.Default.UserId = 1
        Try
            Screens.OnSta(Sub()
                              Using main As New MainForm("")
                                  main.dtAdministratorInformation = User.GetUserInformations_ByIDAndPassword(1, "1", 1, 1).Tables(0)
                                  main.Show()
                                  Dim shown = main.FlowLayoutPanel1.Controls.Cast(Of Control)().Where(Function(c) c.Visible).ToList()
                                  Assert.Contains(main.Btn_Accounting, shown)
                                  Assert.Contains(main.btn_Pucchase, shown)
                                  ' Fails if any visible button a meets another visible b; IsNot
                                  ' keeps a button from matching its own bounds. For example,
                                  ' (0,0,100,40) and (90,0,100,40) share a 10-pixel strip.
                                  Assert.DoesNotContain(shown, Function(a) shown.Any(Function(b) b IsNot a AndAlso a.Bounds.IntersectsWith(b.Bounds)))
                              End Using
                          End Sub)
        Finally
            ' Both values are restored even when an assertion throws, because later tests share
            ' modGame and the database.
            modGame.GSShowPurch = purchases
            db.Scalar("UPDATE SettingsProgram SET Status = '" & shownAcc & "' WHERE ID = 218")
        End Try
    End Sub
End Class
