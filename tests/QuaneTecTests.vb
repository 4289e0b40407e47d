Imports System.IO
Imports POSBuissnes
Imports QuaneTec

' The program's own forms and classes (002), each created and driven the way its caller does it,
' on the wizard's database. Forms are shown modeless and their buttons pressed, since ShowDialog
' would wait for a hand on the screen.
<Collection("WizardDatabase")>
Public Class QuaneTecTests
    Private ReadOnly db As WizardDatabase

    Public Sub New(db As WizardDatabase)
        Me.db = db
        Directory.SetCurrentDirectory(db.Folder)
        PrintCrystalReport.r_CompID = 1
        PrintCrystalReport.r_BranchID = 1
        User._CompID = 1
        User._BranchID = 1
        ' The login screen sets the language that each form's Load translates its captions to.
        modGame.InterfaceLanguage = modGame.InterfaceEnglish
    End Sub

    <Fact>
    Public Sub SettingsScreenFollowsTheUsersReceivablesRight()
        db.Scalar("UPDATE UserPremissions SET ReceivablesSales = 0 WHERE User_ID = 1")
        variables.User_ID = 1
        Using settings As New frm_Settings(True, True, True, True)
            settings.Show()
            Assert.False(settings.Btn_ReceivablesSales1.Enabled)
        End Using
        db.Scalar("UPDATE UserPremissions SET ReceivablesSales = 1 WHERE User_ID = 1")
    End Sub

    <Fact>
    Public Sub PointsAreGivenToANewCardAndAddedToItsTotal()
        Dim card As New ClsSysPoints With {.PointCardNo = "PC-78", .NewPointsValue = 12.5D}
        Assert.True(card.Give_Points())
        card.NewPointsValue = 7.5D
        Assert.True(card.Give_Points())
        Assert.Equal(20D, card.Get_PointsValue())
    End Sub

    <Fact>
    Public Sub SmsScreenShowsTheSavedMessage()
        Assert.Equal(0, SMS.InsertSMS(True, 7, "Your order is ready", "", "10:30", 2))
        Using screen As New Frm_SMS
            screen.Show()
            Assert.Equal("Your order is ready", screen.txt_MsgText.Text)
            Assert.Equal("7", screen.txt_KeyNo.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DriveThruNoteShowsTheOrdersNoteFromTheScreens()
        ' As the sales screen sends a held table to the order screens (DealingWithScreenTransactions).
        Assert.True(ScreenTransactions.Insert_ScreenTransaction(1, A_SharedClass.enOrderStatus.InProcess.ToString, Date.Now, 0, 14, 1, 1, 1, "extra ice"))
        Using note As New Frm_NoteDriveThru(14)
            note.Show()
            Assert.Equal("extra ice", note.txtNote.Text)
        End Using
    End Sub

    <Fact>
    Public Sub NewPurchaseTakesTheNextNumberAndIsListedInTheDaysPurchases()
        ' As the purchase screen (Frm_PurchaseGalvazo) saves a new purchase invoice.
        Dim before = Purchase.GetMaxPurchaseNo()
        Purchase.PNo = 0
        Assert.True(Purchase.AddNew_MasterPurchase(1, 1, 1, 1, 1, 1, 7, 1, 1, -1, -1, -1, 1, 50, 0, New DataTable, "S-1", "", False, False, Date.Today, 0, True, False, Nothing, Nothing, False))
        Assert.Equal(before + 1, Purchase.GetMaxPurchaseNo())
        Using list As New frm_AllPurchasesOfTheCurrentDay
            list.Show()
            Assert.Contains(list.gvAllMasterPurchases.Rows.Cast(Of DataGridViewRow)(), Function(r) CInt(r.Cells("Col_PurchaseNo").Value) = before + 1)
        End Using
    End Sub

    <Fact>
    Public Sub CashHandedOverIsTakenOutOfTheDrawerTotal()
        ' The sales screen reads the drawer total from frmReceiptCash.GetCashBox and saves the hand-over.
        ' The login screen sets the machine's short date to dd/MM/yyyy, which the drawer's queries read.
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
        Try
            Using drawer As New frmReceiptCash
                Dim before = drawer.GetCashBox()
                RecepitCash.SaveRecepitCash(RecepitCash.GetMaxRecepitCash, Date.Now, 1, 1, 30, "", "1", before, 0, 0)
                Assert.Equal(before - 30, drawer.GetCashBox(), 2)
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    <Fact>
    Public Sub ItemSearchExportWritesTheFoundItemsToAFile()
        db.Scalar("INSERT INTO MainCategories (Cat_ID, Cat_ADesc, Cat_EDesc, CompID, BranchID) VALUES (81, N'Spices', N'Spices', 1, 1)")
        db.Scalar("INSERT INTO SubCategories (Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Cat_No, CompID, BranchID) VALUES (82, N'Whole', N'Whole', 81, 1, 1)")
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_SubCat_No, P_Cat_No, P_Unit_No, P_Tax, P_Price1, P_Cost, P_Current_Qnty, P_IsActive, CompID, BranchID) VALUES (N'8101', N'8101', N'Saffron', N'Saffron', 82, 81, 1, 1, 9, 4, 3, 1, 1, 1)")
        ' The point number file that the first-run setup leaves beside CS.txt.
        File.WriteAllText(Path.Combine(db.Folder, "pos.txt"), "1")
        Dim saved = Path.Combine(db.Folder, "items.csv")
        Using search As New frm_SearchAboutItemByPartOfName("Saffron", False, 1), answer As New Timer With {.Interval = 200}
            search.Show()
            Assert.Equal(1, search.GV_ItemInformationByName.Rows.Count)
            ' The test answers the save dialog as the user would: it types the file's name and presses Save.
            AddHandler answer.Tick, Sub()
                                        Dim dialog = Application.OpenForms.Cast(Of Form)().SingleOrDefault(Function(f) f.Modal)
                                        If dialog Is Nothing Then Return
                                        answer.Stop()
                                        Dim controls = AllControls(dialog)
                                        controls.OfType(Of ComboBox)().First(Function(c) c.Text = "Mass").Text = saved
                                        controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "Save").PerformClick()
                                    End Sub
            answer.Start()
            search.Btn_ExportTo.PerformClick()
        End Using
        Dim lines = File.ReadAllLines(saved)
        Assert.Equal(2, lines.Length)
        Assert.StartsWith("Saffron", lines(1))
        Assert.EndsWith("Spices", lines(1))
    End Sub

    ' The all-stores button of the item search puts a column per store in the grid, headed by the
    ' store's English name in the English interface, with the item's quantity in that store.
    <Fact>
    Public Sub ItemSearchAllStoresShowsEachStoresQuantityUnderItsName()
        db.Scalar("INSERT INTO Stores (Store_ID, Store_AName, Store_EName, SalesStore, BranchNo, CompID, BranchID) VALUES (22, N'مخزن22', N'Store22', 0, 1, 1, 1)")
        db.Scalar("INSERT INTO MainCategories (Cat_ID, Cat_ADesc, Cat_EDesc, CompID, BranchID) VALUES (221, N'Pepper', N'Pepper', 1, 1)")
        db.Scalar("INSERT INTO SubCategories (Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Cat_No, CompID, BranchID) VALUES (222, N'Ground', N'Ground', 221, 1, 1)")
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_SubCat_No, P_Cat_No, P_Unit_No, P_Tax, P_Price1, P_Cost, P_Current_Qnty, P_IsActive, CompID, BranchID) VALUES (N'2201', N'2201', N'Pepper', N'Pepper', 222, 221, 1, 1, 9, 4, 3, 1, 1, 1)")
        db.Scalar("INSERT INTO MultiStoreQuantity (ProductNo, StoreNo, P_Current_Qnty, CompID, BranchID) VALUES (N'2201', 22, 7, 1, 1)")
        File.WriteAllText(Path.Combine(db.Folder, "pos.txt"), "1")
        Var.ShowProduct = True
        Dim header As String = Nothing, qty As Object = Nothing
        Try
            Screens.OnSta(Sub()
                              Using search As New frm_SearchAboutItemByPartOfName("", False, 1)
                                  search.Show()
                                  search.Btn_AllStoresQty.PerformClick()
                                  header = search.GV_ItemInformationByName.Columns("مخزن22").HeaderText
                                  qty = search.GV_ItemInformationByName.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("Col_Barcode").Value) = "2201").Cells("مخزن22").Value
                              End Using
                          End Sub)
        Finally
            ' The items transfer of another test posts every store that holds stock.
            db.Scalar("DELETE FROM MultiStoreQuantity WHERE ProductNo = N'2201'")
        End Try
        Assert.Equal("Store22", header)
        Assert.Equal(7.0, CDbl(qty))
    End Sub

    ' Two items found by the search, the grid sorted by its quantity header from the lowest: the
    ' item double-clicked in the first row is the one taken.
    <Fact>
    Public Sub SortedItemSearchTakesTheDoubleClickedItem()
        db.Scalar("INSERT INTO MainCategories (Cat_ID, Cat_ADesc, Cat_EDesc, CompID, BranchID) VALUES (873, N'Seeds', N'Seeds', 1, 1)")
        db.Scalar("INSERT INTO SubCategories (Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Cat_No, CompID, BranchID) VALUES (874, N'Cumin', N'Cumin', 873, 1, 1)")
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_SubCat_No, P_Cat_No, P_Unit_No, P_Tax, P_Price1, P_Cost, P_Current_Qnty, P_IsActive, CompID, BranchID) VALUES (N'8731', N'8731', N'Cumin seed', N'Cumin seed', 874, 873, 1, 1, 3, 1, 5, 1, 1, 1), (N'8732', N'8732', N'Cumin ground', N'Cumin ground', 874, 873, 1, 1, 4, 1, 2, 1, 1, 1)")
        File.WriteAllText(Path.Combine(db.Folder, "pos.txt"), "1")
        Dim shown As String = Nothing, taken As String = Nothing
        Screens.OnSta(Sub()
                          Using search As New frm_SearchAboutItemByPartOfName("Cumin", False, 1)
                              search.Show()
                              Dim grid = search.GV_ItemInformationByName
                              grid.Sort(grid.Columns("Col_CurrentQnty"), System.ComponentModel.ListSortDirection.Ascending)
                              shown = CStr(grid.Rows(0).Cells("Col_Barcode").Value)
                              Screens.CallPrivate(search, "gv_ItemInformationByName_CellClick", grid, New DataGridViewCellEventArgs(0, 0))
                              Screens.CallPrivate(search, "gv_ItemInformationByName_CellDoubleClick", grid, New DataGridViewCellEventArgs(0, 0))
                              taken = search.sBarcode
                          End Using
                      End Sub)
        Assert.Equal("8732", shown)
        Assert.Equal(shown, taken)
    End Sub

    Private Shared Function AllControls(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function
End Class
