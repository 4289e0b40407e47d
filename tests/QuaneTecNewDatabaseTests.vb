Imports System.IO
Imports POSBuissnes
Imports POSDataAccess
Imports QuaneTec

' A new till's database as the wizard makes it (first rows and procedures of Script Resturant.sql),
' used through the program's own screens and calls.
<Collection("WizardDatabase")>
Public Class QuaneTecNewDatabaseTests
    Private ReadOnly db As WizardDatabase

    Public Sub New(db As WizardDatabase)
        Me.db = db
        Directory.SetCurrentDirectory(db.Folder)
        File.WriteAllText("pos.txt", "1")
        If Not File.Exists("water.txt") Then File.WriteAllText("water.txt", "0")
    End Sub

    ' Without internet the login deletes the held orders from BlackStart (setting 242) up; the
    ' orders held on tables stay.
    <Fact>
    Public Sub OrdersHeldOnTablesSurviveTheLoginWithoutInternet()
        db.Scalar("UPDATE Hold_Table SET Hold_Status = 1 WHERE Hold_Number IN (16, 17)")
        db.Scalar("INSERT INTO SlaveTable (Table_No, Item_Barcode, Qty, CompID, BranchID) VALUES (16, N'NB1', 1, 1, 1), (17, N'NB1', 2, 1, 1)")
        Dim settings = CType(ProgramSettingsDataAcces.GetAllSettings(1, 1, 1), String())
        Hold_Table.DeleteAllBlack(settings(241), 1, 1)
        Assert.Equal(2, CInt(db.Scalar("SELECT COUNT(*) FROM Hold_Table WHERE Hold_Number IN (16, 17) AND Hold_Status = 1")))
        Assert.Equal(2, CInt(db.Scalar("SELECT COUNT(*) FROM SlaveTable WHERE Table_No IN (16, 17)")))
        db.Scalar("DELETE FROM SlaveTable WHERE Table_No IN (16, 17)")
        db.Scalar("UPDATE Hold_Table SET Hold_Status = 0 WHERE Hold_Number IN (16, 17)")
    End Sub

    ' The internet check pings the host that the appSettings key InternetCheckHost names.
    <Fact>
    Public Sub InternetCheckPingsTheHostOfItsSetting()
        Assert.Equal("127.0.0.1", Configuration.ConfigurationManager.AppSettings("InternetCheckHost"))
        Assert.True(New POSBuissnes.A_SharedClass().HasInternetConnection())
    End Sub

    ' The General tab saves a changed discount with the seeded cash printer, and says so.
    <Fact>
    Public Sub GeneralTabSavesAChangedDiscount()
        Dim said As String = Nothing
        OnSta(Sub()
                  Using s As New frm_ProgramSettings
                      s.Show()
                      s.integrationTab.SelectedTab = s.TabP_GeneralSetting
                      s.txtDescountValue.Text = "6"
                      WhenOpen(Of frm_Msg)(Sub(m)
                                               said = m.lbl_Msg.Text
                                               m.Close()
                                           End Sub)
                      s.btn_SaveGeneral.PerformClick()
                  End Using
              End Sub)
        Assert.Equal("Updated Successfully", said)
        Assert.Equal("6", db.Scalar("SELECT Status FROM SettingsProgram WHERE PointNumber = 1 AND ID = 36"))
        Assert.Equal("POS", db.Scalar("SELECT Status FROM SettingsProgram WHERE PointNumber = 1 AND ID = 57"))
        db.Scalar("UPDATE SettingsProgram SET Status = N'0' WHERE ID = 36")
    End Sub

    ' With no cash printer chosen, as on a till without printers, the General tab still saves.
    <Fact>
    Public Sub GeneralTabSavesWithNoCashPrinterChosen()
        OnSta(Sub()
                  Using s As New frm_ProgramSettings
                      s.Show()
                      s.integrationTab.SelectedTab = s.TabP_GeneralSetting
                      s.cmdCashPrinterName.SelectedIndex = -1
                      s.txtDescountValue.Text = "4"
                      WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                      s.btn_SaveGeneral.PerformClick()
                  End Using
              End Sub)
        Assert.Equal("4", db.Scalar("SELECT Status FROM SettingsProgram WHERE PointNumber = 1 AND ID = 36"))
        db.Scalar("UPDATE SettingsProgram SET Status = N'0' WHERE ID = 36")
        db.Scalar("UPDATE SettingsProgram SET Status = N'POS' WHERE ID = 57")
    End Sub

    ' 2.5 sold of an item with stock 20 leaves 17.5.
    <Fact>
    Public Sub SaleOfTwoAndAHalfLeavesSeventeenAndAHalf()
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_SubCat_No, P_Cat_No, P_Unit_No, P_Tax, P_Price1, P_Cost, P_Current_Qnty, CompID, BranchID) VALUES (N'NB2', N'NB2', N'Juice', N'Juice', 1, 1, 1, 1, 1.5, 0.5, 20, 1, 1)")
        Dim lines As New DataTable
        For Each c In {"IndexRow", "IsReplP1P2", "SalePrice", "P2", "Tax", "Barcode", "ItemName", "G_ID", "Unit_No", "Quantity", "Services", "P_Cost", "Discount", "OfferQty", "OfferPrice", "P_ID"}
            lines.Columns.Add(c)
        Next
        lines.Rows.Add(1, False, 1.5, 1.5, 0, "NB2", "Juice", 1, 1, 2.5, 0, 0.5, 0, 0, 0, "NB2")
        Assert.Equal(1, New POSDataAccess.InvoiceDataAcces().AddNew_MasterInvoice(2701, Date.Today, Date.Now, 1, 1, 1, 1, 1, 1, 1, Date.Today.Year, 3.75, 1, 1, 1, -1, "-1", "-1", "-1", -1, -1, 3.75, "-1",
                                                                   lines, "", "", "", "", "", "", "0", 1, 0, "", 0, 1, 1, -1, False, "0", False))
        Assert.Equal(17.5, CDbl(db.Scalar("SELECT P_Current_Qnty FROM Products WHERE P_ID = N'NB2'")))
    End Sub

    ' Two banks made one after the other on the bank card take the next two numbers.
    <Fact>
    Public Sub BanksMadeOneAfterTheOtherTakeTheNextNumbers()
        Dim last = CInt(db.Scalar("SELECT ISNULL(MAX(Bank_ID), 0) FROM Banks"))
        Dim numbers As New List(Of Integer)
        OnSta(Sub()
                  Using card As New frm_Bank
                      card.Show()
                      For Each name In {"North bank", "South bank"}
                          card.btn_StripNew.PerformClick()
                          numbers.Add(CInt(card.txtBankNo.Text))
                          card.txtBankAName.Text = name
                          card.txtBankEName.Text = name
                          WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                          card.btn_StripSave.PerformClick()
                      Next
                  End Using
              End Sub)
        Assert.Equal({last + 1, last + 2}, numbers)
        Assert.Equal("South bank", db.Scalar("SELECT Bank_EName FROM Banks WHERE Bank_ID = " & (last + 2)))
    End Sub

    ' A second bank typed and saved straight after the first, without New, takes the next number.
    <Fact>
    Public Sub SecondBankSavedWithoutNewTakesTheNextNumber()
        Dim last = CInt(db.Scalar("SELECT ISNULL(MAX(Bank_ID), 0) FROM Banks"))
        OnSta(Sub()
                  Using card As New frm_Bank
                      card.Show()
                      card.btn_StripNew.PerformClick()
                      For Each name In {"East bank", "West bank"}
                          card.txtBankAName.Text = name
                          WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                          card.btn_StripSave.PerformClick()
                      Next
                  End Using
              End Sub)
        Assert.Equal("West bank", db.Scalar("SELECT Bank_AName FROM Banks WHERE Bank_ID = " & (last + 2)))
    End Sub

    ' A bank chosen on its card, deleted and saved with Yes, is removed.
    <Fact>
    Public Sub BankDeletedOnItsCardIsRemoved()
        db.Scalar("INSERT INTO Banks (Bank_ID, Bank_AName, Bank_EName) VALUES (9501, N'Old bank', N'Old bank')")
        OnSta(Sub()
                  Dim yes As New Windows.Forms.Timer With {.Interval = 200, .Enabled = True}
                  AddHandler yes.Tick, Sub() Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList().ForEach(Sub(f) f.DialogResult = DialogResult.Yes)
                  Using card As New frm_Bank
                      card.Show()
                      card.TreeBank.SelectedNode = card.TreeBank.Nodes(0).Nodes.Cast(Of TreeNode)().First(Function(n) CInt(n.Tag) = 9501)
                      card.btn_StripDelete.PerformClick()
                      Assert.True(card.btn_StripSave.Enabled)
                      WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                      card.btn_StripSave.PerformClick()
                  End Using
                  yes.Dispose()
              End Sub)
        Assert.Equal(0, CInt(db.Scalar("SELECT COUNT(*) FROM Banks WHERE Bank_ID = 9501")))
    End Sub

    ' The company step takes the database's name from the branch note; a backup from the main menu
    ' writes it to the path just saved on the backup tab.
    <Fact>
    Public Sub BackupWritesThisTillsDatabaseToTheBackupTabsPath()
        ' The backup tab shows when the General tab's ShowBackup (setting 219) is on.
        db.Scalar("UPDATE SettingsProgram SET Status = N'1' WHERE ID = 219")
        OnSta(Sub()
                  Using back As New Form, company As New frm_CompanyInfoSetting(back)
                      company.Show()
                  End Using
                  Using s As New frm_ProgramSettings
                      s.Show()
                      s.integrationTab.SelectedTab = s.TabP_TabBackup
                      s.txtBackupPath.Text = Path.Combine(db.Folder, "till.bak")
                      WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                      s.btn_BackupSettingsSave.PerformClick()
                  End Using
                  Using backup As New frm_BackupRestore(True)
                      backup.Show()
                      backup.btn_backup.PerformClick()
                  End Using
              End Sub)
        Assert.Equal(db.Name, QuaneTec.My.MySettings.Default.dbName)
        Assert.Single(Directory.GetFiles(db.Folder, "till*.Bak"))
        db.Scalar("UPDATE SettingsProgram SET Status = N'0' WHERE ID = 219")
    End Sub

    ' "Add 4 tables" on the tables card adds four tables of the name, numbered from the one typed.
    <Fact>
    Public Sub AddFourTablesAddsFour()
        Directory.CreateDirectory(Path.Combine(db.Folder, "..", "Images"))
        OnSta(Sub()
                  Using card As New Frm_AddBilliardsTables("ADD", 0)
                      card.Show()
                      card.txtRepeatTable.Text = "4"
                      card.txtTableNo.Text = "61"
                      card.txtTableName.Text = "Garden"
                      card.txtBarcodeTable.Text = "G61"
                      WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                      card.btn_StripSave.PerformClick()
                  End Using
              End Sub)
        Assert.Equal(4, CInt(db.Scalar("SELECT COUNT(*) FROM TableReservation WHERE R_Name = N'Garden'")))
        Assert.Equal(64, CInt(db.Scalar("SELECT MAX(R_TableNumber) FROM TableReservation WHERE R_Name = N'Garden'")))
    End Sub

    ' A table whose picture name is already in the Images folder gets the picked picture there,
    ' and the picked file stays where it was.
    <Fact>
    Public Sub TablePictureOverAStoredOneKeepsThePickedFile()
        Dim images = Path.Combine(db.Folder, "..", "Images")
        Directory.CreateDirectory(images)
        Dim picked = Path.Combine(db.Folder, "terrace-photo.png")
        Using bmp As New Drawing.Bitmap(4, 4)
            bmp.Save(picked, Drawing.Imaging.ImageFormat.Png)
        End Using
        File.WriteAllText(Path.Combine(images, "Terrace.png"), "old")
        OnSta(Sub()
                  Using card As New Frm_AddBilliardsTables("ADD", 0)
                      card.Show()
                      card.txtRepeatTable.Text = "1"
                      card.txtTableNo.Text = "71"
                      card.txtTableName.Text = "Terrace"
                      card.txtBarcodeTable.Text = "T71"
                      card.PictureBox1.ImageLocation = picked
                      WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                      card.btn_StripSave.PerformClick()
                  End Using
              End Sub)
        Assert.True(File.Exists(picked))
        Assert.Equal(File.ReadAllBytes(picked), File.ReadAllBytes(Path.Combine(images, "Terrace.png")))
    End Sub

    ' The customer group card's status list shows the statuses' English names.
    <Fact>
    Public Sub CustomerGroupStatusListShowsItsNames()
        Dim names As String() = Nothing
        OnSta(Sub()
                  Using card As New frm_CustomerGroup
                      card.Show()
                      names = card.cmbCustGstatus.Items.Cast(Of Object)().Select(Function(i) card.cmbCustGstatus.GetItemText(i)).ToArray()
                  End Using
              End Sub)
        Assert.Equal({"Active", "Inactive"}, names)
    End Sub

    ' The branches' sales reach this till's own branch, at the server and database that the
    ' wizard wrote on point 1.
    <Fact>
    Public Sub BranchSalesReachThisTillsOwnBranch()
        Dim settings = CType(ProgramSettingsDataAcces.GetAllSettings(1, 1, 1), String())
        Dim shift = GetType(frm_Msg).Assembly.GetType("QuaneTec.modGame")
        shift.GetField("StartTime").SetValue(Nothing, settings(146))
        shift.GetField("EndTime").SetValue(Nothing, settings(147))
        Dim value As Object = Nothing
        OnSta(Sub()
                  Using frm As New frm_CashInBranches
                      frm.Show()
                      value = frm.GV_CashInBranch.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("CS").Value).Contains("Catalog=" & db.Name & ";")).Cells("Col_Value").Value
                  End Using
              End Sub)
        Assert.True(IsNumeric(value), CStr(value))
    End Sub
End Class
