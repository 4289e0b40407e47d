Partial Class Frm_PurchaseGalvazo
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_PurchaseGalvazo))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.groupItemPNL = New System.Windows.Forms.Panel()
        Me.Num_DayCount = New System.Windows.Forms.NumericUpDown()
        Me.txtNots = New System.Windows.Forms.TextBox()
        Me.lbl_SupName = New System.Windows.Forms.Label()
        Me.lbl_Notes = New System.Windows.Forms.Label()
        Me.cmbBranches = New System.Windows.Forms.ComboBox()
        Me.lbl_Branch = New System.Windows.Forms.Label()
        Me.mtxtTransDate = New System.Windows.Forms.MaskedTextBox()
        Me.dtp_DateDayCount = New System.Windows.Forms.MaskedTextBox()
        Me.lbl_Bouns = New System.Windows.Forms.Label()
        Me.txt_SalePrice = New System.Windows.Forms.TextBox()
        Me.txtBonus = New System.Windows.Forms.TextBox()
        Me.lbl_TaxValue = New System.Windows.Forms.Label()
        Me.lbl_Total11 = New System.Windows.Forms.Label()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.lbl_DiscPer = New System.Windows.Forms.Label()
        Me.txtDiscountPer = New System.Windows.Forms.TextBox()
        Me.lbl_TaxPerc = New System.Windows.Forms.Label()
        Me.cmbPayType = New System.Windows.Forms.ComboBox()
        Me.cmbTax = New System.Windows.Forms.ComboBox()
        Me.lblItemName = New System.Windows.Forms.Label()
        Me.lblNet = New System.Windows.Forms.Label()
        Me.mtxtExpiryDate = New System.Windows.Forms.MaskedTextBox()
        Me.lblTaxValue = New System.Windows.Forms.Label()
        Me.lbl_Discount = New System.Windows.Forms.Label()
        Me.lbl_DayName = New System.Windows.Forms.Label()
        Me.lblTAXTOTAL = New System.Windows.Forms.Label()
        Me.Btn_Seiral = New System.Windows.Forms.Button()
        Me.lbl_TaxTotal = New System.Windows.Forms.Label()
        Me.lbl_Day = New System.Windows.Forms.Label()
        Me.lblSubTotal = New System.Windows.Forms.Label()
        Me.txtTransNo = New System.Windows.Forms.TextBox()
        Me.lbl_Time = New System.Windows.Forms.Label()
        Me.lbl_SubTotal = New System.Windows.Forms.Label()
        Me.lbl_SN = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.chB_changePrice = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Btn_UpdateItem = New System.Windows.Forms.Button()
        Me.itemOfGroupPNL = New System.Windows.Forms.Panel()
        Me.btnDiscount = New System.Windows.Forms.Button()
        Me.lblSERVICETOTAL = New System.Windows.Forms.Label()
        Me.btnService = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.lbl_ExpiryDate = New System.Windows.Forms.Label()
        Me.lbl_DiscValue = New System.Windows.Forms.Label()
        Me.txtDiscountValue = New System.Windows.Forms.TextBox()
        Me.txtQuantity = New System.Windows.Forms.TextBox()
        Me.txtCost = New System.Windows.Forms.TextBox()
        Me.lblChangeValue = New System.Windows.Forms.Label()
        Me.lblChange = New System.Windows.Forms.Label()
        Me.tbBarCode = New System.Windows.Forms.TextBox()
        Me.lbl_Qty = New System.Windows.Forms.Label()
        Me.lbl_Cost = New System.Windows.Forms.Label()
        Me.lbl_Barcode = New System.Windows.Forms.Label()
        Me.lbl_ItemName = New System.Windows.Forms.Label()
        Me.GV_InformationOFOrders = New System.Windows.Forms.DataGridView()
        Me.Column3 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.OldQty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IsReplaceP1P2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.isFamilyCombo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ComboQty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QtyInHoldGV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OldHoldNumberGV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumberOfPrintGV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.P_CostGV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Price_TypeGV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unit_NoGV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.G_IDGV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ServicesGV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ServicesVGV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tax = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.P_Barcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SumQty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_PID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ItemNameGV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_UnitPriceWithTDS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Qty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.P_Current_Qnty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.P_Cost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_DiscountGV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_DiscountVGV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ItemTaxPer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_TaxValues = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ExpairyDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ItemSalePrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Bouns = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.index = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_Search = New System.Windows.Forms.Button()
        Me.cmdReceivedStore = New System.Windows.Forms.ComboBox()
        Me.lbl_TransType = New System.Windows.Forms.Label()
        Me.cmbTransType = New System.Windows.Forms.ComboBox()
        Me.lbl_Store = New System.Windows.Forms.Label()
        Me.cmbStore = New System.Windows.Forms.ComboBox()
        Me.tbSupplierInvoiceNumber = New System.Windows.Forms.TextBox()
        Me.lbl_SupInvNo = New System.Windows.Forms.Label()
        Me.cmbSuppliersNames = New System.Windows.Forms.ComboBox()
        Me.Btn_AddSup = New System.Windows.Forms.Button()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.lblDISCUNTTOTAL = New System.Windows.Forms.Label()
        Me.lbl_TotalBeforeTaxAndDisc = New System.Windows.Forms.Label()
        Me.Lbl_SubTotal2 = New System.Windows.Forms.Label()
        Me.cmbInvoiceTax = New System.Windows.Forms.ComboBox()
        Me.CB_CostWithOutTax = New System.Windows.Forms.CheckBox()
        Me.lbl_ToStore = New System.Windows.Forms.Label()
        Me.LogoPanel = New System.Windows.Forms.Panel()
        Me.Cb_CheckPrint = New System.Windows.Forms.CheckBox()
        Me.But_Search = New System.Windows.Forms.Button()
        Me.TxtSupplier = New System.Windows.Forms.TextBox()
        Me.Btn_OutPurchase = New System.Windows.Forms.Button()
        Me.cmbTypePrice = New System.Windows.Forms.ComboBox()
        Me.lbl_TransNo = New System.Windows.Forms.Label()
        Me.lbl_DateDayCount = New System.Windows.Forms.Label()
        Me.lbl_DayCount = New System.Windows.Forms.Label()
        Me.lbl_Date1 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.lbl_TotalBeforeTaxAfterDisc = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btn_PrintAndSave = New System.Windows.Forms.Button()
        Me.btnCloseAuto = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Btn_Timer = New System.Windows.Forms.Button()
        Me.btn_ShareExpenses = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btn_Show = New System.Windows.Forms.Button()
        Me.btn_HideItems = New System.Windows.Forms.Button()
        Me.btn_SearchAboutItemByName = New System.Windows.Forms.Button()
        Me.btn_PrintLastInvoice = New System.Windows.Forms.Button()
        Me.btn_Hold = New System.Windows.Forms.Button()
        Me.btn_Flavors = New System.Windows.Forms.Button()
        Me.btn_KeyBoard1 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.DataColumn23 = New System.Data.DataColumn()
        Me.DataColumn22 = New System.Data.DataColumn()
        Me.DataColumn24 = New System.Data.DataColumn()
        Me.DataColumn21 = New System.Data.DataColumn()
        Me.DataColumn18 = New System.Data.DataColumn()
        Me.DataColumn20 = New System.Data.DataColumn()
        Me.DataColumn25 = New System.Data.DataColumn()
        Me.DataColumn19 = New System.Data.DataColumn()
        Me.DataColumn32 = New System.Data.DataColumn()
        Me.DataColumn26 = New System.Data.DataColumn()
        Me.DataColumn31 = New System.Data.DataColumn()
        Me.timerDate = New System.Windows.Forms.Timer(Me.components)
        Me.DataColumn30 = New System.Data.DataColumn()
        Me.DataColumn27 = New System.Data.DataColumn()
        Me.DataColumn29 = New System.Data.DataColumn()
        Me.DataColumn17 = New System.Data.DataColumn()
        Me.DataColumn28 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn16 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.dtsAllTable = New System.Data.DataSet()
        Me.dtSaleItems = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me.DataColumn8 = New System.Data.DataColumn()
        Me.DataColumn9 = New System.Data.DataColumn()
        Me.DataColumn10 = New System.Data.DataColumn()
        Me.DataColumn11 = New System.Data.DataColumn()
        Me.DataColumn12 = New System.Data.DataColumn()
        Me.DataColumn13 = New System.Data.DataColumn()
        Me.DataColumn14 = New System.Data.DataColumn()
        Me.DataColumn15 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.TotalPrice = New System.Data.DataColumn()
        Me.SalePrice = New System.Data.DataColumn()
        Me.Quantity = New System.Data.DataColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.Num_DayCount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        Me.itemOfGroupPNL.SuspendLayout()
        CType(Me.GV_InformationOFOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        Me.LogoPanel.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        CType(Me.dtsAllTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtSaleItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'groupItemPNL
        '
        resources.ApplyResources(Me.groupItemPNL, "groupItemPNL")
        Me.groupItemPNL.BackColor = System.Drawing.Color.White
        Me.groupItemPNL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.groupItemPNL.Name = "groupItemPNL"
        '
        'Num_DayCount
        '
        resources.ApplyResources(Me.Num_DayCount, "Num_DayCount")
        Me.Num_DayCount.Maximum = New Decimal(New Integer() {111111111, 0, 0, 0})
        Me.Num_DayCount.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Num_DayCount.Name = "Num_DayCount"
        Me.Num_DayCount.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtNots
        '
        resources.ApplyResources(Me.txtNots, "txtNots")
        Me.txtNots.BackColor = System.Drawing.Color.White
        Me.txtNots.ForeColor = System.Drawing.Color.Green
        Me.txtNots.Name = "txtNots"
        '
        'lbl_SupName
        '
        resources.ApplyResources(Me.lbl_SupName, "lbl_SupName")
        Me.lbl_SupName.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SupName.ForeColor = System.Drawing.Color.White
        Me.lbl_SupName.Name = "lbl_SupName"
        '
        'lbl_Notes
        '
        resources.ApplyResources(Me.lbl_Notes, "lbl_Notes")
        Me.lbl_Notes.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Notes.ForeColor = System.Drawing.Color.White
        Me.lbl_Notes.Name = "lbl_Notes"
        '
        'cmbBranches
        '
        resources.ApplyResources(Me.cmbBranches, "cmbBranches")
        Me.cmbBranches.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbBranches.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbBranches.FormattingEnabled = True
        Me.cmbBranches.Name = "cmbBranches"
        '
        'lbl_Branch
        '
        resources.ApplyResources(Me.lbl_Branch, "lbl_Branch")
        Me.lbl_Branch.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Branch.ForeColor = System.Drawing.Color.White
        Me.lbl_Branch.Name = "lbl_Branch"
        '
        'mtxtTransDate
        '
        resources.ApplyResources(Me.mtxtTransDate, "mtxtTransDate")
        Me.mtxtTransDate.Name = "mtxtTransDate"
        Me.mtxtTransDate.ValidatingType = GetType(Date)
        '
        'dtp_DateDayCount
        '
        resources.ApplyResources(Me.dtp_DateDayCount, "dtp_DateDayCount")
        Me.dtp_DateDayCount.Name = "dtp_DateDayCount"
        Me.dtp_DateDayCount.ValidatingType = GetType(Date)
        '
        'lbl_Bouns
        '
        resources.ApplyResources(Me.lbl_Bouns, "lbl_Bouns")
        Me.lbl_Bouns.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Bouns.ForeColor = System.Drawing.Color.Black
        Me.lbl_Bouns.Name = "lbl_Bouns"
        '
        'txt_SalePrice
        '
        resources.ApplyResources(Me.txt_SalePrice, "txt_SalePrice")
        Me.txt_SalePrice.Name = "txt_SalePrice"
        '
        'txtBonus
        '
        resources.ApplyResources(Me.txtBonus, "txtBonus")
        Me.txtBonus.Name = "txtBonus"
        '
        'lbl_TaxValue
        '
        resources.ApplyResources(Me.lbl_TaxValue, "lbl_TaxValue")
        Me.lbl_TaxValue.BackColor = System.Drawing.Color.Transparent
        Me.lbl_TaxValue.ForeColor = System.Drawing.Color.Black
        Me.lbl_TaxValue.Name = "lbl_TaxValue"
        '
        'lbl_Total11
        '
        resources.ApplyResources(Me.lbl_Total11, "lbl_Total11")
        Me.lbl_Total11.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Total11.ForeColor = System.Drawing.Color.Black
        Me.lbl_Total11.Name = "lbl_Total11"
        '
        'lblTotal
        '
        resources.ApplyResources(Me.lblTotal, "lblTotal")
        Me.lblTotal.BackColor = System.Drawing.Color.Transparent
        Me.lblTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotal.ForeColor = System.Drawing.Color.Black
        Me.lblTotal.Name = "lblTotal"
        '
        'lbl_DiscPer
        '
        resources.ApplyResources(Me.lbl_DiscPer, "lbl_DiscPer")
        Me.lbl_DiscPer.BackColor = System.Drawing.Color.Transparent
        Me.lbl_DiscPer.ForeColor = System.Drawing.Color.Black
        Me.lbl_DiscPer.Name = "lbl_DiscPer"
        '
        'txtDiscountPer
        '
        resources.ApplyResources(Me.txtDiscountPer, "txtDiscountPer")
        Me.txtDiscountPer.Name = "txtDiscountPer"
        '
        'lbl_TaxPerc
        '
        resources.ApplyResources(Me.lbl_TaxPerc, "lbl_TaxPerc")
        Me.lbl_TaxPerc.BackColor = System.Drawing.Color.Transparent
        Me.lbl_TaxPerc.ForeColor = System.Drawing.Color.Black
        Me.lbl_TaxPerc.Name = "lbl_TaxPerc"
        '
        'cmbPayType
        '
        resources.ApplyResources(Me.cmbPayType, "cmbPayType")
        Me.cmbPayType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbPayType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbPayType.FormattingEnabled = True
        Me.cmbPayType.Items.AddRange(New Object() {resources.GetString("cmbPayType.Items"), resources.GetString("cmbPayType.Items1")})
        Me.cmbPayType.Name = "cmbPayType"
        '
        'cmbTax
        '
        resources.ApplyResources(Me.cmbTax, "cmbTax")
        Me.cmbTax.FormattingEnabled = True
        Me.cmbTax.Name = "cmbTax"
        '
        'lblItemName
        '
        resources.ApplyResources(Me.lblItemName, "lblItemName")
        Me.lblItemName.BackColor = System.Drawing.Color.Transparent
        Me.lblItemName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblItemName.ForeColor = System.Drawing.Color.Black
        Me.lblItemName.Name = "lblItemName"
        '
        'lblNet
        '
        resources.ApplyResources(Me.lblNet, "lblNet")
        Me.lblNet.BackColor = System.Drawing.Color.Transparent
        Me.lblNet.ForeColor = System.Drawing.Color.Black
        Me.lblNet.Name = "lblNet"
        '
        'mtxtExpiryDate
        '
        resources.ApplyResources(Me.mtxtExpiryDate, "mtxtExpiryDate")
        Me.mtxtExpiryDate.Name = "mtxtExpiryDate"
        Me.mtxtExpiryDate.ValidatingType = GetType(Date)
        '
        'lblTaxValue
        '
        resources.ApplyResources(Me.lblTaxValue, "lblTaxValue")
        Me.lblTaxValue.BackColor = System.Drawing.Color.Transparent
        Me.lblTaxValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaxValue.ForeColor = System.Drawing.Color.Black
        Me.lblTaxValue.Name = "lblTaxValue"
        '
        'lbl_Discount
        '
        resources.ApplyResources(Me.lbl_Discount, "lbl_Discount")
        Me.lbl_Discount.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Discount.ForeColor = System.Drawing.Color.Black
        Me.lbl_Discount.Name = "lbl_Discount"
        '
        'lbl_DayName
        '
        resources.ApplyResources(Me.lbl_DayName, "lbl_DayName")
        Me.lbl_DayName.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_DayName.ForeColor = System.Drawing.Color.White
        Me.lbl_DayName.Name = "lbl_DayName"
        '
        'lblTAXTOTAL
        '
        resources.ApplyResources(Me.lblTAXTOTAL, "lblTAXTOTAL")
        Me.lblTAXTOTAL.BackColor = System.Drawing.Color.Transparent
        Me.lblTAXTOTAL.ForeColor = System.Drawing.Color.Black
        Me.lblTAXTOTAL.Name = "lblTAXTOTAL"
        '
        'Btn_Seiral
        '
        resources.ApplyResources(Me.Btn_Seiral, "Btn_Seiral")
        Me.Btn_Seiral.Name = "Btn_Seiral"
        Me.Btn_Seiral.UseVisualStyleBackColor = True
        '
        'lbl_TaxTotal
        '
        resources.ApplyResources(Me.lbl_TaxTotal, "lbl_TaxTotal")
        Me.lbl_TaxTotal.BackColor = System.Drawing.Color.Transparent
        Me.lbl_TaxTotal.ForeColor = System.Drawing.Color.Black
        Me.lbl_TaxTotal.Name = "lbl_TaxTotal"
        '
        'lbl_Day
        '
        resources.ApplyResources(Me.lbl_Day, "lbl_Day")
        Me.lbl_Day.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_Day.ForeColor = System.Drawing.Color.White
        Me.lbl_Day.Name = "lbl_Day"
        '
        'lblSubTotal
        '
        resources.ApplyResources(Me.lblSubTotal, "lblSubTotal")
        Me.lblSubTotal.BackColor = System.Drawing.Color.Transparent
        Me.lblSubTotal.ForeColor = System.Drawing.Color.Black
        Me.lblSubTotal.Name = "lblSubTotal"
        '
        'txtTransNo
        '
        resources.ApplyResources(Me.txtTransNo, "txtTransNo")
        Me.txtTransNo.Name = "txtTransNo"
        Me.txtTransNo.TabStop = False
        '
        'lbl_Time
        '
        resources.ApplyResources(Me.lbl_Time, "lbl_Time")
        Me.lbl_Time.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_Time.ForeColor = System.Drawing.Color.White
        Me.lbl_Time.Name = "lbl_Time"
        '
        'lbl_SubTotal
        '
        resources.ApplyResources(Me.lbl_SubTotal, "lbl_SubTotal")
        Me.lbl_SubTotal.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SubTotal.ForeColor = System.Drawing.Color.Black
        Me.lbl_SubTotal.Name = "lbl_SubTotal"
        '
        'lbl_SN
        '
        resources.ApplyResources(Me.lbl_SN, "lbl_SN")
        Me.lbl_SN.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SN.ForeColor = System.Drawing.Color.Black
        Me.lbl_SN.Name = "lbl_SN"
        '
        'Panel8
        '
        resources.ApplyResources(Me.Panel8, "Panel8")
        Me.Panel8.BackColor = System.Drawing.Color.White
        Me.Panel8.Controls.Add(Me.chB_changePrice)
        Me.Panel8.Controls.Add(Me.Button1)
        Me.Panel8.Controls.Add(Me.Btn_UpdateItem)
        Me.Panel8.Controls.Add(Me.itemOfGroupPNL)
        Me.Panel8.Controls.Add(Me.lbl_SN)
        Me.Panel8.Controls.Add(Me.Btn_Seiral)
        Me.Panel8.Controls.Add(Me.Button2)
        Me.Panel8.Controls.Add(Me.mtxtExpiryDate)
        Me.Panel8.Controls.Add(Me.lblTaxValue)
        Me.Panel8.Controls.Add(Me.lbl_Bouns)
        Me.Panel8.Controls.Add(Me.txt_SalePrice)
        Me.Panel8.Controls.Add(Me.txtBonus)
        Me.Panel8.Controls.Add(Me.lbl_TaxValue)
        Me.Panel8.Controls.Add(Me.lbl_Total11)
        Me.Panel8.Controls.Add(Me.lblTotal)
        Me.Panel8.Controls.Add(Me.lbl_DiscPer)
        Me.Panel8.Controls.Add(Me.txtDiscountPer)
        Me.Panel8.Controls.Add(Me.lbl_TaxPerc)
        Me.Panel8.Controls.Add(Me.cmbTax)
        Me.Panel8.Controls.Add(Me.lblItemName)
        Me.Panel8.Controls.Add(Me.lbl_ExpiryDate)
        Me.Panel8.Controls.Add(Me.lbl_DiscValue)
        Me.Panel8.Controls.Add(Me.txtDiscountValue)
        Me.Panel8.Controls.Add(Me.txtQuantity)
        Me.Panel8.Controls.Add(Me.txtCost)
        Me.Panel8.Controls.Add(Me.lblChangeValue)
        Me.Panel8.Controls.Add(Me.lblChange)
        Me.Panel8.Controls.Add(Me.tbBarCode)
        Me.Panel8.Controls.Add(Me.lbl_Qty)
        Me.Panel8.Controls.Add(Me.lbl_Cost)
        Me.Panel8.Controls.Add(Me.lbl_Barcode)
        Me.Panel8.Controls.Add(Me.lbl_ItemName)
        Me.Panel8.Controls.Add(Me.GV_InformationOFOrders)
        Me.Panel8.Name = "Panel8"
        '
        'chB_changePrice
        '
        resources.ApplyResources(Me.chB_changePrice, "chB_changePrice")
        Me.chB_changePrice.Name = "chB_changePrice"
        Me.chB_changePrice.UseVisualStyleBackColor = True
        '
        'Button1
        '
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.Name = "Button1"
        Me.Button1.TabStop = False
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Btn_UpdateItem
        '
        resources.ApplyResources(Me.Btn_UpdateItem, "Btn_UpdateItem")
        Me.Btn_UpdateItem.BackColor = System.Drawing.Color.White
        Me.Btn_UpdateItem.Name = "Btn_UpdateItem"
        Me.Btn_UpdateItem.TabStop = False
        Me.Btn_UpdateItem.UseVisualStyleBackColor = False
        '
        'itemOfGroupPNL
        '
        resources.ApplyResources(Me.itemOfGroupPNL, "itemOfGroupPNL")
        Me.itemOfGroupPNL.BackColor = System.Drawing.Color.White
        Me.itemOfGroupPNL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.itemOfGroupPNL.Controls.Add(Me.btnDiscount)
        Me.itemOfGroupPNL.Controls.Add(Me.lblSERVICETOTAL)
        Me.itemOfGroupPNL.Controls.Add(Me.btnService)
        Me.itemOfGroupPNL.Name = "itemOfGroupPNL"
        '
        'btnDiscount
        '
        resources.ApplyResources(Me.btnDiscount, "btnDiscount")
        Me.btnDiscount.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnDiscount.ForeColor = System.Drawing.Color.Black
        Me.btnDiscount.Name = "btnDiscount"
        Me.btnDiscount.TabStop = False
        Me.btnDiscount.UseVisualStyleBackColor = False
        '
        'lblSERVICETOTAL
        '
        resources.ApplyResources(Me.lblSERVICETOTAL, "lblSERVICETOTAL")
        Me.lblSERVICETOTAL.BackColor = System.Drawing.SystemColors.InfoText
        Me.lblSERVICETOTAL.ForeColor = System.Drawing.Color.White
        Me.lblSERVICETOTAL.Name = "lblSERVICETOTAL"
        '
        'btnService
        '
        resources.ApplyResources(Me.btnService, "btnService")
        Me.btnService.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnService.ForeColor = System.Drawing.Color.Black
        Me.btnService.Name = "btnService"
        Me.btnService.UseVisualStyleBackColor = False
        '
        'Button2
        '
        resources.ApplyResources(Me.Button2, "Button2")
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Button2.Name = "Button2"
        Me.Button2.TabStop = False
        Me.Button2.UseVisualStyleBackColor = False
        '
        'lbl_ExpiryDate
        '
        resources.ApplyResources(Me.lbl_ExpiryDate, "lbl_ExpiryDate")
        Me.lbl_ExpiryDate.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ExpiryDate.ForeColor = System.Drawing.Color.Black
        Me.lbl_ExpiryDate.Name = "lbl_ExpiryDate"
        '
        'lbl_DiscValue
        '
        resources.ApplyResources(Me.lbl_DiscValue, "lbl_DiscValue")
        Me.lbl_DiscValue.BackColor = System.Drawing.Color.Transparent
        Me.lbl_DiscValue.ForeColor = System.Drawing.Color.Black
        Me.lbl_DiscValue.Name = "lbl_DiscValue"
        '
        'txtDiscountValue
        '
        resources.ApplyResources(Me.txtDiscountValue, "txtDiscountValue")
        Me.txtDiscountValue.Name = "txtDiscountValue"
        '
        'txtQuantity
        '
        resources.ApplyResources(Me.txtQuantity, "txtQuantity")
        Me.txtQuantity.Name = "txtQuantity"
        '
        'txtCost
        '
        resources.ApplyResources(Me.txtCost, "txtCost")
        Me.txtCost.Name = "txtCost"
        '
        'lblChangeValue
        '
        resources.ApplyResources(Me.lblChangeValue, "lblChangeValue")
        Me.lblChangeValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(29, Byte), Integer))
        Me.lblChangeValue.ForeColor = System.Drawing.Color.White
        Me.lblChangeValue.Name = "lblChangeValue"
        Me.lblChangeValue.Tag = ""
        '
        'lblChange
        '
        resources.ApplyResources(Me.lblChange, "lblChange")
        Me.lblChange.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(29, Byte), Integer))
        Me.lblChange.ForeColor = System.Drawing.Color.White
        Me.lblChange.Name = "lblChange"
        '
        'tbBarCode
        '
        resources.ApplyResources(Me.tbBarCode, "tbBarCode")
        Me.tbBarCode.Name = "tbBarCode"
        '
        'lbl_Qty
        '
        resources.ApplyResources(Me.lbl_Qty, "lbl_Qty")
        Me.lbl_Qty.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Qty.ForeColor = System.Drawing.Color.Black
        Me.lbl_Qty.Name = "lbl_Qty"
        '
        'lbl_Cost
        '
        resources.ApplyResources(Me.lbl_Cost, "lbl_Cost")
        Me.lbl_Cost.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Cost.ForeColor = System.Drawing.Color.Black
        Me.lbl_Cost.Name = "lbl_Cost"
        '
        'lbl_Barcode
        '
        resources.ApplyResources(Me.lbl_Barcode, "lbl_Barcode")
        Me.lbl_Barcode.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Barcode.ForeColor = System.Drawing.Color.Black
        Me.lbl_Barcode.Name = "lbl_Barcode"
        '
        'lbl_ItemName
        '
        resources.ApplyResources(Me.lbl_ItemName, "lbl_ItemName")
        Me.lbl_ItemName.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ItemName.ForeColor = System.Drawing.Color.Black
        Me.lbl_ItemName.Name = "lbl_ItemName"
        '
        'GV_InformationOFOrders
        '
        resources.ApplyResources(Me.GV_InformationOFOrders, "GV_InformationOFOrders")
        Me.GV_InformationOFOrders.AllowUserToAddRows = False
        Me.GV_InformationOFOrders.AllowUserToDeleteRows = False
        Me.GV_InformationOFOrders.AllowUserToResizeColumns = False
        Me.GV_InformationOFOrders.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Red
        Me.GV_InformationOFOrders.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.GV_InformationOFOrders.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(29, Byte), Integer))
        Me.GV_InformationOFOrders.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GV_InformationOFOrders.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.Red
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GV_InformationOFOrders.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.GV_InformationOFOrders.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GV_InformationOFOrders.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column3, Me.OldQty, Me.IsReplaceP1P2, Me.isFamilyCombo, Me.ComboQty, Me.QtyInHoldGV, Me.OldHoldNumberGV, Me.NumberOfPrintGV, Me.P_CostGV, Me.Price_TypeGV, Me.Column2, Me.Unit_NoGV, Me.G_IDGV, Me.ServicesGV, Me.ServicesVGV, Me.Tax, Me.P_Barcode, Me.SumQty, Me.Col_PID, Me.Col_ItemNameGV, Me.Col_UnitPriceWithTDS, Me.Col_Qty, Me.P_Current_Qnty, Me.P_Cost, Me.Col_DiscountGV, Me.Col_DiscountVGV, Me.Col_ItemTaxPer, Me.Col_TaxValues, Me.Col_Column4, Me.Col_ExpairyDate, Me.Col_ItemSalePrice, Me.Col_Bouns, Me.index})
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GV_InformationOFOrders.DefaultCellStyle = DataGridViewCellStyle16
        Me.GV_InformationOFOrders.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.GV_InformationOFOrders.MultiSelect = False
        Me.GV_InformationOFOrders.Name = "GV_InformationOFOrders"
        Me.GV_InformationOFOrders.ReadOnly = True
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GV_InformationOFOrders.RowHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.GV_InformationOFOrders.RowHeadersVisible = False
        Me.GV_InformationOFOrders.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToDisplayedHeaders
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GV_InformationOFOrders.RowsDefaultCellStyle = DataGridViewCellStyle18
        Me.GV_InformationOFOrders.RowTemplate.Height = 35
        Me.GV_InformationOFOrders.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GV_InformationOFOrders.TabStop = False
        '
        'Column3
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.NullValue = "MassPOS.My.Resources.Resources.Tables"
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle19
        Me.Column3.FillWeight = 90.0!
        resources.ApplyResources(Me.Column3, "Column3")
        Me.Column3.Image = CType(resources.GetObject("Column3.Image"), System.Drawing.Image)
        Me.Column3.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Stretch
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'OldQty
        '
        Me.OldQty.DataPropertyName = "OldQty"
        resources.ApplyResources(Me.OldQty, "OldQty")
        Me.OldQty.Name = "OldQty"
        Me.OldQty.ReadOnly = True
        '
        'IsReplaceP1P2
        '
        Me.IsReplaceP1P2.DataPropertyName = "IsReplP1P2"
        resources.ApplyResources(Me.IsReplaceP1P2, "IsReplaceP1P2")
        Me.IsReplaceP1P2.Name = "IsReplaceP1P2"
        Me.IsReplaceP1P2.ReadOnly = True
        '
        'isFamilyCombo
        '
        Me.isFamilyCombo.DataPropertyName = "isFamilyCombo"
        resources.ApplyResources(Me.isFamilyCombo, "isFamilyCombo")
        Me.isFamilyCombo.Name = "isFamilyCombo"
        Me.isFamilyCombo.ReadOnly = True
        '
        'ComboQty
        '
        Me.ComboQty.DataPropertyName = "ComboQty"
        resources.ApplyResources(Me.ComboQty, "ComboQty")
        Me.ComboQty.Name = "ComboQty"
        Me.ComboQty.ReadOnly = True
        '
        'QtyInHoldGV
        '
        Me.QtyInHoldGV.DataPropertyName = "QtyInHold"
        resources.ApplyResources(Me.QtyInHoldGV, "QtyInHoldGV")
        Me.QtyInHoldGV.Name = "QtyInHoldGV"
        Me.QtyInHoldGV.ReadOnly = True
        '
        'OldHoldNumberGV
        '
        Me.OldHoldNumberGV.DataPropertyName = "OldHoldNumber"
        resources.ApplyResources(Me.OldHoldNumberGV, "OldHoldNumberGV")
        Me.OldHoldNumberGV.Name = "OldHoldNumberGV"
        Me.OldHoldNumberGV.ReadOnly = True
        '
        'NumberOfPrintGV
        '
        Me.NumberOfPrintGV.DataPropertyName = "NumberOfPrint"
        resources.ApplyResources(Me.NumberOfPrintGV, "NumberOfPrintGV")
        Me.NumberOfPrintGV.Name = "NumberOfPrintGV"
        Me.NumberOfPrintGV.ReadOnly = True
        '
        'P_CostGV
        '
        Me.P_CostGV.DataPropertyName = "UnitPriceWithTDS"
        resources.ApplyResources(Me.P_CostGV, "P_CostGV")
        Me.P_CostGV.Name = "P_CostGV"
        Me.P_CostGV.ReadOnly = True
        '
        'Price_TypeGV
        '
        Me.Price_TypeGV.DataPropertyName = "Price_Type"
        resources.ApplyResources(Me.Price_TypeGV, "Price_TypeGV")
        Me.Price_TypeGV.Name = "Price_TypeGV"
        Me.Price_TypeGV.ReadOnly = True
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "SalePrice"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.Format = "N3"
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.Column2, "Column2")
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'Unit_NoGV
        '
        Me.Unit_NoGV.DataPropertyName = "Unit_No"
        resources.ApplyResources(Me.Unit_NoGV, "Unit_NoGV")
        Me.Unit_NoGV.Name = "Unit_NoGV"
        Me.Unit_NoGV.ReadOnly = True
        '
        'G_IDGV
        '
        Me.G_IDGV.DataPropertyName = "G_ID"
        resources.ApplyResources(Me.G_IDGV, "G_IDGV")
        Me.G_IDGV.Name = "G_IDGV"
        Me.G_IDGV.ReadOnly = True
        '
        'ServicesGV
        '
        Me.ServicesGV.DataPropertyName = "Services"
        resources.ApplyResources(Me.ServicesGV, "ServicesGV")
        Me.ServicesGV.Name = "ServicesGV"
        Me.ServicesGV.ReadOnly = True
        '
        'ServicesVGV
        '
        Me.ServicesVGV.DataPropertyName = "ServicesV"
        resources.ApplyResources(Me.ServicesVGV, "ServicesVGV")
        Me.ServicesVGV.Name = "ServicesVGV"
        Me.ServicesVGV.ReadOnly = True
        '
        'Tax
        '
        Me.Tax.DataPropertyName = "ItemTaxPer"
        resources.ApplyResources(Me.Tax, "Tax")
        Me.Tax.Name = "Tax"
        Me.Tax.ReadOnly = True
        '
        'P_Barcode
        '
        Me.P_Barcode.DataPropertyName = "Barcode"
        resources.ApplyResources(Me.P_Barcode, "P_Barcode")
        Me.P_Barcode.Name = "P_Barcode"
        Me.P_Barcode.ReadOnly = True
        '
        'SumQty
        '
        resources.ApplyResources(Me.SumQty, "SumQty")
        Me.SumQty.Name = "SumQty"
        Me.SumQty.ReadOnly = True
        '
        'Col_PID
        '
        Me.Col_PID.DataPropertyName = "P_ID"
        resources.ApplyResources(Me.Col_PID, "Col_PID")
        Me.Col_PID.MaxInputLength = 50
        Me.Col_PID.Name = "Col_PID"
        Me.Col_PID.ReadOnly = True
        Me.Col_PID.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Col_PID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Col_ItemNameGV
        '
        Me.Col_ItemNameGV.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Col_ItemNameGV.DataPropertyName = "ItemName"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Col_ItemNameGV.DefaultCellStyle = DataGridViewCellStyle3
        resources.ApplyResources(Me.Col_ItemNameGV, "Col_ItemNameGV")
        Me.Col_ItemNameGV.Name = "Col_ItemNameGV"
        Me.Col_ItemNameGV.ReadOnly = True
        Me.Col_ItemNameGV.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Col_ItemNameGV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Col_UnitPriceWithTDS
        '
        Me.Col_UnitPriceWithTDS.DataPropertyName = "P_Cost"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.Format = "N3"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.Col_UnitPriceWithTDS.DefaultCellStyle = DataGridViewCellStyle4
        resources.ApplyResources(Me.Col_UnitPriceWithTDS, "Col_UnitPriceWithTDS")
        Me.Col_UnitPriceWithTDS.Name = "Col_UnitPriceWithTDS"
        Me.Col_UnitPriceWithTDS.ReadOnly = True
        Me.Col_UnitPriceWithTDS.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Col_Qty
        '
        Me.Col_Qty.DataPropertyName = "Quantity"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.Col_Qty.DefaultCellStyle = DataGridViewCellStyle5
        resources.ApplyResources(Me.Col_Qty, "Col_Qty")
        Me.Col_Qty.Name = "Col_Qty"
        Me.Col_Qty.ReadOnly = True
        Me.Col_Qty.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Col_Qty.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'P_Current_Qnty
        '
        Me.P_Current_Qnty.DataPropertyName = "P_Current_Qnty"
        resources.ApplyResources(Me.P_Current_Qnty, "P_Current_Qnty")
        Me.P_Current_Qnty.Name = "P_Current_Qnty"
        Me.P_Current_Qnty.ReadOnly = True
        '
        'P_Cost
        '
        Me.P_Cost.DataPropertyName = "P_CostNew"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.Format = "N3"
        Me.P_Cost.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.P_Cost, "P_Cost")
        Me.P_Cost.Name = "P_Cost"
        Me.P_Cost.ReadOnly = True
        '
        'Col_DiscountGV
        '
        Me.Col_DiscountGV.DataPropertyName = "Discount"
        resources.ApplyResources(Me.Col_DiscountGV, "Col_DiscountGV")
        Me.Col_DiscountGV.Name = "Col_DiscountGV"
        Me.Col_DiscountGV.ReadOnly = True
        Me.Col_DiscountGV.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Col_DiscountGV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Col_DiscountVGV
        '
        Me.Col_DiscountVGV.DataPropertyName = "DiscountV"
        DataGridViewCellStyle7.Format = "N3"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.Col_DiscountVGV.DefaultCellStyle = DataGridViewCellStyle7
        resources.ApplyResources(Me.Col_DiscountVGV, "Col_DiscountVGV")
        Me.Col_DiscountVGV.Name = "Col_DiscountVGV"
        Me.Col_DiscountVGV.ReadOnly = True
        Me.Col_DiscountVGV.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Col_DiscountVGV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Col_ItemTaxPer
        '
        Me.Col_ItemTaxPer.DataPropertyName = "Tax"
        resources.ApplyResources(Me.Col_ItemTaxPer, "Col_ItemTaxPer")
        Me.Col_ItemTaxPer.Name = "Col_ItemTaxPer"
        Me.Col_ItemTaxPer.ReadOnly = True
        Me.Col_ItemTaxPer.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Col_ItemTaxPer.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Col_TaxValues
        '
        Me.Col_TaxValues.DataPropertyName = "TaxV"
        DataGridViewCellStyle8.Format = "N3"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.Col_TaxValues.DefaultCellStyle = DataGridViewCellStyle8
        resources.ApplyResources(Me.Col_TaxValues, "Col_TaxValues")
        Me.Col_TaxValues.Name = "Col_TaxValues"
        Me.Col_TaxValues.ReadOnly = True
        Me.Col_TaxValues.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Col_TaxValues.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Col_Column4
        '
        Me.Col_Column4.DataPropertyName = "TotalPrice"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.Format = "N3"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.Col_Column4.DefaultCellStyle = DataGridViewCellStyle9
        resources.ApplyResources(Me.Col_Column4, "Col_Column4")
        Me.Col_Column4.MaxInputLength = 7
        Me.Col_Column4.Name = "Col_Column4"
        Me.Col_Column4.ReadOnly = True
        Me.Col_Column4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Col_Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Col_ExpairyDate
        '
        Me.Col_ExpairyDate.DataPropertyName = "ExpairyDate"
        DataGridViewCellStyle10.Format = "d"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.Col_ExpairyDate.DefaultCellStyle = DataGridViewCellStyle10
        resources.ApplyResources(Me.Col_ExpairyDate, "Col_ExpairyDate")
        Me.Col_ExpairyDate.Name = "Col_ExpairyDate"
        Me.Col_ExpairyDate.ReadOnly = True
        Me.Col_ExpairyDate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Col_ExpairyDate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Col_ItemSalePrice
        '
        Me.Col_ItemSalePrice.DataPropertyName = "ItemSalePrice"
        DataGridViewCellStyle11.Format = "N3"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.Col_ItemSalePrice.DefaultCellStyle = DataGridViewCellStyle11
        resources.ApplyResources(Me.Col_ItemSalePrice, "Col_ItemSalePrice")
        Me.Col_ItemSalePrice.Name = "Col_ItemSalePrice"
        Me.Col_ItemSalePrice.ReadOnly = True
        Me.Col_ItemSalePrice.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Col_ItemSalePrice.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Col_Bouns
        '
        Me.Col_Bouns.DataPropertyName = "Bouns"
        resources.ApplyResources(Me.Col_Bouns, "Col_Bouns")
        Me.Col_Bouns.Name = "Col_Bouns"
        Me.Col_Bouns.ReadOnly = True
        '
        'index
        '
        Me.index.DataPropertyName = "IndexRow"
        resources.ApplyResources(Me.index, "index")
        Me.index.Name = "index"
        Me.index.ReadOnly = True
        Me.index.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'btn_Search
        '
        resources.ApplyResources(Me.btn_Search, "btn_Search")
        Me.btn_Search.BackColor = System.Drawing.Color.White
        Me.btn_Search.Name = "btn_Search"
        Me.btn_Search.TabStop = False
        Me.btn_Search.UseVisualStyleBackColor = False
        '
        'cmdReceivedStore
        '
        resources.ApplyResources(Me.cmdReceivedStore, "cmdReceivedStore")
        Me.cmdReceivedStore.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmdReceivedStore.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmdReceivedStore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmdReceivedStore.FormattingEnabled = True
        Me.cmdReceivedStore.Name = "cmdReceivedStore"
        '
        'lbl_TransType
        '
        resources.ApplyResources(Me.lbl_TransType, "lbl_TransType")
        Me.lbl_TransType.BackColor = System.Drawing.Color.Transparent
        Me.lbl_TransType.ForeColor = System.Drawing.Color.White
        Me.lbl_TransType.Name = "lbl_TransType"
        '
        'cmbTransType
        '
        resources.ApplyResources(Me.cmbTransType, "cmbTransType")
        Me.cmbTransType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbTransType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbTransType.FormattingEnabled = True
        Me.cmbTransType.Items.AddRange(New Object() {resources.GetString("cmbTransType.Items"), resources.GetString("cmbTransType.Items1"), resources.GetString("cmbTransType.Items2"), resources.GetString("cmbTransType.Items3"), resources.GetString("cmbTransType.Items4"), resources.GetString("cmbTransType.Items5")})
        Me.cmbTransType.Name = "cmbTransType"
        '
        'lbl_Store
        '
        resources.ApplyResources(Me.lbl_Store, "lbl_Store")
        Me.lbl_Store.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Store.ForeColor = System.Drawing.Color.White
        Me.lbl_Store.Name = "lbl_Store"
        '
        'cmbStore
        '
        resources.ApplyResources(Me.cmbStore, "cmbStore")
        Me.cmbStore.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbStore.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbStore.FormattingEnabled = True
        Me.cmbStore.Name = "cmbStore"
        '
        'tbSupplierInvoiceNumber
        '
        resources.ApplyResources(Me.tbSupplierInvoiceNumber, "tbSupplierInvoiceNumber")
        Me.tbSupplierInvoiceNumber.BackColor = System.Drawing.Color.White
        Me.tbSupplierInvoiceNumber.ForeColor = System.Drawing.Color.Green
        Me.tbSupplierInvoiceNumber.Name = "tbSupplierInvoiceNumber"
        '
        'lbl_SupInvNo
        '
        resources.ApplyResources(Me.lbl_SupInvNo, "lbl_SupInvNo")
        Me.lbl_SupInvNo.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SupInvNo.ForeColor = System.Drawing.Color.White
        Me.lbl_SupInvNo.Name = "lbl_SupInvNo"
        '
        'cmbSuppliersNames
        '
        resources.ApplyResources(Me.cmbSuppliersNames, "cmbSuppliersNames")
        Me.cmbSuppliersNames.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbSuppliersNames.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbSuppliersNames.Name = "cmbSuppliersNames"
        '
        'Btn_AddSup
        '
        resources.ApplyResources(Me.Btn_AddSup, "Btn_AddSup")
        Me.Btn_AddSup.BackColor = System.Drawing.Color.White
        Me.Btn_AddSup.Name = "Btn_AddSup"
        Me.Btn_AddSup.TabStop = False
        Me.Btn_AddSup.UseVisualStyleBackColor = False
        '
        'Panel7
        '
        resources.ApplyResources(Me.Panel7, "Panel7")
        Me.Panel7.Controls.Add(Me.Panel6)
        Me.Panel7.Name = "Panel7"
        '
        'Panel6
        '
        resources.ApplyResources(Me.Panel6, "Panel6")
        Me.Panel6.Name = "Panel6"
        '
        'lblDISCUNTTOTAL
        '
        resources.ApplyResources(Me.lblDISCUNTTOTAL, "lblDISCUNTTOTAL")
        Me.lblDISCUNTTOTAL.BackColor = System.Drawing.Color.Transparent
        Me.lblDISCUNTTOTAL.ForeColor = System.Drawing.Color.Black
        Me.lblDISCUNTTOTAL.Name = "lblDISCUNTTOTAL"
        '
        'lbl_TotalBeforeTaxAndDisc
        '
        resources.ApplyResources(Me.lbl_TotalBeforeTaxAndDisc, "lbl_TotalBeforeTaxAndDisc")
        Me.lbl_TotalBeforeTaxAndDisc.BackColor = System.Drawing.Color.Transparent
        Me.lbl_TotalBeforeTaxAndDisc.ForeColor = System.Drawing.Color.Black
        Me.lbl_TotalBeforeTaxAndDisc.Name = "lbl_TotalBeforeTaxAndDisc"
        '
        'Lbl_SubTotal2
        '
        resources.ApplyResources(Me.Lbl_SubTotal2, "Lbl_SubTotal2")
        Me.Lbl_SubTotal2.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_SubTotal2.ForeColor = System.Drawing.Color.Black
        Me.Lbl_SubTotal2.Name = "Lbl_SubTotal2"
        '
        'cmbInvoiceTax
        '
        resources.ApplyResources(Me.cmbInvoiceTax, "cmbInvoiceTax")
        Me.cmbInvoiceTax.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbInvoiceTax.DropDownWidth = 130
        Me.cmbInvoiceTax.FormattingEnabled = True
        Me.cmbInvoiceTax.Name = "cmbInvoiceTax"
        '
        'CB_CostWithOutTax
        '
        resources.ApplyResources(Me.CB_CostWithOutTax, "CB_CostWithOutTax")
        Me.CB_CostWithOutTax.BackColor = System.Drawing.Color.Transparent
        Me.CB_CostWithOutTax.Checked = True
        Me.CB_CostWithOutTax.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_CostWithOutTax.ForeColor = System.Drawing.Color.White
        Me.CB_CostWithOutTax.Name = "CB_CostWithOutTax"
        Me.CB_CostWithOutTax.UseVisualStyleBackColor = False
        '
        'lbl_ToStore
        '
        resources.ApplyResources(Me.lbl_ToStore, "lbl_ToStore")
        Me.lbl_ToStore.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ToStore.ForeColor = System.Drawing.Color.White
        Me.lbl_ToStore.Name = "lbl_ToStore"
        '
        'LogoPanel
        '
        resources.ApplyResources(Me.LogoPanel, "LogoPanel")
        Me.LogoPanel.BackColor = System.Drawing.Color.LightSkyBlue
        Me.LogoPanel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LogoPanel.Controls.Add(Me.Cb_CheckPrint)
        Me.LogoPanel.Controls.Add(Me.cmbSuppliersNames)
        Me.LogoPanel.Controls.Add(Me.But_Search)
        Me.LogoPanel.Controls.Add(Me.TxtSupplier)
        Me.LogoPanel.Controls.Add(Me.Btn_OutPurchase)
        Me.LogoPanel.Controls.Add(Me.cmbPayType)
        Me.LogoPanel.Controls.Add(Me.Num_DayCount)
        Me.LogoPanel.Controls.Add(Me.txtNots)
        Me.LogoPanel.Controls.Add(Me.lbl_SupName)
        Me.LogoPanel.Controls.Add(Me.lbl_Notes)
        Me.LogoPanel.Controls.Add(Me.cmbBranches)
        Me.LogoPanel.Controls.Add(Me.lbl_Branch)
        Me.LogoPanel.Controls.Add(Me.dtp_DateDayCount)
        Me.LogoPanel.Controls.Add(Me.mtxtTransDate)
        Me.LogoPanel.Controls.Add(Me.btn_Search)
        Me.LogoPanel.Controls.Add(Me.txtTransNo)
        Me.LogoPanel.Controls.Add(Me.cmdReceivedStore)
        Me.LogoPanel.Controls.Add(Me.lbl_TransType)
        Me.LogoPanel.Controls.Add(Me.cmbTransType)
        Me.LogoPanel.Controls.Add(Me.lbl_Store)
        Me.LogoPanel.Controls.Add(Me.cmbStore)
        Me.LogoPanel.Controls.Add(Me.tbSupplierInvoiceNumber)
        Me.LogoPanel.Controls.Add(Me.lbl_SupInvNo)
        Me.LogoPanel.Controls.Add(Me.lbl_DayName)
        Me.LogoPanel.Controls.Add(Me.Btn_AddSup)
        Me.LogoPanel.Controls.Add(Me.lbl_Day)
        Me.LogoPanel.Controls.Add(Me.lbl_Time)
        Me.LogoPanel.Controls.Add(Me.cmbInvoiceTax)
        Me.LogoPanel.Controls.Add(Me.CB_CostWithOutTax)
        Me.LogoPanel.Controls.Add(Me.lbl_ToStore)
        Me.LogoPanel.Controls.Add(Me.cmbTypePrice)
        Me.LogoPanel.Controls.Add(Me.lbl_TransNo)
        Me.LogoPanel.Controls.Add(Me.lbl_DateDayCount)
        Me.LogoPanel.Controls.Add(Me.lbl_DayCount)
        Me.LogoPanel.Controls.Add(Me.lbl_Date1)
        Me.LogoPanel.Name = "LogoPanel"
        '
        'Cb_CheckPrint
        '
        resources.ApplyResources(Me.Cb_CheckPrint, "Cb_CheckPrint")
        Me.Cb_CheckPrint.BackColor = System.Drawing.Color.Transparent
        Me.Cb_CheckPrint.Checked = True
        Me.Cb_CheckPrint.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Cb_CheckPrint.ForeColor = System.Drawing.Color.Black
        Me.Cb_CheckPrint.Name = "Cb_CheckPrint"
        Me.Cb_CheckPrint.UseVisualStyleBackColor = False
        '
        'But_Search
        '
        resources.ApplyResources(Me.But_Search, "But_Search")
        Me.But_Search.Name = "But_Search"
        Me.But_Search.UseVisualStyleBackColor = True
        '
        'TxtSupplier
        '
        resources.ApplyResources(Me.TxtSupplier, "TxtSupplier")
        Me.TxtSupplier.Name = "TxtSupplier"
        '
        'Btn_OutPurchase
        '
        resources.ApplyResources(Me.Btn_OutPurchase, "Btn_OutPurchase")
        Me.Btn_OutPurchase.BackColor = System.Drawing.Color.White
        Me.Btn_OutPurchase.Name = "Btn_OutPurchase"
        Me.Btn_OutPurchase.TabStop = False
        Me.Btn_OutPurchase.UseVisualStyleBackColor = False
        '
        'cmbTypePrice
        '
        resources.ApplyResources(Me.cmbTypePrice, "cmbTypePrice")
        Me.cmbTypePrice.FormattingEnabled = True
        Me.cmbTypePrice.Name = "cmbTypePrice"
        Me.cmbTypePrice.TabStop = False
        '
        'lbl_TransNo
        '
        resources.ApplyResources(Me.lbl_TransNo, "lbl_TransNo")
        Me.lbl_TransNo.BackColor = System.Drawing.Color.Transparent
        Me.lbl_TransNo.ForeColor = System.Drawing.Color.White
        Me.lbl_TransNo.Name = "lbl_TransNo"
        '
        'lbl_DateDayCount
        '
        resources.ApplyResources(Me.lbl_DateDayCount, "lbl_DateDayCount")
        Me.lbl_DateDayCount.BackColor = System.Drawing.Color.Transparent
        Me.lbl_DateDayCount.ForeColor = System.Drawing.Color.White
        Me.lbl_DateDayCount.Name = "lbl_DateDayCount"
        '
        'lbl_DayCount
        '
        resources.ApplyResources(Me.lbl_DayCount, "lbl_DayCount")
        Me.lbl_DayCount.BackColor = System.Drawing.Color.Transparent
        Me.lbl_DayCount.ForeColor = System.Drawing.Color.White
        Me.lbl_DayCount.Name = "lbl_DayCount"
        '
        'lbl_Date1
        '
        resources.ApplyResources(Me.lbl_Date1, "lbl_Date1")
        Me.lbl_Date1.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Date1.ForeColor = System.Drawing.Color.White
        Me.lbl_Date1.Name = "lbl_Date1"
        '
        'Panel3
        '
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Controls.Add(Me.groupItemPNL)
        Me.Panel3.Name = "Panel3"
        '
        'Panel2
        '
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Controls.Add(Me.LogoPanel)
        Me.Panel2.Name = "Panel2"
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Name = "Panel1"
        '
        'Panel5
        '
        resources.ApplyResources(Me.Panel5, "Panel5")
        Me.Panel5.BackColor = System.Drawing.Color.PowderBlue
        Me.Panel5.Controls.Add(Me.Lbl_SubTotal2)
        Me.Panel5.Controls.Add(Me.lbl_TotalBeforeTaxAfterDisc)
        Me.Panel5.Controls.Add(Me.lbl_TotalBeforeTaxAndDisc)
        Me.Panel5.Controls.Add(Me.lblDISCUNTTOTAL)
        Me.Panel5.Controls.Add(Me.lblNet)
        Me.Panel5.Controls.Add(Me.lbl_Discount)
        Me.Panel5.Controls.Add(Me.lblTAXTOTAL)
        Me.Panel5.Controls.Add(Me.lblSubTotal)
        Me.Panel5.Controls.Add(Me.lbl_TaxTotal)
        Me.Panel5.Controls.Add(Me.lbl_SubTotal)
        Me.Panel5.Name = "Panel5"
        '
        'lbl_TotalBeforeTaxAfterDisc
        '
        resources.ApplyResources(Me.lbl_TotalBeforeTaxAfterDisc, "lbl_TotalBeforeTaxAfterDisc")
        Me.lbl_TotalBeforeTaxAfterDisc.BackColor = System.Drawing.Color.Transparent
        Me.lbl_TotalBeforeTaxAfterDisc.ForeColor = System.Drawing.Color.Black
        Me.lbl_TotalBeforeTaxAfterDisc.Name = "lbl_TotalBeforeTaxAfterDisc"
        '
        'Panel4
        '
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Controls.Add(Me.Panel8)
        Me.Panel4.Controls.Add(Me.Panel7)
        Me.Panel4.Name = "Panel4"
        '
        'btn_PrintAndSave
        '
        resources.ApplyResources(Me.btn_PrintAndSave, "btn_PrintAndSave")
        Me.btn_PrintAndSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_PrintAndSave.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_PrintAndSave.Name = "btn_PrintAndSave"
        Me.btn_PrintAndSave.TabStop = False
        Me.btn_PrintAndSave.Tag = ""
        Me.btn_PrintAndSave.UseVisualStyleBackColor = False
        '
        'btnCloseAuto
        '
        resources.ApplyResources(Me.btnCloseAuto, "btnCloseAuto")
        Me.btnCloseAuto.BackColor = System.Drawing.Color.CadetBlue
        Me.btnCloseAuto.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.btnCloseAuto.Name = "btnCloseAuto"
        Me.btnCloseAuto.TabStop = False
        Me.btnCloseAuto.Tag = "Flavors"
        Me.btnCloseAuto.UseVisualStyleBackColor = False
        '
        'GroupBox5
        '
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.BackColor = System.Drawing.Color.LightSkyBlue
        Me.GroupBox5.Controls.Add(Me.Btn_Timer)
        Me.GroupBox5.Controls.Add(Me.btn_ShareExpenses)
        Me.GroupBox5.Controls.Add(Me.btnCloseAuto)
        Me.GroupBox5.Controls.Add(Me.btn_Save)
        Me.GroupBox5.Controls.Add(Me.FlowLayoutPanel1)
        Me.GroupBox5.Controls.Add(Me.Button8)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        '
        'Btn_Timer
        '
        resources.ApplyResources(Me.Btn_Timer, "Btn_Timer")
        Me.Btn_Timer.BackColor = System.Drawing.Color.Transparent
        Me.Btn_Timer.Name = "Btn_Timer"
        Me.Btn_Timer.TabStop = False
        Me.Btn_Timer.UseVisualStyleBackColor = False
        '
        'btn_ShareExpenses
        '
        resources.ApplyResources(Me.btn_ShareExpenses, "btn_ShareExpenses")
        Me.btn_ShareExpenses.BackColor = System.Drawing.Color.Transparent
        Me.btn_ShareExpenses.Name = "btn_ShareExpenses"
        Me.btn_ShareExpenses.TabStop = False
        Me.btn_ShareExpenses.UseVisualStyleBackColor = False
        '
        'btn_Save
        '
        resources.ApplyResources(Me.btn_Save, "btn_Save")
        Me.btn_Save.BackColor = System.Drawing.Color.CornflowerBlue
        Me.btn_Save.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.TabStop = False
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'FlowLayoutPanel1
        '
        resources.ApplyResources(Me.FlowLayoutPanel1, "FlowLayoutPanel1")
        Me.FlowLayoutPanel1.Controls.Add(Me.btn_Show)
        Me.FlowLayoutPanel1.Controls.Add(Me.btn_HideItems)
        Me.FlowLayoutPanel1.Controls.Add(Me.btn_SearchAboutItemByName)
        Me.FlowLayoutPanel1.Controls.Add(Me.btn_PrintLastInvoice)
        Me.FlowLayoutPanel1.Controls.Add(Me.btn_Hold)
        Me.FlowLayoutPanel1.Controls.Add(Me.btn_Flavors)
        Me.FlowLayoutPanel1.Controls.Add(Me.btn_PrintAndSave)
        Me.FlowLayoutPanel1.Controls.Add(Me.btn_KeyBoard1)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        '
        'btn_Show
        '
        resources.ApplyResources(Me.btn_Show, "btn_Show")
        Me.btn_Show.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_Show.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_Show.Name = "btn_Show"
        Me.btn_Show.TabStop = False
        Me.btn_Show.Tag = "Search"
        Me.btn_Show.UseVisualStyleBackColor = False
        '
        'btn_HideItems
        '
        resources.ApplyResources(Me.btn_HideItems, "btn_HideItems")
        Me.btn_HideItems.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_HideItems.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_HideItems.Name = "btn_HideItems"
        Me.btn_HideItems.TabStop = False
        Me.btn_HideItems.Tag = ""
        Me.btn_HideItems.UseVisualStyleBackColor = False
        '
        'btn_SearchAboutItemByName
        '
        resources.ApplyResources(Me.btn_SearchAboutItemByName, "btn_SearchAboutItemByName")
        Me.btn_SearchAboutItemByName.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_SearchAboutItemByName.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_SearchAboutItemByName.Name = "btn_SearchAboutItemByName"
        Me.btn_SearchAboutItemByName.TabStop = False
        Me.btn_SearchAboutItemByName.Tag = "Search"
        Me.btn_SearchAboutItemByName.UseVisualStyleBackColor = False
        '
        'btn_PrintLastInvoice
        '
        resources.ApplyResources(Me.btn_PrintLastInvoice, "btn_PrintLastInvoice")
        Me.btn_PrintLastInvoice.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_PrintLastInvoice.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_PrintLastInvoice.Name = "btn_PrintLastInvoice"
        Me.btn_PrintLastInvoice.TabStop = False
        Me.btn_PrintLastInvoice.Tag = "Print Last Invoice"
        Me.btn_PrintLastInvoice.UseVisualStyleBackColor = False
        '
        'btn_Hold
        '
        resources.ApplyResources(Me.btn_Hold, "btn_Hold")
        Me.btn_Hold.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_Hold.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_Hold.Name = "btn_Hold"
        Me.btn_Hold.TabStop = False
        Me.btn_Hold.Tag = "Hold Table"
        Me.btn_Hold.UseVisualStyleBackColor = False
        '
        'btn_Flavors
        '
        resources.ApplyResources(Me.btn_Flavors, "btn_Flavors")
        Me.btn_Flavors.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_Flavors.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_Flavors.Name = "btn_Flavors"
        Me.btn_Flavors.TabStop = False
        Me.btn_Flavors.Tag = "Flavors"
        Me.btn_Flavors.UseVisualStyleBackColor = False
        '
        'btn_KeyBoard1
        '
        resources.ApplyResources(Me.btn_KeyBoard1, "btn_KeyBoard1")
        Me.btn_KeyBoard1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_KeyBoard1.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_KeyBoard1.Name = "btn_KeyBoard1"
        Me.btn_KeyBoard1.TabStop = False
        Me.btn_KeyBoard1.Tag = "Hold Table"
        Me.btn_KeyBoard1.UseVisualStyleBackColor = False
        '
        'Button8
        '
        resources.ApplyResources(Me.Button8, "Button8")
        Me.Button8.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button8.ForeColor = System.Drawing.Color.White
        Me.Button8.Name = "Button8"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'DataColumn23
        '
        Me.DataColumn23.ColumnName = "ComboQty"
        '
        'DataColumn22
        '
        Me.DataColumn22.ColumnName = "QtyInHold"
        '
        'DataColumn24
        '
        Me.DataColumn24.ColumnName = "isFamilyCombo"
        Me.DataColumn24.DataType = GetType(Boolean)
        '
        'DataColumn21
        '
        Me.DataColumn21.ColumnName = "OldHoldNumber"
        '
        'DataColumn18
        '
        Me.DataColumn18.AllowDBNull = False
        Me.DataColumn18.ColumnName = "Price_Type"
        Me.DataColumn18.DataType = GetType(Integer)
        '
        'DataColumn20
        '
        Me.DataColumn20.ColumnName = "NumberOfPrint"
        '
        'DataColumn25
        '
        Me.DataColumn25.ColumnName = "SalePrice"
        Me.DataColumn25.DataType = GetType(Double)
        '
        'DataColumn19
        '
        Me.DataColumn19.ColumnName = "Unit_No"
        '
        'DataColumn32
        '
        Me.DataColumn32.ColumnName = "OldQty"
        Me.DataColumn32.DataType = GetType(Double)
        '
        'DataColumn26
        '
        Me.DataColumn26.ColumnName = "UnitPriceWithTDS"
        Me.DataColumn26.DataType = GetType(Double)
        '
        'DataColumn31
        '
        Me.DataColumn31.ColumnName = "P_Current_Qnty"
        Me.DataColumn31.DataType = GetType(Double)
        '
        'timerDate
        '
        Me.timerDate.Enabled = True
        Me.timerDate.Interval = 60000
        '
        'DataColumn30
        '
        Me.DataColumn30.ColumnName = "P_CostNew"
        Me.DataColumn30.DataType = GetType(Double)
        '
        'DataColumn27
        '
        Me.DataColumn27.ColumnName = "IsReplP1P2"
        Me.DataColumn27.DataType = GetType(Boolean)
        '
        'DataColumn29
        '
        Me.DataColumn29.ColumnName = "Bouns"
        Me.DataColumn29.DataType = GetType(Double)
        '
        'DataColumn17
        '
        Me.DataColumn17.ColumnName = "G_ID"
        '
        'DataColumn28
        '
        Me.DataColumn28.ColumnName = "ItemTaxPer"
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "Quantity"
        Me.DataColumn5.DataType = GetType(Double)
        '
        'DataColumn16
        '
        Me.DataColumn16.Caption = "Barcode"
        Me.DataColumn16.ColumnName = "Barcode"
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "P_Cost"
        Me.DataColumn3.DataType = GetType(Double)
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "Discount"
        Me.DataColumn6.DataType = GetType(Double)
        '
        'DataColumn2
        '
        Me.DataColumn2.AllowDBNull = False
        Me.DataColumn2.Caption = "اسم المادة"
        Me.DataColumn2.ColumnName = "ItemName"
        '
        'dtsAllTable
        '
        Me.dtsAllTable.DataSetName = "NewDataSet"
        Me.dtsAllTable.Tables.AddRange(New System.Data.DataTable() {Me.dtSaleItems})
        '
        'dtSaleItems
        '
        Me.dtSaleItems.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7, Me.DataColumn8, Me.DataColumn9, Me.DataColumn10, Me.DataColumn11, Me.DataColumn12, Me.DataColumn13, Me.DataColumn14, Me.DataColumn15, Me.DataColumn16, Me.DataColumn17, Me.DataColumn18, Me.DataColumn19, Me.DataColumn20, Me.DataColumn21, Me.DataColumn22, Me.DataColumn23, Me.DataColumn24, Me.DataColumn25, Me.DataColumn26, Me.DataColumn27, Me.DataColumn28, Me.DataColumn29, Me.DataColumn30, Me.DataColumn31, Me.DataColumn32})
        Me.dtSaleItems.Constraints.AddRange(New System.Data.Constraint() {New System.Data.UniqueConstraint("Constraint1", New String() {"P_ID", "ItemName", "Price_Type"}, True)})
        Me.dtSaleItems.PrimaryKey = New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn18}
        Me.dtSaleItems.TableName = "SaleItems"
        '
        'DataColumn1
        '
        Me.DataColumn1.AllowDBNull = False
        Me.DataColumn1.ColumnName = "P_ID"
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "DiscountV"
        Me.DataColumn7.DataType = GetType(Double)
        '
        'DataColumn8
        '
        Me.DataColumn8.ColumnName = "Tax"
        Me.DataColumn8.DataType = GetType(Double)
        '
        'DataColumn9
        '
        Me.DataColumn9.ColumnName = "TaxV"
        Me.DataColumn9.DataType = GetType(Double)
        '
        'DataColumn10
        '
        Me.DataColumn10.ColumnName = "TotalPrice"
        Me.DataColumn10.DataType = GetType(Double)
        '
        'DataColumn11
        '
        Me.DataColumn11.ColumnName = "ExpairyDate"
        '
        'DataColumn12
        '
        Me.DataColumn12.ColumnName = "ItemSalePrice"
        Me.DataColumn12.DataType = GetType(Double)
        '
        'DataColumn13
        '
        Me.DataColumn13.ColumnName = "IndexRow"
        Me.DataColumn13.DataType = GetType(Integer)
        '
        'DataColumn14
        '
        Me.DataColumn14.ColumnName = "ServicesV"
        Me.DataColumn14.DataType = GetType(Double)
        '
        'DataColumn15
        '
        Me.DataColumn15.ColumnName = "Services"
        Me.DataColumn15.DataType = GetType(Double)
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "UnitPriceWithTDS"
        '
        'TotalPrice
        '
        Me.TotalPrice.AllowDBNull = False
        Me.TotalPrice.Caption = "TotalPrice"
        Me.TotalPrice.ColumnName = "TotalPrice"
        Me.TotalPrice.DataType = GetType(Double)
        '
        'SalePrice
        '
        Me.SalePrice.AllowDBNull = False
        Me.SalePrice.Caption = "السعر"
        Me.SalePrice.ColumnName = "SalePrice"
        Me.SalePrice.DataType = GetType(Double)
        '
        'Quantity
        '
        Me.Quantity.AllowDBNull = False
        Me.Quantity.Caption = "الكمية المطلوبة"
        Me.Quantity.ColumnName = "Quantity"
        Me.Quantity.DataType = GetType(Double)
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.Panel4)
        Me.GroupBox1.Controls.Add(Me.GroupBox5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Frm_PurchaseGalvazo
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.MaximizeBox = False
        Me.Name = "Frm_PurchaseGalvazo"
        CType(Me.Num_DayCount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.itemOfGroupPNL.ResumeLayout(False)
        CType(Me.GV_InformationOFOrders, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.LogoPanel.ResumeLayout(False)
        Me.LogoPanel.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        CType(Me.dtsAllTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtSaleItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
