Partial Class frm_Products
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Products))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle55 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle56 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.ComboBox9 = New System.Windows.Forms.ComboBox()
        Me.ComboBox10 = New System.Windows.Forms.ComboBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TreeProduct = New System.Windows.Forms.TreeView()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox11 = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Btn_ExpendTree = New System.Windows.Forms.Button()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.CB_SortByDes = New System.Windows.Forms.CheckBox()
        Me.CB_SortByID = New System.Windows.Forms.CheckBox()
        Me.btn_StripNew = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripUpdate = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripRefresh = New System.Windows.Forms.ToolStripButton()
        Me.btn_StripSearch = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.SearchItem = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.btn_Keyboard1 = New System.Windows.Forms.ToolStripButton()
        Me.btn_StripExit = New System.Windows.Forms.ToolStripButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.lbl_BranchD = New System.Windows.Forms.LinkLabel()
        Me.cmbBranches = New System.Windows.Forms.ComboBox()
        Me.TabControlProducts = New System.Windows.Forms.TabControl()
        Me.TabP_MainInfo = New System.Windows.Forms.TabPage()
        Me.btn_SaveAllBranches = New System.Windows.Forms.Button()
        Me.lbl_Price2 = New System.Windows.Forms.Label()
        Me.txtp_Price3 = New System.Windows.Forms.TextBox()
        Me.cb_RequestID = New System.Windows.Forms.CheckBox()
        Me.cb_EBT = New System.Windows.Forms.CheckBox()
        Me.Btn_TakeClip = New System.Windows.Forms.Button()
        Me.Btn_TakePicture = New System.Windows.Forms.Button()
        Me.Btn_AdditionBarcode = New System.Windows.Forms.Button()
        Me.dtp_DateDayCount = New System.Windows.Forms.MaskedTextBox()
        Me.lbl_Exxpiarydate = New System.Windows.Forms.Label()
        Me.Btn_TransQtyStore = New System.Windows.Forms.Button()
        Me.Btn_BarcodeNo = New System.Windows.Forms.Button()
        Me.txtP_Barcode = New System.Windows.Forms.TextBox()
        Me.lbl_QtyJomla2 = New System.Windows.Forms.Label()
        Me.lbl_AddQty = New System.Windows.Forms.Label()
        Me.txtQtyStore = New System.Windows.Forms.TextBox()
        Me.CmbStoreQty = New System.Windows.Forms.ComboBox()
        Me.btn_Seiral = New System.Windows.Forms.Button()
        Me.Btn_AntiProducts = New System.Windows.Forms.Button()
        Me.Btn_Alternative = New System.Windows.Forms.Button()
        Me.CB_EnterSerial = New System.Windows.Forms.CheckBox()
        Me.CB_PrintLabel = New System.Windows.Forms.CheckBox()
        Me.btn_SaveQty = New System.Windows.Forms.Button()
        Me.cmboMainSupplier = New System.Windows.Forms.ComboBox()
        Me.lbl_QtyStore = New System.Windows.Forms.Label()
        Me.CB_Expenses = New System.Windows.Forms.CheckBox()
        Me.lbl_ImageScreenShow = New System.Windows.Forms.Label()
        Me.imgDisplayScreen = New System.Windows.Forms.PictureBox()
        Me.btn_DeleteDisplayScreenImage = New System.Windows.Forms.Button()
        Me.btn_DisplayScreen = New System.Windows.Forms.Button()
        Me.txtDisplayScreenPathcc = New System.Windows.Forms.TextBox()
        Me.lbl_QtyJomla = New System.Windows.Forms.Label()
        Me.CB_RelatedItems = New System.Windows.Forms.CheckBox()
        Me.txtAddQty = New System.Windows.Forms.TextBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.txtBulkQuantity2 = New System.Windows.Forms.TextBox()
        Me.btn_AutoGenarateBarcode = New System.Windows.Forms.Button()
        Me.lbl_Supplier = New System.Windows.Forms.Label()
        Me.txtBulkQuantity = New System.Windows.Forms.TextBox()
        Me.btn_BarcodItemM = New System.Windows.Forms.Button()
        Me.lbl_Cost = New System.Windows.Forms.Label()
        Me.txtCost = New System.Windows.Forms.TextBox()
        Me.btn_DeleteLogo = New System.Windows.Forms.Button()
        Me.BarcodeTest = New System.Windows.Forms.TextBox()
        Me.lbl_ButtonImage = New System.Windows.Forms.Label()
        Me.imgItem = New System.Windows.Forms.PictureBox()
        Me.Btn_SelectLogo = New System.Windows.Forms.Button()
        Me.txtLogoPath = New System.Windows.Forms.TextBox()
        Me.ll_SubCat = New System.Windows.Forms.LinkLabel()
        Me.ll_MainCat = New System.Windows.Forms.LinkLabel()
        Me.lbl_EnItemDesc = New System.Windows.Forms.Label()
        Me.txtP_EDesc = New System.Windows.Forms.TextBox()
        Me.CB_scale = New System.Windows.Forms.CheckBox()
        Me.txtUnitNo = New System.Windows.Forms.TextBox()
        Me.lbl_Unit = New System.Windows.Forms.Label()
        Me.cmbUnitName = New System.Windows.Forms.ComboBox()
        Me.lbl_AddAnotherProduct = New System.Windows.Forms.Label()
        Me.lbl_SaveDone = New System.Windows.Forms.Label()
        Me.cmbTax = New System.Windows.Forms.ComboBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.lbl_Tax = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtMainCatNo = New System.Windows.Forms.TextBox()
        Me.txtSubCatNo = New System.Windows.Forms.TextBox()
        Me.txtStoreNo = New System.Windows.Forms.TextBox()
        Me.lbl_StoreA = New System.Windows.Forms.Label()
        Me.cmbStoreName = New System.Windows.Forms.ComboBox()
        Me.cmbMainCatName = New System.Windows.Forms.ComboBox()
        Me.cmbSubCatName = New System.Windows.Forms.ComboBox()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.btn_SaveNext = New System.Windows.Forms.Button()
        Me.lbl_CurrentCount = New System.Windows.Forms.Label()
        Me.txtP_CurrentQty = New System.Windows.Forms.TextBox()
        Me.lbl_BarcodeNo = New System.Windows.Forms.Label()
        Me.lbl_ArItemDesc = New System.Windows.Forms.Label()
        Me.lbl_ItemNo = New System.Windows.Forms.Label()
        Me.txtP_AName = New System.Windows.Forms.TextBox()
        Me.txtP_No = New System.Windows.Forms.TextBox()
        Me.txtp_Price1 = New System.Windows.Forms.TextBox()
        Me.lbl_Price1 = New System.Windows.Forms.Label()
        Me.txtp_Price2 = New System.Windows.Forms.TextBox()
        Me.lbl_Price3 = New System.Windows.Forms.Label()
        Me.lbl_Store = New System.Windows.Forms.Label()
        Me.cmbScaleClass = New System.Windows.Forms.ComboBox()
        Me.TabP_Details = New System.Windows.Forms.TabPage()
        Me.CB_QtyLessThanZero = New System.Windows.Forms.CheckBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.lbl_ValidPeriod = New System.Windows.Forms.Label()
        Me.txtValidPeriod = New System.Windows.Forms.TextBox()
        Me.lbl_Note = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.CB_Isvisible = New System.Windows.Forms.CheckBox()
        Me.CB_IsActive = New System.Windows.Forms.CheckBox()
        Me.lbl_Discount = New System.Windows.Forms.Label()
        Me.txtDiscount = New System.Windows.Forms.TextBox()
        Me.lbl_Service = New System.Windows.Forms.Label()
        Me.txtService = New System.Windows.Forms.TextBox()
        Me.lbl_UpperDiscount = New System.Windows.Forms.Label()
        Me.txtUpperDiscount = New System.Windows.Forms.TextBox()
        Me.lbl_LowestCost = New System.Windows.Forms.Label()
        Me.txtLowestCost = New System.Windows.Forms.TextBox()
        Me.lbl_HeightCost = New System.Windows.Forms.Label()
        Me.txtHeightCost = New System.Windows.Forms.TextBox()
        Me.lbl_LastCost = New System.Windows.Forms.Label()
        Me.txtLastCost = New System.Windows.Forms.TextBox()
        Me.lbl_FirstCost = New System.Windows.Forms.Label()
        Me.txtFirstCost = New System.Windows.Forms.TextBox()
        Me.lbl_pPoints = New System.Windows.Forms.Label()
        Me.txtpPoints = New System.Windows.Forms.TextBox()
        Me.lbl_Price2vvvv = New System.Windows.Forms.Label()
        Me.txtp_Price2vvvv = New System.Windows.Forms.TextBox()
        Me.lbl_SellLinmit = New System.Windows.Forms.Label()
        Me.txtSellLinmit = New System.Windows.Forms.TextBox()
        Me.lbl_BalanceStartQty = New System.Windows.Forms.Label()
        Me.txtStartQty = New System.Windows.Forms.TextBox()
        Me.lbl_DetailsItemNo = New System.Windows.Forms.Label()
        Me.txtSrlNo = New System.Windows.Forms.TextBox()
        Me.lbl_MinQty = New System.Windows.Forms.Label()
        Me.txtMinQty = New System.Windows.Forms.TextBox()
        Me.lbl_MaxQty = New System.Windows.Forms.Label()
        Me.txtMaxQty = New System.Windows.Forms.TextBox()
        Me.TabP_ItemBalance = New System.Windows.Forms.TabPage()
        Me.lbl_DescriptionItemBalance = New System.Windows.Forms.Label()
        Me.lbl_BarcodeItemBalance = New System.Windows.Forms.Label()
        Me.txtBarcodeItemBalance = New System.Windows.Forms.TextBox()
        Me.txtDescriptionItemBalance = New System.Windows.Forms.TextBox()
        Me.gv_ItemBalance = New System.Windows.Forms.DataGridView()
        Me.Col_StoreName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Store_EName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Qty1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Btn_RunItemBalance = New System.Windows.Forms.Button()
        Me.TabP_ScaleItems = New System.Windows.Forms.TabPage()
        Me.btn_Filter = New System.Windows.Forms.Button()
        Me.CB_MainCat = New System.Windows.Forms.CheckBox()
        Me.ddl_MainCat = New System.Windows.Forms.ComboBox()
        Me.CB_SubCat = New System.Windows.Forms.CheckBox()
        Me.ddl_SubCat = New System.Windows.Forms.ComboBox()
        Me.cmbScaleType = New System.Windows.Forms.ComboBox()
        Me.gvScaleItem = New System.Windows.Forms.DataGridView()
        Me.Col_ADsec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_EDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValidPeriod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_SaleProduct = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Unit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Barcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IsScale = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unit_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_UnitADesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unit_EDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TaxValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_CatID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_GroupName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_DirectKey = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnExportScaleItems = New System.Windows.Forms.Button()
        Me.lbl_ScaleType = New System.Windows.Forms.Label()
        Me.btn_RefreshList = New System.Windows.Forms.Button()
        Me.TabP_barcodePrintOption = New System.Windows.Forms.TabPage()
        Me.GB_AF62 = New System.Windows.Forms.GroupBox()
        Me.lbl_EndDate = New System.Windows.Forms.Label()
        Me.lbl_ItemName = New System.Windows.Forms.Label()
        Me.Txt_ItemName = New System.Windows.Forms.TextBox()
        Me.lbl_CuntryBorn = New System.Windows.Forms.Label()
        Me.txt_CuntryBorn = New System.Windows.Forms.TextBox()
        Me.lbl_StartDate = New System.Windows.Forms.Label()
        Me.mtb_StartDate = New System.Windows.Forms.MaskedTextBox()
        Me.btn_print4f6 = New System.Windows.Forms.Button()
        Me.mtb_EndDate = New System.Windows.Forms.MaskedTextBox()
        Me.GB_PrintShliftBarcode = New System.Windows.Forms.GroupBox()
        Me.btn_PrintShilfTag = New System.Windows.Forms.Button()
        Me.CB_BarcodrMainCat = New System.Windows.Forms.CheckBox()
        Me.ddl_BarcodeMainCat = New System.Windows.Forms.ComboBox()
        Me.Btn_PrintBarcodeQty = New System.Windows.Forms.Button()
        Me.Btn_PrintBarcodeQtyGenerate = New System.Windows.Forms.Button()
        Me.ddl_BarcodeSubCat = New System.Windows.Forms.ComboBox()
        Me.CB_BarcodeSubCat = New System.Windows.Forms.CheckBox()
        Me.GB_4F6 = New System.Windows.Forms.GroupBox()
        Me.btn_PrintBarcode2 = New System.Windows.Forms.Button()
        Me.txtP_No1 = New System.Windows.Forms.TextBox()
        Me.lbl_No1 = New System.Windows.Forms.Label()
        Me.btn_SaveBarcodeOption = New System.Windows.Forms.Button()
        Me.RB_A10 = New System.Windows.Forms.RadioButton()
        Me.RB_ShilfTag = New System.Windows.Forms.RadioButton()
        Me.RB_A4 = New System.Windows.Forms.RadioButton()
        Me.txtQtyPrint = New System.Windows.Forms.TextBox()
        Me.lbl_Printer = New System.Windows.Forms.Label()
        Me.lbl_QtyPrint = New System.Windows.Forms.Label()
        Me.cb_PrintOnSave = New System.Windows.Forms.CheckBox()
        Me.txtNote = New System.Windows.Forms.TextBox()
        Me.cb_PrintNote = New System.Windows.Forms.CheckBox()
        Me.txtPhoneNo = New System.Windows.Forms.TextBox()
        Me.cb_PrintPhoneNo = New System.Windows.Forms.CheckBox()
        Me.cb_PrintCode = New System.Windows.Forms.CheckBox()
        Me.cb_PPrintBarcode = New System.Windows.Forms.CheckBox()
        Me.cb_Price = New System.Windows.Forms.CheckBox()
        Me.cb_PName = New System.Windows.Forms.CheckBox()
        Me.txtCompanyName = New System.Windows.Forms.TextBox()
        Me.cb_PrintCompany = New System.Windows.Forms.CheckBox()
        Me.txtP_EDesc1 = New System.Windows.Forms.TextBox()
        Me.lbl_EDesc1 = New System.Windows.Forms.Label()
        Me.TabP_Cost = New System.Windows.Forms.TabPage()
        Me.lbl_Warehouse = New System.Windows.Forms.Label()
        Me.Cmb_FromStoreQty = New System.Windows.Forms.ComboBox()
        Me.cmbSuppliers = New System.Windows.Forms.ComboBox()
        Me.lbl_Supplier1 = New System.Windows.Forms.Label()
        Me.Btn_ExportToExcel = New System.Windows.Forms.Button()
        Me.CB_MainCategories2 = New System.Windows.Forms.CheckBox()
        Me.ComMainCategories2 = New System.Windows.Forms.ComboBox()
        Me.CB_ComCategories = New System.Windows.Forms.CheckBox()
        Me.ComCategories2 = New System.Windows.Forms.ComboBox()
        Me.CB_Barcode = New System.Windows.Forms.CheckBox()
        Me.txt_brcode = New System.Windows.Forms.TextBox()
        Me.CB_ShowZeroQty = New System.Windows.Forms.CheckBox()
        Me.gvCostProduct = New System.Windows.Forms.DataGridView()
        Me.Col_CostBarcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_PADesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Sub2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_CurrentQnty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_PCost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_PriceSale1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_PriceSale2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Totalprofit1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_TaxPer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.P_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ValidPeriod1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sub_CatEDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.dtpStartDate = New System.Windows.Forms.DateTimePicker()
        Me.dtpEndDate = New System.Windows.Forms.DateTimePicker()
        Me.cb_ReplaceProducts = New System.Windows.Forms.CheckBox()
        Me.btn_ImportFromExcel = New System.Windows.Forms.Button()
        Me.Cmb_Branches = New System.Windows.Forms.ComboBox()
        Me.Btn_UpdateAll = New System.Windows.Forms.Button()
        Me.Btn_Show = New System.Windows.Forms.Button()
        Me.lbl_TotalCost = New System.Windows.Forms.Label()
        Me.lblTotalCoat = New System.Windows.Forms.Label()
        Me.lbl_ToDate = New System.Windows.Forms.Label()
        Me.lbl_ItemsCount = New System.Windows.Forms.Label()
        Me.lbl_FromDate = New System.Windows.Forms.Label()
        Me.lblTotalSalePrice = New System.Windows.Forms.Label()
        Me.dtp_ToDate = New System.Windows.Forms.DateTimePicker()
        Me.lbl_PriceSale = New System.Windows.Forms.Label()
        Me.dtp_FromDate = New System.Windows.Forms.DateTimePicker()
        Me.lblTotalProfit = New System.Windows.Forms.Label()
        Me.Btn_ExpiaryDateRep = New System.Windows.Forms.Button()
        Me.btn_SaveChange = New System.Windows.Forms.Button()
        Me.btn_DeleteZeroCost = New System.Windows.Forms.Button()
        Me.btn_DeleteZeroQuantity = New System.Windows.Forms.Button()
        Me.Btn_SupplierCost = New System.Windows.Forms.Button()
        Me.btn_ExportToExcel2 = New System.Windows.Forms.Button()
        Me.Btn_Show2 = New System.Windows.Forms.Button()
        Me.Btn_Excel = New System.Windows.Forms.Button()
        Me.Btn_ItemsTrans = New System.Windows.Forms.Button()
        Me.CB_UpdateOld = New System.Windows.Forms.CheckBox()
        Me.Btn_EditPriceByCost = New System.Windows.Forms.Button()
        Me.lbl_TotalProfitVirual = New System.Windows.Forms.Label()
        Me.lbQnty = New System.Windows.Forms.Label()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.lblTotalSalePrice2 = New System.Windows.Forms.Label()
        Me.lbl_Qty1 = New System.Windows.Forms.Label()
        Me.lbl_PriceSaleJomla = New System.Windows.Forms.Label()
        Me.TabP_StockTaking = New System.Windows.Forms.TabPage()
        Me.Cb_EditStartBalance = New System.Windows.Forms.CheckBox()
        Me.Total = New System.Windows.Forms.Label()
        Me.CB_MainCategories = New System.Windows.Forms.CheckBox()
        Me.ComMainCategories = New System.Windows.Forms.ComboBox()
        Me.CB_Categories = New System.Windows.Forms.CheckBox()
        Me.ComCategories = New System.Windows.Forms.ComboBox()
        Me.lbl_Store1 = New System.Windows.Forms.Label()
        Me.cmbAllStores = New System.Windows.Forms.ComboBox()
        Me.btn_Add = New System.Windows.Forms.Button()
        Me.CB_Inventoryofallmaterials = New System.Windows.Forms.CheckBox()
        Me.txtCurrentQuantity = New System.Windows.Forms.TextBox()
        Me.lbl_Qty3 = New System.Windows.Forms.Label()
        Me.txtSearchBarcod = New System.Windows.Forms.TextBox()
        Me.lbl_Barcode3 = New System.Windows.Forms.Label()
        Me.gvInventoryProduct = New System.Windows.Forms.DataGridView()
        Me.Col_Barcod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ADesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Cost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_JardCurrentQnty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ActualQuantity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_differenceQuantity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_DifferenceCost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Categories = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_StartQty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sub1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_CostBalance = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PriceSale2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.lbl_ActQtyTotal = New System.Windows.Forms.Label()
        Me.Btn_PrintA4 = New System.Windows.Forms.Button()
        Me.Btn_Save = New System.Windows.Forms.Button()
        Me.lblCountItems = New System.Windows.Forms.Label()
        Me.lbl_CostT = New System.Windows.Forms.Label()
        Me.lblDiffrentQty = New System.Windows.Forms.Label()
        Me.lbl_ItemCount = New System.Windows.Forms.Label()
        Me.lbl_BalancCostTotal = New System.Windows.Forms.Label()
        Me.lblNewQty = New System.Windows.Forms.Label()
        Me.lbl_DifQtyTotal = New System.Windows.Forms.Label()
        Me.lblCurr = New System.Windows.Forms.Label()
        Me.Btn_Calc = New System.Windows.Forms.Button()
        Me.lbl_Curr = New System.Windows.Forms.Label()
        Me.btn_PrintByCat = New System.Windows.Forms.Button()
        Me.Btn_Print = New System.Windows.Forms.Button()
        Me.TabP_ItemTransactions = New System.Windows.Forms.TabPage()
        Me.Btn_UpdateQtyByPur = New System.Windows.Forms.Button()
        Me.cmbStore = New System.Windows.Forms.ComboBox()
        Me.txtBeginBalance = New System.Windows.Forms.TextBox()
        Me.lbl_StartBalanceDays = New System.Windows.Forms.Label()
        Me.lbl_FromDate1 = New System.Windows.Forms.Label()
        Me.lbl_ToDate1 = New System.Windows.Forms.Label()
        Me.lbl_TransItemDesc = New System.Windows.Forms.Label()
        Me.lbl_BarcodeItem = New System.Windows.Forms.Label()
        Me.lbl_TransStore = New System.Windows.Forms.Label()
        Me.txtItemNo = New System.Windows.Forms.TextBox()
        Me.txtItemName = New System.Windows.Forms.TextBox()
        Me.gvItemTransactions = New System.Windows.Forms.DataGridView()
        Me.EnDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_TransType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_TransNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_TransDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_TransQty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_TransValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Balance = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ShowQty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_RunRpt = New System.Windows.Forms.Button()
        Me.TabP_SuppliersCost = New System.Windows.Forms.TabPage()
        Me.dtpFromDate = New System.Windows.Forms.DateTimePicker()
        Me.dtpToDate = New System.Windows.Forms.DateTimePicker()
        Me.txtMaxCost = New System.Windows.Forms.TextBox()
        Me.txtMinCost = New System.Windows.Forms.TextBox()
        Me.txtSupplierComLastCost = New System.Windows.Forms.TextBox()
        Me.cmbSuppliersStore = New System.Windows.Forms.ComboBox()
        Me.txtSupplierComItemDesc = New System.Windows.Forms.TextBox()
        Me.lbl_SuppStore = New System.Windows.Forms.Label()
        Me.lbl_SuppFromDate = New System.Windows.Forms.Label()
        Me.lbl_SuppToDate = New System.Windows.Forms.Label()
        Me.gvSuppliersCompare = New System.Windows.Forms.DataGridView()
        Me.ItemNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_SupName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_PurchasesDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ItemCost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LowerCost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HeightCost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lastcost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lbl_SuppUpperCost = New System.Windows.Forms.Label()
        Me.lbl_SuppLowerCost = New System.Windows.Forms.Label()
        Me.lbl_SuppLastCost = New System.Windows.Forms.Label()
        Me.lbl_SuppBarcode = New System.Windows.Forms.Label()
        Me.lbl_SuppItemDesc = New System.Windows.Forms.Label()
        Me.txtSupplierComItemNo = New System.Windows.Forms.TextBox()
        Me.btn_RunCompare = New System.Windows.Forms.Button()
        Me.AnimationTimer = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialogImport = New System.Windows.Forms.OpenFileDialog()
        Me.BackgroundWorker_Import = New System.ComponentModel.BackgroundWorker()
        Me.ToolStrip2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabControlProducts.SuspendLayout()
        Me.TabP_MainInfo.SuspendLayout()
        CType(Me.imgDisplayScreen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabP_Details.SuspendLayout()
        Me.TabP_ItemBalance.SuspendLayout()
        CType(Me.gv_ItemBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabP_ScaleItems.SuspendLayout()
        CType(Me.gvScaleItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabP_barcodePrintOption.SuspendLayout()
        Me.GB_AF62.SuspendLayout()
        Me.GB_PrintShliftBarcode.SuspendLayout()
        Me.GB_4F6.SuspendLayout()
        Me.TabP_Cost.SuspendLayout()
        CType(Me.gvCostProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.TabP_StockTaking.SuspendLayout()
        CType(Me.gvInventoryProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.TabP_ItemTransactions.SuspendLayout()
        CType(Me.gvItemTransactions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabP_SuppliersCost.SuspendLayout()
        CType(Me.gvSuppliersCompare, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Label16.Name = "Label16"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Label17.Name = "Label17"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Label18.Name = "Label18"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Label19.Name = "Label19"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Label20.Name = "Label20"
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Label21.Name = "Label21"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Label22.Name = "Label22"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Label23.Name = "Label23"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Label24.Name = "Label24"
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Label25.Name = "Label25"
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Label26.Name = "Label26"
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Label27.Name = "Label27"
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Label28.Name = "Label28"
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Label29.Name = "Label29"
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Label30.Name = "Label30"
        '
        'ComboBox4
        '
        Me.ComboBox4.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox4, "ComboBox4")
        Me.ComboBox4.Name = "ComboBox4"
        '
        'ComboBox5
        '
        Me.ComboBox5.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox5, "ComboBox5")
        Me.ComboBox5.Name = "ComboBox5"
        '
        'ComboBox6
        '
        Me.ComboBox6.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox6, "ComboBox6")
        Me.ComboBox6.Name = "ComboBox6"
        '
        'ComboBox7
        '
        Me.ComboBox7.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox7, "ComboBox7")
        Me.ComboBox7.Name = "ComboBox7"
        '
        'ComboBox8
        '
        Me.ComboBox8.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox8, "ComboBox8")
        Me.ComboBox8.Name = "ComboBox8"
        '
        'ComboBox9
        '
        Me.ComboBox9.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox9, "ComboBox9")
        Me.ComboBox9.Name = "ComboBox9"
        '
        'ComboBox10
        '
        Me.ComboBox10.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox10, "ComboBox10")
        Me.ComboBox10.Name = "ComboBox10"
        '
        'TextBox6
        '
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox6, "TextBox6")
        Me.TextBox6.Name = "TextBox6"
        '
        'TextBox7
        '
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox7, "TextBox7")
        Me.TextBox7.Name = "TextBox7"
        '
        'TextBox8
        '
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox8, "TextBox8")
        Me.TextBox8.Name = "TextBox8"
        '
        'TextBox9
        '
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox9, "TextBox9")
        Me.TextBox9.Name = "TextBox9"
        '
        'TextBox10
        '
        Me.TextBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox10, "TextBox10")
        Me.TextBox10.Name = "TextBox10"
        '
        'TextBox11
        '
        Me.TextBox11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox11, "TextBox11")
        Me.TextBox11.Name = "TextBox11"
        '
        'TextBox12
        '
        Me.TextBox12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox12, "TextBox12")
        Me.TextBox12.Name = "TextBox12"
        '
        'TextBox13
        '
        Me.TextBox13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox13, "TextBox13")
        Me.TextBox13.Name = "TextBox13"
        '
        'TextBox14
        '
        Me.TextBox14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox14, "TextBox14")
        Me.TextBox14.Name = "TextBox14"
        '
        'TextBox15
        '
        Me.TextBox15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox15, "TextBox15")
        Me.TextBox15.Name = "TextBox15"
        '
        'TreeProduct
        '
        resources.ApplyResources(Me.TreeProduct, "TreeProduct")
        Me.TreeProduct.ImageKey = My.Resources.EnResources.CreditLimit
        Me.TreeProduct.Name = "TreeProduct"
        Me.TreeProduct.SelectedImageKey = My.Resources.EnResources.CreditLimit
        Me.TreeProduct.TabStop = False
        '
        'Label39
        '
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Label39.Name = "Label39"
        '
        'ComboBox1
        '
        resources.ApplyResources(Me.ComboBox1, "ComboBox1")
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Name = "ComboBox1"
        '
        'Label40
        '
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Label40.Name = "Label40"
        '
        'Label41
        '
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Label41.Name = "Label41"
        '
        'GroupBox2
        '
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.Name = "TextBox1"
        '
        'TextBox2
        '
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox2, "TextBox2")
        Me.TextBox2.Name = "TextBox2"
        '
        'TextBox3
        '
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox3, "TextBox3")
        Me.TextBox3.Name = "TextBox3"
        '
        'Label42
        '
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Label42.Name = "Label42"
        '
        'Label43
        '
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Label43.Name = "Label43"
        '
        'Label44
        '
        resources.ApplyResources(Me.Label44, "Label44")
        Me.Label44.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Label44.Name = "Label44"
        '
        'ComboBox2
        '
        resources.ApplyResources(Me.ComboBox2, "ComboBox2")
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Name = "ComboBox2"
        '
        'ComboBox3
        '
        resources.ApplyResources(Me.ComboBox3, "ComboBox3")
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Name = "ComboBox3"
        '
        'ComboBox11
        '
        resources.ApplyResources(Me.ComboBox11, "ComboBox11")
        Me.ComboBox11.FormattingEnabled = True
        Me.ComboBox11.Name = "ComboBox11"
        '
        'Button1
        '
        Me.Button1.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.Button2, "Button2")
        Me.Button2.Name = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label45
        '
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Label45.Name = "Label45"
        '
        'TextBox4
        '
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox4, "TextBox4")
        Me.TextBox4.Name = "TextBox4"
        '
        'Label46
        '
        resources.ApplyResources(Me.Label46, "Label46")
        Me.Label46.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Label46.Name = "Label46"
        '
        'Label47
        '
        resources.ApplyResources(Me.Label47, "Label47")
        Me.Label47.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Label47.Name = "Label47"
        '
        'Label48
        '
        resources.ApplyResources(Me.Label48, "Label48")
        Me.Label48.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Label48.Name = "Label48"
        '
        'Label49
        '
        resources.ApplyResources(Me.Label49, "Label49")
        Me.Label49.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Label49.Name = "Label49"
        '
        'TextBox5
        '
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox5, "TextBox5")
        Me.TextBox5.Name = "TextBox5"
        '
        'TextBox16
        '
        Me.TextBox16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox16, "TextBox16")
        Me.TextBox16.Name = "TextBox16"
        '
        'TextBox17
        '
        Me.TextBox17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox17, "TextBox17")
        Me.TextBox17.Name = "TextBox17"
        '
        'TextBox18
        '
        Me.TextBox18.BackColor = System.Drawing.Color.White
        Me.TextBox18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox18, "TextBox18")
        Me.TextBox18.Name = "TextBox18"
        '
        'Btn_ExpendTree
        '
        resources.ApplyResources(Me.Btn_ExpendTree, "Btn_ExpendTree")
        Me.Btn_ExpendTree.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Btn_ExpendTree.Name = "Btn_ExpendTree"
        Me.Btn_ExpendTree.UseVisualStyleBackColor = True
        '
        'SaveFileDialog
        '
        Me.SaveFileDialog.Title = My.Resources.EnResources.CreditLimit
        '
        'CB_SortByDes
        '
        resources.ApplyResources(Me.CB_SortByDes, "CB_SortByDes")
        Me.CB_SortByDes.ImageKey = My.Resources.EnResources.CreditLimit
        Me.CB_SortByDes.Name = "CB_SortByDes"
        Me.CB_SortByDes.UseVisualStyleBackColor = True
        '
        'CB_SortByID
        '
        resources.ApplyResources(Me.CB_SortByID, "CB_SortByID")
        Me.CB_SortByID.Checked = True
        Me.CB_SortByID.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_SortByID.ImageKey = My.Resources.EnResources.CreditLimit
        Me.CB_SortByID.Name = "CB_SortByID"
        Me.CB_SortByID.UseVisualStyleBackColor = True
        '
        'btn_StripNew
        '
        Me.btn_StripNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripNew, "btn_StripNew")
        Me.btn_StripNew.Name = "btn_StripNew"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        resources.ApplyResources(Me.ToolStripSeparator9, "ToolStripSeparator9")
        '
        'btn_StripUpdate
        '
        Me.btn_StripUpdate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripUpdate, "btn_StripUpdate")
        Me.btn_StripUpdate.Name = "btn_StripUpdate"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        resources.ApplyResources(Me.ToolStripSeparator10, "ToolStripSeparator10")
        '
        'btn_StripDelete
        '
        Me.btn_StripDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripDelete, "btn_StripDelete")
        Me.btn_StripDelete.Name = "btn_StripDelete"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        resources.ApplyResources(Me.ToolStripSeparator11, "ToolStripSeparator11")
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        resources.ApplyResources(Me.ToolStripSeparator12, "ToolStripSeparator12")
        '
        'btn_StripSave
        '
        Me.btn_StripSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripSave, "btn_StripSave")
        Me.btn_StripSave.Name = "btn_StripSave"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        resources.ApplyResources(Me.ToolStripSeparator13, "ToolStripSeparator13")
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        resources.ApplyResources(Me.ToolStripSeparator14, "ToolStripSeparator14")
        '
        'btn_StripRefresh
        '
        Me.btn_StripRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripRefresh, "btn_StripRefresh")
        Me.btn_StripRefresh.Name = "btn_StripRefresh"
        '
        'btn_StripSearch
        '
        resources.ApplyResources(Me.btn_StripSearch, "btn_StripSearch")
        Me.btn_StripSearch.BackColor = System.Drawing.SystemColors.Control
        Me.btn_StripSearch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripSearch.Name = "btn_StripSearch"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        resources.ApplyResources(Me.ToolStripSeparator15, "ToolStripSeparator15")
        '
        'SearchItem
        '
        Me.SearchItem.BackgroundImage = My.Resources.Resources.search_2
        Me.SearchItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SearchItem.Name = "SearchItem"
        resources.ApplyResources(Me.SearchItem, "SearchItem")
        Me.SearchItem.Text = My.Resources.EnResources.CreditLimit
        '
        'ToolStrip2
        '
        Me.ToolStrip2.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ToolStrip2.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_StripNew, Me.ToolStripSeparator9, Me.btn_StripUpdate, Me.ToolStripSeparator10, Me.btn_StripDelete, Me.ToolStripSeparator11, Me.btn_StripSave, Me.ToolStripSeparator13, Me.btn_StripRefresh, Me.ToolStripSeparator14, Me.btn_StripSearch, Me.ToolStripSeparator15, Me.SearchItem, Me.btn_Keyboard1, Me.ToolStripSeparator12, Me.btn_StripExit})
        resources.ApplyResources(Me.ToolStrip2, "ToolStrip2")
        Me.ToolStrip2.Name = "ToolStrip2"
        '
        'btn_Keyboard1
        '
        resources.ApplyResources(Me.btn_Keyboard1, "btn_Keyboard1")
        Me.btn_Keyboard1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_Keyboard1.Name = "btn_Keyboard1"
        '
        'btn_StripExit
        '
        Me.btn_StripExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripExit, "btn_StripExit")
        Me.btn_StripExit.Name = "btn_StripExit"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.CB_SortByDes)
        Me.Panel1.Controls.Add(Me.CB_SortByID)
        Me.Panel1.Controls.Add(Me.Btn_ExpendTree)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.GroupBox4.Controls.Add(Me.lbl_BranchD)
        Me.GroupBox4.Controls.Add(Me.cmbBranches)
        Me.GroupBox4.Controls.Add(Me.TreeProduct)
        Me.GroupBox4.Controls.Add(Me.Panel1)
        Me.GroupBox4.Controls.Add(Me.TabControlProducts)
        Me.GroupBox4.Controls.Add(Me.ToolStrip2)
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'lbl_BranchD
        '
        Me.lbl_BranchD.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_BranchD, "lbl_BranchD")
        Me.lbl_BranchD.LinkColor = System.Drawing.Color.Black
        Me.lbl_BranchD.Name = "lbl_BranchD"
        Me.lbl_BranchD.TabStop = True
        Me.lbl_BranchD.VisitedLinkColor = System.Drawing.Color.White
        '
        'cmbBranches
        '
        resources.ApplyResources(Me.cmbBranches, "cmbBranches")
        Me.cmbBranches.FormattingEnabled = True
        Me.cmbBranches.Name = "cmbBranches"
        '
        'TabControlProducts
        '
        resources.ApplyResources(Me.TabControlProducts, "TabControlProducts")
        ' The tab pages name an image key; Mono looks the key up in the tab control's image list, so it needs one.
        Me.TabControlProducts.ImageList = New System.Windows.Forms.ImageList()
        Me.TabControlProducts.Controls.Add(Me.TabP_MainInfo)
        Me.TabControlProducts.Controls.Add(Me.TabP_Details)
        Me.TabControlProducts.Controls.Add(Me.TabP_ItemBalance)
        Me.TabControlProducts.Controls.Add(Me.TabP_ScaleItems)
        Me.TabControlProducts.Controls.Add(Me.TabP_barcodePrintOption)
        Me.TabControlProducts.Controls.Add(Me.TabP_Cost)
        Me.TabControlProducts.Controls.Add(Me.TabP_StockTaking)
        Me.TabControlProducts.Controls.Add(Me.TabP_ItemTransactions)
        Me.TabControlProducts.Controls.Add(Me.TabP_SuppliersCost)
        Me.TabControlProducts.Name = "TabControlProducts"
        Me.TabControlProducts.SelectedIndex = 0
        '
        'TabP_MainInfo
        '
        Me.TabP_MainInfo.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TabP_MainInfo.Controls.Add(Me.btn_SaveAllBranches)
        Me.TabP_MainInfo.Controls.Add(Me.lbl_Price2)
        Me.TabP_MainInfo.Controls.Add(Me.txtp_Price3)
        Me.TabP_MainInfo.Controls.Add(Me.cb_RequestID)
        Me.TabP_MainInfo.Controls.Add(Me.cb_EBT)
        Me.TabP_MainInfo.Controls.Add(Me.Btn_TakeClip)
        Me.TabP_MainInfo.Controls.Add(Me.Btn_TakePicture)
        Me.TabP_MainInfo.Controls.Add(Me.Btn_AdditionBarcode)
        Me.TabP_MainInfo.Controls.Add(Me.dtp_DateDayCount)
        Me.TabP_MainInfo.Controls.Add(Me.lbl_Exxpiarydate)
        Me.TabP_MainInfo.Controls.Add(Me.Btn_TransQtyStore)
        Me.TabP_MainInfo.Controls.Add(Me.Btn_BarcodeNo)
        Me.TabP_MainInfo.Controls.Add(Me.txtP_Barcode)
        Me.TabP_MainInfo.Controls.Add(Me.lbl_QtyJomla2)
        Me.TabP_MainInfo.Controls.Add(Me.lbl_AddQty)
        Me.TabP_MainInfo.Controls.Add(Me.txtQtyStore)
        Me.TabP_MainInfo.Controls.Add(Me.CmbStoreQty)
        Me.TabP_MainInfo.Controls.Add(Me.btn_Seiral)
        Me.TabP_MainInfo.Controls.Add(Me.Btn_AntiProducts)
        Me.TabP_MainInfo.Controls.Add(Me.Btn_Alternative)
        Me.TabP_MainInfo.Controls.Add(Me.CB_EnterSerial)
        Me.TabP_MainInfo.Controls.Add(Me.CB_PrintLabel)
        Me.TabP_MainInfo.Controls.Add(Me.btn_SaveQty)
        Me.TabP_MainInfo.Controls.Add(Me.cmboMainSupplier)
        Me.TabP_MainInfo.Controls.Add(Me.lbl_QtyStore)
        Me.TabP_MainInfo.Controls.Add(Me.CB_Expenses)
        Me.TabP_MainInfo.Controls.Add(Me.lbl_ImageScreenShow)
        Me.TabP_MainInfo.Controls.Add(Me.imgDisplayScreen)
        Me.TabP_MainInfo.Controls.Add(Me.btn_DeleteDisplayScreenImage)
        Me.TabP_MainInfo.Controls.Add(Me.btn_DisplayScreen)
        Me.TabP_MainInfo.Controls.Add(Me.txtDisplayScreenPathcc)
        Me.TabP_MainInfo.Controls.Add(Me.lbl_QtyJomla)
        Me.TabP_MainInfo.Controls.Add(Me.CB_RelatedItems)
        Me.TabP_MainInfo.Controls.Add(Me.txtAddQty)
        Me.TabP_MainInfo.Controls.Add(Me.Label88)
        Me.TabP_MainInfo.Controls.Add(Me.txtBulkQuantity2)
        Me.TabP_MainInfo.Controls.Add(Me.btn_AutoGenarateBarcode)
        Me.TabP_MainInfo.Controls.Add(Me.lbl_Supplier)
        Me.TabP_MainInfo.Controls.Add(Me.txtBulkQuantity)
        Me.TabP_MainInfo.Controls.Add(Me.btn_BarcodItemM)
        Me.TabP_MainInfo.Controls.Add(Me.lbl_Cost)
        Me.TabP_MainInfo.Controls.Add(Me.txtCost)
        Me.TabP_MainInfo.Controls.Add(Me.btn_DeleteLogo)
        Me.TabP_MainInfo.Controls.Add(Me.BarcodeTest)
        Me.TabP_MainInfo.Controls.Add(Me.lbl_ButtonImage)
        Me.TabP_MainInfo.Controls.Add(Me.imgItem)
        Me.TabP_MainInfo.Controls.Add(Me.Btn_SelectLogo)
        Me.TabP_MainInfo.Controls.Add(Me.txtLogoPath)
        Me.TabP_MainInfo.Controls.Add(Me.ll_SubCat)
        Me.TabP_MainInfo.Controls.Add(Me.ll_MainCat)
        Me.TabP_MainInfo.Controls.Add(Me.lbl_EnItemDesc)
        Me.TabP_MainInfo.Controls.Add(Me.txtP_EDesc)
        Me.TabP_MainInfo.Controls.Add(Me.CB_scale)
        Me.TabP_MainInfo.Controls.Add(Me.txtUnitNo)
        Me.TabP_MainInfo.Controls.Add(Me.lbl_Unit)
        Me.TabP_MainInfo.Controls.Add(Me.cmbUnitName)
        Me.TabP_MainInfo.Controls.Add(Me.lbl_AddAnotherProduct)
        Me.TabP_MainInfo.Controls.Add(Me.lbl_SaveDone)
        Me.TabP_MainInfo.Controls.Add(Me.cmbTax)
        Me.TabP_MainInfo.Controls.Add(Me.Label33)
        Me.TabP_MainInfo.Controls.Add(Me.lbl_Tax)
        Me.TabP_MainInfo.Controls.Add(Me.GroupBox1)
        Me.TabP_MainInfo.Controls.Add(Me.txtMainCatNo)
        Me.TabP_MainInfo.Controls.Add(Me.txtSubCatNo)
        Me.TabP_MainInfo.Controls.Add(Me.txtStoreNo)
        Me.TabP_MainInfo.Controls.Add(Me.lbl_StoreA)
        Me.TabP_MainInfo.Controls.Add(Me.cmbStoreName)
        Me.TabP_MainInfo.Controls.Add(Me.cmbMainCatName)
        Me.TabP_MainInfo.Controls.Add(Me.cmbSubCatName)
        Me.TabP_MainInfo.Controls.Add(Me.btn_Cancel)
        Me.TabP_MainInfo.Controls.Add(Me.btn_SaveNext)
        Me.TabP_MainInfo.Controls.Add(Me.lbl_CurrentCount)
        Me.TabP_MainInfo.Controls.Add(Me.txtP_CurrentQty)
        Me.TabP_MainInfo.Controls.Add(Me.lbl_BarcodeNo)
        Me.TabP_MainInfo.Controls.Add(Me.lbl_ArItemDesc)
        Me.TabP_MainInfo.Controls.Add(Me.lbl_ItemNo)
        Me.TabP_MainInfo.Controls.Add(Me.txtP_AName)
        Me.TabP_MainInfo.Controls.Add(Me.txtP_No)
        Me.TabP_MainInfo.Controls.Add(Me.txtp_Price1)
        Me.TabP_MainInfo.Controls.Add(Me.lbl_Price1)
        Me.TabP_MainInfo.Controls.Add(Me.txtp_Price2)
        Me.TabP_MainInfo.Controls.Add(Me.lbl_Price3)
        Me.TabP_MainInfo.Controls.Add(Me.lbl_Store)
        Me.TabP_MainInfo.Controls.Add(Me.cmbScaleClass)
        Me.TabP_MainInfo.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.TabP_MainInfo, "TabP_MainInfo")
        Me.TabP_MainInfo.Name = "TabP_MainInfo"
        Me.TabP_MainInfo.Tag = "1"
        Me.TabP_MainInfo.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'btn_SaveAllBranches
        '
        resources.ApplyResources(Me.btn_SaveAllBranches, "btn_SaveAllBranches")
        Me.btn_SaveAllBranches.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_SaveAllBranches.ImageKey = My.Resources.EnResources.CreditLimit
        Me.btn_SaveAllBranches.Name = "btn_SaveAllBranches"
        Me.btn_SaveAllBranches.UseVisualStyleBackColor = True
        '
        'lbl_Price2
        '
        Me.lbl_Price2.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_Price2, "lbl_Price2")
        Me.lbl_Price2.Name = "lbl_Price2"
        '
        'txtp_Price3
        '
        Me.txtp_Price3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtp_Price3, "txtp_Price3")
        Me.txtp_Price3.Name = "txtp_Price3"
        '
        'cb_RequestID
        '
        Me.cb_RequestID.ForeColor = System.Drawing.Color.Black
        Me.cb_RequestID.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.cb_RequestID, "cb_RequestID")
        Me.cb_RequestID.Name = "cb_RequestID"
        Me.cb_RequestID.UseVisualStyleBackColor = True
        '
        'cb_EBT
        '
        Me.cb_EBT.ForeColor = System.Drawing.Color.Black
        Me.cb_EBT.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.cb_EBT, "cb_EBT")
        Me.cb_EBT.Name = "cb_EBT"
        Me.cb_EBT.UseVisualStyleBackColor = True
        '
        'Btn_TakeClip
        '
        Me.Btn_TakeClip.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Btn_TakeClip, "Btn_TakeClip")
        Me.Btn_TakeClip.Name = "Btn_TakeClip"
        Me.Btn_TakeClip.UseVisualStyleBackColor = False
        '
        'Btn_TakePicture
        '
        Me.Btn_TakePicture.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Btn_TakePicture, "Btn_TakePicture")
        Me.Btn_TakePicture.Name = "Btn_TakePicture"
        Me.Btn_TakePicture.UseVisualStyleBackColor = False
        '
        'Btn_AdditionBarcode
        '
        resources.ApplyResources(Me.Btn_AdditionBarcode, "Btn_AdditionBarcode")
        Me.Btn_AdditionBarcode.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Btn_AdditionBarcode.Name = "Btn_AdditionBarcode"
        Me.Btn_AdditionBarcode.TabStop = False
        Me.Btn_AdditionBarcode.UseVisualStyleBackColor = True
        '
        'dtp_DateDayCount
        '
        Me.dtp_DateDayCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dtp_DateDayCount.HideSelection = False
        resources.ApplyResources(Me.dtp_DateDayCount, "dtp_DateDayCount")
        Me.dtp_DateDayCount.Name = "dtp_DateDayCount"
        '
        'lbl_Exxpiarydate
        '
        Me.lbl_Exxpiarydate.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_Exxpiarydate, "lbl_Exxpiarydate")
        Me.lbl_Exxpiarydate.Name = "lbl_Exxpiarydate"
        '
        'Btn_TransQtyStore
        '
        resources.ApplyResources(Me.Btn_TransQtyStore, "Btn_TransQtyStore")
        Me.Btn_TransQtyStore.Name = "Btn_TransQtyStore"
        Me.Btn_TransQtyStore.TabStop = False
        Me.Btn_TransQtyStore.UseVisualStyleBackColor = True
        '
        'Btn_BarcodeNo
        '
        resources.ApplyResources(Me.Btn_BarcodeNo, "Btn_BarcodeNo")
        Me.Btn_BarcodeNo.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Btn_BarcodeNo.Name = "Btn_BarcodeNo"
        Me.Btn_BarcodeNo.TabStop = False
        Me.Btn_BarcodeNo.UseVisualStyleBackColor = True
        '
        'txtP_Barcode
        '
        Me.txtP_Barcode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtP_Barcode, "txtP_Barcode")
        Me.txtP_Barcode.Name = "txtP_Barcode"
        '
        'lbl_QtyJomla2
        '
        Me.lbl_QtyJomla2.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_QtyJomla2, "lbl_QtyJomla2")
        Me.lbl_QtyJomla2.Name = "lbl_QtyJomla2"
        '
        'lbl_AddQty
        '
        Me.lbl_AddQty.ForeColor = System.Drawing.Color.Navy
        Me.lbl_AddQty.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_AddQty, "lbl_AddQty")
        Me.lbl_AddQty.Name = "lbl_AddQty"
        '
        'txtQtyStore
        '
        Me.txtQtyStore.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtQtyStore, "txtQtyStore")
        Me.txtQtyStore.Name = "txtQtyStore"
        Me.txtQtyStore.TabStop = False
        '
        'CmbStoreQty
        '
        Me.CmbStoreQty.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbStoreQty.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbStoreQty.FormattingEnabled = True
        resources.ApplyResources(Me.CmbStoreQty, "CmbStoreQty")
        Me.CmbStoreQty.Name = "CmbStoreQty"
        Me.CmbStoreQty.TabStop = False
        '
        'btn_Seiral
        '
        resources.ApplyResources(Me.btn_Seiral, "btn_Seiral")
        Me.btn_Seiral.ImageKey = My.Resources.EnResources.CreditLimit
        Me.btn_Seiral.Name = "btn_Seiral"
        Me.btn_Seiral.TabStop = False
        Me.btn_Seiral.UseVisualStyleBackColor = True
        '
        'Btn_AntiProducts
        '
        resources.ApplyResources(Me.Btn_AntiProducts, "Btn_AntiProducts")
        Me.Btn_AntiProducts.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Btn_AntiProducts.Name = "Btn_AntiProducts"
        Me.Btn_AntiProducts.TabStop = False
        Me.Btn_AntiProducts.Tag = My.Resources.EnResources.CreditLimit
        Me.Btn_AntiProducts.UseVisualStyleBackColor = True
        '
        'Btn_Alternative
        '
        resources.ApplyResources(Me.Btn_Alternative, "Btn_Alternative")
        Me.Btn_Alternative.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Btn_Alternative.Name = "Btn_Alternative"
        Me.Btn_Alternative.TabStop = False
        Me.Btn_Alternative.UseVisualStyleBackColor = True
        '
        'CB_EnterSerial
        '
        Me.CB_EnterSerial.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.CB_EnterSerial, "CB_EnterSerial")
        Me.CB_EnterSerial.Name = "CB_EnterSerial"
        Me.CB_EnterSerial.TabStop = False
        Me.CB_EnterSerial.UseVisualStyleBackColor = True
        '
        'CB_PrintLabel
        '
        Me.CB_PrintLabel.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.CB_PrintLabel, "CB_PrintLabel")
        Me.CB_PrintLabel.Name = "CB_PrintLabel"
        Me.CB_PrintLabel.TabStop = False
        Me.CB_PrintLabel.UseVisualStyleBackColor = True
        '
        'btn_SaveQty
        '
        resources.ApplyResources(Me.btn_SaveQty, "btn_SaveQty")
        Me.btn_SaveQty.ImageKey = My.Resources.EnResources.CreditLimit
        Me.btn_SaveQty.Name = "btn_SaveQty"
        Me.btn_SaveQty.TabStop = False
        Me.btn_SaveQty.UseVisualStyleBackColor = True
        '
        'cmboMainSupplier
        '
        Me.cmboMainSupplier.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmboMainSupplier.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmboMainSupplier.FormattingEnabled = True
        resources.ApplyResources(Me.cmboMainSupplier, "cmboMainSupplier")
        Me.cmboMainSupplier.Name = "cmboMainSupplier"
        Me.cmboMainSupplier.TabStop = False
        '
        'lbl_QtyStore
        '
        Me.lbl_QtyStore.ForeColor = System.Drawing.Color.Black
        Me.lbl_QtyStore.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_QtyStore, "lbl_QtyStore")
        Me.lbl_QtyStore.Name = "lbl_QtyStore"
        '
        'CB_Expenses
        '
        Me.CB_Expenses.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.CB_Expenses, "CB_Expenses")
        Me.CB_Expenses.Name = "CB_Expenses"
        Me.CB_Expenses.TabStop = False
        Me.CB_Expenses.UseVisualStyleBackColor = True
        '
        'lbl_ImageScreenShow
        '
        Me.lbl_ImageScreenShow.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_ImageScreenShow, "lbl_ImageScreenShow")
        Me.lbl_ImageScreenShow.Name = "lbl_ImageScreenShow"
        '
        'imgDisplayScreen
        '
        resources.ApplyResources(Me.imgDisplayScreen, "imgDisplayScreen")
        Me.imgDisplayScreen.Name = "imgDisplayScreen"
        Me.imgDisplayScreen.TabStop = False
        '
        'btn_DeleteDisplayScreenImage
        '
        resources.ApplyResources(Me.btn_DeleteDisplayScreenImage, "btn_DeleteDisplayScreenImage")
        Me.btn_DeleteDisplayScreenImage.ImageKey = My.Resources.EnResources.CreditLimit
        Me.btn_DeleteDisplayScreenImage.Name = "btn_DeleteDisplayScreenImage"
        Me.btn_DeleteDisplayScreenImage.TabStop = False
        Me.btn_DeleteDisplayScreenImage.UseVisualStyleBackColor = True
        '
        'btn_DisplayScreen
        '
        resources.ApplyResources(Me.btn_DisplayScreen, "btn_DisplayScreen")
        Me.btn_DisplayScreen.ImageKey = My.Resources.EnResources.CreditLimit
        Me.btn_DisplayScreen.Name = "btn_DisplayScreen"
        Me.btn_DisplayScreen.TabStop = False
        Me.btn_DisplayScreen.UseVisualStyleBackColor = True
        '
        'txtDisplayScreenPathcc
        '
        Me.txtDisplayScreenPathcc.BackColor = System.Drawing.Color.Azure
        Me.txtDisplayScreenPathcc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtDisplayScreenPathcc, "txtDisplayScreenPathcc")
        Me.txtDisplayScreenPathcc.Name = "txtDisplayScreenPathcc"
        '
        'lbl_QtyJomla
        '
        Me.lbl_QtyJomla.ForeColor = System.Drawing.Color.Black
        Me.lbl_QtyJomla.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_QtyJomla, "lbl_QtyJomla")
        Me.lbl_QtyJomla.Name = "lbl_QtyJomla"
        '
        'CB_RelatedItems
        '
        Me.CB_RelatedItems.ForeColor = System.Drawing.Color.Black
        Me.CB_RelatedItems.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.CB_RelatedItems, "CB_RelatedItems")
        Me.CB_RelatedItems.Name = "CB_RelatedItems"
        Me.CB_RelatedItems.TabStop = False
        Me.CB_RelatedItems.UseVisualStyleBackColor = True
        '
        'txtAddQty
        '
        Me.txtAddQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtAddQty, "txtAddQty")
        Me.txtAddQty.Name = "txtAddQty"
        '
        'Label88
        '
        Me.Label88.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.Label88, "Label88")
        Me.Label88.Name = "Label88"
        '
        'txtBulkQuantity2
        '
        Me.txtBulkQuantity2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBulkQuantity2, "txtBulkQuantity2")
        Me.txtBulkQuantity2.Name = "txtBulkQuantity2"
        '
        'btn_AutoGenarateBarcode
        '
        resources.ApplyResources(Me.btn_AutoGenarateBarcode, "btn_AutoGenarateBarcode")
        Me.btn_AutoGenarateBarcode.ImageKey = My.Resources.EnResources.CreditLimit
        Me.btn_AutoGenarateBarcode.Name = "btn_AutoGenarateBarcode"
        Me.btn_AutoGenarateBarcode.UseVisualStyleBackColor = True
        '
        'lbl_Supplier
        '
        Me.lbl_Supplier.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_Supplier, "lbl_Supplier")
        Me.lbl_Supplier.Name = "lbl_Supplier"
        '
        'txtBulkQuantity
        '
        Me.txtBulkQuantity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBulkQuantity, "txtBulkQuantity")
        Me.txtBulkQuantity.Name = "txtBulkQuantity"
        Me.txtBulkQuantity.TabStop = False
        '
        'btn_BarcodItemM
        '
        resources.ApplyResources(Me.btn_BarcodItemM, "btn_BarcodItemM")
        Me.btn_BarcodItemM.ImageKey = My.Resources.EnResources.CreditLimit
        Me.btn_BarcodItemM.Name = "btn_BarcodItemM"
        Me.btn_BarcodItemM.UseVisualStyleBackColor = True
        '
        'lbl_Cost
        '
        Me.lbl_Cost.ForeColor = System.Drawing.Color.Red
        Me.lbl_Cost.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_Cost, "lbl_Cost")
        Me.lbl_Cost.Name = "lbl_Cost"
        '
        'txtCost
        '
        Me.txtCost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCost, "txtCost")
        Me.txtCost.Name = "txtCost"
        '
        'btn_DeleteLogo
        '
        resources.ApplyResources(Me.btn_DeleteLogo, "btn_DeleteLogo")
        Me.btn_DeleteLogo.ImageKey = My.Resources.EnResources.CreditLimit
        Me.btn_DeleteLogo.Name = "btn_DeleteLogo"
        Me.btn_DeleteLogo.TabStop = False
        Me.btn_DeleteLogo.UseVisualStyleBackColor = True
        '
        'BarcodeTest
        '
        resources.ApplyResources(Me.BarcodeTest, "BarcodeTest")
        Me.BarcodeTest.Name = "BarcodeTest"
        '
        'lbl_ButtonImage
        '
        Me.lbl_ButtonImage.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_ButtonImage, "lbl_ButtonImage")
        Me.lbl_ButtonImage.Name = "lbl_ButtonImage"
        '
        'imgItem
        '
        resources.ApplyResources(Me.imgItem, "imgItem")
        Me.imgItem.Name = "imgItem"
        Me.imgItem.TabStop = False
        '
        'Btn_SelectLogo
        '
        resources.ApplyResources(Me.Btn_SelectLogo, "Btn_SelectLogo")
        Me.Btn_SelectLogo.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Btn_SelectLogo.Name = "Btn_SelectLogo"
        Me.Btn_SelectLogo.TabStop = False
        Me.Btn_SelectLogo.UseVisualStyleBackColor = True
        '
        'txtLogoPath
        '
        Me.txtLogoPath.BackColor = System.Drawing.Color.Azure
        Me.txtLogoPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtLogoPath, "txtLogoPath")
        Me.txtLogoPath.Name = "txtLogoPath"
        Me.txtLogoPath.TabStop = False
        '
        'll_SubCat
        '
        Me.ll_SubCat.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.ll_SubCat, "ll_SubCat")
        Me.ll_SubCat.Name = "ll_SubCat"
        Me.ll_SubCat.TabStop = True
        Me.ll_SubCat.VisitedLinkColor = System.Drawing.Color.Red
        '
        'll_MainCat
        '
        Me.ll_MainCat.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.ll_MainCat, "ll_MainCat")
        Me.ll_MainCat.LinkColor = System.Drawing.Color.Black
        Me.ll_MainCat.Name = "ll_MainCat"
        Me.ll_MainCat.TabStop = True
        Me.ll_MainCat.VisitedLinkColor = System.Drawing.Color.White
        '
        'lbl_EnItemDesc
        '
        Me.lbl_EnItemDesc.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_EnItemDesc, "lbl_EnItemDesc")
        Me.lbl_EnItemDesc.Name = "lbl_EnItemDesc"
        '
        'txtP_EDesc
        '
        Me.txtP_EDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtP_EDesc, "txtP_EDesc")
        Me.txtP_EDesc.Name = "txtP_EDesc"
        '
        'CB_scale
        '
        Me.CB_scale.ForeColor = System.Drawing.Color.Black
        Me.CB_scale.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.CB_scale, "CB_scale")
        Me.CB_scale.Name = "CB_scale"
        Me.CB_scale.UseVisualStyleBackColor = True
        '
        'txtUnitNo
        '
        Me.txtUnitNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtUnitNo, "txtUnitNo")
        Me.txtUnitNo.Name = "txtUnitNo"
        Me.txtUnitNo.TabStop = False
        '
        'lbl_Unit
        '
        Me.lbl_Unit.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_Unit, "lbl_Unit")
        Me.lbl_Unit.Name = "lbl_Unit"
        '
        'cmbUnitName
        '
        Me.cmbUnitName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbUnitName, "cmbUnitName")
        Me.cmbUnitName.FormattingEnabled = True
        Me.cmbUnitName.Name = "cmbUnitName"
        '
        'lbl_AddAnotherProduct
        '
        Me.lbl_AddAnotherProduct.ForeColor = System.Drawing.Color.Green
        Me.lbl_AddAnotherProduct.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_AddAnotherProduct, "lbl_AddAnotherProduct")
        Me.lbl_AddAnotherProduct.Name = "lbl_AddAnotherProduct"
        '
        'lbl_SaveDone
        '
        resources.ApplyResources(Me.lbl_SaveDone, "lbl_SaveDone")
        Me.lbl_SaveDone.ForeColor = System.Drawing.Color.Green
        Me.lbl_SaveDone.ImageKey = My.Resources.EnResources.CreditLimit
        Me.lbl_SaveDone.Name = "lbl_SaveDone"
        '
        'cmbTax
        '
        Me.cmbTax.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.cmbTax.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTax, "cmbTax")
        Me.cmbTax.FormattingEnabled = True
        Me.cmbTax.Name = "cmbTax"
        '
        'Label33
        '
        Me.Label33.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.Name = "Label33"
        '
        'lbl_Tax
        '
        Me.lbl_Tax.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_Tax, "lbl_Tax")
        Me.lbl_Tax.Name = "lbl_Tax"
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'txtMainCatNo
        '
        Me.txtMainCatNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtMainCatNo, "txtMainCatNo")
        Me.txtMainCatNo.Name = "txtMainCatNo"
        '
        'txtSubCatNo
        '
        Me.txtSubCatNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtSubCatNo, "txtSubCatNo")
        Me.txtSubCatNo.Name = "txtSubCatNo"
        '
        'txtStoreNo
        '
        Me.txtStoreNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtStoreNo, "txtStoreNo")
        Me.txtStoreNo.Name = "txtStoreNo"
        '
        'lbl_StoreA
        '
        Me.lbl_StoreA.ForeColor = System.Drawing.Color.Red
        Me.lbl_StoreA.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_StoreA, "lbl_StoreA")
        Me.lbl_StoreA.Name = "lbl_StoreA"
        '
        'cmbStoreName
        '
        resources.ApplyResources(Me.cmbStoreName, "cmbStoreName")
        Me.cmbStoreName.FormattingEnabled = True
        Me.cmbStoreName.Name = "cmbStoreName"
        '
        'cmbMainCatName
        '
        resources.ApplyResources(Me.cmbMainCatName, "cmbMainCatName")
        Me.cmbMainCatName.FormattingEnabled = True
        Me.cmbMainCatName.Name = "cmbMainCatName"
        '
        'cmbSubCatName
        '
        resources.ApplyResources(Me.cmbSubCatName, "cmbSubCatName")
        Me.cmbSubCatName.FormattingEnabled = True
        Me.cmbSubCatName.Name = "cmbSubCatName"
        '
        'btn_Cancel
        '
        resources.ApplyResources(Me.btn_Cancel, "btn_Cancel")
        Me.btn_Cancel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn_Cancel.ImageKey = My.Resources.EnResources.CreditLimit
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'btn_SaveNext
        '
        resources.ApplyResources(Me.btn_SaveNext, "btn_SaveNext")
        Me.btn_SaveNext.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_SaveNext.ImageKey = My.Resources.EnResources.CreditLimit
        Me.btn_SaveNext.Name = "btn_SaveNext"
        Me.btn_SaveNext.UseVisualStyleBackColor = True
        '
        'lbl_CurrentCount
        '
        Me.lbl_CurrentCount.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_CurrentCount, "lbl_CurrentCount")
        Me.lbl_CurrentCount.Name = "lbl_CurrentCount"
        '
        'txtP_CurrentQty
        '
        Me.txtP_CurrentQty.BackColor = System.Drawing.Color.White
        Me.txtP_CurrentQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtP_CurrentQty, "txtP_CurrentQty")
        Me.txtP_CurrentQty.ForeColor = System.Drawing.Color.Red
        Me.txtP_CurrentQty.Name = "txtP_CurrentQty"
        Me.txtP_CurrentQty.TabStop = False
        '
        'lbl_BarcodeNo
        '
        Me.lbl_BarcodeNo.ForeColor = System.Drawing.Color.Green
        Me.lbl_BarcodeNo.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_BarcodeNo, "lbl_BarcodeNo")
        Me.lbl_BarcodeNo.Name = "lbl_BarcodeNo"
        '
        'lbl_ArItemDesc
        '
        Me.lbl_ArItemDesc.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_ArItemDesc, "lbl_ArItemDesc")
        Me.lbl_ArItemDesc.Name = "lbl_ArItemDesc"
        '
        'lbl_ItemNo
        '
        Me.lbl_ItemNo.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_ItemNo, "lbl_ItemNo")
        Me.lbl_ItemNo.Name = "lbl_ItemNo"
        '
        'txtP_AName
        '
        Me.txtP_AName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtP_AName, "txtP_AName")
        Me.txtP_AName.Name = "txtP_AName"
        '
        'txtP_No
        '
        Me.txtP_No.BackColor = System.Drawing.Color.White
        Me.txtP_No.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtP_No, "txtP_No")
        Me.txtP_No.Name = "txtP_No"
        '
        'txtp_Price1
        '
        Me.txtp_Price1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtp_Price1, "txtp_Price1")
        Me.txtp_Price1.Name = "txtp_Price1"
        '
        'lbl_Price1
        '
        Me.lbl_Price1.ForeColor = System.Drawing.Color.Green
        Me.lbl_Price1.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_Price1, "lbl_Price1")
        Me.lbl_Price1.Name = "lbl_Price1"
        '
        'txtp_Price2
        '
        Me.txtp_Price2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtp_Price2, "txtp_Price2")
        Me.txtp_Price2.Name = "txtp_Price2"
        '
        'lbl_Price3
        '
        Me.lbl_Price3.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_Price3, "lbl_Price3")
        Me.lbl_Price3.Name = "lbl_Price3"
        '
        'lbl_Store
        '
        Me.lbl_Store.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_Store, "lbl_Store")
        Me.lbl_Store.Name = "lbl_Store"
        '
        'cmbScaleClass
        '
        Me.cmbScaleClass.BackColor = System.Drawing.SystemColors.Window
        Me.cmbScaleClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbScaleClass.FormattingEnabled = True
        Me.cmbScaleClass.Items.AddRange(New Object() {resources.GetString("cmbScaleClass.Items"), resources.GetString("cmbScaleClass.Items1"), resources.GetString("cmbScaleClass.Items2"), resources.GetString("cmbScaleClass.Items3"), resources.GetString("cmbScaleClass.Items4")})
        resources.ApplyResources(Me.cmbScaleClass, "cmbScaleClass")
        Me.cmbScaleClass.Name = "cmbScaleClass"
        '
        'TabP_Details
        '
        Me.TabP_Details.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TabP_Details.Controls.Add(Me.CB_QtyLessThanZero)
        Me.TabP_Details.Controls.Add(Me.Label85)
        Me.TabP_Details.Controls.Add(Me.lbl_ValidPeriod)
        Me.TabP_Details.Controls.Add(Me.txtValidPeriod)
        Me.TabP_Details.Controls.Add(Me.lbl_Note)
        Me.TabP_Details.Controls.Add(Me.txtNotes)
        Me.TabP_Details.Controls.Add(Me.CB_Isvisible)
        Me.TabP_Details.Controls.Add(Me.CB_IsActive)
        Me.TabP_Details.Controls.Add(Me.lbl_Discount)
        Me.TabP_Details.Controls.Add(Me.txtDiscount)
        Me.TabP_Details.Controls.Add(Me.lbl_Service)
        Me.TabP_Details.Controls.Add(Me.txtService)
        Me.TabP_Details.Controls.Add(Me.lbl_UpperDiscount)
        Me.TabP_Details.Controls.Add(Me.txtUpperDiscount)
        Me.TabP_Details.Controls.Add(Me.lbl_LowestCost)
        Me.TabP_Details.Controls.Add(Me.txtLowestCost)
        Me.TabP_Details.Controls.Add(Me.lbl_HeightCost)
        Me.TabP_Details.Controls.Add(Me.txtHeightCost)
        Me.TabP_Details.Controls.Add(Me.lbl_LastCost)
        Me.TabP_Details.Controls.Add(Me.txtLastCost)
        Me.TabP_Details.Controls.Add(Me.lbl_FirstCost)
        Me.TabP_Details.Controls.Add(Me.txtFirstCost)
        Me.TabP_Details.Controls.Add(Me.lbl_pPoints)
        Me.TabP_Details.Controls.Add(Me.txtpPoints)
        Me.TabP_Details.Controls.Add(Me.lbl_Price2vvvv)
        Me.TabP_Details.Controls.Add(Me.txtp_Price2vvvv)
        Me.TabP_Details.Controls.Add(Me.lbl_SellLinmit)
        Me.TabP_Details.Controls.Add(Me.txtSellLinmit)
        Me.TabP_Details.Controls.Add(Me.lbl_BalanceStartQty)
        Me.TabP_Details.Controls.Add(Me.txtStartQty)
        Me.TabP_Details.Controls.Add(Me.lbl_DetailsItemNo)
        Me.TabP_Details.Controls.Add(Me.txtSrlNo)
        Me.TabP_Details.Controls.Add(Me.lbl_MinQty)
        Me.TabP_Details.Controls.Add(Me.txtMinQty)
        Me.TabP_Details.Controls.Add(Me.lbl_MaxQty)
        Me.TabP_Details.Controls.Add(Me.txtMaxQty)
        Me.TabP_Details.ImageKey = My.Resources.ArResources.PrintByCat
        resources.ApplyResources(Me.TabP_Details, "TabP_Details")
        Me.TabP_Details.Name = "TabP_Details"
        Me.TabP_Details.Tag = "2"
        Me.TabP_Details.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'CB_QtyLessThanZero
        '
        Me.CB_QtyLessThanZero.ForeColor = System.Drawing.Color.Black
        Me.CB_QtyLessThanZero.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.CB_QtyLessThanZero, "CB_QtyLessThanZero")
        Me.CB_QtyLessThanZero.Name = "CB_QtyLessThanZero"
        Me.CB_QtyLessThanZero.UseVisualStyleBackColor = True
        '
        'Label85
        '
        Me.Label85.ForeColor = System.Drawing.Color.Black
        Me.Label85.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.Label85, "Label85")
        Me.Label85.Name = "Label85"
        '
        'lbl_ValidPeriod
        '
        Me.lbl_ValidPeriod.ForeColor = System.Drawing.Color.Black
        Me.lbl_ValidPeriod.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_ValidPeriod, "lbl_ValidPeriod")
        Me.lbl_ValidPeriod.Name = "lbl_ValidPeriod"
        '
        'txtValidPeriod
        '
        Me.txtValidPeriod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtValidPeriod, "txtValidPeriod")
        Me.txtValidPeriod.Name = "txtValidPeriod"
        '
        'lbl_Note
        '
        Me.lbl_Note.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_Note, "lbl_Note")
        Me.lbl_Note.Name = "lbl_Note"
        '
        'txtNotes
        '
        Me.txtNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtNotes, "txtNotes")
        Me.txtNotes.Name = "txtNotes"
        '
        'CB_Isvisible
        '
        Me.CB_Isvisible.Checked = True
        Me.CB_Isvisible.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_Isvisible.ForeColor = System.Drawing.Color.Black
        Me.CB_Isvisible.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.CB_Isvisible, "CB_Isvisible")
        Me.CB_Isvisible.Name = "CB_Isvisible"
        Me.CB_Isvisible.UseVisualStyleBackColor = True
        '
        'CB_IsActive
        '
        Me.CB_IsActive.Checked = True
        Me.CB_IsActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_IsActive.ForeColor = System.Drawing.Color.Black
        Me.CB_IsActive.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.CB_IsActive, "CB_IsActive")
        Me.CB_IsActive.Name = "CB_IsActive"
        Me.CB_IsActive.UseVisualStyleBackColor = True
        '
        'lbl_Discount
        '
        Me.lbl_Discount.ForeColor = System.Drawing.Color.Black
        Me.lbl_Discount.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_Discount, "lbl_Discount")
        Me.lbl_Discount.Name = "lbl_Discount"
        '
        'txtDiscount
        '
        Me.txtDiscount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtDiscount, "txtDiscount")
        Me.txtDiscount.Name = "txtDiscount"
        '
        'lbl_Service
        '
        Me.lbl_Service.ForeColor = System.Drawing.Color.Black
        Me.lbl_Service.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_Service, "lbl_Service")
        Me.lbl_Service.Name = "lbl_Service"
        '
        'txtService
        '
        Me.txtService.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtService, "txtService")
        Me.txtService.Name = "txtService"
        '
        'lbl_UpperDiscount
        '
        Me.lbl_UpperDiscount.ForeColor = System.Drawing.Color.Black
        Me.lbl_UpperDiscount.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_UpperDiscount, "lbl_UpperDiscount")
        Me.lbl_UpperDiscount.Name = "lbl_UpperDiscount"
        '
        'txtUpperDiscount
        '
        Me.txtUpperDiscount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtUpperDiscount, "txtUpperDiscount")
        Me.txtUpperDiscount.Name = "txtUpperDiscount"
        '
        'lbl_LowestCost
        '
        Me.lbl_LowestCost.ForeColor = System.Drawing.Color.Black
        Me.lbl_LowestCost.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_LowestCost, "lbl_LowestCost")
        Me.lbl_LowestCost.Name = "lbl_LowestCost"
        '
        'txtLowestCost
        '
        Me.txtLowestCost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtLowestCost, "txtLowestCost")
        Me.txtLowestCost.Name = "txtLowestCost"
        '
        'lbl_HeightCost
        '
        Me.lbl_HeightCost.ForeColor = System.Drawing.Color.Black
        Me.lbl_HeightCost.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_HeightCost, "lbl_HeightCost")
        Me.lbl_HeightCost.Name = "lbl_HeightCost"
        '
        'txtHeightCost
        '
        Me.txtHeightCost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtHeightCost, "txtHeightCost")
        Me.txtHeightCost.Name = "txtHeightCost"
        '
        'lbl_LastCost
        '
        Me.lbl_LastCost.ForeColor = System.Drawing.Color.Black
        Me.lbl_LastCost.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_LastCost, "lbl_LastCost")
        Me.lbl_LastCost.Name = "lbl_LastCost"
        '
        'txtLastCost
        '
        Me.txtLastCost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtLastCost, "txtLastCost")
        Me.txtLastCost.Name = "txtLastCost"
        '
        'lbl_FirstCost
        '
        Me.lbl_FirstCost.ForeColor = System.Drawing.Color.Black
        Me.lbl_FirstCost.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_FirstCost, "lbl_FirstCost")
        Me.lbl_FirstCost.Name = "lbl_FirstCost"
        '
        'txtFirstCost
        '
        Me.txtFirstCost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtFirstCost, "txtFirstCost")
        Me.txtFirstCost.Name = "txtFirstCost"
        '
        'lbl_pPoints
        '
        Me.lbl_pPoints.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_pPoints, "lbl_pPoints")
        Me.lbl_pPoints.Name = "lbl_pPoints"
        '
        'txtpPoints
        '
        Me.txtpPoints.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtpPoints, "txtpPoints")
        Me.txtpPoints.Name = "txtpPoints"
        '
        'lbl_Price2vvvv
        '
        Me.lbl_Price2vvvv.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_Price2vvvv, "lbl_Price2vvvv")
        Me.lbl_Price2vvvv.Name = "lbl_Price2vvvv"
        '
        'txtp_Price2vvvv
        '
        Me.txtp_Price2vvvv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtp_Price2vvvv, "txtp_Price2vvvv")
        Me.txtp_Price2vvvv.Name = "txtp_Price2vvvv"
        '
        'lbl_SellLinmit
        '
        Me.lbl_SellLinmit.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_SellLinmit, "lbl_SellLinmit")
        Me.lbl_SellLinmit.Name = "lbl_SellLinmit"
        '
        'txtSellLinmit
        '
        Me.txtSellLinmit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtSellLinmit, "txtSellLinmit")
        Me.txtSellLinmit.Name = "txtSellLinmit"
        '
        'lbl_BalanceStartQty
        '
        Me.lbl_BalanceStartQty.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_BalanceStartQty, "lbl_BalanceStartQty")
        Me.lbl_BalanceStartQty.Name = "lbl_BalanceStartQty"
        '
        'txtStartQty
        '
        Me.txtStartQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtStartQty, "txtStartQty")
        Me.txtStartQty.Name = "txtStartQty"
        '
        'lbl_DetailsItemNo
        '
        Me.lbl_DetailsItemNo.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_DetailsItemNo, "lbl_DetailsItemNo")
        Me.lbl_DetailsItemNo.Name = "lbl_DetailsItemNo"
        '
        'txtSrlNo
        '
        Me.txtSrlNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtSrlNo, "txtSrlNo")
        Me.txtSrlNo.Name = "txtSrlNo"
        '
        'lbl_MinQty
        '
        Me.lbl_MinQty.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_MinQty, "lbl_MinQty")
        Me.lbl_MinQty.Name = "lbl_MinQty"
        '
        'txtMinQty
        '
        Me.txtMinQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtMinQty, "txtMinQty")
        Me.txtMinQty.Name = "txtMinQty"
        '
        'lbl_MaxQty
        '
        Me.lbl_MaxQty.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_MaxQty, "lbl_MaxQty")
        Me.lbl_MaxQty.Name = "lbl_MaxQty"
        '
        'txtMaxQty
        '
        Me.txtMaxQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtMaxQty, "txtMaxQty")
        Me.txtMaxQty.Name = "txtMaxQty"
        '
        'TabP_ItemBalance
        '
        Me.TabP_ItemBalance.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TabP_ItemBalance.Controls.Add(Me.lbl_DescriptionItemBalance)
        Me.TabP_ItemBalance.Controls.Add(Me.lbl_BarcodeItemBalance)
        Me.TabP_ItemBalance.Controls.Add(Me.txtBarcodeItemBalance)
        Me.TabP_ItemBalance.Controls.Add(Me.txtDescriptionItemBalance)
        Me.TabP_ItemBalance.Controls.Add(Me.gv_ItemBalance)
        Me.TabP_ItemBalance.Controls.Add(Me.Btn_RunItemBalance)
        Me.TabP_ItemBalance.ImageKey = My.Resources.ArResources.PrintByCat
        resources.ApplyResources(Me.TabP_ItemBalance, "TabP_ItemBalance")
        Me.TabP_ItemBalance.Name = "TabP_ItemBalance"
        Me.TabP_ItemBalance.Tag = "3"
        Me.TabP_ItemBalance.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'lbl_DescriptionItemBalance
        '
        Me.lbl_DescriptionItemBalance.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_DescriptionItemBalance, "lbl_DescriptionItemBalance")
        Me.lbl_DescriptionItemBalance.Name = "lbl_DescriptionItemBalance"
        '
        'lbl_BarcodeItemBalance
        '
        Me.lbl_BarcodeItemBalance.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_BarcodeItemBalance, "lbl_BarcodeItemBalance")
        Me.lbl_BarcodeItemBalance.Name = "lbl_BarcodeItemBalance"
        '
        'txtBarcodeItemBalance
        '
        Me.txtBarcodeItemBalance.BackColor = System.Drawing.Color.Azure
        Me.txtBarcodeItemBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBarcodeItemBalance, "txtBarcodeItemBalance")
        Me.txtBarcodeItemBalance.Name = "txtBarcodeItemBalance"
        Me.txtBarcodeItemBalance.ReadOnly = True
        '
        'txtDescriptionItemBalance
        '
        Me.txtDescriptionItemBalance.BackColor = System.Drawing.Color.Azure
        Me.txtDescriptionItemBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtDescriptionItemBalance, "txtDescriptionItemBalance")
        Me.txtDescriptionItemBalance.Name = "txtDescriptionItemBalance"
        Me.txtDescriptionItemBalance.ReadOnly = True
        '
        'gv_ItemBalance
        '
        Me.gv_ItemBalance.AllowUserToAddRows = False
        Me.gv_ItemBalance.AllowUserToDeleteRows = False
        Me.gv_ItemBalance.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gv_ItemBalance.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.gv_ItemBalance.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gv_ItemBalance.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.gv_ItemBalance.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gv_ItemBalance.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_StoreName, Me.Col_Store_EName, Me.Col_Qty1})
        DataGridViewCellStyle55.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle55.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle55.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle55.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle55.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle55.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gv_ItemBalance.DefaultCellStyle = DataGridViewCellStyle55
        resources.ApplyResources(Me.gv_ItemBalance, "gv_ItemBalance")
        Me.gv_ItemBalance.Name = "gv_ItemBalance"
        Me.gv_ItemBalance.ReadOnly = True
        Me.gv_ItemBalance.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        '
        'Col_StoreName
        '
        Me.Col_StoreName.DataPropertyName = "Store_AName"
        resources.ApplyResources(Me.Col_StoreName, "Col_StoreName")
        Me.Col_StoreName.Name = "Col_StoreName"
        Me.Col_StoreName.ReadOnly = True
        Me.Col_StoreName.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'Col_Store_EName
        '
        Me.Col_Store_EName.DataPropertyName = "Store_EName"
        resources.ApplyResources(Me.Col_Store_EName, "Col_Store_EName")
        Me.Col_Store_EName.Name = "Col_Store_EName"
        Me.Col_Store_EName.ReadOnly = True
        Me.Col_Store_EName.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'Col_Qty1
        '
        Me.Col_Qty1.DataPropertyName = "Qty"
        resources.ApplyResources(Me.Col_Qty1, "Col_Qty1")
        Me.Col_Qty1.Name = "Col_Qty1"
        Me.Col_Qty1.ReadOnly = True
        Me.Col_Qty1.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'Btn_RunItemBalance
        '
        resources.ApplyResources(Me.Btn_RunItemBalance, "Btn_RunItemBalance")
        Me.Btn_RunItemBalance.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Btn_RunItemBalance.Name = "Btn_RunItemBalance"
        Me.Btn_RunItemBalance.UseVisualStyleBackColor = True
        '
        'TabP_ScaleItems
        '
        Me.TabP_ScaleItems.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TabP_ScaleItems.Controls.Add(Me.btn_Filter)
        Me.TabP_ScaleItems.Controls.Add(Me.CB_MainCat)
        Me.TabP_ScaleItems.Controls.Add(Me.ddl_MainCat)
        Me.TabP_ScaleItems.Controls.Add(Me.CB_SubCat)
        Me.TabP_ScaleItems.Controls.Add(Me.ddl_SubCat)
        Me.TabP_ScaleItems.Controls.Add(Me.cmbScaleType)
        Me.TabP_ScaleItems.Controls.Add(Me.gvScaleItem)
        Me.TabP_ScaleItems.Controls.Add(Me.btnExportScaleItems)
        Me.TabP_ScaleItems.Controls.Add(Me.lbl_ScaleType)
        Me.TabP_ScaleItems.Controls.Add(Me.btn_RefreshList)
        Me.TabP_ScaleItems.ImageKey = My.Resources.ArResources.PrintByCat
        resources.ApplyResources(Me.TabP_ScaleItems, "TabP_ScaleItems")
        Me.TabP_ScaleItems.Name = "TabP_ScaleItems"
        Me.TabP_ScaleItems.Tag = "4"
        Me.TabP_ScaleItems.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'btn_Filter
        '
        resources.ApplyResources(Me.btn_Filter, "btn_Filter")
        Me.btn_Filter.Name = "btn_Filter"
        Me.btn_Filter.UseVisualStyleBackColor = True
        '
        'CB_MainCat
        '
        Me.CB_MainCat.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.CB_MainCat, "CB_MainCat")
        Me.CB_MainCat.Name = "CB_MainCat"
        Me.CB_MainCat.UseVisualStyleBackColor = True
        '
        'ddl_MainCat
        '
        Me.ddl_MainCat.FormattingEnabled = True
        resources.ApplyResources(Me.ddl_MainCat, "ddl_MainCat")
        Me.ddl_MainCat.Name = "ddl_MainCat"
        '
        'CB_SubCat
        '
        Me.CB_SubCat.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.CB_SubCat, "CB_SubCat")
        Me.CB_SubCat.Name = "CB_SubCat"
        Me.CB_SubCat.UseVisualStyleBackColor = True
        '
        'ddl_SubCat
        '
        Me.ddl_SubCat.FormattingEnabled = True
        resources.ApplyResources(Me.ddl_SubCat, "ddl_SubCat")
        Me.ddl_SubCat.Name = "ddl_SubCat"
        '
        'cmbScaleType
        '
        Me.cmbScaleType.FormattingEnabled = True
        resources.ApplyResources(Me.cmbScaleType, "cmbScaleType")
        Me.cmbScaleType.Name = "cmbScaleType"
        '
        'gvScaleItem
        '
        Me.gvScaleItem.AllowUserToAddRows = False
        Me.gvScaleItem.AllowUserToDeleteRows = False
        Me.gvScaleItem.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.gvScaleItem.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvScaleItem.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_ADsec, Me.Col_EDesc, Me.ValidPeriod, Me.Col_SaleProduct, Me.Col_Unit, Me.Col_Barcode, Me.IsScale, Me.Unit_ID, Me.Col_UnitADesc, Me.Unit_EDesc, Me.TaxValue, Me.Col_CatID, Me.Col_GroupName, Me.Col_DirectKey})
        resources.ApplyResources(Me.gvScaleItem, "gvScaleItem")
        Me.gvScaleItem.Name = "gvScaleItem"
        Me.gvScaleItem.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        Me.gvScaleItem.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        '
        'Col_ADsec
        '
        Me.Col_ADsec.DataPropertyName = "P_ADesc"
        resources.ApplyResources(Me.Col_ADsec, "Col_ADsec")
        Me.Col_ADsec.Name = "Col_ADsec"
        Me.Col_ADsec.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'Col_EDesc
        '
        Me.Col_EDesc.DataPropertyName = "P_EDesc"
        resources.ApplyResources(Me.Col_EDesc, "Col_EDesc")
        Me.Col_EDesc.Name = "Col_EDesc"
        Me.Col_EDesc.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'ValidPeriod
        '
        Me.ValidPeriod.DataPropertyName = "ValidPeriod"
        resources.ApplyResources(Me.ValidPeriod, "ValidPeriod")
        Me.ValidPeriod.Name = "ValidPeriod"
        Me.ValidPeriod.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'Col_SaleProduct
        '
        Me.Col_SaleProduct.DataPropertyName = "SaleProduct"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = "0.00"
        Me.Col_SaleProduct.DefaultCellStyle = DataGridViewCellStyle3
        resources.ApplyResources(Me.Col_SaleProduct, "Col_SaleProduct")
        Me.Col_SaleProduct.MaxInputLength = 12
        Me.Col_SaleProduct.Name = "Col_SaleProduct"
        Me.Col_SaleProduct.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'Col_Unit
        '
        Me.Col_Unit.DataPropertyName = "Unit"
        resources.ApplyResources(Me.Col_Unit, "Col_Unit")
        Me.Col_Unit.Name = "Col_Unit"
        Me.Col_Unit.ReadOnly = True
        Me.Col_Unit.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'Col_Barcode
        '
        Me.Col_Barcode.DataPropertyName = "P_Barcode"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.Col_Barcode.DefaultCellStyle = DataGridViewCellStyle4
        resources.ApplyResources(Me.Col_Barcode, "Col_Barcode")
        Me.Col_Barcode.Name = "Col_Barcode"
        Me.Col_Barcode.ReadOnly = True
        Me.Col_Barcode.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'IsScale
        '
        Me.IsScale.DataPropertyName = "IsScale"
        resources.ApplyResources(Me.IsScale, "IsScale")
        Me.IsScale.Name = "IsScale"
        Me.IsScale.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'Unit_ID
        '
        Me.Unit_ID.DataPropertyName = "Unit_ID"
        resources.ApplyResources(Me.Unit_ID, "Unit_ID")
        Me.Unit_ID.Name = "Unit_ID"
        Me.Unit_ID.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'Col_UnitADesc
        '
        Me.Col_UnitADesc.DataPropertyName = "Unit_ADesc"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Col_UnitADesc.DefaultCellStyle = DataGridViewCellStyle5
        resources.ApplyResources(Me.Col_UnitADesc, "Col_UnitADesc")
        Me.Col_UnitADesc.Name = "Col_UnitADesc"
        Me.Col_UnitADesc.ReadOnly = True
        Me.Col_UnitADesc.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'Unit_EDesc
        '
        Me.Unit_EDesc.DataPropertyName = "Unit_EDesc"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Unit_EDesc.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.Unit_EDesc, "Unit_EDesc")
        Me.Unit_EDesc.Name = "Unit_EDesc"
        Me.Unit_EDesc.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'TaxValue
        '
        Me.TaxValue.DataPropertyName = "TaxValue"
        resources.ApplyResources(Me.TaxValue, "TaxValue")
        Me.TaxValue.Name = "TaxValue"
        Me.TaxValue.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'Col_CatID
        '
        Me.Col_CatID.DataPropertyName = "CatID"
        resources.ApplyResources(Me.Col_CatID, "Col_CatID")
        Me.Col_CatID.Name = "Col_CatID"
        Me.Col_CatID.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'Col_GroupName
        '
        Me.Col_GroupName.DataPropertyName = "SubCatDesc"
        resources.ApplyResources(Me.Col_GroupName, "Col_GroupName")
        Me.Col_GroupName.Name = "Col_GroupName"
        Me.Col_GroupName.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'Col_DirectKey
        '
        Me.Col_DirectKey.DataPropertyName = "DirectKey"
        resources.ApplyResources(Me.Col_DirectKey, "Col_DirectKey")
        Me.Col_DirectKey.Name = "Col_DirectKey"
        Me.Col_DirectKey.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'btnExportScaleItems
        '
        Me.btnExportScaleItems.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.btnExportScaleItems, "btnExportScaleItems")
        Me.btnExportScaleItems.Name = "btnExportScaleItems"
        Me.btnExportScaleItems.UseVisualStyleBackColor = True
        '
        'lbl_ScaleType
        '
        Me.lbl_ScaleType.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_ScaleType, "lbl_ScaleType")
        Me.lbl_ScaleType.Name = "lbl_ScaleType"
        '
        'btn_RefreshList
        '
        resources.ApplyResources(Me.btn_RefreshList, "btn_RefreshList")
        Me.btn_RefreshList.ImageKey = My.Resources.EnResources.CreditLimit
        Me.btn_RefreshList.Name = "btn_RefreshList"
        Me.btn_RefreshList.UseVisualStyleBackColor = True
        '
        'TabP_barcodePrintOption
        '
        Me.TabP_barcodePrintOption.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TabP_barcodePrintOption.Controls.Add(Me.GB_AF62)
        Me.TabP_barcodePrintOption.Controls.Add(Me.GB_PrintShliftBarcode)
        Me.TabP_barcodePrintOption.Controls.Add(Me.GB_4F6)
        Me.TabP_barcodePrintOption.ImageKey = My.Resources.ArResources.PrintByCat
        resources.ApplyResources(Me.TabP_barcodePrintOption, "TabP_barcodePrintOption")
        Me.TabP_barcodePrintOption.Name = "TabP_barcodePrintOption"
        Me.TabP_barcodePrintOption.Tag = "5"
        Me.TabP_barcodePrintOption.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'GB_AF62
        '
        Me.GB_AF62.Controls.Add(Me.lbl_EndDate)
        Me.GB_AF62.Controls.Add(Me.lbl_ItemName)
        Me.GB_AF62.Controls.Add(Me.Txt_ItemName)
        Me.GB_AF62.Controls.Add(Me.lbl_CuntryBorn)
        Me.GB_AF62.Controls.Add(Me.txt_CuntryBorn)
        Me.GB_AF62.Controls.Add(Me.lbl_StartDate)
        Me.GB_AF62.Controls.Add(Me.mtb_StartDate)
        Me.GB_AF62.Controls.Add(Me.btn_print4f6)
        Me.GB_AF62.Controls.Add(Me.mtb_EndDate)
        resources.ApplyResources(Me.GB_AF62, "GB_AF62")
        Me.GB_AF62.Name = "GB_AF62"
        Me.GB_AF62.TabStop = False
        '
        'lbl_EndDate
        '
        Me.lbl_EndDate.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_EndDate, "lbl_EndDate")
        Me.lbl_EndDate.Name = "lbl_EndDate"
        '
        'lbl_ItemName
        '
        Me.lbl_ItemName.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_ItemName, "lbl_ItemName")
        Me.lbl_ItemName.Name = "lbl_ItemName"
        '
        'Txt_ItemName
        '
        Me.Txt_ItemName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Txt_ItemName, "Txt_ItemName")
        Me.Txt_ItemName.Name = "Txt_ItemName"
        '
        'lbl_CuntryBorn
        '
        Me.lbl_CuntryBorn.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_CuntryBorn, "lbl_CuntryBorn")
        Me.lbl_CuntryBorn.Name = "lbl_CuntryBorn"
        '
        'txt_CuntryBorn
        '
        Me.txt_CuntryBorn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_CuntryBorn, "txt_CuntryBorn")
        Me.txt_CuntryBorn.Name = "txt_CuntryBorn"
        '
        'lbl_StartDate
        '
        Me.lbl_StartDate.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_StartDate, "lbl_StartDate")
        Me.lbl_StartDate.Name = "lbl_StartDate"
        '
        'mtb_StartDate
        '
        Me.mtb_StartDate.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.mtb_StartDate, "mtb_StartDate")
        Me.mtb_StartDate.Name = "mtb_StartDate"
        '
        'btn_print4f6
        '
        resources.ApplyResources(Me.btn_print4f6, "btn_print4f6")
        Me.btn_print4f6.ImageKey = My.Resources.EnResources.CreditLimit
        Me.btn_print4f6.Name = "btn_print4f6"
        Me.btn_print4f6.UseVisualStyleBackColor = True
        '
        'mtb_EndDate
        '
        Me.mtb_EndDate.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.mtb_EndDate, "mtb_EndDate")
        Me.mtb_EndDate.Name = "mtb_EndDate"
        Me.mtb_EndDate.ValidatingType = GetType(Date)
        '
        'GB_PrintShliftBarcode
        '
        Me.GB_PrintShliftBarcode.Controls.Add(Me.btn_PrintShilfTag)
        Me.GB_PrintShliftBarcode.Controls.Add(Me.CB_BarcodrMainCat)
        Me.GB_PrintShliftBarcode.Controls.Add(Me.ddl_BarcodeMainCat)
        Me.GB_PrintShliftBarcode.Controls.Add(Me.Btn_PrintBarcodeQty)
        Me.GB_PrintShliftBarcode.Controls.Add(Me.Btn_PrintBarcodeQtyGenerate)
        Me.GB_PrintShliftBarcode.Controls.Add(Me.ddl_BarcodeSubCat)
        Me.GB_PrintShliftBarcode.Controls.Add(Me.CB_BarcodeSubCat)
        resources.ApplyResources(Me.GB_PrintShliftBarcode, "GB_PrintShliftBarcode")
        Me.GB_PrintShliftBarcode.Name = "GB_PrintShliftBarcode"
        Me.GB_PrintShliftBarcode.TabStop = False
        '
        'btn_PrintShilfTag
        '
        resources.ApplyResources(Me.btn_PrintShilfTag, "btn_PrintShilfTag")
        Me.btn_PrintShilfTag.ImageKey = My.Resources.EnResources.CreditLimit
        Me.btn_PrintShilfTag.Name = "btn_PrintShilfTag"
        Me.btn_PrintShilfTag.UseVisualStyleBackColor = True
        '
        'CB_BarcodrMainCat
        '
        Me.CB_BarcodrMainCat.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.CB_BarcodrMainCat, "CB_BarcodrMainCat")
        Me.CB_BarcodrMainCat.Name = "CB_BarcodrMainCat"
        Me.CB_BarcodrMainCat.UseVisualStyleBackColor = True
        '
        'ddl_BarcodeMainCat
        '
        Me.ddl_BarcodeMainCat.FormattingEnabled = True
        resources.ApplyResources(Me.ddl_BarcodeMainCat, "ddl_BarcodeMainCat")
        Me.ddl_BarcodeMainCat.Name = "ddl_BarcodeMainCat"
        '
        'Btn_PrintBarcodeQty
        '
        resources.ApplyResources(Me.Btn_PrintBarcodeQty, "Btn_PrintBarcodeQty")
        Me.Btn_PrintBarcodeQty.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Btn_PrintBarcodeQty.Name = "Btn_PrintBarcodeQty"
        Me.Btn_PrintBarcodeQty.UseVisualStyleBackColor = True
        '
        'Btn_PrintBarcodeQtyGenerate
        '
        resources.ApplyResources(Me.Btn_PrintBarcodeQtyGenerate, "Btn_PrintBarcodeQtyGenerate")
        Me.Btn_PrintBarcodeQtyGenerate.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Btn_PrintBarcodeQtyGenerate.Name = "Btn_PrintBarcodeQtyGenerate"
        Me.Btn_PrintBarcodeQtyGenerate.UseVisualStyleBackColor = True
        '
        'ddl_BarcodeSubCat
        '
        Me.ddl_BarcodeSubCat.FormattingEnabled = True
        resources.ApplyResources(Me.ddl_BarcodeSubCat, "ddl_BarcodeSubCat")
        Me.ddl_BarcodeSubCat.Name = "ddl_BarcodeSubCat"
        '
        'CB_BarcodeSubCat
        '
        Me.CB_BarcodeSubCat.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.CB_BarcodeSubCat, "CB_BarcodeSubCat")
        Me.CB_BarcodeSubCat.Name = "CB_BarcodeSubCat"
        Me.CB_BarcodeSubCat.UseVisualStyleBackColor = True
        '
        'GB_4F6
        '
        Me.GB_4F6.Controls.Add(Me.btn_PrintBarcode2)
        Me.GB_4F6.Controls.Add(Me.txtP_No1)
        Me.GB_4F6.Controls.Add(Me.lbl_No1)
        Me.GB_4F6.Controls.Add(Me.btn_SaveBarcodeOption)
        Me.GB_4F6.Controls.Add(Me.RB_A10)
        Me.GB_4F6.Controls.Add(Me.RB_ShilfTag)
        Me.GB_4F6.Controls.Add(Me.RB_A4)
        Me.GB_4F6.Controls.Add(Me.txtQtyPrint)
        Me.GB_4F6.Controls.Add(Me.lbl_Printer)
        Me.GB_4F6.Controls.Add(Me.lbl_QtyPrint)
        Me.GB_4F6.Controls.Add(Me.cb_PrintOnSave)
        Me.GB_4F6.Controls.Add(Me.txtNote)
        Me.GB_4F6.Controls.Add(Me.cb_PrintNote)
        Me.GB_4F6.Controls.Add(Me.txtPhoneNo)
        Me.GB_4F6.Controls.Add(Me.cb_PrintPhoneNo)
        Me.GB_4F6.Controls.Add(Me.cb_PrintCode)
        Me.GB_4F6.Controls.Add(Me.cb_PPrintBarcode)
        Me.GB_4F6.Controls.Add(Me.cb_Price)
        Me.GB_4F6.Controls.Add(Me.cb_PName)
        Me.GB_4F6.Controls.Add(Me.txtCompanyName)
        Me.GB_4F6.Controls.Add(Me.cb_PrintCompany)
        Me.GB_4F6.Controls.Add(Me.txtP_EDesc1)
        Me.GB_4F6.Controls.Add(Me.lbl_EDesc1)
        resources.ApplyResources(Me.GB_4F6, "GB_4F6")
        Me.GB_4F6.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.GB_4F6.Name = "GB_4F6"
        Me.GB_4F6.TabStop = False
        '
        'btn_PrintBarcode2
        '
        resources.ApplyResources(Me.btn_PrintBarcode2, "btn_PrintBarcode2")
        Me.btn_PrintBarcode2.ImageKey = My.Resources.EnResources.CreditLimit
        Me.btn_PrintBarcode2.Name = "btn_PrintBarcode2"
        Me.btn_PrintBarcode2.UseVisualStyleBackColor = True
        '
        'txtP_No1
        '
        Me.txtP_No1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtP_No1, "txtP_No1")
        Me.txtP_No1.Name = "txtP_No1"
        '
        'lbl_No1
        '
        Me.lbl_No1.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_No1, "lbl_No1")
        Me.lbl_No1.Name = "lbl_No1"
        '
        'btn_SaveBarcodeOption
        '
        resources.ApplyResources(Me.btn_SaveBarcodeOption, "btn_SaveBarcodeOption")
        Me.btn_SaveBarcodeOption.ImageKey = My.Resources.EnResources.CreditLimit
        Me.btn_SaveBarcodeOption.Name = "btn_SaveBarcodeOption"
        Me.btn_SaveBarcodeOption.UseVisualStyleBackColor = True
        '
        'RB_A10
        '
        Me.RB_A10.Checked = True
        Me.RB_A10.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.RB_A10, "RB_A10")
        Me.RB_A10.Name = "RB_A10"
        Me.RB_A10.TabStop = True
        Me.RB_A10.UseVisualStyleBackColor = True
        '
        'RB_ShilfTag
        '
        Me.RB_ShilfTag.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.RB_ShilfTag, "RB_ShilfTag")
        Me.RB_ShilfTag.Name = "RB_ShilfTag"
        Me.RB_ShilfTag.TabStop = True
        Me.RB_ShilfTag.UseVisualStyleBackColor = True
        '
        'RB_A4
        '
        Me.RB_A4.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.RB_A4, "RB_A4")
        Me.RB_A4.Name = "RB_A4"
        Me.RB_A4.TabStop = True
        Me.RB_A4.UseVisualStyleBackColor = True
        '
        'txtQtyPrint
        '
        resources.ApplyResources(Me.txtQtyPrint, "txtQtyPrint")
        Me.txtQtyPrint.Name = "txtQtyPrint"
        Me.txtQtyPrint.Tag = "1003"
        '
        'lbl_Printer
        '
        Me.lbl_Printer.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_Printer, "lbl_Printer")
        Me.lbl_Printer.Name = "lbl_Printer"
        '
        'lbl_QtyPrint
        '
        Me.lbl_QtyPrint.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_QtyPrint, "lbl_QtyPrint")
        Me.lbl_QtyPrint.Name = "lbl_QtyPrint"
        '
        'cb_PrintOnSave
        '
        Me.cb_PrintOnSave.Checked = True
        Me.cb_PrintOnSave.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb_PrintOnSave.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.cb_PrintOnSave, "cb_PrintOnSave")
        Me.cb_PrintOnSave.Name = "cb_PrintOnSave"
        Me.cb_PrintOnSave.UseVisualStyleBackColor = True
        '
        'txtNote
        '
        resources.ApplyResources(Me.txtNote, "txtNote")
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Tag = "1002"
        '
        'cb_PrintNote
        '
        Me.cb_PrintNote.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.cb_PrintNote, "cb_PrintNote")
        Me.cb_PrintNote.Name = "cb_PrintNote"
        Me.cb_PrintNote.UseVisualStyleBackColor = True
        '
        'txtPhoneNo
        '
        resources.ApplyResources(Me.txtPhoneNo, "txtPhoneNo")
        Me.txtPhoneNo.Name = "txtPhoneNo"
        Me.txtPhoneNo.Tag = "1001"
        '
        'cb_PrintPhoneNo
        '
        Me.cb_PrintPhoneNo.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.cb_PrintPhoneNo, "cb_PrintPhoneNo")
        Me.cb_PrintPhoneNo.Name = "cb_PrintPhoneNo"
        Me.cb_PrintPhoneNo.UseVisualStyleBackColor = True
        '
        'cb_PrintCode
        '
        Me.cb_PrintCode.Checked = True
        Me.cb_PrintCode.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb_PrintCode.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.cb_PrintCode, "cb_PrintCode")
        Me.cb_PrintCode.Name = "cb_PrintCode"
        Me.cb_PrintCode.UseVisualStyleBackColor = True
        '
        'cb_PPrintBarcode
        '
        Me.cb_PPrintBarcode.Checked = True
        Me.cb_PPrintBarcode.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb_PPrintBarcode.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.cb_PPrintBarcode, "cb_PPrintBarcode")
        Me.cb_PPrintBarcode.Name = "cb_PPrintBarcode"
        Me.cb_PPrintBarcode.UseVisualStyleBackColor = True
        '
        'cb_Price
        '
        Me.cb_Price.Checked = True
        Me.cb_Price.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb_Price.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.cb_Price, "cb_Price")
        Me.cb_Price.Name = "cb_Price"
        Me.cb_Price.UseVisualStyleBackColor = True
        '
        'cb_PName
        '
        Me.cb_PName.Checked = True
        Me.cb_PName.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb_PName.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.cb_PName, "cb_PName")
        Me.cb_PName.Name = "cb_PName"
        Me.cb_PName.UseVisualStyleBackColor = True
        '
        'txtCompanyName
        '
        resources.ApplyResources(Me.txtCompanyName, "txtCompanyName")
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.Tag = "1000"
        '
        'cb_PrintCompany
        '
        Me.cb_PrintCompany.Checked = True
        Me.cb_PrintCompany.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb_PrintCompany.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.cb_PrintCompany, "cb_PrintCompany")
        Me.cb_PrintCompany.Name = "cb_PrintCompany"
        Me.cb_PrintCompany.UseVisualStyleBackColor = True
        '
        'txtP_EDesc1
        '
        Me.txtP_EDesc1.BackColor = System.Drawing.Color.Azure
        Me.txtP_EDesc1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtP_EDesc1, "txtP_EDesc1")
        Me.txtP_EDesc1.Name = "txtP_EDesc1"
        '
        'lbl_EDesc1
        '
        Me.lbl_EDesc1.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_EDesc1, "lbl_EDesc1")
        Me.lbl_EDesc1.Name = "lbl_EDesc1"
        '
        'TabP_Cost
        '
        Me.TabP_Cost.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TabP_Cost.Controls.Add(Me.lbl_Warehouse)
        Me.TabP_Cost.Controls.Add(Me.Cmb_FromStoreQty)
        Me.TabP_Cost.Controls.Add(Me.cmbSuppliers)
        Me.TabP_Cost.Controls.Add(Me.lbl_Supplier1)
        Me.TabP_Cost.Controls.Add(Me.Btn_ExportToExcel)
        Me.TabP_Cost.Controls.Add(Me.CB_MainCategories2)
        Me.TabP_Cost.Controls.Add(Me.ComMainCategories2)
        Me.TabP_Cost.Controls.Add(Me.CB_ComCategories)
        Me.TabP_Cost.Controls.Add(Me.ComCategories2)
        Me.TabP_Cost.Controls.Add(Me.CB_Barcode)
        Me.TabP_Cost.Controls.Add(Me.txt_brcode)
        Me.TabP_Cost.Controls.Add(Me.CB_ShowZeroQty)
        Me.TabP_Cost.Controls.Add(Me.gvCostProduct)
        Me.TabP_Cost.Controls.Add(Me.GroupBox5)
        Me.TabP_Cost.ImageKey = My.Resources.ArResources.PrintByCat
        resources.ApplyResources(Me.TabP_Cost, "TabP_Cost")
        Me.TabP_Cost.Name = "TabP_Cost"
        Me.TabP_Cost.Tag = "6"
        Me.TabP_Cost.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'lbl_Warehouse
        '
        Me.lbl_Warehouse.ForeColor = System.Drawing.Color.Black
        Me.lbl_Warehouse.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_Warehouse, "lbl_Warehouse")
        Me.lbl_Warehouse.Name = "lbl_Warehouse"
        '
        'Cmb_FromStoreQty
        '
        Me.Cmb_FromStoreQty.FormattingEnabled = True
        resources.ApplyResources(Me.Cmb_FromStoreQty, "Cmb_FromStoreQty")
        Me.Cmb_FromStoreQty.Name = "Cmb_FromStoreQty"
        '
        'cmbSuppliers
        '
        Me.cmbSuppliers.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbSuppliers.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbSuppliers.FormattingEnabled = True
        resources.ApplyResources(Me.cmbSuppliers, "cmbSuppliers")
        Me.cmbSuppliers.Name = "cmbSuppliers"
        '
        'lbl_Supplier1
        '
        Me.lbl_Supplier1.ForeColor = System.Drawing.Color.Black
        Me.lbl_Supplier1.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_Supplier1, "lbl_Supplier1")
        Me.lbl_Supplier1.Name = "lbl_Supplier1"
        '
        'Btn_ExportToExcel
        '
        resources.ApplyResources(Me.Btn_ExportToExcel, "Btn_ExportToExcel")
        Me.Btn_ExportToExcel.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Btn_ExportToExcel.Name = "Btn_ExportToExcel"
        Me.Btn_ExportToExcel.UseVisualStyleBackColor = True
        '
        'CB_MainCategories2
        '
        Me.CB_MainCategories2.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.CB_MainCategories2, "CB_MainCategories2")
        Me.CB_MainCategories2.Name = "CB_MainCategories2"
        Me.CB_MainCategories2.UseVisualStyleBackColor = True
        '
        'ComMainCategories2
        '
        Me.ComMainCategories2.FormattingEnabled = True
        resources.ApplyResources(Me.ComMainCategories2, "ComMainCategories2")
        Me.ComMainCategories2.Name = "ComMainCategories2"
        '
        'CB_ComCategories
        '
        Me.CB_ComCategories.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.CB_ComCategories, "CB_ComCategories")
        Me.CB_ComCategories.Name = "CB_ComCategories"
        Me.CB_ComCategories.UseVisualStyleBackColor = True
        '
        'ComCategories2
        '
        Me.ComCategories2.FormattingEnabled = True
        resources.ApplyResources(Me.ComCategories2, "ComCategories2")
        Me.ComCategories2.Name = "ComCategories2"
        '
        'CB_Barcode
        '
        Me.CB_Barcode.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.CB_Barcode, "CB_Barcode")
        Me.CB_Barcode.Name = "CB_Barcode"
        Me.CB_Barcode.UseVisualStyleBackColor = True
        '
        'txt_brcode
        '
        resources.ApplyResources(Me.txt_brcode, "txt_brcode")
        Me.txt_brcode.Name = "txt_brcode"
        '
        'CB_ShowZeroQty
        '
        Me.CB_ShowZeroQty.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.CB_ShowZeroQty, "CB_ShowZeroQty")
        Me.CB_ShowZeroQty.Name = "CB_ShowZeroQty"
        Me.CB_ShowZeroQty.UseVisualStyleBackColor = True
        '
        'gvCostProduct
        '
        Me.gvCostProduct.AllowUserToAddRows = False
        Me.gvCostProduct.AllowUserToDeleteRows = False
        Me.gvCostProduct.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.gvCostProduct.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.gvCostProduct.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvCostProduct.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.gvCostProduct.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvCostProduct.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_CostBarcode, Me.Col_PADesc, Me.Col_Sub2, Me.Col_CurrentQnty, Me.Col_PCost, Me.Col_PriceSale1, Me.Col_PriceSale2, Me.Col_Totalprofit1, Me.Col_TaxPer, Me.P_ID, Me.Col_ValidPeriod1, Me.Sub_CatEDesc})
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvCostProduct.DefaultCellStyle = DataGridViewCellStyle8
        resources.ApplyResources(Me.gvCostProduct, "gvCostProduct")
        Me.gvCostProduct.Name = "gvCostProduct"
        Me.gvCostProduct.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        '
        'Col_CostBarcode
        '
        Me.Col_CostBarcode.DataPropertyName = "P_Barcode"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.Col_CostBarcode.DefaultCellStyle = DataGridViewCellStyle9
        resources.ApplyResources(Me.Col_CostBarcode, "Col_CostBarcode")
        Me.Col_CostBarcode.Name = "Col_CostBarcode"
        Me.Col_CostBarcode.ReadOnly = True
        Me.Col_CostBarcode.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'Col_PADesc
        '
        Me.Col_PADesc.DataPropertyName = "P_ADesc"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.Col_PADesc.DefaultCellStyle = DataGridViewCellStyle10
        resources.ApplyResources(Me.Col_PADesc, "Col_PADesc")
        Me.Col_PADesc.Name = "Col_PADesc"
        Me.Col_PADesc.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'Col_Sub2
        '
        Me.Col_Sub2.DataPropertyName = "Col_Sub2"
        resources.ApplyResources(Me.Col_Sub2, "Col_Sub2")
        Me.Col_Sub2.Name = "Col_Sub2"
        Me.Col_Sub2.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'Col_CurrentQnty
        '
        Me.Col_CurrentQnty.DataPropertyName = "P_Current_Qnty"
        resources.ApplyResources(Me.Col_CurrentQnty, "Col_CurrentQnty")
        Me.Col_CurrentQnty.MaxInputLength = 10
        Me.Col_CurrentQnty.Name = "Col_CurrentQnty"
        Me.Col_CurrentQnty.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'Col_PCost
        '
        Me.Col_PCost.DataPropertyName = "P_Cost"
        DataGridViewCellStyle11.Format = "N3"
        DataGridViewCellStyle11.NullValue = "0"
        Me.Col_PCost.DefaultCellStyle = DataGridViewCellStyle11
        resources.ApplyResources(Me.Col_PCost, "Col_PCost")
        Me.Col_PCost.MaxInputLength = 10
        Me.Col_PCost.Name = "Col_PCost"
        Me.Col_PCost.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'Col_PriceSale1
        '
        Me.Col_PriceSale1.DataPropertyName = "PriceSale"
        DataGridViewCellStyle13.Format = "N3"
        DataGridViewCellStyle13.NullValue = "0"
        Me.Col_PriceSale1.DefaultCellStyle = DataGridViewCellStyle13
        resources.ApplyResources(Me.Col_PriceSale1, "Col_PriceSale1")
        Me.Col_PriceSale1.MaxInputLength = 10
        Me.Col_PriceSale1.Name = "Col_PriceSale1"
        Me.Col_PriceSale1.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'Col_PriceSale2
        '
        Me.Col_PriceSale2.DataPropertyName = "PriceSale2"
        resources.ApplyResources(Me.Col_PriceSale2, "Col_PriceSale2")
        Me.Col_PriceSale2.Name = "Col_PriceSale2"
        Me.Col_PriceSale2.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'Col_Totalprofit1
        '
        Me.Col_Totalprofit1.DataPropertyName = "Totalprofit"
        resources.ApplyResources(Me.Col_Totalprofit1, "Col_Totalprofit1")
        Me.Col_Totalprofit1.Name = "Col_Totalprofit1"
        Me.Col_Totalprofit1.ReadOnly = True
        Me.Col_Totalprofit1.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'Col_TaxPer
        '
        Me.Col_TaxPer.DataPropertyName = "Tax_Value"
        resources.ApplyResources(Me.Col_TaxPer, "Col_TaxPer")
        Me.Col_TaxPer.Name = "Col_TaxPer"
        Me.Col_TaxPer.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'P_ID
        '
        Me.P_ID.DataPropertyName = "P_ID"
        resources.ApplyResources(Me.P_ID, "P_ID")
        Me.P_ID.Name = "P_ID"
        Me.P_ID.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'Col_ValidPeriod1
        '
        Me.Col_ValidPeriod1.DataPropertyName = "DateValidPeriod"
        resources.ApplyResources(Me.Col_ValidPeriod1, "Col_ValidPeriod1")
        Me.Col_ValidPeriod1.Name = "Col_ValidPeriod1"
        '
        'Sub_CatEDesc
        '
        Me.Sub_CatEDesc.DataPropertyName = "Sub_CatEDesc"
        resources.ApplyResources(Me.Sub_CatEDesc, "Sub_CatEDesc")
        Me.Sub_CatEDesc.Name = "Sub_CatEDesc"
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.GroupBox5.Controls.Add(Me.dtpStartDate)
        Me.GroupBox5.Controls.Add(Me.dtpEndDate)
        Me.GroupBox5.Controls.Add(Me.cb_ReplaceProducts)
        Me.GroupBox5.Controls.Add(Me.btn_ImportFromExcel)
        Me.GroupBox5.Controls.Add(Me.Cmb_Branches)
        Me.GroupBox5.Controls.Add(Me.Btn_UpdateAll)
        Me.GroupBox5.Controls.Add(Me.Btn_Show)
        Me.GroupBox5.Controls.Add(Me.lbl_TotalCost)
        Me.GroupBox5.Controls.Add(Me.lblTotalCoat)
        Me.GroupBox5.Controls.Add(Me.lbl_ToDate)
        Me.GroupBox5.Controls.Add(Me.lbl_ItemsCount)
        Me.GroupBox5.Controls.Add(Me.lbl_FromDate)
        Me.GroupBox5.Controls.Add(Me.lblTotalSalePrice)
        Me.GroupBox5.Controls.Add(Me.dtp_ToDate)
        Me.GroupBox5.Controls.Add(Me.lbl_PriceSale)
        Me.GroupBox5.Controls.Add(Me.dtp_FromDate)
        Me.GroupBox5.Controls.Add(Me.lblTotalProfit)
        Me.GroupBox5.Controls.Add(Me.Btn_ExpiaryDateRep)
        Me.GroupBox5.Controls.Add(Me.btn_SaveChange)
        Me.GroupBox5.Controls.Add(Me.btn_DeleteZeroCost)
        Me.GroupBox5.Controls.Add(Me.btn_DeleteZeroQuantity)
        Me.GroupBox5.Controls.Add(Me.Btn_SupplierCost)
        Me.GroupBox5.Controls.Add(Me.btn_ExportToExcel2)
        Me.GroupBox5.Controls.Add(Me.Btn_Show2)
        Me.GroupBox5.Controls.Add(Me.Btn_Excel)
        Me.GroupBox5.Controls.Add(Me.Btn_ItemsTrans)
        Me.GroupBox5.Controls.Add(Me.CB_UpdateOld)
        Me.GroupBox5.Controls.Add(Me.Btn_EditPriceByCost)
        Me.GroupBox5.Controls.Add(Me.lbl_TotalProfitVirual)
        Me.GroupBox5.Controls.Add(Me.lbQnty)
        Me.GroupBox5.Controls.Add(Me.lblCount)
        Me.GroupBox5.Controls.Add(Me.lblTotalSalePrice2)
        Me.GroupBox5.Controls.Add(Me.lbl_Qty1)
        Me.GroupBox5.Controls.Add(Me.lbl_PriceSaleJomla)
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        '
        'dtpStartDate
        '
        Me.dtpStartDate.Checked = False
        Me.dtpStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.dtpStartDate, "dtpStartDate")
        Me.dtpStartDate.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        Me.dtpStartDate.MinDate = New Date(2012, 1, 1, 0, 0, 0, 0)
        Me.dtpStartDate.Name = "dtpStartDate"
        '
        'dtpEndDate
        '
        Me.dtpEndDate.Checked = False
        Me.dtpEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.dtpEndDate, "dtpEndDate")
        Me.dtpEndDate.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        Me.dtpEndDate.MinDate = New Date(2012, 1, 1, 0, 0, 0, 0)
        Me.dtpEndDate.Name = "dtpEndDate"
        '
        'cb_ReplaceProducts
        '
        Me.cb_ReplaceProducts.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.cb_ReplaceProducts, "cb_ReplaceProducts")
        Me.cb_ReplaceProducts.Name = "cb_ReplaceProducts"
        Me.cb_ReplaceProducts.UseVisualStyleBackColor = True
        '
        'btn_ImportFromExcel
        '
        resources.ApplyResources(Me.btn_ImportFromExcel, "btn_ImportFromExcel")
        Me.btn_ImportFromExcel.ImageKey = My.Resources.EnResources.CreditLimit
        Me.btn_ImportFromExcel.Name = "btn_ImportFromExcel"
        Me.btn_ImportFromExcel.UseVisualStyleBackColor = True
        '
        'Cmb_Branches
        '
        Me.Cmb_Branches.FormattingEnabled = True
        resources.ApplyResources(Me.Cmb_Branches, "Cmb_Branches")
        Me.Cmb_Branches.Name = "Cmb_Branches"
        '
        'Btn_UpdateAll
        '
        resources.ApplyResources(Me.Btn_UpdateAll, "Btn_UpdateAll")
        Me.Btn_UpdateAll.Name = "Btn_UpdateAll"
        Me.Btn_UpdateAll.UseVisualStyleBackColor = True
        '
        'Btn_Show
        '
        resources.ApplyResources(Me.Btn_Show, "Btn_Show")
        Me.Btn_Show.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Btn_Show.Name = "Btn_Show"
        Me.Btn_Show.UseVisualStyleBackColor = True
        '
        'lbl_TotalCost
        '
        resources.ApplyResources(Me.lbl_TotalCost, "lbl_TotalCost")
        Me.lbl_TotalCost.ImageKey = My.Resources.EnResources.CreditLimit
        Me.lbl_TotalCost.Name = "lbl_TotalCost"
        '
        'lblTotalCoat
        '
        resources.ApplyResources(Me.lblTotalCoat, "lblTotalCoat")
        Me.lblTotalCoat.ImageKey = My.Resources.EnResources.CreditLimit
        Me.lblTotalCoat.Name = "lblTotalCoat"
        '
        'lbl_ToDate
        '
        Me.lbl_ToDate.ForeColor = System.Drawing.Color.Black
        Me.lbl_ToDate.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_ToDate, "lbl_ToDate")
        Me.lbl_ToDate.Name = "lbl_ToDate"
        '
        'lbl_ItemsCount
        '
        resources.ApplyResources(Me.lbl_ItemsCount, "lbl_ItemsCount")
        Me.lbl_ItemsCount.ImageKey = My.Resources.EnResources.CreditLimit
        Me.lbl_ItemsCount.Name = "lbl_ItemsCount"
        '
        'lbl_FromDate
        '
        Me.lbl_FromDate.ForeColor = System.Drawing.Color.Black
        Me.lbl_FromDate.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_FromDate, "lbl_FromDate")
        Me.lbl_FromDate.Name = "lbl_FromDate"
        '
        'lblTotalSalePrice
        '
        resources.ApplyResources(Me.lblTotalSalePrice, "lblTotalSalePrice")
        Me.lblTotalSalePrice.ImageKey = My.Resources.EnResources.CreditLimit
        Me.lblTotalSalePrice.Name = "lblTotalSalePrice"
        '
        'dtp_ToDate
        '
        Me.dtp_ToDate.Checked = False
        Me.dtp_ToDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.dtp_ToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        resources.ApplyResources(Me.dtp_ToDate, "dtp_ToDate")
        Me.dtp_ToDate.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        Me.dtp_ToDate.MinDate = New Date(2012, 1, 1, 0, 0, 0, 0)
        Me.dtp_ToDate.Name = "dtp_ToDate"
        '
        'lbl_PriceSale
        '
        resources.ApplyResources(Me.lbl_PriceSale, "lbl_PriceSale")
        Me.lbl_PriceSale.ImageKey = My.Resources.EnResources.CreditLimit
        Me.lbl_PriceSale.Name = "lbl_PriceSale"
        '
        'dtp_FromDate
        '
        Me.dtp_FromDate.Checked = False
        Me.dtp_FromDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.dtp_FromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        resources.ApplyResources(Me.dtp_FromDate, "dtp_FromDate")
        Me.dtp_FromDate.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        Me.dtp_FromDate.MinDate = New Date(2012, 1, 1, 0, 0, 0, 0)
        Me.dtp_FromDate.Name = "dtp_FromDate"
        '
        'lblTotalProfit
        '
        resources.ApplyResources(Me.lblTotalProfit, "lblTotalProfit")
        Me.lblTotalProfit.ImageKey = My.Resources.EnResources.CreditLimit
        Me.lblTotalProfit.Name = "lblTotalProfit"
        '
        'Btn_ExpiaryDateRep
        '
        resources.ApplyResources(Me.Btn_ExpiaryDateRep, "Btn_ExpiaryDateRep")
        Me.Btn_ExpiaryDateRep.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Btn_ExpiaryDateRep.Name = "Btn_ExpiaryDateRep"
        Me.Btn_ExpiaryDateRep.UseVisualStyleBackColor = True
        '
        'btn_SaveChange
        '
        resources.ApplyResources(Me.btn_SaveChange, "btn_SaveChange")
        Me.btn_SaveChange.ImageKey = My.Resources.EnResources.CreditLimit
        Me.btn_SaveChange.Name = "btn_SaveChange"
        Me.btn_SaveChange.UseVisualStyleBackColor = True
        '
        'btn_DeleteZeroCost
        '
        resources.ApplyResources(Me.btn_DeleteZeroCost, "btn_DeleteZeroCost")
        Me.btn_DeleteZeroCost.ImageKey = My.Resources.EnResources.CreditLimit
        Me.btn_DeleteZeroCost.Name = "btn_DeleteZeroCost"
        Me.btn_DeleteZeroCost.UseVisualStyleBackColor = True
        '
        'btn_DeleteZeroQuantity
        '
        resources.ApplyResources(Me.btn_DeleteZeroQuantity, "btn_DeleteZeroQuantity")
        Me.btn_DeleteZeroQuantity.ImageKey = My.Resources.EnResources.CreditLimit
        Me.btn_DeleteZeroQuantity.Name = "btn_DeleteZeroQuantity"
        Me.btn_DeleteZeroQuantity.UseVisualStyleBackColor = True
        '
        'Btn_SupplierCost
        '
        resources.ApplyResources(Me.Btn_SupplierCost, "Btn_SupplierCost")
        Me.Btn_SupplierCost.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Btn_SupplierCost.Name = "Btn_SupplierCost"
        Me.Btn_SupplierCost.UseVisualStyleBackColor = True
        '
        'btn_ExportToExcel2
        '
        resources.ApplyResources(Me.btn_ExportToExcel2, "btn_ExportToExcel2")
        Me.btn_ExportToExcel2.ImageKey = My.Resources.EnResources.CreditLimit
        Me.btn_ExportToExcel2.Name = "btn_ExportToExcel2"
        Me.btn_ExportToExcel2.UseVisualStyleBackColor = True
        '
        'Btn_Show2
        '
        resources.ApplyResources(Me.Btn_Show2, "Btn_Show2")
        Me.Btn_Show2.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Btn_Show2.Name = "Btn_Show2"
        Me.Btn_Show2.UseVisualStyleBackColor = True
        '
        'Btn_Excel
        '
        resources.ApplyResources(Me.Btn_Excel, "Btn_Excel")
        Me.Btn_Excel.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Btn_Excel.Name = "Btn_Excel"
        Me.Btn_Excel.UseVisualStyleBackColor = True
        '
        'Btn_ItemsTrans
        '
        resources.ApplyResources(Me.Btn_ItemsTrans, "Btn_ItemsTrans")
        Me.Btn_ItemsTrans.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Btn_ItemsTrans.Name = "Btn_ItemsTrans"
        Me.Btn_ItemsTrans.UseVisualStyleBackColor = True
        '
        'CB_UpdateOld
        '
        Me.CB_UpdateOld.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.CB_UpdateOld, "CB_UpdateOld")
        Me.CB_UpdateOld.Name = "CB_UpdateOld"
        Me.CB_UpdateOld.UseVisualStyleBackColor = True
        '
        'Btn_EditPriceByCost
        '
        resources.ApplyResources(Me.Btn_EditPriceByCost, "Btn_EditPriceByCost")
        Me.Btn_EditPriceByCost.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Btn_EditPriceByCost.Name = "Btn_EditPriceByCost"
        Me.Btn_EditPriceByCost.UseVisualStyleBackColor = True
        '
        'lbl_TotalProfitVirual
        '
        resources.ApplyResources(Me.lbl_TotalProfitVirual, "lbl_TotalProfitVirual")
        Me.lbl_TotalProfitVirual.ImageKey = My.Resources.EnResources.CreditLimit
        Me.lbl_TotalProfitVirual.Name = "lbl_TotalProfitVirual"
        '
        'lbQnty
        '
        resources.ApplyResources(Me.lbQnty, "lbQnty")
        Me.lbQnty.ImageKey = My.Resources.EnResources.CreditLimit
        Me.lbQnty.Name = "lbQnty"
        '
        'lblCount
        '
        resources.ApplyResources(Me.lblCount, "lblCount")
        Me.lblCount.ImageKey = My.Resources.EnResources.CreditLimit
        Me.lblCount.Name = "lblCount"
        '
        'lblTotalSalePrice2
        '
        resources.ApplyResources(Me.lblTotalSalePrice2, "lblTotalSalePrice2")
        Me.lblTotalSalePrice2.ImageKey = My.Resources.EnResources.CreditLimit
        Me.lblTotalSalePrice2.Name = "lblTotalSalePrice2"
        '
        'lbl_Qty1
        '
        resources.ApplyResources(Me.lbl_Qty1, "lbl_Qty1")
        Me.lbl_Qty1.ImageKey = My.Resources.EnResources.CreditLimit
        Me.lbl_Qty1.Name = "lbl_Qty1"
        '
        'lbl_PriceSaleJomla
        '
        resources.ApplyResources(Me.lbl_PriceSaleJomla, "lbl_PriceSaleJomla")
        Me.lbl_PriceSaleJomla.ImageKey = My.Resources.EnResources.CreditLimit
        Me.lbl_PriceSaleJomla.Name = "lbl_PriceSaleJomla"
        '
        'TabP_StockTaking
        '
        Me.TabP_StockTaking.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TabP_StockTaking.Controls.Add(Me.Cb_EditStartBalance)
        Me.TabP_StockTaking.Controls.Add(Me.Total)
        Me.TabP_StockTaking.Controls.Add(Me.CB_MainCategories)
        Me.TabP_StockTaking.Controls.Add(Me.ComMainCategories)
        Me.TabP_StockTaking.Controls.Add(Me.CB_Categories)
        Me.TabP_StockTaking.Controls.Add(Me.ComCategories)
        Me.TabP_StockTaking.Controls.Add(Me.lbl_Store1)
        Me.TabP_StockTaking.Controls.Add(Me.cmbAllStores)
        Me.TabP_StockTaking.Controls.Add(Me.btn_Add)
        Me.TabP_StockTaking.Controls.Add(Me.CB_Inventoryofallmaterials)
        Me.TabP_StockTaking.Controls.Add(Me.txtCurrentQuantity)
        Me.TabP_StockTaking.Controls.Add(Me.lbl_Qty3)
        Me.TabP_StockTaking.Controls.Add(Me.txtSearchBarcod)
        Me.TabP_StockTaking.Controls.Add(Me.lbl_Barcode3)
        Me.TabP_StockTaking.Controls.Add(Me.gvInventoryProduct)
        Me.TabP_StockTaking.Controls.Add(Me.GroupBox6)
        Me.TabP_StockTaking.ImageKey = My.Resources.ArResources.PrintByCat
        resources.ApplyResources(Me.TabP_StockTaking, "TabP_StockTaking")
        Me.TabP_StockTaking.Name = "TabP_StockTaking"
        Me.TabP_StockTaking.Tag = "7"
        Me.TabP_StockTaking.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'Cb_EditStartBalance
        '
        resources.ApplyResources(Me.Cb_EditStartBalance, "Cb_EditStartBalance")
        Me.Cb_EditStartBalance.Name = "Cb_EditStartBalance"
        Me.Cb_EditStartBalance.UseVisualStyleBackColor = True
        '
        'Total
        '
        resources.ApplyResources(Me.Total, "Total")
        Me.Total.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Total.Name = "Total"
        '
        'CB_MainCategories
        '
        Me.CB_MainCategories.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.CB_MainCategories, "CB_MainCategories")
        Me.CB_MainCategories.Name = "CB_MainCategories"
        Me.CB_MainCategories.UseVisualStyleBackColor = True
        '
        'ComMainCategories
        '
        Me.ComMainCategories.FormattingEnabled = True
        resources.ApplyResources(Me.ComMainCategories, "ComMainCategories")
        Me.ComMainCategories.Name = "ComMainCategories"
        '
        'CB_Categories
        '
        Me.CB_Categories.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.CB_Categories, "CB_Categories")
        Me.CB_Categories.Name = "CB_Categories"
        Me.CB_Categories.UseVisualStyleBackColor = True
        '
        'ComCategories
        '
        Me.ComCategories.FormattingEnabled = True
        resources.ApplyResources(Me.ComCategories, "ComCategories")
        Me.ComCategories.Name = "ComCategories"
        '
        'lbl_Store1
        '
        Me.lbl_Store1.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_Store1, "lbl_Store1")
        Me.lbl_Store1.Name = "lbl_Store1"
        '
        'cmbAllStores
        '
        Me.cmbAllStores.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbAllStores.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbAllStores.FormattingEnabled = True
        resources.ApplyResources(Me.cmbAllStores, "cmbAllStores")
        Me.cmbAllStores.Name = "cmbAllStores"
        '
        'btn_Add
        '
        resources.ApplyResources(Me.btn_Add, "btn_Add")
        Me.btn_Add.ImageKey = My.Resources.EnResources.CreditLimit
        Me.btn_Add.Name = "btn_Add"
        Me.btn_Add.UseVisualStyleBackColor = True
        '
        'CB_Inventoryofallmaterials
        '
        Me.CB_Inventoryofallmaterials.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.CB_Inventoryofallmaterials, "CB_Inventoryofallmaterials")
        Me.CB_Inventoryofallmaterials.Name = "CB_Inventoryofallmaterials"
        Me.CB_Inventoryofallmaterials.UseVisualStyleBackColor = True
        '
        'txtCurrentQuantity
        '
        resources.ApplyResources(Me.txtCurrentQuantity, "txtCurrentQuantity")
        Me.txtCurrentQuantity.Name = "txtCurrentQuantity"
        '
        'lbl_Qty3
        '
        resources.ApplyResources(Me.lbl_Qty3, "lbl_Qty3")
        Me.lbl_Qty3.ImageKey = My.Resources.EnResources.CreditLimit
        Me.lbl_Qty3.Name = "lbl_Qty3"
        '
        'txtSearchBarcod
        '
        resources.ApplyResources(Me.txtSearchBarcod, "txtSearchBarcod")
        Me.txtSearchBarcod.Name = "txtSearchBarcod"
        '
        'lbl_Barcode3
        '
        Me.lbl_Barcode3.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_Barcode3, "lbl_Barcode3")
        Me.lbl_Barcode3.Name = "lbl_Barcode3"
        '
        'gvInventoryProduct
        '
        Me.gvInventoryProduct.AllowUserToAddRows = False
        Me.gvInventoryProduct.AllowUserToDeleteRows = False
        Me.gvInventoryProduct.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvInventoryProduct.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.gvInventoryProduct.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvInventoryProduct.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_Barcod, Me.Col_ADesc, Me.Col_Cost, Me.Col_JardCurrentQnty, Me.Col_ActualQuantity, Me.Col_differenceQuantity, Me.Col_DifferenceCost, Me.Col_Categories, Me.Col_StartQty, Me.Sub1, Me.Col_CostBalance, Me.PriceSale2})
        resources.ApplyResources(Me.gvInventoryProduct, "gvInventoryProduct")
        Me.gvInventoryProduct.Name = "gvInventoryProduct"
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvInventoryProduct.RowHeadersDefaultCellStyle = DataGridViewCellStyle20
        '
        'Col_Barcod
        '
        Me.Col_Barcod.DataPropertyName = "P_Barcode"
        resources.ApplyResources(Me.Col_Barcod, "Col_Barcod")
        Me.Col_Barcod.Name = "Col_Barcod"
        Me.Col_Barcod.ReadOnly = True
        Me.Col_Barcod.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'Col_ADesc
        '
        Me.Col_ADesc.DataPropertyName = "P_ADesc"
        resources.ApplyResources(Me.Col_ADesc, "Col_ADesc")
        Me.Col_ADesc.Name = "Col_ADesc"
        Me.Col_ADesc.ReadOnly = True
        Me.Col_ADesc.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'Col_Cost
        '
        Me.Col_Cost.DataPropertyName = "P_Cost"
        DataGridViewCellStyle15.NullValue = Nothing
        Me.Col_Cost.DefaultCellStyle = DataGridViewCellStyle15
        resources.ApplyResources(Me.Col_Cost, "Col_Cost")
        Me.Col_Cost.Name = "Col_Cost"
        Me.Col_Cost.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'Col_JardCurrentQnty
        '
        Me.Col_JardCurrentQnty.DataPropertyName = "P_Current_Qnty"
        resources.ApplyResources(Me.Col_JardCurrentQnty, "Col_JardCurrentQnty")
        Me.Col_JardCurrentQnty.Name = "Col_JardCurrentQnty"
        Me.Col_JardCurrentQnty.ReadOnly = True
        Me.Col_JardCurrentQnty.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'Col_ActualQuantity
        '
        Me.Col_ActualQuantity.DataPropertyName = "ActualQuantity"
        DataGridViewCellStyle16.Format = "N0"
        DataGridViewCellStyle16.NullValue = Nothing
        Me.Col_ActualQuantity.DefaultCellStyle = DataGridViewCellStyle16
        resources.ApplyResources(Me.Col_ActualQuantity, "Col_ActualQuantity")
        Me.Col_ActualQuantity.Name = "Col_ActualQuantity"
        Me.Col_ActualQuantity.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'Col_differenceQuantity
        '
        Me.Col_differenceQuantity.DataPropertyName = "differenceQuantity"
        DataGridViewCellStyle17.Format = "N0"
        DataGridViewCellStyle17.NullValue = Nothing
        Me.Col_differenceQuantity.DefaultCellStyle = DataGridViewCellStyle17
        resources.ApplyResources(Me.Col_differenceQuantity, "Col_differenceQuantity")
        Me.Col_differenceQuantity.Name = "Col_differenceQuantity"
        Me.Col_differenceQuantity.ReadOnly = True
        Me.Col_differenceQuantity.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'Col_DifferenceCost
        '
        Me.Col_DifferenceCost.DataPropertyName = "DifferenceCost"
        resources.ApplyResources(Me.Col_DifferenceCost, "Col_DifferenceCost")
        Me.Col_DifferenceCost.Name = "Col_DifferenceCost"
        Me.Col_DifferenceCost.ReadOnly = True
        Me.Col_DifferenceCost.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'Col_Categories
        '
        Me.Col_Categories.DataPropertyName = "Categories"
        resources.ApplyResources(Me.Col_Categories, "Col_Categories")
        Me.Col_Categories.Name = "Col_Categories"
        Me.Col_Categories.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'Col_StartQty
        '
        Me.Col_StartQty.DataPropertyName = "P_Start_Qty"
        resources.ApplyResources(Me.Col_StartQty, "Col_StartQty")
        Me.Col_StartQty.Name = "Col_StartQty"
        Me.Col_StartQty.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'Sub1
        '
        resources.ApplyResources(Me.Sub1, "Sub1")
        Me.Sub1.Name = "Sub1"
        Me.Sub1.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'Col_CostBalance
        '
        Me.Col_CostBalance.DataPropertyName = "CostBalance"
        resources.ApplyResources(Me.Col_CostBalance, "Col_CostBalance")
        Me.Col_CostBalance.Name = "Col_CostBalance"
        '
        'PriceSale2
        '
        Me.PriceSale2.DataPropertyName = "PriceSale2"
        resources.ApplyResources(Me.PriceSale2, "PriceSale2")
        Me.PriceSale2.Name = "PriceSale2"
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.GroupBox6.Controls.Add(Me.lbl_ActQtyTotal)
        Me.GroupBox6.Controls.Add(Me.Btn_PrintA4)
        Me.GroupBox6.Controls.Add(Me.Btn_Save)
        Me.GroupBox6.Controls.Add(Me.lblCountItems)
        Me.GroupBox6.Controls.Add(Me.lbl_CostT)
        Me.GroupBox6.Controls.Add(Me.lblDiffrentQty)
        Me.GroupBox6.Controls.Add(Me.lbl_ItemCount)
        Me.GroupBox6.Controls.Add(Me.lbl_BalancCostTotal)
        Me.GroupBox6.Controls.Add(Me.lblNewQty)
        Me.GroupBox6.Controls.Add(Me.lbl_DifQtyTotal)
        Me.GroupBox6.Controls.Add(Me.lblCurr)
        Me.GroupBox6.Controls.Add(Me.Btn_Calc)
        Me.GroupBox6.Controls.Add(Me.lbl_Curr)
        Me.GroupBox6.Controls.Add(Me.btn_PrintByCat)
        Me.GroupBox6.Controls.Add(Me.Btn_Print)
        resources.ApplyResources(Me.GroupBox6, "GroupBox6")
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.TabStop = False
        '
        'lbl_ActQtyTotal
        '
        resources.ApplyResources(Me.lbl_ActQtyTotal, "lbl_ActQtyTotal")
        Me.lbl_ActQtyTotal.Name = "lbl_ActQtyTotal"
        '
        'Btn_PrintA4
        '
        resources.ApplyResources(Me.Btn_PrintA4, "Btn_PrintA4")
        Me.Btn_PrintA4.Name = "Btn_PrintA4"
        Me.Btn_PrintA4.UseVisualStyleBackColor = True
        '
        'Btn_Save
        '
        resources.ApplyResources(Me.Btn_Save, "Btn_Save")
        Me.Btn_Save.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Btn_Save.Name = "Btn_Save"
        Me.Btn_Save.UseVisualStyleBackColor = True
        '
        'lblCountItems
        '
        resources.ApplyResources(Me.lblCountItems, "lblCountItems")
        Me.lblCountItems.Name = "lblCountItems"
        '
        'lbl_CostT
        '
        resources.ApplyResources(Me.lbl_CostT, "lbl_CostT")
        Me.lbl_CostT.Name = "lbl_CostT"
        '
        'lblDiffrentQty
        '
        resources.ApplyResources(Me.lblDiffrentQty, "lblDiffrentQty")
        Me.lblDiffrentQty.ImageKey = My.Resources.EnResources.CreditLimit
        Me.lblDiffrentQty.Name = "lblDiffrentQty"
        '
        'lbl_ItemCount
        '
        resources.ApplyResources(Me.lbl_ItemCount, "lbl_ItemCount")
        Me.lbl_ItemCount.Name = "lbl_ItemCount"
        '
        'lbl_BalancCostTotal
        '
        resources.ApplyResources(Me.lbl_BalancCostTotal, "lbl_BalancCostTotal")
        Me.lbl_BalancCostTotal.Name = "lbl_BalancCostTotal"
        '
        'lblNewQty
        '
        resources.ApplyResources(Me.lblNewQty, "lblNewQty")
        Me.lblNewQty.ImageKey = My.Resources.EnResources.CreditLimit
        Me.lblNewQty.Name = "lblNewQty"
        '
        'lbl_DifQtyTotal
        '
        resources.ApplyResources(Me.lbl_DifQtyTotal, "lbl_DifQtyTotal")
        Me.lbl_DifQtyTotal.Name = "lbl_DifQtyTotal"
        '
        'lblCurr
        '
        resources.ApplyResources(Me.lblCurr, "lblCurr")
        Me.lblCurr.ImageKey = My.Resources.EnResources.CreditLimit
        Me.lblCurr.Name = "lblCurr"
        '
        'Btn_Calc
        '
        resources.ApplyResources(Me.Btn_Calc, "Btn_Calc")
        Me.Btn_Calc.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Btn_Calc.Name = "Btn_Calc"
        Me.Btn_Calc.UseVisualStyleBackColor = True
        '
        'lbl_Curr
        '
        resources.ApplyResources(Me.lbl_Curr, "lbl_Curr")
        Me.lbl_Curr.Name = "lbl_Curr"
        '
        'btn_PrintByCat
        '
        resources.ApplyResources(Me.btn_PrintByCat, "btn_PrintByCat")
        Me.btn_PrintByCat.ImageKey = My.Resources.EnResources.CreditLimit
        Me.btn_PrintByCat.Name = "btn_PrintByCat"
        Me.btn_PrintByCat.UseVisualStyleBackColor = True
        '
        'Btn_Print
        '
        resources.ApplyResources(Me.Btn_Print, "Btn_Print")
        Me.Btn_Print.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Btn_Print.Name = "Btn_Print"
        Me.Btn_Print.UseVisualStyleBackColor = True
        '
        'TabP_ItemTransactions
        '
        Me.TabP_ItemTransactions.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TabP_ItemTransactions.Controls.Add(Me.Btn_UpdateQtyByPur)
        Me.TabP_ItemTransactions.Controls.Add(Me.cmbStore)
        Me.TabP_ItemTransactions.Controls.Add(Me.txtBeginBalance)
        Me.TabP_ItemTransactions.Controls.Add(Me.lbl_StartBalanceDays)
        Me.TabP_ItemTransactions.Controls.Add(Me.lbl_FromDate1)
        Me.TabP_ItemTransactions.Controls.Add(Me.lbl_ToDate1)
        Me.TabP_ItemTransactions.Controls.Add(Me.lbl_TransItemDesc)
        Me.TabP_ItemTransactions.Controls.Add(Me.lbl_BarcodeItem)
        Me.TabP_ItemTransactions.Controls.Add(Me.lbl_TransStore)
        Me.TabP_ItemTransactions.Controls.Add(Me.txtItemNo)
        Me.TabP_ItemTransactions.Controls.Add(Me.txtItemName)
        Me.TabP_ItemTransactions.Controls.Add(Me.gvItemTransactions)
        Me.TabP_ItemTransactions.Controls.Add(Me.btn_RunRpt)
        Me.TabP_ItemTransactions.ImageKey = My.Resources.ArResources.PrintByCat
        resources.ApplyResources(Me.TabP_ItemTransactions, "TabP_ItemTransactions")
        Me.TabP_ItemTransactions.Name = "TabP_ItemTransactions"
        Me.TabP_ItemTransactions.Tag = "8"
        Me.TabP_ItemTransactions.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'Btn_UpdateQtyByPur
        '
        resources.ApplyResources(Me.Btn_UpdateQtyByPur, "Btn_UpdateQtyByPur")
        Me.Btn_UpdateQtyByPur.ImageKey = My.Resources.EnResources.CreditLimit
        Me.Btn_UpdateQtyByPur.Name = "Btn_UpdateQtyByPur"
        Me.Btn_UpdateQtyByPur.TabStop = False
        Me.Btn_UpdateQtyByPur.UseVisualStyleBackColor = True
        '
        'cmbStore
        '
        Me.cmbStore.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbStore.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbStore.FormattingEnabled = True
        resources.ApplyResources(Me.cmbStore, "cmbStore")
        Me.cmbStore.Name = "cmbStore"
        '
        'txtBeginBalance
        '
        Me.txtBeginBalance.BackColor = System.Drawing.Color.Azure
        Me.txtBeginBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBeginBalance, "txtBeginBalance")
        Me.txtBeginBalance.Name = "txtBeginBalance"
        Me.txtBeginBalance.ReadOnly = True
        '
        'lbl_StartBalanceDays
        '
        Me.lbl_StartBalanceDays.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_StartBalanceDays, "lbl_StartBalanceDays")
        Me.lbl_StartBalanceDays.Name = "lbl_StartBalanceDays"
        '
        'lbl_FromDate1
        '
        Me.lbl_FromDate1.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_FromDate1, "lbl_FromDate1")
        Me.lbl_FromDate1.Name = "lbl_FromDate1"
        '
        'lbl_ToDate1
        '
        Me.lbl_ToDate1.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_ToDate1, "lbl_ToDate1")
        Me.lbl_ToDate1.Name = "lbl_ToDate1"
        '
        'lbl_TransItemDesc
        '
        Me.lbl_TransItemDesc.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_TransItemDesc, "lbl_TransItemDesc")
        Me.lbl_TransItemDesc.Name = "lbl_TransItemDesc"
        '
        'lbl_BarcodeItem
        '
        Me.lbl_BarcodeItem.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_BarcodeItem, "lbl_BarcodeItem")
        Me.lbl_BarcodeItem.Name = "lbl_BarcodeItem"
        '
        'lbl_TransStore
        '
        Me.lbl_TransStore.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_TransStore, "lbl_TransStore")
        Me.lbl_TransStore.Name = "lbl_TransStore"
        '
        'txtItemNo
        '
        Me.txtItemNo.BackColor = System.Drawing.Color.Azure
        Me.txtItemNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtItemNo, "txtItemNo")
        Me.txtItemNo.Name = "txtItemNo"
        Me.txtItemNo.ReadOnly = True
        '
        'txtItemName
        '
        Me.txtItemName.BackColor = System.Drawing.Color.Azure
        Me.txtItemName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtItemName, "txtItemName")
        Me.txtItemName.Name = "txtItemName"
        Me.txtItemName.ReadOnly = True
        '
        'gvItemTransactions
        '
        Me.gvItemTransactions.AllowUserToAddRows = False
        Me.gvItemTransactions.AllowUserToDeleteRows = False
        Me.gvItemTransactions.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gvItemTransactions.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.gvItemTransactions.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvItemTransactions.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.gvItemTransactions.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvItemTransactions.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.EnDesc, Me.Col_TransType, Me.Col_TransNo, Me.Col_TransDate, Me.Col_TransQty, Me.Col_TransValue, Me.Col_Balance, Me.ShowQty})
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvItemTransactions.DefaultCellStyle = DataGridViewCellStyle19
        resources.ApplyResources(Me.gvItemTransactions, "gvItemTransactions")
        Me.gvItemTransactions.Name = "gvItemTransactions"
        Me.gvItemTransactions.ReadOnly = True
        Me.gvItemTransactions.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'EnDesc
        '
        Me.EnDesc.DataPropertyName = "EnDesc"
        resources.ApplyResources(Me.EnDesc, "EnDesc")
        Me.EnDesc.Name = "EnDesc"
        Me.EnDesc.ReadOnly = True
        Me.EnDesc.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'Col_TransType
        '
        Me.Col_TransType.DataPropertyName = "ArDesc"
        resources.ApplyResources(Me.Col_TransType, "Col_TransType")
        Me.Col_TransType.Name = "Col_TransType"
        Me.Col_TransType.ReadOnly = True
        Me.Col_TransType.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'Col_TransNo
        '
        Me.Col_TransNo.DataPropertyName = "Purchase_No"
        resources.ApplyResources(Me.Col_TransNo, "Col_TransNo")
        Me.Col_TransNo.Name = "Col_TransNo"
        Me.Col_TransNo.ReadOnly = True
        Me.Col_TransNo.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'Col_TransDate
        '
        Me.Col_TransDate.DataPropertyName = "Sell_Date"
        resources.ApplyResources(Me.Col_TransDate, "Col_TransDate")
        Me.Col_TransDate.Name = "Col_TransDate"
        Me.Col_TransDate.ReadOnly = True
        Me.Col_TransDate.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'Col_TransQty
        '
        Me.Col_TransQty.DataPropertyName = "ShowQty"
        resources.ApplyResources(Me.Col_TransQty, "Col_TransQty")
        Me.Col_TransQty.Name = "Col_TransQty"
        Me.Col_TransQty.ReadOnly = True
        Me.Col_TransQty.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'Col_TransValue
        '
        Me.Col_TransValue.DataPropertyName = "Paid_Value"
        DataGridViewCellStyle12.Format = "N3"
        DataGridViewCellStyle12.NullValue = Nothing
        Me.Col_TransValue.DefaultCellStyle = DataGridViewCellStyle12
        resources.ApplyResources(Me.Col_TransValue, "Col_TransValue")
        Me.Col_TransValue.Name = "Col_TransValue"
        Me.Col_TransValue.ReadOnly = True
        Me.Col_TransValue.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'Col_Balance
        '
        Me.Col_Balance.DataPropertyName = "Balance"
        resources.ApplyResources(Me.Col_Balance, "Col_Balance")
        Me.Col_Balance.Name = "Col_Balance"
        Me.Col_Balance.ReadOnly = True
        Me.Col_Balance.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'ShowQty
        '
        Me.ShowQty.DataPropertyName = "Qty"
        resources.ApplyResources(Me.ShowQty, "ShowQty")
        Me.ShowQty.Name = "ShowQty"
        Me.ShowQty.ReadOnly = True
        Me.ShowQty.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'btn_RunRpt
        '
        resources.ApplyResources(Me.btn_RunRpt, "btn_RunRpt")
        Me.btn_RunRpt.ImageKey = My.Resources.EnResources.CreditLimit
        Me.btn_RunRpt.Name = "btn_RunRpt"
        Me.btn_RunRpt.UseVisualStyleBackColor = True
        '
        'TabP_SuppliersCost
        '
        Me.TabP_SuppliersCost.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TabP_SuppliersCost.Controls.Add(Me.dtpFromDate)
        Me.TabP_SuppliersCost.Controls.Add(Me.dtpToDate)
        Me.TabP_SuppliersCost.Controls.Add(Me.txtMaxCost)
        Me.TabP_SuppliersCost.Controls.Add(Me.txtMinCost)
        Me.TabP_SuppliersCost.Controls.Add(Me.txtSupplierComLastCost)
        Me.TabP_SuppliersCost.Controls.Add(Me.cmbSuppliersStore)
        Me.TabP_SuppliersCost.Controls.Add(Me.txtSupplierComItemDesc)
        Me.TabP_SuppliersCost.Controls.Add(Me.lbl_SuppStore)
        Me.TabP_SuppliersCost.Controls.Add(Me.lbl_SuppFromDate)
        Me.TabP_SuppliersCost.Controls.Add(Me.lbl_SuppToDate)
        Me.TabP_SuppliersCost.Controls.Add(Me.gvSuppliersCompare)
        Me.TabP_SuppliersCost.Controls.Add(Me.lbl_SuppUpperCost)
        Me.TabP_SuppliersCost.Controls.Add(Me.lbl_SuppLowerCost)
        Me.TabP_SuppliersCost.Controls.Add(Me.lbl_SuppLastCost)
        Me.TabP_SuppliersCost.Controls.Add(Me.lbl_SuppBarcode)
        Me.TabP_SuppliersCost.Controls.Add(Me.lbl_SuppItemDesc)
        Me.TabP_SuppliersCost.Controls.Add(Me.txtSupplierComItemNo)
        Me.TabP_SuppliersCost.Controls.Add(Me.btn_RunCompare)
        Me.TabP_SuppliersCost.ImageKey = My.Resources.ArResources.PrintByCat
        resources.ApplyResources(Me.TabP_SuppliersCost, "TabP_SuppliersCost")
        Me.TabP_SuppliersCost.Name = "TabP_SuppliersCost"
        Me.TabP_SuppliersCost.Tag = "9"
        Me.TabP_SuppliersCost.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'dtpFromDate
        '
        Me.dtpFromDate.Checked = False
        Me.dtpFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        resources.ApplyResources(Me.dtpFromDate, "dtpFromDate")
        Me.dtpFromDate.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        Me.dtpFromDate.MinDate = New Date(2012, 1, 1, 0, 0, 0, 0)
        Me.dtpFromDate.Name = "dtpFromDate"
        '
        'dtpToDate
        '
        Me.dtpToDate.Checked = False
        Me.dtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        resources.ApplyResources(Me.dtpToDate, "dtpToDate")
        Me.dtpToDate.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        Me.dtpToDate.MinDate = New Date(2012, 1, 1, 0, 0, 0, 0)
        Me.dtpToDate.Name = "dtpToDate"
        '
        'txtMaxCost
        '
        Me.txtMaxCost.BackColor = System.Drawing.Color.Azure
        Me.txtMaxCost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtMaxCost, "txtMaxCost")
        Me.txtMaxCost.Name = "txtMaxCost"
        Me.txtMaxCost.ReadOnly = True
        '
        'txtMinCost
        '
        Me.txtMinCost.BackColor = System.Drawing.Color.Azure
        Me.txtMinCost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtMinCost, "txtMinCost")
        Me.txtMinCost.Name = "txtMinCost"
        Me.txtMinCost.ReadOnly = True
        '
        'txtSupplierComLastCost
        '
        Me.txtSupplierComLastCost.BackColor = System.Drawing.Color.Azure
        Me.txtSupplierComLastCost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtSupplierComLastCost, "txtSupplierComLastCost")
        Me.txtSupplierComLastCost.Name = "txtSupplierComLastCost"
        Me.txtSupplierComLastCost.ReadOnly = True
        '
        'cmbSuppliersStore
        '
        Me.cmbSuppliersStore.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbSuppliersStore.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbSuppliersStore.FormattingEnabled = True
        resources.ApplyResources(Me.cmbSuppliersStore, "cmbSuppliersStore")
        Me.cmbSuppliersStore.Name = "cmbSuppliersStore"
        '
        'txtSupplierComItemDesc
        '
        Me.txtSupplierComItemDesc.BackColor = System.Drawing.Color.Azure
        Me.txtSupplierComItemDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtSupplierComItemDesc, "txtSupplierComItemDesc")
        Me.txtSupplierComItemDesc.Name = "txtSupplierComItemDesc"
        Me.txtSupplierComItemDesc.ReadOnly = True
        '
        'lbl_SuppStore
        '
        Me.lbl_SuppStore.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_SuppStore, "lbl_SuppStore")
        Me.lbl_SuppStore.Name = "lbl_SuppStore"
        '
        'lbl_SuppFromDate
        '
        Me.lbl_SuppFromDate.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_SuppFromDate, "lbl_SuppFromDate")
        Me.lbl_SuppFromDate.Name = "lbl_SuppFromDate"
        '
        'lbl_SuppToDate
        '
        Me.lbl_SuppToDate.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_SuppToDate, "lbl_SuppToDate")
        Me.lbl_SuppToDate.Name = "lbl_SuppToDate"
        '
        'gvSuppliersCompare
        '
        Me.gvSuppliersCompare.AllowUserToAddRows = False
        Me.gvSuppliersCompare.AllowUserToDeleteRows = False
        Me.gvSuppliersCompare.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gvSuppliersCompare.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.gvSuppliersCompare.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvSuppliersCompare.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.gvSuppliersCompare.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvSuppliersCompare.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ItemNo, Me.Col_SupName, Me.Col_PurchasesDate, Me.Col_ItemCost, Me.LowerCost, Me.HeightCost, Me.lastcost})
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvSuppliersCompare.DefaultCellStyle = DataGridViewCellStyle21
        resources.ApplyResources(Me.gvSuppliersCompare, "gvSuppliersCompare")
        Me.gvSuppliersCompare.Name = "gvSuppliersCompare"
        Me.gvSuppliersCompare.ReadOnly = True
        Me.gvSuppliersCompare.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'ItemNo
        '
        Me.ItemNo.DataPropertyName = "ItemNo"
        resources.ApplyResources(Me.ItemNo, "ItemNo")
        Me.ItemNo.Name = "ItemNo"
        Me.ItemNo.ReadOnly = True
        Me.ItemNo.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'Col_SupName
        '
        Me.Col_SupName.DataPropertyName = "Sup_Name"
        resources.ApplyResources(Me.Col_SupName, "Col_SupName")
        Me.Col_SupName.Name = "Col_SupName"
        Me.Col_SupName.ReadOnly = True
        Me.Col_SupName.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'Col_PurchasesDate
        '
        Me.Col_PurchasesDate.DataPropertyName = "PurchasesDate"
        resources.ApplyResources(Me.Col_PurchasesDate, "Col_PurchasesDate")
        Me.Col_PurchasesDate.Name = "Col_PurchasesDate"
        Me.Col_PurchasesDate.ReadOnly = True
        Me.Col_PurchasesDate.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'Col_ItemCost
        '
        Me.Col_ItemCost.DataPropertyName = "ItemCost"
        DataGridViewCellStyle56.Format = "N3"
        DataGridViewCellStyle56.NullValue = Nothing
        Me.Col_ItemCost.DefaultCellStyle = DataGridViewCellStyle56
        resources.ApplyResources(Me.Col_ItemCost, "Col_ItemCost")
        Me.Col_ItemCost.Name = "Col_ItemCost"
        Me.Col_ItemCost.ReadOnly = True
        Me.Col_ItemCost.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'LowerCost
        '
        Me.LowerCost.DataPropertyName = "LowerCost"
        resources.ApplyResources(Me.LowerCost, "LowerCost")
        Me.LowerCost.Name = "LowerCost"
        Me.LowerCost.ReadOnly = True
        Me.LowerCost.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'HeightCost
        '
        Me.HeightCost.DataPropertyName = "HeightCost"
        resources.ApplyResources(Me.HeightCost, "HeightCost")
        Me.HeightCost.Name = "HeightCost"
        Me.HeightCost.ReadOnly = True
        Me.HeightCost.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'lastcost
        '
        Me.lastcost.DataPropertyName = "lastcost"
        resources.ApplyResources(Me.lastcost, "lastcost")
        Me.lastcost.Name = "lastcost"
        Me.lastcost.ReadOnly = True
        Me.lastcost.ToolTipText = My.Resources.EnResources.CreditLimit
        '
        'lbl_SuppUpperCost
        '
        Me.lbl_SuppUpperCost.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_SuppUpperCost, "lbl_SuppUpperCost")
        Me.lbl_SuppUpperCost.Name = "lbl_SuppUpperCost"
        '
        'lbl_SuppLowerCost
        '
        Me.lbl_SuppLowerCost.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_SuppLowerCost, "lbl_SuppLowerCost")
        Me.lbl_SuppLowerCost.Name = "lbl_SuppLowerCost"
        '
        'lbl_SuppLastCost
        '
        Me.lbl_SuppLastCost.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_SuppLastCost, "lbl_SuppLastCost")
        Me.lbl_SuppLastCost.Name = "lbl_SuppLastCost"
        '
        'lbl_SuppBarcode
        '
        Me.lbl_SuppBarcode.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_SuppBarcode, "lbl_SuppBarcode")
        Me.lbl_SuppBarcode.Name = "lbl_SuppBarcode"
        '
        'lbl_SuppItemDesc
        '
        Me.lbl_SuppItemDesc.ImageKey = My.Resources.EnResources.CreditLimit
        resources.ApplyResources(Me.lbl_SuppItemDesc, "lbl_SuppItemDesc")
        Me.lbl_SuppItemDesc.Name = "lbl_SuppItemDesc"
        '
        'txtSupplierComItemNo
        '
        Me.txtSupplierComItemNo.BackColor = System.Drawing.Color.Azure
        Me.txtSupplierComItemNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtSupplierComItemNo, "txtSupplierComItemNo")
        Me.txtSupplierComItemNo.Name = "txtSupplierComItemNo"
        Me.txtSupplierComItemNo.ReadOnly = True
        '
        'btn_RunCompare
        '
        resources.ApplyResources(Me.btn_RunCompare, "btn_RunCompare")
        Me.btn_RunCompare.ImageKey = My.Resources.EnResources.CreditLimit
        Me.btn_RunCompare.Name = "btn_RunCompare"
        Me.btn_RunCompare.UseVisualStyleBackColor = True
        '
        'AnimationTimer
        '
        Me.AnimationTimer.Interval = 200
        '
        'OpenFileDialogImport
        '
        Me.OpenFileDialogImport.FileName = "OpenFileDialog1"
        '
        'frm_Products
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frm_Products"
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabControlProducts.ResumeLayout(False)
        Me.TabP_MainInfo.ResumeLayout(False)
        Me.TabP_MainInfo.PerformLayout()
        CType(Me.imgDisplayScreen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabP_Details.ResumeLayout(False)
        Me.TabP_Details.PerformLayout()
        Me.TabP_ItemBalance.ResumeLayout(False)
        Me.TabP_ItemBalance.PerformLayout()
        CType(Me.gv_ItemBalance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabP_ScaleItems.ResumeLayout(False)
        CType(Me.gvScaleItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabP_barcodePrintOption.ResumeLayout(False)
        Me.GB_AF62.ResumeLayout(False)
        Me.GB_AF62.PerformLayout()
        Me.GB_PrintShliftBarcode.ResumeLayout(False)
        Me.GB_4F6.ResumeLayout(False)
        Me.GB_4F6.PerformLayout()
        Me.TabP_Cost.ResumeLayout(False)
        Me.TabP_Cost.PerformLayout()
        CType(Me.gvCostProduct, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.TabP_StockTaking.ResumeLayout(False)
        Me.TabP_StockTaking.PerformLayout()
        CType(Me.gvInventoryProduct, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.TabP_ItemTransactions.ResumeLayout(False)
        Me.TabP_ItemTransactions.PerformLayout()
        CType(Me.gvItemTransactions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabP_SuppliersCost.ResumeLayout(False)
        Me.TabP_SuppliersCost.PerformLayout()
        CType(Me.gvSuppliersCompare, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
