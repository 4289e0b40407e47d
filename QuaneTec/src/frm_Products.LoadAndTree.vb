' Prepares the product card form when it opens and fills its category tree and printing options.
' The Load handler localises controls, reads company and user settings to show or hide tabs and
' fields, and binds the category, store, supplier and branch combos. It then builds the category
' tree and, when opened from purchases, switches to add or edit mode for the purchase barcode. The
' tree builder, the printing-settings reader and the last-values reader each pull data from the
' POSBuissnes classes and write it straight into form controls. Together they depend on form-level
' flags and settings such as InterfaceLanguage, LoadTree, IsPurchases and arrSettings.
Imports POSBuissnes
Imports WebEye
Imports System.Drawing.Drawing2D
Imports APIProject.OpenfoodfactAPI
Imports System.Security.AccessControl
Imports System.Net.Security
Imports System.Web
Imports System.Runtime.InteropServices
Imports Newtonsoft.Json.Linq
Imports Newtonsoft.Json

Partial Public Class frm_Products
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Order matters here: the settings reads and combo bindings run before Load_TreeProducts and
    ''' the purchase-mode branch, because those later steps read cmbBranches.SelectedValue and the
    ''' filled combos.
    ''' </summary>
    Private Sub frmProducts_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        '-------------Change Control In Arabic and English
        '-------------Change StripMenu in Arabic and English
        '-------------Change TabControl
        '-------------Header GridView In Arabic and english
        '-------------Rows GridView In Arabic and english
        If InterfaceLanguage <> InterfaceArabic Then
            ' The two labels are renamed only for a non-Arabic interface, and this happens before
            ' ChangeLanguage(Me) runs, so that call sees the new names.
            lbl_ArItemDesc.Name = "lbl_DescriptionEn"
            lbl_EnItemDesc.Name = "lbl_EnItemDescInterEn"
        End If
        SharedFunction.ChangeToolStripLanguage(ToolStrip2)
        Call SharedFunction.ChangeLanguage(Me)
        SharedFunction.ChangeLanguageGrid(gv_ItemBalance)
        SharedFunction.ChangeLanguageGrid(gvScaleItem)
        SharedFunction.ChangeLanguageGrid(gvCostProduct)
        SharedFunction.ChangeLanguageGrid(gvInventoryProduct)
        SharedFunction.ChangeLanguageGrid(gvItemTransactions)
        SharedFunction.ChangeLanguageGrid(gvSuppliersCompare)

        txtP_Barcode.Focus()
        ' The date range defaults to today through the same day one year later; assigning a Date
        ' to Text converts it with the current culture's format.
        mtb_StartDate.Text = Date.Now
        mtb_EndDate.Text = Date.Now.AddYears(1)

        btn_DeleteZeroQuantity.Visible = False
        btn_DeleteZeroCost.Visible = False
        Btn_EditPriceByCost.Visible = False

        Dim allFromCompanySetting As String() = Nothing
        ' Settings come back as a string array indexed by position, and CBool parses each entry.
        ' An entry that is not a boolean string throws here, outside any Try.
        allFromCompanySetting = CType(programsettings.GetAllSettings(1, variables.CompID, variables.LocalBranchNo), String())
        ' When entry 101 is true and entry 218 is false, the two quantity boxes are locked. In
        ' every other combination, the item-transactions and supplier-cost tabs are hidden
        ' instead.
        If CBool(allFromCompanySetting(101)) = True And CBool(allFromCompanySetting(218)) = False Then
            txtAddQty.Enabled = False
            txtP_CurrentQty.Enabled = False

        Else
            HideTabPage(TabControlProducts.TabPages("TabP_ItemTransactions"))
            HideTabPage(TabControlProducts.TabPages("TabP_SuppliersCost"))

        End If

        If CBool(allFromCompanySetting(102)) = False Then
        End If

        Try
            Dim Dt_GetQty As New DataTable
            ' Store quantity is looked up only when a barcode is already present. The first
            ' returned row's P_Current_Qnty is used, and BCheckInMulte records whether any row was
            ' found.
            If txtP_Barcode.Text <> String.Empty Then
                Dt_GetQty = Product.getMultQTy(txtP_Barcode.Text, CInt(CmbStoreQty.SelectedValue), variables.CompID, variables.LocalBranchNo)
                If Dt_GetQty.Rows.Count > 0 Then
                    txtQtyStore.Text = Dt_GetQty.Rows(0).Item("P_Current_Qnty")
                    BCheckInMulte = True

                Else
                    txtQtyStore.Text = 0
                    BCheckInMulte = False
                End If
            End If

        Catch ex As Exception
            ' A failed lookup shows 0 but leaves BCheckInMulte at its previous value.
            txtQtyStore.Text = 0
        End Try

        Try

            ' ChangedDT is rebuilt on every load, so rows collected by an earlier load are
            ' dropped. Columns added by name alone are String-typed, so any numbers stored in it
            ' are held as text.
            ChangedDT = New DataTable
            ChangedDT.Columns.Add("Barcode")
            ChangedDT.Columns.Add("PCost")
            ChangedDT.Columns.Add("PriceSale")
            ChangedDT.Columns.Add("TaxPer")
            ChangedDT.Columns.Add("P_Current_Qnty")
            ChangedDT.Columns.Add("P_ID")
            ChangedDT.Columns.Add("Col_PADesc")
            ChangedDT.Columns.Add("Col_ValidPeriod1")
            ChangedDT.Columns.Add("Col_PriceSale2")
            ChangedDT.AcceptChanges()

        Catch ex As Exception

        End Try


        gModule.fillBranches(cmbBranches, variables.CompID, variables.LocalBranchNo, lbl_BranchD)
        cmbBranches.SelectedValue = variables.LocalBranchNo

        Btn_ExportToExcel.Visible = False
        Dim dt_Comp As DataSet = POSBuissnes.Company.GetCompanyInformations_ByID(variables.CompID)
        If dt_Comp.Tables(0).Rows.Count > 0 Then
            ' Company tax inclusion is read from column index 10 of the first company row. A value
            ' other than "True"/"False" makes CBool throw, because this step is not wrapped in a
            ' Try.
            CompanyIncludeTax = CBool(dt_Comp.Tables(0).Rows(0).Item(10).ToString)
        End If

        fillPrintingSettings()

        gModule.FillMainCategoryCombo(cmbMainCatName, CInt(cmbBranches.SelectedValue))
        ' The subcategory combo is filled only after the main-category combo, because it filters
        ' by the main combo's selected value.
        gModule.FillSubCategoryCombo(CInt(cmbMainCatName.SelectedValue), cmbSubCatName, variables.CompID, CInt(cmbBranches.SelectedValue), False)


        gModule.FillUnitCombo(cmbUnitName)
        gModule.FillTaxValueCombos(cmbTax)
        gModule.FillSupplierCombo(cmboMainSupplier)
        ' Fields start disabled here, and the tree is built only afterwards, so the tree reflects
        ' the branch chosen on the previous line.
        DisableControls()
        Load_TreeProducts()
        txtCompanyName.Text = Product.selectCompnayName()
        txtPhoneNo.Text = Product.selectCompnayPhoneNo()

        Try

            Dim dtScaleTypes As DataTable = Scales.SelectAll_ScaleSettings()
            Me.cmbScaleType.DataSource = dtScaleTypes
            Me.cmbScaleType.DisplayMember = "ScaleName"
            Me.cmbScaleType.ValueMember = "ClassType"
        Catch ex As Exception

        End Try

        '-------------------------------قراءة اعدادات النظام--------------------------
        '------------------------------------------------------------------------------
        User.FillSettingsOfProgram(DeleteHoldPassword, LetterInTheHold, PricesOfItemPreTax, TypeOfSystemIsRestaurant, ValueOfTaxInGeneral, DeliveryValue,
                               MaxPerOfDiscountInGeneral, sOpenCashPassword, DisplayCustomerScreen, DisplayCustomerScreenPositionX, DisplayCustomerScreenPositionY, CashPriterName, OpenCashType,
                               AllowOpenCash, EnableCustomerDisplayCOM1, DisplayMessagesMethod, EffectivenessCheckVersion, bckShowMsg, bckPass,
                               bckPath, GSShowPurch, DiscountOnCombo, PassDiscountOnCombo, ChangeSalePrice, PassChangeSalePrice, ComboDiscountRate,
                               ReplaceP1P2, ShowPrice2ItemCard, HideCurrQtyAndDiff, PrintHoldBuissnes, ChangeItemQty, ValidDate, CalDelValWithSalesReport, CalDelCostWithSalesReport,
                               ComName, SalePriceType, DeliveryTaxPer, FlavoreTaxPer, DeliveryCostTaxPer, ShowOrderSecreen, OrderXPosition, OrderYPosition, DirectPrintToA4, A4PrinterName,
                               ShowScaleItems, ReturnNoDays, ReturnFromInvoice, NoOfInvoiceCopys, ShowSearchFromBarcode, ActiveOfferPrice, NoOfItemsPerLine, ActiveSalesPoints,
                               CurancyPointCount, PointValue, ShownGroupInSalesInvoice, ActivePointFromItems, ActivePointFromTolals, CheckSysDate, StartTime, EndTime,
                               ShowQtyBtns, AutoBackup, ToTimeDate, ActiveBarcode, PrintHoldBuissnes, PrintInClose, PerformaPrintingType, SplitCustomerOrder, CloseInvoiceTableOrOrder,
                               ActivePrinters, ActiveScreens, SaveSalePrice, TakeAwayBtn, DeliveryBtn, PrintTowCopys, TagPrinterName, ReturnInvoiceByCasheir, PrintInvoiceValue, PrintShortReportInCloseCash, PrintShilfTagType,
                               ActiveEnter, bckAccPath, OrderInformationResolution, PointTransferingServer, AskNoOfVistors, PrintShortFirstReportInCloseCash, FormatDecimals)


        '---------------------------------------مدخلات الاصناف-------------------------------
        '------------------------------------------------------------------------------------

        If ReplaceP1P2 = True Then
            ' With ReplaceP1P2 on, these six controls all follow ShowPrice2ItemCard. Without it,
            ' only the price-2 label and price-3 box are forced visible, and the other four keep
            ' their designer visibility.
            lbl_Price2.Visible = ShowPrice2ItemCard
            txtp_Price3.Visible = ShowPrice2ItemCard
            lbl_Supplier.Visible = ShowPrice2ItemCard
            txtBulkQuantity.Visible = ShowPrice2ItemCard
            lbl_Store.Visible = ShowPrice2ItemCard
            txtBulkQuantity2.Visible = ShowPrice2ItemCard
        Else
            lbl_Price2.Visible = True
            txtp_Price3.Visible = True

        End If

        Try
            If Me.cmboMainSupplier.DataSource IsNot Nothing Then
                ' Clears the supplier selection so a new product starts with no main supplier. The
                ' DataSource check avoids setting an index on an unbound combo.
                Me.cmboMainSupplier.SelectedIndex = -1
            End If
        Catch ex As Exception

        End Try

        Try

            ' One DataTable is bound to three combos. Through the form's shared BindingContext,
            ' they share one current position, so a selection in one moves the other two.
            ' ComMainCategories below gets its own fetch and stays independent.
            Dim dt As DataTable = Store.SelectAll_MainCategoriesInformations(variables.CompID, CInt(cmbBranches.SelectedValue)).Tables(0)
            ComMainCategories2.DataSource = dt
            ddl_BarcodeMainCat.DataSource = dt
            ddl_MainCat.DataSource = dt

            If InterfaceArabic = InterfaceLanguage Then
                ComMainCategories2.DisplayMember = "Cat_ADesc"
                ddl_BarcodeMainCat.DisplayMember = "Cat_ADesc"
                ddl_MainCat.DisplayMember = "Cat_ADesc"
            Else
                ComMainCategories2.DisplayMember = "Cat_EDesc"
                ddl_BarcodeMainCat.DisplayMember = "Cat_EDesc"
                ddl_MainCat.DisplayMember = "Cat_EDesc"
            End If
            ComMainCategories2.ValueMember = "Cat_ID"
            ' Each of these three combos starts disabled while its matching checkbox is enabled.
            ' By contrast, ComCategories and ComMainCategories below have both their combo and
            ' checkbox disabled and unchecked.
            ComMainCategories2.Enabled = False
            CB_MainCategories2.Enabled = True

            ddl_BarcodeMainCat.ValueMember = "Cat_ID"
            ddl_BarcodeMainCat.Enabled = False
            CB_BarcodrMainCat.Enabled = True

            ddl_MainCat.ValueMember = "Cat_ID"
            ddl_MainCat.Enabled = False
            CB_MainCat.Enabled = True
        Catch ex As Exception

        End Try

        ' This fetch sits outside the Try, so a failure here ends the Load handler with an
        ' exception rather than being swallowed.
        Dim Dt_Subcategories As DataTable = Store.SelectAll_CategoriesInformations().Tables(0)
        Try
            Me.ComCategories.DataSource = Dt_Subcategories
            If InterfaceArabic = InterfaceLanguage Then
                ComCategories.DisplayMember = "Sub_Cat_ADesc"
            Else
                ComCategories.DisplayMember = "Sub_Cat_EDesc"
            End If

            Me.ComCategories.ValueMember = "Sub_Cat_ID"
            ComCategories.Enabled = False
            CB_Categories.Enabled = False
            CB_Categories.Checked = False
        Catch ex As Exception
        End Try
        Try

            Me.ComMainCategories.DataSource = Store.SelectAll_MainCategoriesInformations(variables.CompID, CInt(cmbBranches.SelectedValue)).Tables(0)
            If InterfaceArabic = InterfaceLanguage Then
                ComMainCategories.DisplayMember = "Cat_ADesc"
            Else
                ComMainCategories.DisplayMember = "Cat_EDesc"
            End If
            Me.ComMainCategories.ValueMember = "Cat_ID"
            ComMainCategories.Enabled = False
            CB_MainCategories.Enabled = False
            CB_MainCategories.Checked = False
        Catch ex As Exception

        End Try

        ' Each store combo gets a separate fetch of the same query. Because they do not share a
        ' list, choosing a store in one leaves the others unchanged.
        Me.cmbStore.DataSource = Store.GetAll_StoreInformations(variables.CompID, variables.LocalBranchNo).Tables(0)
        cmbAllStores.DataSource = Store.GetAll_StoreInformations(variables.CompID, variables.LocalBranchNo).Tables(0)
        cmbSuppliersStore.DataSource = Store.GetAll_StoreInformations(variables.CompID, variables.LocalBranchNo).Tables(0)
        '----------------------Inventory of all materials--------------------
        CmbStoreQty.DataSource = Store.SelectStorePur().Tables(0)

        If InterfaceArabic = InterfaceLanguage Then
            cmbStore.DisplayMember = "Store_AName"
            CmbStoreQty.DisplayMember = "Store_AName"
            cmbAllStores.DisplayMember = "Store_AName"
            cmbSuppliersStore.DisplayMember = "Store_AName"
        Else
            CmbStoreQty.DisplayMember = "Store_EName"
            cmbStore.DisplayMember = "Store_EName"
            cmbAllStores.DisplayMember = "Store_EName"
            cmbSuppliersStore.DisplayMember = "Store_EName"
        End If
        CmbStoreQty.ValueMember = "Store_ID"
        cmbStore.ValueMember = "Store_ID"
        cmbAllStores.ValueMember = "Store_ID"
        cmbSuppliersStore.ValueMember = "Store_ID"
        CB_Inventoryofallmaterials.Checked = False
        '-------------------------------
        '-----------------

        Try
            Dim DtbarcodePrint As DataSet
            DtbarcodePrint = User.GetUserPermissionInformations_ByID(CInt(My.Settings.UserId), variables.CompID, CInt(cmbBranches.SelectedValue))
            If DtbarcodePrint.Tables(0).Rows.Count > 0 Then
                ' A DBNull PrintBarcode value counts as False. Users with no barcode-print
                ' permission lose the barcode print tab, but a missing permission row leaves the
                ' tab shown.
                If IIf(IsDBNull(DtbarcodePrint.Tables(0).Rows(0).Item("PrintBarcode")), False, DtbarcodePrint.Tables(0).Rows(0).Item("PrintBarcode")) = False Then

                    HideTabPage(TabControlProducts.TabPages("barcodePrintOption"))
                End If
            End If

        Catch ex As Exception
        End Try

        Try
            ' AllowManufacturingQtyPermission is true when the query returns any row. If the query
            ' throws, Exit Sub skips every remaining step of the load, including the supplier and
            ' branch combos and the purchase-mode setup.
            Dim dtManufacturingQty As DataTable = User.GetIfUserAllowManufacturingQtyPermission(variables.CompID, CInt(cmbBranches.SelectedValue))
            If dtManufacturingQty.Rows.Count > 0 Then
                AllowManufacturingQtyPermission = True
            Else
                AllowManufacturingQtyPermission = False
            End If
        Catch ex As Exception
            Exit Sub
        End Try


        Dim DtSuppliers As DataTable = Supplier.GetAll_SupplierInformations("").Tables(0)

        Dim Drrow As DataRow
        ' A synthetic row with Sup_ID 0 is inserted at position 0 and labelled for all suppliers
        ' in the current language. Selecting index 0 therefore yields SelectedValue 0, for example
        ' when filtering by supplier.
        Drrow = DtSuppliers.NewRow()
        Drrow("Sup_ID") = 0
        If InterfaceArabic = InterfaceLanguage Then
            Drrow("Sup_Name") = "كافة الموردين"

        Else
            Drrow("Sup_Name") = "All Supplier"
        End If
        DtSuppliers.Rows.InsertAt(Drrow, 0)
        Me.cmbSuppliers.DataSource = DtSuppliers
        Me.cmbSuppliers.ValueMember = "Sup_ID"
        Me.cmbSuppliers.DisplayMember = "Sup_Name"
        Try
            Me.cmbSuppliers.SelectedIndex = 0
        Catch ex As Exception
        End Try
        ' The tree builder already cleared both sort checkboxes, and this line runs after it, so
        ' ID sorting ends up checked once loading finishes.
        CB_SortByID.Checked = True
        '--------------------------------
        Me.Cmb_FromStoreQty.DataSource = Store.GetAll_StoreInformations(variables.CompID, variables.LocalBranchNo).Tables(0)

        If InterfaceArabic = InterfaceLanguage Then

            Cmb_FromStoreQty.DisplayMember = "Store_AName"
        Else
            Cmb_FromStoreQty.DisplayMember = "Store_EName"
        End If
        Cmb_FromStoreQty.ValueMember = "Store_ID"
        '--------------------------------
        Me.Cmb_Branches.DataSource = POSBuissnes.Branchs.GetAll_BranchsInformations(variables.CompID)

        If InterfaceArabic = InterfaceLanguage Then

            Me.Cmb_Branches.DisplayMember = "BranchNameAr"
        Else
            Me.Cmb_Branches.DisplayMember = "BranchNameEn"
        End If
        Me.Cmb_Branches.ValueMember = "BranchNo"

        Try
            ' If SelectPurchaseStore throws, cmbStore keeps whatever selection binding gave it;
            ' the default of 1 is never applied.
            Dim IDPur As Integer = 1
            IDPur = POSBuissnes.Store.SelectPurchaseStore(variables.LocalBranchNo, variables.CompID)
            cmbStore.SelectedValue = IDPur
        Catch ex As Exception
        End Try

        ' Purchase mode takes one of two paths. For a new product, it runs the New handler, then
        ' fills the barcode, selects the first subcategory and focuses the Arabic name. For an
        ' existing barcode, it runs the Update handler and then loads that product.
        If IsPurchases Then
            If IsAddNew = True Then
                btnNew_Click(Nothing, Nothing)
                txtP_Barcode.Text = PurBarcode
                cmbSubCatName.SelectedIndex = 0
                txtP_AName.Select()
            Else

                btnUpdate_Click(Nothing, Nothing)
                txtP_Barcode.Text = PurBarcode
                If Trim(txtP_Barcode.Text) <> "" Then
                    GetProductInformations(Trim(txtP_Barcode.Text), "0", True)
                    ' An empty name after loading means no product was found. If the scale box is
                    ' checked, the scale-item barcode handler then runs with the Load event's own
                    ' sender and arguments.
                    If txtP_AName.Text.Trim = "" Then
                        If CB_scale.Checked Then

                            btn_BarcodItemM_Click(sender, e)
                        End If
                    End If
                    ' The serial number mirrors the barcode, and the save messages are hidden so
                    ' the user lands on price 1 ready to edit.
                    txtSrlNo.Text = txtP_Barcode.Text
                End If
                lbl_SaveDone.Visible = False
                lbl_AddAnotherProduct.Visible = False
                txtp_Price1.Select()

            End If
        End If

        NoDaysReminder = POSBuissnes.Security.ActivateOrNot()


        btn_ImportFromExcel.Visible = True

    End Sub
    ''' <summary>
    ''' Builds a three-level tree of main category, then subcategory, then the items returned per
    ''' pair, and stores each node's ID in its Tag. Nothing happens unless LoadTree is true;
    ''' otherwise the existing nodes are kept.
    ''' </summary>
    Private Sub Load_TreeProducts()
        Dim dsMainCat, dsSubCat, DsItems As DataSet
        Dim index, index1, index2 As Integer
        If LoadTree Then
            Me.TreeProduct.Nodes.Clear()
            dsMainCat = MainCategory.GetAll_MainCategoryInformations(variables.CompID, CType(cmbBranches.SelectedValue, Integer))
            For index = 0 To dsMainCat.Tables(0).Rows.Count - 1
                Dim MainCatNode As TreeNode
                If InterfaceLanguage = InterfaceArabic Then
                    MainCatNode = New TreeNode(dsMainCat.Tables(0).Rows(index).Item("Cat_ADesc").ToString)
                Else
                    MainCatNode = New TreeNode(dsMainCat.Tables(0).Rows(index).Item("Cat_EDesc").ToString)
                End If
                MainCatNode.Tag = dsMainCat.Tables(0).Rows(index).Item("Cat_ID").ToString
                ' Subcategories are fetched by the main category ID read from column 0, and the
                ' IDs are converted with CInt. This means one database call per main category plus
                ' one per subcategory.
                dsSubCat = SubCategory.GetSubCategoryInformations_ByMainCatID(CInt(dsMainCat.Tables(0).Rows(index).Item(0).ToString), variables.CompID, CType(cmbBranches.SelectedValue, Integer))
                For index1 = 0 To dsSubCat.Tables(0).Rows.Count - 1
                    Dim SubCatNode As TreeNode
                    If InterfaceLanguage = InterfaceArabic Then
                        ' Subcategory text comes from column 1 under the Arabic interface and
                        ' column 2 otherwise, and the Tag holds column 0.
                        SubCatNode = New TreeNode(dsSubCat.Tables(0).Rows(index1).Item(1).ToString)
                    Else
                        SubCatNode = New TreeNode(dsSubCat.Tables(0).Rows(index1).Item(2).ToString)
                    End If
                    SubCatNode.Tag = dsSubCat.Tables(0).Rows(index1).Item(0).ToString

                    ' Items are requested per main and subcategory pair. Item text uses column 3
                    ' under the Arabic interface and column 21 otherwise, and the Tag holds column
                    ' 0.
                    DsItems = Product.SelectTop1ProductInformations_ByDetailsID(CInt(dsMainCat.Tables(0).Rows(index).Item(0).ToString), CInt(dsSubCat.Tables(0).Rows(index1).Item(0).ToString), variables.CompID, CType(cmbBranches.SelectedValue, Integer))

                    For index2 = 0 To DsItems.Tables(0).Rows.Count - 1
                        Dim ItemNode As TreeNode
                        If InterfaceLanguage = InterfaceArabic Then
                            ItemNode = New TreeNode(DsItems.Tables(0).Rows(index2).Item(3).ToString)
                        Else
                            ItemNode = New TreeNode(DsItems.Tables(0).Rows(index2).Item(21).ToString)
                        End If
                        ItemNode.Tag = DsItems.Tables(0).Rows(index2).Item(0).ToString
                        SubCatNode.Nodes.Add(ItemNode)
                    Next
                    MainCatNode.Nodes.Add(SubCatNode)
                    MainCatNode.ForeColor = Color.BlueViolet
                Next
                TreeProduct.Nodes.Add(MainCatNode)

                ' The colour is set after the node is added. Folding depends on the total count:
                ' with 3 main categories every node is collapsed, and with exactly 1 it is
                ' expanded.
                MainCatNode.ForeColor = Color.Red
                If dsMainCat.Tables(0).Rows.Count > 1 Then
                    MainCatNode.Collapse()
                Else
                    MainCatNode.Expand()
                End If

            Next
            ' Both sort checkboxes are cleared after a rebuild, so no sort option appears active
            ' for the freshly built tree.
            CB_SortByDes.Checked = False
            CB_SortByID.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Maps the printer settings array onto checkboxes by position 0 to 7. Only "T" or "F" changes
    ''' a box, and any other value leaves it as it was.
    ''' </summary>
    Public Sub fillPrintingSettings()
        arrSettings = CType(Product.GetAllPrinterSettings(), String())

        If arrSettings(0).ToString() = "T" Then
            cb_PrintCompany.Checked = True
        ElseIf arrSettings(0).ToString() = "F" Then
            cb_PrintCompany.Checked = False
        End If
        ''---------------------------------------------------------------------

        If arrSettings(1).ToString() = "T" Then
            cb_PPrintBarcode.Checked = True
        ElseIf arrSettings(1).ToString() = "F" Then
            cb_PPrintBarcode.Checked = False
        End If

        '----------------------------------------------------------------------------------
        If arrSettings(2).ToString() = "T" Then
            cb_PrintCode.Checked = True
        ElseIf arrSettings(2).ToString() = "F" Then
            cb_PrintCode.Checked = False
        End If

        '----------------------------------------------------------------------------------
        If arrSettings(3).ToString() = "T" Then
            cb_PrintPhoneNo.Checked = True
        ElseIf arrSettings(3).ToString() = "F" Then
            cb_PrintPhoneNo.Checked = False
        End If
        '-----------------------------------------------
        If arrSettings(4).ToString() = "T" Then
            cb_PrintNote.Checked = True
        ElseIf arrSettings(4).ToString() = "F" Then
            cb_PrintNote.Checked = False
        End If

        '--------------------------------------------
        If arrSettings(5).ToString() = "T" Then
            cb_PrintOnSave.Checked = True
        ElseIf arrSettings(5).ToString() = "F" Then
            cb_PrintOnSave.Checked = False
        End If

        '--------------------------------------------------------------
        If arrSettings(6).ToString() = "T" Then
            cb_Price.Checked = True
        ElseIf arrSettings(6).ToString() = "F" Then
            cb_Price.Checked = False
        End If

        '----------------------------------------------------------------------
        If arrSettings(7).ToString() = "T" Then
            cb_PName.Checked = True
        ElseIf arrSettings(7).ToString() = "F" Then
            cb_PName.Checked = False
        End If
        '--------------------------------------------------------------------

        If arrSettings(8).ToString() = "T" Then
            ' Positions 8 and 9 only act on "T". If both are "T", position 9 runs last and A4
            ' wins; if neither is, the radio buttons keep their current state.
            RB_A10.Checked = True
            RB_A4.Checked = False
        End If
        '--------------------------------------------------------------------

        If arrSettings(9).ToString() = "T" Then
            RB_A4.Checked = True
            RB_A10.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Restores the main category, subcategory, tax and unit from the first last-values row,
    ''' columns 1 to 4. An empty result leaves all four untouched.
    ''' </summary>
    Private Sub GetLastValueData()
        Dim dsLastValues As DataSet = LastValue.GetLastValues()
        If dsLastValues.Tables(0).Rows.Count > 0 Then
            ' The main category is set before the subcategory. CInt or CDbl throw on non-numeric
            ' text, and nothing here catches that.
            cmbMainCatName.SelectedValue = CInt(dsLastValues.Tables(0).Rows(0).Item(1).ToString())
            cmbSubCatName.SelectedValue = CInt(dsLastValues.Tables(0).Rows(0).Item(2).ToString())
            ' Tax is written as text via CDbl rather than by SelectedValue, so the combo shows the
            ' number in the current culture's format.
            cmbTax.Text = CDbl(dsLastValues.Tables(0).Rows(0).Item(3).ToString())
            cmbUnitName.SelectedValue = CInt(dsLastValues.Tables(0).Rows(0).Item(4).ToString())
        End If
    End Sub

End Class
