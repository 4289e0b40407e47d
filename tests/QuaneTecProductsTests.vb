Imports System.IO
Imports POSBuissnes
Imports QuaneTec

' The product card (frm_Products) on the wizard's database, shown modeless and driven through its
' own buttons and handlers.
<Collection("WizardDatabase")>
Public Class QuaneTecProductsTests
    Private ReadOnly db As WizardDatabase

    Public Sub New(db As WizardDatabase)
        Me.db = db
        Directory.SetCurrentDirectory(db.Folder)
        PrintCrystalReport.r_CompID = 1
        PrintCrystalReport.r_BranchID = 1
        ' The company, branch and settings of this computer, as the login sets them.
        User._CompID = 1
        User._BranchID = 1
        POSDataAccess.GlobalData.LoadAllData(1, Net.Dns.GetHostName())
    End Sub

    Private Sub Category(ByVal mainId As Integer, ByVal subId As Integer, ByVal name As String)
        db.Scalar("IF NOT EXISTS (SELECT 1 FROM MainCategories WHERE Cat_ID = " & mainId & ") INSERT INTO MainCategories (Cat_ID, Cat_ADesc, Cat_EDesc, CompID, BranchID) VALUES (" & mainId & ", 'Main " & mainId & "', 'Main " & mainId & "', 1, 1)")
        db.Scalar("INSERT INTO SubCategories (Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Cat_No, MainCategory_ID, CompID, BranchID) VALUES (" & subId & ", '" & name & "', '" & name & "', " & mainId & ", " & mainId & ", 1, 1)")
    End Sub

    ' A new item with its category and prices is saved from the card and read back by its barcode.
    <Fact>
    Public Sub ItemSavedFromTheCardIsReadBack()
        Category(701, 7011, "Spices")
        Dim name As String = Nothing, subCat As Object = Nothing
        OnSta(Sub()
                  Using card As New frm_Products
                      card.Show()
                      card.btn_StripNew.PerformClick()
                      card.txtP_Barcode.Text = "7010001"
                      card.txtP_AName.Text = "Cardamom"
                      card.cmbMainCatName.SelectedValue = 701
                      CallPrivate(card, "cmbMainCatName_SelectionChangeCommitted", card.cmbMainCatName, EventArgs.Empty)
                      card.cmbSubCatName.SelectedValue = 7011
                      card.txtCost.Text = "4"
                      card.txtp_Price1.Text = "11.5"
                      card.txtp_Price2.Text = "10"
                      WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                      card.btn_StripSave.PerformClick()
                      CallPrivate(card, "GetProductInformations", "7010001", "", True)
                      name = card.txtP_AName.Text
                      subCat = card.cmbSubCatName.SelectedValue
                  End Using
              End Sub)
        Assert.Equal(11.5, CDbl(db.Scalar("SELECT P_Price1 FROM Products WHERE P_Barcode = '7010001'")))
        Assert.Equal("Cardamom", name)
        Assert.Equal(7011, CInt(subCat))
    End Sub

    ' Choosing a main category for the stock count lists only its sub-categories.
    <Fact>
    Public Sub MainCategoryChoiceFillsItsSubCategories()
        Category(702, 7021, "Flour")
        Category(703, 7031, "Rice")
        Dim listed As New List(Of String)
        OnSta(Sub()
                  Using card As New frm_Products
                      card.Show()
                      card.CB_Inventoryofallmaterials.Checked = True
                      card.CB_MainCategories.Checked = True
                      card.CB_Categories.Checked = True
                      card.ComMainCategories.SelectedValue = 703
                      For Each item In card.ComCategories.Items
                          listed.Add(card.ComCategories.GetItemText(item))
                      Next
                  End Using
              End Sub)
        Assert.Equal({"Rice"}, listed.ToArray())
    End Sub

    ' Quantities by purchases: start 5, bought 3 and sold 2 give 6, whatever the quantity held.
    <Fact>
    Public Sub QuantityIsSetAgainFromStartPurchasesAndSales()
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_Start_Qty, P_Current_Qnty, CompID, BranchID) VALUES ('7040001', '7040001', 'Salt', 'Salt', 5, 40, 1, 1)")
        db.Scalar("INSERT INTO MasterPurchase (Purchase_No, Purchase_Status_No, Company_No, Branch_No) VALUES (704, 1, 1, 1)")
        db.Scalar("INSERT INTO SlavePurchase (Purchase_No, Item_Barcode, Qty, CompID, BranchID) VALUES (704, '7040001', 3, 1, 1)")
        db.Scalar("INSERT INTO SlaveInv (Inv_No, Item_Barcode, Qty, CompID, BranchNo) VALUES (704, '7040001', 2, 1, 1)")
        OnSta(Sub()
                  Using card As New frm_Products
                      card.Show()
                      WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                      CallPrivate(card, "Btn_UpdateQtyByPur_Click", card.Btn_UpdateQtyByPur, EventArgs.Empty)
                  End Using
              End Sub)
        Assert.Equal(6, CInt(db.Scalar("SELECT P_Current_Qnty FROM Products WHERE P_ID = '7040001'")))
    End Sub
    ' A weighed item counted at 2.5 in the stock count keeps 2.5 when the count is saved.
    <Fact>
    Public Sub StockCountKeepsAWeighedQuantity()
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_Tax, P_Cost, P_Current_Qnty, IsScale, CompID, BranchID) VALUES ('7090001', '7090001', 'Cheese', 'Cheese', 1, 2, 10, 1, 1, 1)")
        OnSta(Sub()
                  Using card As New frm_Products
                      card.Show()
                      card.cmbAllStores.SelectedValue = 1
                      card.txtSearchBarcod.Text = "7090001"
                      card.txtCurrentQuantity.Text = "2.5"
                      CallPrivate(card, "btn_Add_Click", card.btn_Add, EventArgs.Empty)
                      WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                      CallPrivate(card, "Btn_Save_Click", card.Btn_Save, EventArgs.Empty)
                  End Using
              End Sub)
        Assert.Equal(2.5, CDbl(db.Scalar("SELECT P_Current_Qnty FROM Products WHERE P_ID = '7090001'")))
    End Sub
    ' A barcode counted twice in the stock count adds up its counts: 3 and 4 of 10 at cost 2 give a
    ' difference of -3 that costs -6.
    <Fact>
    Public Sub BarcodeCountedTwiceCostsItsDifferenceOnce()
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_Tax, P_Cost, P_Current_Qnty, CompID, BranchID) VALUES ('7080001', '7080001', 'Sugar', 'Sugar', 1, 2, 10, 1, 1)")
        Dim cost As Object = Nothing
        OnSta(Sub()
                  Using card As New frm_Products
                      card.Show()
                      card.cmbAllStores.SelectedValue = 1
                      For Each counted In {"3", "4"}
                          card.txtSearchBarcod.Text = "7080001"
                          card.txtCurrentQuantity.Text = counted
                          CallPrivate(card, "btn_Add_Click", card.btn_Add, EventArgs.Empty)
                      Next
                      cost = CType(card.gvInventoryProduct.DataSource, DataTable).Rows(0)("DifferenceCost")
                  End Using
              End Sub)
        Assert.Equal(-6.0, CDbl(cost))
    End Sub
    ' The card's tree lists each main group with its sub-groups and their items.
    <Fact>
    Public Sub TreeListsSubGroupsAndTheirItems()
        Category(705, 7051, "Tea")
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_Cat_No, P_SubCat_No, P_IsActive, CompID, BranchID) VALUES ('7050001', '7050001', 'Green tea', 'Green tea', 705, 7051, 1, 1, 1)")
        Dim names As New List(Of String)
        OnSta(Sub()
                  Using card As New frm_Products
                      card.Show()
                      For Each subGroup As TreeNode In card.TreeProduct.Nodes.Cast(Of TreeNode)().First(Function(n) n.Tag.ToString = "705").Nodes
                          names.Add(subGroup.Text)
                          names.AddRange(subGroup.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))
                      Next
                  End Using
              End Sub)
        Assert.Equal({"Tea", "Green tea"}, names.ToArray())
    End Sub
    ' An item found on the card by its barcode is changed there and keeps its new price (behind the
    ' licence check, which sends an unlicensed till to the payment window first): the card asks
    ' to confirm the change, and Yes is pressed.
    <Fact>
    Public Sub ItemFoundOnTheCardIsChanged()
        Category(706, 7061, "Honey")
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_Cat_No, P_SubCat_No, P_Unit_No, P_Tax, P_Price1, P_Cost, P_IsActive, CompID, BranchID) VALUES ('7060001', '7060001', 'Honey', 'Honey', 706, 7061, 1, 1, 3, 2, 1, 1, 1)")
        OnSta(Sub()
                  Using card As New frm_Products
                      card.Show()
                      CallPrivate(card, "GetProductInformations", "7060001", "", True)
                      card.btn_StripUpdate.PerformClick()
                      card.txtp_Price1.Text = "3.25"
                      Dim tm As New System.Windows.Forms.Timer With {.Interval = 100}
                      AddHandler tm.Tick, Sub()
                                              For Each f As Form In Application.OpenForms
                                                  If f.GetType().Name = "MessageBoxForm" Then tm.Stop() : f.Controls.OfType(Of Button)().First(Function(b) b.Text.Contains("Yes")).PerformClick() : Exit For
                                              Next
                                          End Sub
                      tm.Start()
                      CallPrivate(card, "UpdateRecord", True)
                  End Using
              End Sub)
        Assert.Equal(3.25, CDbl(db.Scalar("SELECT P_Price1 FROM Products WHERE P_Barcode = '7060001'")))
    End Sub
    ' With no scale settings the scale export lists the weighed items (class 21 barcodes) but asks
    ' for an export path instead of writing.
    <Fact>
    Public Sub ScaleExportWithoutSettingsAsksForThePath()
        Category(707, 7071, "Cheese")
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_Cat_No, P_SubCat_No, P_Unit_No, P_Tax, P_Price1, P_Discount, IsScale, CompID, BranchID) VALUES ('9170001', '2170001', 'Feta', 'Feta', 707, 7071, 1, 1, 6, 0, 1, 1, 1)")
        Dim message As String = Nothing, listed As Integer
        OnSta(Sub()
                  Using card As New frm_Products
                      card.Show()
                      card.TabControlProducts.SelectedTab = card.TabP_ScaleItems
                      card.btn_Filter.PerformClick()
                      listed = CType(card.gvScaleItem.DataSource, DataTable).Select("P_Barcode = '2170001'").Length
                      WhenOpen(Of frm_Msg)(Sub(m)
                                               message = m.lbl_Msg.Text
                                               m.Close()
                                           End Sub)
                      card.btnExportScaleItems.PerformClick()
                  End Using
              End Sub)
        Assert.Equal(1, listed)
        Assert.Equal("Postingnotcomplitepleaseselectpathfromsettings", message)
    End Sub
    ' The cost list of a store other than the sales store lists an item once, with that store's
    ' quantity and the profit on it: 4 of 10 held in store 711 at price 3 and cost 1 give 8.
    <Fact>
    Public Sub CostListOfAStoreShowsItsOwnQuantityOnce()
        Category(710, 7101, "Oil")
        db.Scalar("INSERT INTO Stores (Store_ID, Store_AName, Store_EName, SalesStore, BranchNo, CompID, BranchID) VALUES (711, 'Store 711', 'Store 711', 0, 1, 1, 1)")
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_Cat_No, P_SubCat_No, P_Tax, P_Price1, P_Cost, P_Current_Qnty, CompID, BranchID) VALUES ('7100001', '7100001', 'Olive oil', 'Olive oil', 710, 7101, 1, 3, 1, 10, 1, 1)")
        db.Scalar("INSERT INTO MultiStoreQuantity (ProductNo, StoreNo, P_Current_Qnty, CompID, BranchID) VALUES ('7100001', 711, 4, 1, 1)")
        db.Scalar("INSERT INTO MultiStoreQuantity (ProductNo, StoreNo, P_Current_Qnty, CompID, BranchID) VALUES ('7100001', 712, 6, 1, 1)")
        Dim rows As DataRow() = Nothing
        OnSta(Sub()
                  Using card As New frm_Products
                      card.Show()
                      card.TabControlProducts.SelectedTab = card.TabP_Cost
                      card.Cmb_FromStoreQty.SelectedValue = 711
                      card.Btn_Show.PerformClick()
                      rows = CType(card.gvCostProduct.DataSource, DataTable).Select("P_Barcode = '7100001'")
                  End Using
              End Sub)
        Assert.Equal(4.0, CDbl(rows.Single()("P_Current_Qnty")))
        Assert.Equal(8.0, CDbl(rows.Single()("Totalprofit")))
    End Sub
    ' The Excel list of a sub-group reads its items.
    <Fact>
    Public Sub ExcelListOfASubGroupHasItsItems()
        Category(711, 7111, "Rice")
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_Cat_No, P_SubCat_No, P_Current_Qnty, CompID, BranchID) VALUES ('7110001', '7110001', 'Basmati', 'Basmati', 711, 7111, 5, 1, 1)")
        Dim items = Product.Exel(7111, 0, 1, 1).Tables(0)
        Assert.Equal("Basmati", items.Rows.Cast(Of DataRow)().Single()("P_ADesc"))
    End Sub
    ' A label option saved on this till is read back, and another company's same till keeps its own.
    <Fact>
    Public Sub LabelOptionIsSavedForThisCompanyOnly()
        db.Scalar("INSERT INTO SettingsProgram (PointNumber, ID, Description, Status, CompID, BranchID) VALUES (1, 38, 'company', 'F', 2, 1)")
        Try
            Product.printCompanyOnLabel("T")
            Assert.Equal("T", CType(Product.GetAllPrinterSettings(), String())(0))
            Assert.Equal("F", db.Scalar("SELECT Status FROM SettingsProgram WHERE ID = 38 AND CompID = 2"))
        Finally
            db.Scalar("DELETE FROM SettingsProgram WHERE ID = 38 AND CompID = 2")
        End Try
    End Sub
    ' An extra barcode deleted from another branch's list goes from that branch, not from this one.
    <Fact>
    Public Sub ExtraBarcodeDeletedFromAnotherBranchsList()
        db.Scalar("INSERT INTO Additional_Barcode (additional_barcode, main_barcode, CompID, BranchID) VALUES ('7120002', '7120001', 1, 1)")
        db.Scalar("INSERT INTO Additional_Barcode (additional_barcode, main_barcode, CompID, BranchID) VALUES ('7120002', '7120001', 1, 2)")
        OnSta(Sub()
                  gModule.AddBarcode_Arr = New ArrayList
                  Using list As New frm_AdditionalBarcode(2) With {.MainBarcode = "7120001"}
                      list.Show()
                      list.gvAdditional.Rows(0).Selected = True
                      WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                      list.btn_RemoveRows.PerformClick()
                  End Using
              End Sub)
        Assert.Equal(0, CInt(db.Scalar("SELECT COUNT(*) FROM Additional_Barcode WHERE additional_barcode = '7120002' AND BranchID = 2")))
        Assert.Equal(1, CInt(db.Scalar("SELECT COUNT(*) FROM Additional_Barcode WHERE additional_barcode = '7120002' AND BranchID = 1")))
    End Sub
    ' The Toledo scale export writes an item whose name holds braces as it is, in code page 1250.
    <Fact>
    Public Sub ToledoScaleExportWritesTheNameAsItIsInCodePage1250()
        Category(713, 7131, "Cheese713")
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_Cat_No, P_SubCat_No, P_Unit_No, P_Tax, P_Price1, P_Discount, IsScale, CompID, BranchID) VALUES ('9130001', '2130001', N'Sýr {soft}', N'Sýr {soft}', 713, 7131, 1, 1, 6, 0, 1, 1, 1)")
        Dim items = Path.Combine(db.Folder, "toledo.txt")
        db.Scalar("INSERT INTO ScaleSettings (ClassType, ScaleModel, ExportPath, RunPath, CompID, BranchID) VALUES (21, 3, N'" & items.Replace("/", "\") & "', N'/bin/true', 1, 1)")
        Try
            OnSta(Sub()
                      Using card As New frm_Products
                          card.Show()
                          card.TabControlProducts.SelectedTab = card.TabP_ScaleItems
                          card.btnExportScaleItems.PerformClick()
                      End Using
                  End Sub)
            Assert.Contains("Sýr {soft}", File.ReadAllText(items, Text.Encoding.GetEncoding(1250)))
        Finally
            db.Scalar("DELETE FROM ScaleSettings WHERE ClassType = 21")
        End Try
    End Sub
    ' Saving a picked item image gives back the name it is saved under in the items folder, which
    ' the logo button puts in the name box and shows.
    <Fact>
    Public Sub SavingAnItemImageGivesTheNameItIsSavedUnder()
        Dim picked = Path.Combine(db.Folder, "logo.png")
        Using bmp As New Drawing.Bitmap(4, 4)
            bmp.Save(picked)
        End Using
        Dim images = GetType(frm_Products).Assembly.GetType("QuaneTec.gModule")
        images.GetField("ItemImage").SetValue(Nothing, CShort(1))
        images.GetField("ViewImage").SetValue(Nothing, CShort(0))
        Dim name As Object = Nothing
        OnSta(Sub()
                  Using card As New frm_Products
                      card.Show()
                      card.Btn_SelectLogo.Tag = picked
                      card.txtLogoPath.Text = "7140001.png"
                      name = GetType(frm_Products).GetMethod("SavingImage", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(card, New Object() {picked, CShort(1)})
                  End Using
              End Sub)
        images.GetField("ItemImage").SetValue(Nothing, CShort(0))
        Assert.Equal("7140001.png", name)
        Assert.True(File.Exists(Path.Combine(db.Folder, "..", "Images", "Products", "items", "7140001.png")))
    End Sub
    ' A display-screen image picked through btnDisplayScreen_Click (with the view image on, as the
    ' item image's button leaves it) is shown and named after the barcode.
    <Fact>
    Public Sub DisplayScreenImagePickedIsShownAndNamed()
        Dim picked = Path.Combine(db.Folder, "view.png")
        Using bmp As New Drawing.Bitmap(4, 4)
            bmp.Save(picked)
        End Using
        Dim images = GetType(frm_Products).Assembly.GetType("QuaneTec.gModule")
        images.GetField("ItemImage").SetValue(Nothing, CShort(0))
        images.GetField("ViewImage").SetValue(Nothing, CShort(1))
        Dim name As String = Nothing, shown As Boolean
        OnSta(Sub()
                  Using card As New frm_Products
                      card.Show()
                      card.txtP_Barcode.Text = "7150001"
                      ' The open dialog is given the file name and its Open button pressed, once it has
                      ' listed its folder (its file view's pictures are drawn by a thread of its own).
                      Dim tm As New System.Windows.Forms.Timer With {.Interval = 100}
                      Dim ticks = 0
                      AddHandler tm.Tick, Sub()
                                              Dim dlgForm = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Visible AndAlso f.GetType().Name = "DialogForm")
                                              If dlgForm Is Nothing Then Return
                                              ticks += 1
                                              If ticks < 20 Then Return
                                              tm.Stop()
                                              Dim dialog = dlgForm.GetType().GetField("owner", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(dlgForm)
                                              Dim field As Func(Of String, Object) = Function(n) GetType(FileDialog).GetField(n, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(dialog)
                                              CType(field("fileNameComboBox"), ComboBox).Text = picked
                                              CType(field("openSaveButton"), Button).PerformClick()
                                          End Sub
                      tm.Start()
                      CallPrivate(card, "btnDisplayScreen_Click", card, EventArgs.Empty)
                      tm.Dispose()
                      name = card.txtDisplayScreenPathcc.Text
                      shown = card.imgDisplayScreen.Image IsNot Nothing
                  End Using
              End Sub)
        images.GetField("ViewImage").SetValue(Nothing, CShort(0))
        Assert.Equal("7150001.png", name)
        Assert.True(shown)
    End Sub
    ' The Motex scale list of a company whose prices include tax names its name columns item_name
    ' and item_name2, as the list without tax does.
    <Fact>
    Public Sub MotexScaleListWithTaxIncludedNamesItsItemColumns()
        Category(644, 6440, "Dairy")
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_Cat_No, P_SubCat_No, P_Unit_No, P_Tax, P_Price1, P_Discount, IsScale, CompID, BranchID) VALUES ('9640401', '2164041', 'Labneh', 'Labneh', 644, 6440, 1, 1, 6, 0, 1, 1, 1)")
        Dim items = Product.ExportToExcelMotex(True, 1, 21, 6440)
        Assert.Equal("Labneh", items.Rows(0)("item_name"))
        Assert.Equal("Labneh", items.Rows(0)("item_name2"))
    End Sub
    ' Moving 1 of an item between two stores of the per-store table leaves the destination its own
    ' last cost: store 6412 keeps 4 when the item comes from store 6411 at 2.
    <Fact>
    Public Sub StoreTransferKeepsTheDestinationsOwnLastCost()
        db.Scalar("INSERT INTO MultiStoreQuantity (ProductNo, StoreNo, P_Current_Qnty, lastcost, P_Cost, CompID, BranchID) VALUES ('6410001', 6411, 5, 2, 10, 1, 1)")
        db.Scalar("INSERT INTO MultiStoreQuantity (ProductNo, StoreNo, P_Current_Qnty, lastcost, P_Cost, CompID, BranchID) VALUES ('6410001', 6412, 3, 4, 12, 1, 1)")
        Product.UpdateQtyAndCostProduct("6410001", "1", 6411, 6412, 1, 1)
        Assert.Equal(4.0, CDbl(db.Scalar("SELECT lastcost FROM MultiStoreQuantity WHERE ProductNo = '6410001' AND StoreNo = 6412")))
    End Sub
End Class
