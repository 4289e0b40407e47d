Imports System.IO
Imports POSBuissnes
Imports QuaneTec

' The settings screen's back buttons and images, the login shown again, the message box, the zip
' codes, the customer and user group cards, the alerts list and the voucher and cash keypads,
' each through its own screen on the wizard's database.
<Collection("WizardDatabase")>
Public Class QuaneTecSettingsCardsTests
    Private ReadOnly db As WizardDatabase

    Public Sub New(db As WizardDatabase)
        Me.db = db
        Directory.SetCurrentDirectory(db.Folder)
        File.WriteAllText("pos.txt", "1")
        If Not File.Exists("water.txt") Then File.WriteAllText("water.txt", "0")
        PrintCrystalReport.r_CompID = 1
        PrintCrystalReport.r_BranchID = 1
    End Sub

    ' Presses Yes on the program's next question and keeps its text.
    Private Shared Function AnswerYes() As Func(Of String)
        Dim text As String = Nothing
        Dim tm As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler tm.Tick, Sub()
                                Dim box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                                If box Is Nothing Then Return
                                tm.Stop()
                                text = CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(box))
                                box.DialogResult = DialogResult.Yes
                            End Sub
        tm.Start()
        Return Function() text
    End Function

    ' The API, maintenance, wait and tax transfer tabs' back buttons close the screen after a value
    ' was typed; the points tab's undo puts the stored point value back.
    <Fact>
    Public Sub BackButtonsCloseTheSettingsAndPointsUndoPutsBackTheStoredValue()
        OnSta(Sub()
                  For Each name In {"btn_BackAPI", "Btn_MBack", "btn_BackBlack", "btn_BackTransTax"}
                      Dim settings As New frm_ProgramSettings
                      settings.Show()
                      Dim back = Find(Of Button)(settings, name)
                      settings.integrationTab.SelectedTab = CType(back.Parent, TabPage)
                      back.PerformClick()
                      Assert.True(settings.IsDisposed, name)
                  Next
                  Using settings As New frm_ProgramSettings
                      settings.Show()
                      settings.integrationTab.SelectedTab = settings.TabP_TabActivePoints
                      Dim stored = settings.txtPointValue.Text
                      settings.txtPointValue.Text = "9.75"
                      settings.btn_UndoPoint.PerformClick()
                      Assert.Equal(stored, settings.txtPointValue.Text)
                  End Using
              End Sub)
    End Sub

    ' A cashier made and order screens switched on (setting 164) while the main window was open
    ' are on the login when it shows again: the cashier on its list, the screens in its settings,
    ' so that its next login opens them and the sales screen sends them its orders.
    <Fact>
    Public Sub LoginShownAgainReadsTheUsersAndSettingsOfMeanwhile()
        Dim screensOn = db.Scalar("SELECT Status FROM SettingsProgram WHERE ID = 164 AND PointNumber = 1").ToString()
        Try
            Screens.OnSta(Sub()
                              Dim closer As New System.Windows.Forms.Timer With {.Interval = 200}
                              AddHandler closer.Tick, Sub() Application.OpenForms.Cast(Of Form)().Where(Function(o) Not TypeOf o Is frm_Login AndAlso o.Modal).ToList().ForEach(Sub(f) f.Close())
                              closer.Start()
                              Using login As New frm_Login
                                  login.Show()
                                  closer.Stop()
                                  login.Hide()
                                  db.Scalar("INSERT INTO Users (Users_ID, User_Login_Name, User_Full_Name, User_Group_No, User_Status, Language_ID, CompID, BranchID) VALUES (2821, N'sara2821', N'Sara', 2, 1, 1, 1, 1)")
                                  db.Scalar("UPDATE SettingsProgram SET Status = '1' WHERE ID = 164")
                                  login.Show()
                                  Assert.Contains("sara2821", login.cmdUsersName.Items.Cast(Of DataRowView)().Select(Function(r) r("User_Login_Name").ToString()))
                                  Assert.True(modGame.ActiveScreens)
                              End Using
                          End Sub)
        Finally
            db.Scalar("UPDATE SettingsProgram SET Status = '" & screensOn & "' WHERE ID = 164")
            modGame.ActiveScreens = (screensOn = "1")
        End Try
        ' The login leaves a reader of pos.txt open, which the next tests write.
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub

    ' A refused backup's message, and a sentence as long as an agent's contact line, fit whole in
    ' the message box's text.
    <Fact>
    Public Sub MessageBoxShowsTheWholeMessage()
        OnSta(Sub()
                  For Each message In {SharedFunction.ChangeMessages("Theprocesshasnotbeencompleted").ToString(), "Please call your agent on +1 (555) 010-0100 or write to support@pos-contact.example"}
                      Using m As New frm_Msg(message, False, 0)
                          Dim lbl = Find(Of Label)(m, "lbl_Msg")
                          Dim need = TextRenderer.MeasureText(message, lbl.Font, New Size(lbl.Width, 0), TextFormatFlags.WordBreak)
                          Assert.True(need.Width <= lbl.Width AndAlso need.Height <= lbl.Height, message)
                      End Using
                  Next
              End Sub)
    End Sub

    ' Zip codes added from the main menu are kept under the region picked on the screen.
    <Fact>
    Public Sub ZipCodesFromTheMenuAreKeptUnderThePickedRegion()
        POSDataAccess.RegionData.Region_Insert(2822, 1, "North", "North", "0", "0", "", "", "1", False, False, True, 0, 1, 1, "", 1, 0, 1)
        POSDataAccess.RegionData.Region_Insert(2823, 1, "South", "South", "0", "0", "", "", "1", False, False, True, 0, 1, 1, "", 1, 0, 1)
        Screens.OnSta(Sub()
                          Using main As New MainForm("")
                              main.dtAdministratorInformation = User.GetUserInformations_ByIDAndPassword(1, "1", 1, 1).Tables(0)
                              main.Show()
                              main.ToolStripMenuItemZIPCode.PerformClick()
                              Dim zip = main.MdiChildren.OfType(Of frm_ZipCode)().Single()
                              For Each pair In {({2823, "11118"}), ({2822, "11910"})}
                                  zip.cmbRegion.SelectedValue = pair(0)
                                  CallPrivate(zip, "cmbRegion_SelectionChangeCommitted", zip.cmbRegion, EventArgs.Empty)
                                  zip.txtZipCode.Text = CStr(pair(1))
                                  zip.btn_Save.PerformClick()
                              Next
                          End Using
                      End Sub)
        Assert.Equal("11118", db.Scalar("SELECT ZIPCODE FROM Tbl_ZIPCode WHERE Region_ID = 2823"))
        Assert.Equal("11910", db.Scalar("SELECT ZIPCODE FROM Tbl_ZIPCode WHERE Region_ID = 2822"))
    End Sub

    ' A customer group chosen on its card shows its status, and its changed discount is saved.
    <Fact>
    Public Sub CustomerGroupChosenOnItsCardSavesItsNewDiscount()
        db.Scalar("INSERT INTO CustomersGroups (Cust_Group_ID, Cust_Group_Name, Cust_Group_NameEng, Cust_Group_Status, Cust_Group_Discount, CompID, BranchID) VALUES (2824, N'Staff', N'Staff', 2, 0, 1, 1)")
        OnSta(Sub()
                  Using card As New frm_CustomerGroup
                      card.Show()
                      card.TreeCustomerGroup.SelectedNode = card.TreeCustomerGroup.Nodes.Cast(Of TreeNode)().SelectMany(Function(g) g.Nodes.Cast(Of TreeNode)()).First(Function(n) CInt(n.Tag) = 2824)
                      Assert.Equal(2, CInt(card.cmbCustGstatus.SelectedValue))
                      card.btn_StripUpdate.PerformClick()
                      card.txtGroupDiscount.Text = "7.5"
                      AnswerYes()
                      WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                      card.btn_StripSave.PerformClick()
                  End Using
              End Sub)
        Assert.Equal(7.5, CDbl(db.Scalar("SELECT Cust_Group_Discount FROM CustomersGroups WHERE Cust_Group_ID = 2824")))
    End Sub

    ' The group's Arabic name box takes the focus for an update on a till with one keyboard
    ' language, as this machine has.
    <Fact>
    Public Sub CustomerGroupNameTakesTheFocusWithOneKeyboardLanguage()
        Dim thrown As Exception = Nothing
        Dim record As Threading.ThreadExceptionEventHandler = Sub(s, e) thrown = e.Exception
        AddHandler Application.ThreadException, record
        Try
            OnSta(Sub()
                      Using card As New frm_CustomerGroup
                          card.Show()
                          card.btn_StripUpdate.PerformClick()
                          Application.DoEvents()
                      End Using
                  End Sub)
        Finally
            RemoveHandler Application.ThreadException, record
        End Try
        Assert.Null(thrown)
    End Sub

    ' A contract group of status 2 chosen on its card shows its status, and its update is saved.
    <Fact>
    Public Sub ContractGroupOfStatusTwoShowsItsStatusAndSavesItsUpdate()
        db.Scalar("INSERT INTO ContractGroups (Cust_Group_ID, Cust_Group_Name, Cust_Group_NameEng, Cust_Group_Status, Cust_Group_Discount) VALUES (3602, N'Tenants', N'Tenants', 2, 0)")
        ' The name box's focus picks the second keyboard language, which this machine lacks: the
        ' message's exception is reported, as the program's application framework does, not an exit.
        Dim report As Threading.ThreadExceptionEventHandler = Sub(s, e) Console.WriteLine(e.Exception.Message)
        AddHandler Application.ThreadException, report
        Try
            OnSta(Sub()
                      Using card As New frm_ContractGroup
                          card.Show()
                          card.TreeCustomerGroup.SelectedNode = card.TreeCustomerGroup.Nodes(0).Nodes.Cast(Of TreeNode)().First(Function(n) CInt(n.Tag) = 3602)
                          Assert.Equal(2, CInt(card.cmbCustGstatus.SelectedValue))
                          card.btn_StripUpdate.PerformClick()
                          card.txtGroupDiscount.Text = "4"
                          AnswerYes()
                          WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                          card.btn_StripSave.PerformClick()
                      End Using
                  End Sub)
        Finally
            RemoveHandler Application.ThreadException, report
        End Try
        Assert.Equal(4.0, CDbl(db.Scalar("SELECT Cust_Group_Discount FROM ContractGroups WHERE Cust_Group_ID = 3602")))
    End Sub

    ' Two images in the Images folder show in their own buttons' boxes on the settings' image tab.
    <Fact>
    Public Sub ImagesShowInTheirOwnBoxesOnTheImageTab()
        ' mypath is the folder above the till's, so the till runs in a folder of its own.
        Dim till = Directory.CreateDirectory(Path.Combine(db.Folder, "till")).FullName
        For Each f In Directory.GetFiles(db.Folder, "*.txt")
            File.Copy(f, Path.Combine(till, Path.GetFileName(f)), True)
        Next
        Directory.CreateDirectory(Path.Combine(db.Folder, "Images"))
        For Each pair In {({"Logo.png", Color.Red}), ({"Hold.png", Color.Blue})}
            Using b As New Bitmap(20, 10)
                Graphics.FromImage(b).Clear(CType(pair(1), Color))
                b.Save(Path.Combine(db.Folder, "Images", CStr(pair(0))), Imaging.ImageFormat.Png)
            End Using
        Next
        Directory.SetCurrentDirectory(till)
        Try
            OnSta(Sub()
                      Using settings As New frm_ProgramSettings
                          settings.Show()
                          Dim boxes = settings.TabP_TabImage.Controls.OfType(Of PictureBox)().Where(Function(p) p.Image IsNot Nothing).ToList()
                          Assert.Equal(2, boxes.Count)
                          For Each pair In {({settings.btnOpenImage, Color.Red}), ({settings.btnHold, Color.Blue})}
                              Dim btn = CType(pair(0), Button)
                              Dim box = boxes.Single(Function(p) CType(p.Image, Bitmap).GetPixel(5, 5).ToArgb() = CType(pair(1), Color).ToArgb())
                              Assert.True(box.Top < btn.Bottom AndAlso btn.Top < box.Bottom, btn.Name)
                          Next
                      End Using
                  End Sub)
        Finally
            Directory.SetCurrentDirectory(db.Folder)
        End Try
    End Sub

    ' With the alerts list open, a card opened from the menu is not covered by it.
    <Fact>
    Public Sub CardOpenedFromTheMenuHidesTheAlertsList()
        Screens.OnSta(Sub()
                          Using main As New MainForm("")
                              main.dtAdministratorInformation = User.GetUserInformations_ByIDAndPassword(1, "1", 1, 1).Tables(0)
                              main.Show()
                              CallPrivate(main, "Btn_Alerts_Click", main.Btn_Alerts, EventArgs.Empty)
                              Assert.True(main.gv_data.Visible)
                              main.تسديدذمةموردToolStripMenuItem.PerformClick()
                              Assert.False(main.gv_data.Visible)
                          End Using
                      End Sub)
    End Sub

    ' The user group card's update asks with its text before it saves.
    <Fact>
    Public Sub UserGroupUpdateAsksWithItsText()
        Dim asked As Func(Of String) = Nothing
        db.Scalar("INSERT INTO UserGroups (UserGroup_ID, UserGroup_ADesc, UserGroup_EDesc, CompID, BranchID) VALUES (2825, N'Drivers', N'Driver', 1, 1)")
        OnSta(Sub()
                  Using card As New frm_UserGroups
                      card.Show()
                      card.TreeUserGroup.SelectedNode = card.TreeUserGroup.Nodes.Cast(Of TreeNode)().SelectMany(Function(g) g.Nodes.Cast(Of TreeNode)()).First(Function(n) CInt(n.Tag) = 2825)
                      card.btn_StripUpdate.PerformClick()
                      card.txtUserGroupEDesc.Text = "Van drivers"
                      asked = AnswerYes()
                      WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                      card.btn_StripSave.PerformClick()
                  End Using
              End Sub)
        Assert.False(String.IsNullOrEmpty(asked()))
        Assert.Equal("Van drivers", db.Scalar("SELECT UserGroup_EDesc FROM UserGroups WHERE UserGroup_ID = 2825"))
    End Sub

    ' The voucher's keypad buttons type what they show; the cash inquiry's labels show no
    ' placeholder.
    <Fact>
    Public Sub VoucherKeypadTypesWhatItShowsAndCashInquiryLabelsItsFields()
        OnSta(Sub()
                  Using voucher As New frm_Giftvoucher
                      voucher.Show()
                      voucher.txtValue.Text = ""
                      For Each key In {"1", "2", ".", "9", "<", "5"}
                          voucher.GroupBox1.Controls.OfType(Of Button)().Single(Function(b) b.Text = key).PerformClick()
                      Next
                      Assert.Equal("12.5", voucher.txtValue.Text)
                  End Using
                  Using cash As New frmReceiptCash With {.nUserIDThatOpenThisForm = 1}
                      WhenOpen(Of frm_Keypad)(Sub(k) Press(k, "button1", "done"))
                      cash.Show()
                      Assert.Empty(cash.Controls.OfType(Of Control)().Where(Function(c) (TypeOf c Is Label OrElse TypeOf c Is Button) AndAlso c.Text = c.Name))
                  End Using
              End Sub)
    End Sub

    ' A region that no customer has is deleted from its card once the question is answered Yes.
    <Fact>
    Public Sub RegionThatNoCustomerHasIsDeleted()
        POSDataAccess.RegionData.Region_Insert(2831, 1, "West", "West", "0", "0", "", "", "1", False, False, True, 0, 1, 1, "", 1, 0, 1)
        OnSta(Sub()
                  Using card As New Frm_Region
                      card.Show()
                      card.TreeRegion.SelectedNode = card.TreeRegion.Nodes.Cast(Of TreeNode)().SelectMany(Function(c) c.Nodes.Cast(Of TreeNode)()).First(Function(n) CInt(n.Tag) = 2831)
                      AnswerYes()
                      WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                      card.btn_StripDelete.PerformClick()
                  End Using
              End Sub)
        Assert.Equal(0, CInt(db.Scalar("SELECT COUNT(*) FROM Tbl_Region WHERE ID = 2831")))
    End Sub

    ' A main category renamed on its card keeps the same number's row of another company as it was.
    <Fact>
    Public Sub MainCategoryRenamedOnItsCardLeavesAnotherCompanysRow()
        db.Scalar("INSERT INTO MainCategories (Cat_ID, Cat_ADesc, Cat_EDesc, CompID, BranchID) VALUES (2832, N'Drinks', N'Drinks', 1, 1)")
        db.Scalar("INSERT INTO MainCategories (Cat_ID, Cat_ADesc, Cat_EDesc, CompID, BranchID) VALUES (2832, N'Drinks', N'Drinks', 2, 1)")
        OnSta(Sub()
                  Using card As New frm_MainCategory
                      card.Show()
                      card.TreeMainCategory.SelectedNode = card.TreeMainCategory.Nodes(0).Nodes.Cast(Of TreeNode)().First(Function(n) CInt(n.Tag) = 2832)
                      card.btn_StripUpdate.PerformClick()
                      card.txtCatADesc.Text = "Juices"
                      card.txtCatEDesc.Text = "Juices"
                      AnswerYes()
                      WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                      card.btn_StripSave.PerformClick()
                  End Using
              End Sub)
        Assert.Equal("Juices", db.Scalar("SELECT Cat_EDesc FROM MainCategories WHERE Cat_ID = 2832 AND CompID = 1"))
        Assert.Equal("Drinks", db.Scalar("SELECT Cat_EDesc FROM MainCategories WHERE Cat_ID = 2832 AND CompID = 2"))
    End Sub
End Class
