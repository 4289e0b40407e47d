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

    ' A cashier made on the user card and saved there, then chosen on the card, shows his group,
    ' language, password and rights; an Update that changes only his name keeps them, and he passes
    ' the login's check with the password typed on the card (stored encrypted, as the login looks
    ' it up).
    <Fact>
    Public Sub CashierSavedAndRenamedOnTheUserCardKeepsHisRightsAndLogsIn()
        Dim id As Integer
        OnSta(Sub()
                  QuaneTec.My.MySettings.Default.UserId = 1
                  Using card As New frm_User
                      card.Show()
                      card.btn_StripNew.PerformClick()
                      id = CInt(card.txtUserID.Text)
                      card.txtUserName.Text = "cashier" & id
                      card.txtFullName.Text = "Cashier " & id
                      card.cmbUserType.SelectedValue = 2
                      card.cmbLang.SelectedValue = 2
                      card.CB_AllowOpenCash.Checked = True
                      card.txtPassword.Text = "4711"
                      card.txtConfirmPW.Text = "4711"
                      WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                      card.btn_StripSave.PerformClick()
                      card.TreeUser.SelectedNode = card.TreeUser.Nodes.Cast(Of TreeNode)().SelectMany(Function(g) g.Nodes.Cast(Of TreeNode)()).First(Function(n) CInt(n.Tag) = id)
                      Assert.Equal({2, 2}, {CInt(card.cmbUserType.SelectedValue), CInt(card.cmbLang.SelectedValue)})
                      Assert.Equal("4711", card.txtPassword.Text)
                      Assert.True(card.CB_AllowOpenCash.Checked)
                      card.btn_StripUpdate.PerformClick()
                      card.txtFullName.Text = "Renamed " & id
                      WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                      card.btn_StripSave.PerformClick()
                  End Using
              End Sub)
        Dim login = User.GetUserInformations_ByIDAndPassword(id, POSDataAccess.SharedModule.Encrypt("4711"), 1, 1).Tables(0)
        Assert.Equal(1, login.Rows.Count)
        Assert.Equal("Renamed " & id, login.Rows(0)("User_Full_Name"))
        Assert.Equal(1, CInt(login.Rows(0)("User_Status")))
        Assert.Equal({2, 2}, {CInt(login.Rows(0)("User_Group_No")), CInt(login.Rows(0)("Language_ID"))})
        Assert.True(CBool(login.Rows(0)("AllowOpenCash")))
        Assert.Equal(0, User.GetUserInformations_ByIDAndPassword(id, "4711", 1, 1).Tables(0).Rows.Count)
    End Sub

    ' The points' value, typed on the settings screen's points tab and saved with its own button,
    ' is what the settings read back for the point.
    <Fact>
    Public Sub PointValueSavedOnTheSettingsScreenIsReadBack()
        OnSettings(Sub(settings)
                       settings.integrationTab.SelectedTab = settings.TabP_TabActivePoints
                       settings.txtPointValue.Text = "0.25"
                       WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                       settings.btn_SavePoint.PerformClick()
                   End Sub)
        Assert.Equal("0.25", CType(POSDataAccess.ProgramSettingsDataAcces.GetAllSettings(1, 1, 1), String())(139))
    End Sub

    ' A new database's settings screen shows the settings that it reads after the points tab's
    ' RB_ByQty (setting 222): the waiting tab's start number and the General tab's decimals.
    <Fact>
    Public Sub NewDatabasesSettingsScreenShowsTheTabsAfterThePointsTab()
        OnSettings(Sub(settings)
                       Assert.Equal("1000", settings.txtStartBlack.Text)
                       Assert.Equal(0, settings.cmdDeceimalPlaces.SelectedIndex)
                   End Sub)
    End Sub

    ' With points active, a point value of 0 (the sale screen divides by it) is not saved.
    <Fact>
    Public Sub ActivePointsAreNotSavedWithAZeroPointValue()
        OnSettings(Sub(settings)
                       settings.integrationTab.SelectedTab = settings.TabP_TabActivePoints
                       settings.CB_ActiveSalesPoints.Checked = True
                       settings.txtPointValue.Text = "0"
                       WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                       settings.btn_SavePoint.PerformClick()
                   End Sub)
        Assert.False(CBool(CType(POSDataAccess.ProgramSettingsDataAcces.GetAllSettings(1, 1, 1), String())(137)))
    End Sub

    ' Two groups made on the user groups' card with New, their names typed and Save, are kept under
    ' the numbers that New showed: the last group's plus one, then the next.
    <Fact>
    Public Sub UserGroupsMadeWithNewAreSavedUnderTheNumbersNewGave()
        Dim ids As New List(Of Integer)
        OnSta(Sub()
                  Using card As New frm_UserGroups
                      card.Show()
                      For Each name In {"Waiters", "Kitchen"}
                          card.btn_StripNew.PerformClick()
                          ids.Add(CInt(card.txtUserGroupID.Text))
                          card.txtUserGroupADesc.Text = name
                          card.txtUserGroupEDesc.Text = name & " staff"
                          WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                          card.btn_StripSave.PerformClick()
                      Next
                  End Using
              End Sub)
        Assert.Equal(ids(0) + 1, ids(1))
        Assert.Equal(ids(1), CInt(db.Scalar("SELECT MAX(UserGroup_ID) FROM UserGroups")))
        Assert.Equal("Waiters staff", db.Scalar("SELECT UserGroup_EDesc FROM UserGroups WHERE UserGroup_ID = " & ids(0)))
        Assert.Equal("Kitchen staff", db.Scalar("SELECT UserGroup_EDesc FROM UserGroups WHERE UserGroup_ID = " & ids(1)))
    End Sub

    ' The point, currency and maintenance tabs' Save buttons keep what the screen shows again when
    ' it next opens: the computer's kind and the waiters' switch (Tos.txt, water.txt), the point's
    ' call centre, rental, the point's currency and the maintenance slips' choices.
    <Fact>
    Public Sub PointCurrencyAndMaintenanceTabsSaveWhatTheScreenShowsAgain()
        db.Scalar("INSERT INTO CurrencySetting (CurrencyID, CurrencyCode, EnglishCurrencyName) VALUES (2, N'USD', N'Dollar')")
        File.WriteAllText(Path.Combine(db.Folder, "water.txt"), "0")
        OnSettings(Sub(s)
                       s.RB_CashPoint.Checked = True
                       s.CB_Watter2.Checked = True
                       s.CB_CallCenter.Checked = True
                       s.CB_Rent.Checked = True
                       s.cboCurrency.SelectedValue = 2
                       s.Cmb_MReports.SelectedIndex = 1
                       s.Cmb_MCustLanguage.SelectedIndex = 1
                       For Each save In {s.btn_Save, s.btn_Save5, s.Btn_MSave}
                           s.integrationTab.SelectedTab = CType(save.Parent, TabPage)
                           WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                           save.PerformClick()
                       Next
                   End Sub)
        OnSettings(Sub(s)
                       Assert.Equal({True, True, True, True}, {s.RB_CashPoint.Checked, s.CB_Watter2.Checked, s.CB_CallCenter.Checked, s.CB_Rent.Checked})
                       Assert.Equal(2, CInt(s.cboCurrency.SelectedValue))
                       Assert.Equal({1, 0, 1}, {s.Cmb_MReports.SelectedIndex, s.Cmb_MCustReports.SelectedIndex, s.Cmb_MCustLanguage.SelectedIndex})
                   End Sub)
        File.WriteAllText(Path.Combine(db.Folder, "water.txt"), "0")
        ' The other tests sell in the seeded currency 1.
        db.Scalar("UPDATE SettingsProgram SET Status = N'1' WHERE ID = 195")
    End Sub

    ' The settings screen as the main window opens it, with the files that Load reads beside CS.txt.
    Private Sub OnSettings(act As Action(Of frm_ProgramSettings))
        If Not File.Exists(Path.Combine(db.Folder, "water.txt")) Then File.WriteAllText(Path.Combine(db.Folder, "water.txt"), "0")
        OnSta(Sub()
                  Using settings As New frm_ProgramSettings
                      settings.Show()
                      act(settings)
                  End Using
              End Sub)
    End Sub
End Class
