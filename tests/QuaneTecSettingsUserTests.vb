Imports System.IO
Imports POSBuissnes
Imports QuaneTec

' The settings screen, the user card and the customer card, driven through their own buttons on
' the wizard's database; the dialogs that they open are answered by a timer (Screens module).
<Collection("WizardDatabase")>
Public Class QuaneTecSettingsUserTests
    Private ReadOnly db As WizardDatabase

    Public Sub New(db As WizardDatabase)
        Me.db = db
        Directory.SetCurrentDirectory(db.Folder)
        File.WriteAllText(Path.Combine(db.Folder, "pos.txt"), "1")
        PrintCrystalReport.r_CompID = 1
        PrintCrystalReport.r_BranchID = 1
        User._CompID = 1
        User._BranchID = 1
    End Sub

    ' A cashier made on the user card and saved there passes the login's check with the password
    ' typed on the card (stored encrypted, as the login looks it up).
    <Fact>
    Public Sub CashierSavedOnTheUserCardLogsIn()
        Dim id As Integer
        OnSta(Sub()
                  QuaneTec.My.MySettings.Default.UserId = 1
                  Using card As New frm_User
                      card.Show()
                      card.btn_StripNew.PerformClick()
                      id = CInt(card.txtUserID.Text)
                      card.txtUserName.Text = "cashier" & id
                      card.txtFullName.Text = "Cashier " & id
                      card.cmbUserType.SelectedValue = 3
                      card.txtPassword.Text = "4711"
                      card.txtConfirmPW.Text = "4711"
                      WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                      card.btn_StripSave.PerformClick()
                  End Using
              End Sub)
        Dim login = User.GetUserInformations_ByIDAndPassword(id, POSDataAccess.SharedModule.Encrypt("4711"), 1, 1).Tables(0)
        Assert.Equal(1, login.Rows.Count)
        Assert.Equal(1, CInt(login.Rows(0)("User_Status")))
        Assert.Equal(0, User.GetUserInformations_ByIDAndPassword(id, "4711", 1, 1).Tables(0).Rows.Count)
    End Sub
End Class
