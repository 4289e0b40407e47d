Partial Class frm_Customer
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Customer))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.miniToolStrip = New System.Windows.Forms.ToolStrip()
        Me.txtCustNo = New System.Windows.Forms.TextBox()
        Me.lbl_CustID = New System.Windows.Forms.Label()
        Me.lbl_CustName = New System.Windows.Forms.Label()
        Me.txtCustName = New System.Windows.Forms.TextBox()
        Me.txtCustAddress = New System.Windows.Forms.TextBox()
        Me.lbl_CustNo = New System.Windows.Forms.Label()
        Me.txtCustPhone = New System.Windows.Forms.TextBox()
        Me.lbl_CustAddress = New System.Windows.Forms.Label()
        Me.lbl_CustFax = New System.Windows.Forms.Label()
        Me.txtCustFax = New System.Windows.Forms.TextBox()
        Me.lbl_CustEmail = New System.Windows.Forms.Label()
        Me.txtCustEMail = New System.Windows.Forms.TextBox()
        Me.lbl_CustNote = New System.Windows.Forms.Label()
        Me.lbl_CustCreditLimit = New System.Windows.Forms.Label()
        Me.cmbCustGrp = New System.Windows.Forms.ComboBox()
        Me.txtMax = New System.Windows.Forms.TextBox()
        Me.txtDiscount = New System.Windows.Forms.TextBox()
        Me.lbl_CustDiscountPer = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.lbl_CustStatus = New System.Windows.Forms.Label()
        Me.cmbCustStatus = New System.Windows.Forms.ComboBox()
        Me.txtCustSSN = New System.Windows.Forms.TextBox()
        Me.lbl_CustCompNationalNo = New System.Windows.Forms.Label()
        Me.lbl_CustPaymentType = New System.Windows.Forms.Label()
        Me.cmbPayType = New System.Windows.Forms.ComboBox()
        Me.txtContactMob = New System.Windows.Forms.TextBox()
        Me.lbl_CustSupplierInfo = New System.Windows.Forms.Label()
        Me.lbl_CustSupplierMobileNo = New System.Windows.Forms.Label()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.btn_StripNew = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripUpdate = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_search = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_Keyboard1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripExit = New System.Windows.Forms.ToolStripButton()
        Me.lbl_CustLastName = New System.Windows.Forms.Label()
        Me.txtContactName = New System.Windows.Forms.TextBox()
        Me.ll_CustomerGroup = New System.Windows.Forms.LinkLabel()
        Me.lbl_CustSupplierNationalNo = New System.Windows.Forms.Label()
        Me.CB_NeedStamp = New System.Windows.Forms.CheckBox()
        Me.txtContactSSN = New System.Windows.Forms.TextBox()
        Me.lbl_CustTax = New System.Windows.Forms.Label()
        Me.lbl_CustSupplierEmail = New System.Windows.Forms.Label()
        Me.cmbTaxType = New System.Windows.Forms.ComboBox()
        Me.txtContactEmail = New System.Windows.Forms.TextBox()
        Me.lbl_CustSalePrice = New System.Windows.Forms.Label()
        Me.cmbTypePrice = New System.Windows.Forms.ComboBox()
        Me.Cmb_D_Customer = New System.Windows.Forms.ComboBox()
        Me.Dp_register = New System.Windows.Forms.DateTimePicker()
        Me.lbl_CustRegisterDate = New System.Windows.Forms.Label()
        Me.txt_D_No = New System.Windows.Forms.TextBox()
        Me.CB_CustClientIdentifier = New System.Windows.Forms.CheckBox()
        Me.Btn_CustTree = New System.Windows.Forms.Button()
        Me.Btn_TreeSetting = New System.Windows.Forms.Button()
        Me.DataGridGift = New System.Windows.Forms.DataGridView()
        Me.Col_GiftBarcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_CreateDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_PGiftValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_CurrentValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGvCust_Gift = New System.Windows.Forms.DataGridView()
        Me.Col_No = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_GridDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_GiftValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_TotalValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Btn_PointCard = New System.Windows.Forms.Button()
        Me.tbPointCardAsVisaNumber = New System.Windows.Forms.TextBox()
        Me.Btn_PointCardAsVisaNumber = New System.Windows.Forms.Button()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lbl_CustCard = New System.Windows.Forms.Label()
        Me.DTP_StartContract = New System.Windows.Forms.DateTimePicker()
        Me.lbl_CustStartContract = New System.Windows.Forms.Label()
        Me.lbl_EndContract = New System.Windows.Forms.Label()
        Me.lbl_PointCount1 = New System.Windows.Forms.Label()
        Me.lbl_PointBalance = New System.Windows.Forms.Label()
        Me.lblValueInCurrence = New System.Windows.Forms.Label()
        Me.lblPointValue = New System.Windows.Forms.Label()
        Me.TreeCustomer = New System.Windows.Forms.TreeView()
        Me.lbl_City = New System.Windows.Forms.Label()
        Me.Cmd_City = New System.Windows.Forms.ComboBox()
        Me.Cmd_Region = New System.Windows.Forms.ComboBox()
        Me.lbl_Region = New System.Windows.Forms.LinkLabel()
        Me.lbl_CustPhone2 = New System.Windows.Forms.Label()
        Me.txt_CustPhone2 = New System.Windows.Forms.TextBox()
        Me.lbl_CountryName = New System.Windows.Forms.Label()
        Me.cmbCountry = New System.Windows.Forms.ComboBox()
        Me.btn_DisplayKeyBoard = New System.Windows.Forms.Button()
        Me.DTP_EndContract = New System.Windows.Forms.DateTimePicker()
        Me.lbl_EXP = New System.Windows.Forms.Label()
        Me.lbl_ZipCode = New System.Windows.Forms.LinkLabel()
        Me.Txt_Search = New System.Windows.Forms.TextBox()
        Me.Cmd_ZIPCODE = New System.Windows.Forms.ComboBox()
        Me.Txt_Expiry = New System.Windows.Forms.MaskedTextBox()
        Me.lbl_BranchCallCenter = New System.Windows.Forms.Label()
        Me.cmbBranchCallCenter = New System.Windows.Forms.ComboBox()
        Me.cmbBranches = New System.Windows.Forms.ComboBox()
        Me.lbl_BranchD = New System.Windows.Forms.Label()
        Me.btn_CustNo = New System.Windows.Forms.Button()
        Me.btn_Name = New System.Windows.Forms.Button()
        Me.btn_Email = New System.Windows.Forms.Button()
        Me.btn_customerSales = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btn_HistoryPoints = New System.Windows.Forms.Button()
        Me.Btn_CustGift = New System.Windows.Forms.Button()
        Me.Cust_TotalInv = New System.Windows.Forms.Label()
        Me.btn_CustGivePoint = New System.Windows.Forms.Button()
        Me.txtGivePoints = New System.Windows.Forms.TextBox()
        Me.lbl_GiveCustomerPoints = New System.Windows.Forms.Label()
        Me.lbl_ZDeliveryValue = New System.Windows.Forms.Label()
        Me.lbl_CustTotalPurchase = New System.Windows.Forms.Label()
        Me.ToolStrip2.SuspendLayout()
        CType(Me.DataGridGift, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGvCust_Gift, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'miniToolStrip
        '
        resources.ApplyResources(Me.miniToolStrip, "miniToolStrip")
        Me.miniToolStrip.CanOverflow = False
        Me.miniToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.miniToolStrip.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.miniToolStrip.Name = "miniToolStrip"
        Me.miniToolStrip.TabStop = True
        '
        'txtCustNo
        '
        resources.ApplyResources(Me.txtCustNo, "txtCustNo")
        Me.txtCustNo.BackColor = System.Drawing.Color.White
        Me.txtCustNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustNo.Name = "txtCustNo"
        Me.txtCustNo.ReadOnly = True
        Me.txtCustNo.TabStop = False
        '
        'lbl_CustID
        '
        resources.ApplyResources(Me.lbl_CustID, "lbl_CustID")
        Me.lbl_CustID.ImageKey = My.Resources.ArResources.PrintByCat
        Me.lbl_CustID.Name = "lbl_CustID"
        '
        'lbl_CustName
        '
        resources.ApplyResources(Me.lbl_CustName, "lbl_CustName")
        Me.lbl_CustName.ImageKey = My.Resources.ArResources.PrintByCat
        Me.lbl_CustName.Name = "lbl_CustName"
        '
        'txtCustName
        '
        resources.ApplyResources(Me.txtCustName, "txtCustName")
        Me.txtCustName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustName.Name = "txtCustName"
        '
        'txtCustAddress
        '
        resources.ApplyResources(Me.txtCustAddress, "txtCustAddress")
        Me.txtCustAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustAddress.Name = "txtCustAddress"
        '
        'lbl_CustNo
        '
        resources.ApplyResources(Me.lbl_CustNo, "lbl_CustNo")
        Me.lbl_CustNo.ImageKey = My.Resources.ArResources.PrintByCat
        Me.lbl_CustNo.Name = "lbl_CustNo"
        '
        'txtCustPhone
        '
        resources.ApplyResources(Me.txtCustPhone, "txtCustPhone")
        Me.txtCustPhone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustPhone.Name = "txtCustPhone"
        '
        'lbl_CustAddress
        '
        resources.ApplyResources(Me.lbl_CustAddress, "lbl_CustAddress")
        Me.lbl_CustAddress.ImageKey = My.Resources.ArResources.PrintByCat
        Me.lbl_CustAddress.Name = "lbl_CustAddress"
        '
        'lbl_CustFax
        '
        resources.ApplyResources(Me.lbl_CustFax, "lbl_CustFax")
        Me.lbl_CustFax.ImageKey = My.Resources.ArResources.PrintByCat
        Me.lbl_CustFax.Name = "lbl_CustFax"
        '
        'txtCustFax
        '
        resources.ApplyResources(Me.txtCustFax, "txtCustFax")
        Me.txtCustFax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustFax.Name = "txtCustFax"
        '
        'lbl_CustEmail
        '
        resources.ApplyResources(Me.lbl_CustEmail, "lbl_CustEmail")
        Me.lbl_CustEmail.ImageKey = My.Resources.ArResources.PrintByCat
        Me.lbl_CustEmail.Name = "lbl_CustEmail"
        '
        'txtCustEMail
        '
        resources.ApplyResources(Me.txtCustEMail, "txtCustEMail")
        Me.txtCustEMail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustEMail.Name = "txtCustEMail"
        '
        'lbl_CustNote
        '
        resources.ApplyResources(Me.lbl_CustNote, "lbl_CustNote")
        Me.lbl_CustNote.ImageKey = My.Resources.ArResources.PrintByCat
        Me.lbl_CustNote.Name = "lbl_CustNote"
        '
        'lbl_CustCreditLimit
        '
        resources.ApplyResources(Me.lbl_CustCreditLimit, "lbl_CustCreditLimit")
        Me.lbl_CustCreditLimit.ImageKey = My.Resources.ArResources.PrintByCat
        Me.lbl_CustCreditLimit.Name = "lbl_CustCreditLimit"
        '
        'cmbCustGrp
        '
        resources.ApplyResources(Me.cmbCustGrp, "cmbCustGrp")
        Me.cmbCustGrp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCustGrp.FormattingEnabled = True
        Me.cmbCustGrp.Name = "cmbCustGrp"
        '
        'txtMax
        '
        resources.ApplyResources(Me.txtMax, "txtMax")
        Me.txtMax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMax.Name = "txtMax"
        '
        'txtDiscount
        '
        resources.ApplyResources(Me.txtDiscount, "txtDiscount")
        Me.txtDiscount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDiscount.Name = "txtDiscount"
        '
        'lbl_CustDiscountPer
        '
        resources.ApplyResources(Me.lbl_CustDiscountPer, "lbl_CustDiscountPer")
        Me.lbl_CustDiscountPer.ImageKey = My.Resources.ArResources.PrintByCat
        Me.lbl_CustDiscountPer.Name = "lbl_CustDiscountPer"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ImageKey = My.Resources.ArResources.PrintByCat
        Me.Label8.Name = "Label8"
        '
        'txtNotes
        '
        resources.ApplyResources(Me.txtNotes, "txtNotes")
        Me.txtNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNotes.Name = "txtNotes"
        '
        'lbl_CustStatus
        '
        resources.ApplyResources(Me.lbl_CustStatus, "lbl_CustStatus")
        Me.lbl_CustStatus.ImageKey = My.Resources.ArResources.PrintByCat
        Me.lbl_CustStatus.Name = "lbl_CustStatus"
        '
        'cmbCustStatus
        '
        resources.ApplyResources(Me.cmbCustStatus, "cmbCustStatus")
        Me.cmbCustStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCustStatus.FormattingEnabled = True
        Me.cmbCustStatus.Name = "cmbCustStatus"
        '
        'txtCustSSN
        '
        resources.ApplyResources(Me.txtCustSSN, "txtCustSSN")
        Me.txtCustSSN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustSSN.Name = "txtCustSSN"
        '
        'lbl_CustCompNationalNo
        '
        resources.ApplyResources(Me.lbl_CustCompNationalNo, "lbl_CustCompNationalNo")
        Me.lbl_CustCompNationalNo.ImageKey = My.Resources.ArResources.PrintByCat
        Me.lbl_CustCompNationalNo.Name = "lbl_CustCompNationalNo"
        '
        'lbl_CustPaymentType
        '
        resources.ApplyResources(Me.lbl_CustPaymentType, "lbl_CustPaymentType")
        Me.lbl_CustPaymentType.ImageKey = My.Resources.ArResources.PrintByCat
        Me.lbl_CustPaymentType.Name = "lbl_CustPaymentType"
        '
        'cmbPayType
        '
        resources.ApplyResources(Me.cmbPayType, "cmbPayType")
        Me.cmbPayType.DisplayMember = "1"
        Me.cmbPayType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPayType.FormattingEnabled = True
        Me.cmbPayType.Name = "cmbPayType"
        Me.cmbPayType.ValueMember = "1"
        '
        'txtContactMob
        '
        resources.ApplyResources(Me.txtContactMob, "txtContactMob")
        Me.txtContactMob.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtContactMob.Name = "txtContactMob"
        '
        'lbl_CustSupplierInfo
        '
        resources.ApplyResources(Me.lbl_CustSupplierInfo, "lbl_CustSupplierInfo")
        Me.lbl_CustSupplierInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_CustSupplierInfo.ImageKey = My.Resources.ArResources.PrintByCat
        Me.lbl_CustSupplierInfo.Name = "lbl_CustSupplierInfo"
        '
        'lbl_CustSupplierMobileNo
        '
        resources.ApplyResources(Me.lbl_CustSupplierMobileNo, "lbl_CustSupplierMobileNo")
        Me.lbl_CustSupplierMobileNo.ImageKey = My.Resources.ArResources.PrintByCat
        Me.lbl_CustSupplierMobileNo.Name = "lbl_CustSupplierMobileNo"
        '
        'ToolStrip2
        '
        resources.ApplyResources(Me.ToolStrip2, "ToolStrip2")
        Me.ToolStrip2.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_StripNew, Me.ToolStripSeparator9, Me.btn_StripUpdate, Me.ToolStripSeparator10, Me.btn_StripDelete, Me.ToolStripSeparator11, Me.btn_StripSave, Me.ToolStripSeparator14, Me.btn_StripRefresh, Me.ToolStripSeparator16, Me.btn_search, Me.ToolStripSeparator2, Me.btn_Keyboard1, Me.ToolStripSeparator1, Me.btn_StripExit})
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.TabStop = True
        '
        'btn_StripNew
        '
        resources.ApplyResources(Me.btn_StripNew, "btn_StripNew")
        Me.btn_StripNew.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_StripNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripNew.Name = "btn_StripNew"
        Me.btn_StripNew.Tag = My.Resources.ArResources.PrintByCat
        '
        'ToolStripSeparator9
        '
        resources.ApplyResources(Me.ToolStripSeparator9, "ToolStripSeparator9")
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        '
        'btn_StripUpdate
        '
        resources.ApplyResources(Me.btn_StripUpdate, "btn_StripUpdate")
        Me.btn_StripUpdate.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_StripUpdate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripUpdate.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_StripUpdate.Name = "btn_StripUpdate"
        Me.btn_StripUpdate.Tag = My.Resources.ArResources.PrintByCat
        '
        'ToolStripSeparator10
        '
        resources.ApplyResources(Me.ToolStripSeparator10, "ToolStripSeparator10")
        Me.ToolStripSeparator10.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        '
        'btn_StripDelete
        '
        resources.ApplyResources(Me.btn_StripDelete, "btn_StripDelete")
        Me.btn_StripDelete.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_StripDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripDelete.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_StripDelete.Name = "btn_StripDelete"
        Me.btn_StripDelete.Tag = My.Resources.ArResources.PrintByCat
        '
        'ToolStripSeparator11
        '
        resources.ApplyResources(Me.ToolStripSeparator11, "ToolStripSeparator11")
        Me.ToolStripSeparator11.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        '
        'btn_StripSave
        '
        resources.ApplyResources(Me.btn_StripSave, "btn_StripSave")
        Me.btn_StripSave.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_StripSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripSave.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_StripSave.Name = "btn_StripSave"
        Me.btn_StripSave.Tag = My.Resources.ArResources.PrintByCat
        '
        'ToolStripSeparator14
        '
        resources.ApplyResources(Me.ToolStripSeparator14, "ToolStripSeparator14")
        Me.ToolStripSeparator14.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        '
        'btn_StripRefresh
        '
        resources.ApplyResources(Me.btn_StripRefresh, "btn_StripRefresh")
        Me.btn_StripRefresh.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_StripRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripRefresh.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_StripRefresh.Name = "btn_StripRefresh"
        Me.btn_StripRefresh.Tag = My.Resources.ArResources.PrintByCat
        '
        'ToolStripSeparator16
        '
        resources.ApplyResources(Me.ToolStripSeparator16, "ToolStripSeparator16")
        Me.ToolStripSeparator16.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        '
        'btn_search
        '
        resources.ApplyResources(Me.btn_search, "btn_search")
        Me.btn_search.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_search.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_search.Name = "btn_search"
        '
        'ToolStripSeparator2
        '
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        Me.ToolStripSeparator2.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'btn_Keyboard1
        '
        resources.ApplyResources(Me.btn_Keyboard1, "btn_Keyboard1")
        Me.btn_Keyboard1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_Keyboard1.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_Keyboard1.Name = "btn_Keyboard1"
        '
        'ToolStripSeparator1
        '
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        Me.ToolStripSeparator1.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'btn_StripExit
        '
        resources.ApplyResources(Me.btn_StripExit, "btn_StripExit")
        Me.btn_StripExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripExit.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_StripExit.Name = "btn_StripExit"
        Me.btn_StripExit.Tag = My.Resources.ArResources.PrintByCat
        '
        'lbl_CustLastName
        '
        resources.ApplyResources(Me.lbl_CustLastName, "lbl_CustLastName")
        Me.lbl_CustLastName.ImageKey = My.Resources.ArResources.PrintByCat
        Me.lbl_CustLastName.Name = "lbl_CustLastName"
        '
        'txtContactName
        '
        resources.ApplyResources(Me.txtContactName, "txtContactName")
        Me.txtContactName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtContactName.Name = "txtContactName"
        '
        'll_CustomerGroup
        '
        resources.ApplyResources(Me.ll_CustomerGroup, "ll_CustomerGroup")
        Me.ll_CustomerGroup.ImageKey = My.Resources.ArResources.PrintByCat
        Me.ll_CustomerGroup.Name = "ll_CustomerGroup"
        Me.ll_CustomerGroup.TabStop = True
        '
        'lbl_CustSupplierNationalNo
        '
        resources.ApplyResources(Me.lbl_CustSupplierNationalNo, "lbl_CustSupplierNationalNo")
        Me.lbl_CustSupplierNationalNo.ImageKey = My.Resources.ArResources.PrintByCat
        Me.lbl_CustSupplierNationalNo.Name = "lbl_CustSupplierNationalNo"
        '
        'CB_NeedStamp
        '
        resources.ApplyResources(Me.CB_NeedStamp, "CB_NeedStamp")
        Me.CB_NeedStamp.ImageKey = My.Resources.ArResources.PrintByCat
        Me.CB_NeedStamp.Name = "CB_NeedStamp"
        Me.CB_NeedStamp.UseVisualStyleBackColor = True
        '
        'txtContactSSN
        '
        resources.ApplyResources(Me.txtContactSSN, "txtContactSSN")
        Me.txtContactSSN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtContactSSN.Name = "txtContactSSN"
        '
        'lbl_CustTax
        '
        resources.ApplyResources(Me.lbl_CustTax, "lbl_CustTax")
        Me.lbl_CustTax.ImageKey = My.Resources.ArResources.PrintByCat
        Me.lbl_CustTax.Name = "lbl_CustTax"
        '
        'lbl_CustSupplierEmail
        '
        resources.ApplyResources(Me.lbl_CustSupplierEmail, "lbl_CustSupplierEmail")
        Me.lbl_CustSupplierEmail.ImageKey = My.Resources.ArResources.PrintByCat
        Me.lbl_CustSupplierEmail.Name = "lbl_CustSupplierEmail"
        '
        'cmbTaxType
        '
        resources.ApplyResources(Me.cmbTaxType, "cmbTaxType")
        Me.cmbTaxType.DisplayMember = "1"
        Me.cmbTaxType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTaxType.FormattingEnabled = True
        Me.cmbTaxType.Name = "cmbTaxType"
        Me.cmbTaxType.ValueMember = "1"
        '
        'txtContactEmail
        '
        resources.ApplyResources(Me.txtContactEmail, "txtContactEmail")
        Me.txtContactEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtContactEmail.Name = "txtContactEmail"
        '
        'lbl_CustSalePrice
        '
        resources.ApplyResources(Me.lbl_CustSalePrice, "lbl_CustSalePrice")
        Me.lbl_CustSalePrice.ImageKey = My.Resources.ArResources.PrintByCat
        Me.lbl_CustSalePrice.Name = "lbl_CustSalePrice"
        '
        'cmbTypePrice
        '
        resources.ApplyResources(Me.cmbTypePrice, "cmbTypePrice")
        Me.cmbTypePrice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTypePrice.FormattingEnabled = True
        Me.cmbTypePrice.Name = "cmbTypePrice"
        '
        'Cmb_D_Customer
        '
        resources.ApplyResources(Me.Cmb_D_Customer, "Cmb_D_Customer")
        Me.Cmb_D_Customer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_D_Customer.FormattingEnabled = True
        Me.Cmb_D_Customer.Name = "Cmb_D_Customer"
        '
        'Dp_register
        '
        resources.ApplyResources(Me.Dp_register, "Dp_register")
        Me.Dp_register.Checked = False
        Me.Dp_register.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Dp_register.Name = "Dp_register"
        Me.Dp_register.Value = New Date(2019, 9, 16, 16, 56, 0, 0)
        '
        'lbl_CustRegisterDate
        '
        resources.ApplyResources(Me.lbl_CustRegisterDate, "lbl_CustRegisterDate")
        Me.lbl_CustRegisterDate.ImageKey = My.Resources.ArResources.PrintByCat
        Me.lbl_CustRegisterDate.Name = "lbl_CustRegisterDate"
        '
        'txt_D_No
        '
        resources.ApplyResources(Me.txt_D_No, "txt_D_No")
        Me.txt_D_No.BackColor = System.Drawing.Color.White
        Me.txt_D_No.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_D_No.Name = "txt_D_No"
        Me.txt_D_No.ReadOnly = True
        '
        'CB_CustClientIdentifier
        '
        resources.ApplyResources(Me.CB_CustClientIdentifier, "CB_CustClientIdentifier")
        Me.CB_CustClientIdentifier.ImageKey = My.Resources.ArResources.PrintByCat
        Me.CB_CustClientIdentifier.Name = "CB_CustClientIdentifier"
        Me.CB_CustClientIdentifier.UseVisualStyleBackColor = True
        '
        'Btn_CustTree
        '
        resources.ApplyResources(Me.Btn_CustTree, "Btn_CustTree")
        Me.Btn_CustTree.ImageKey = My.Resources.ArResources.PrintByCat
        Me.Btn_CustTree.Name = "Btn_CustTree"
        Me.Btn_CustTree.UseVisualStyleBackColor = True
        '
        'Btn_TreeSetting
        '
        resources.ApplyResources(Me.Btn_TreeSetting, "Btn_TreeSetting")
        Me.Btn_TreeSetting.ImageKey = My.Resources.ArResources.PrintByCat
        Me.Btn_TreeSetting.Name = "Btn_TreeSetting"
        Me.Btn_TreeSetting.UseVisualStyleBackColor = True
        '
        'DataGridGift
        '
        resources.ApplyResources(Me.DataGridGift, "DataGridGift")
        Me.DataGridGift.AllowUserToAddRows = False
        Me.DataGridGift.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridGift.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DataGridGift.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridGift.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_GiftBarcode, Me.Col_CreateDate, Me.Col_PGiftValue, Me.Col_CurrentValue})
        Me.DataGridGift.GridColor = System.Drawing.SystemColors.ActiveCaption
        Me.DataGridGift.MultiSelect = False
        Me.DataGridGift.Name = "DataGridGift"
        Me.DataGridGift.ReadOnly = True
        Me.DataGridGift.RowHeadersVisible = False
        Me.DataGridGift.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Col_GiftBarcode
        '
        Me.Col_GiftBarcode.DataPropertyName = "Gift_Barcode"
        resources.ApplyResources(Me.Col_GiftBarcode, "Col_GiftBarcode")
        Me.Col_GiftBarcode.Name = "Col_GiftBarcode"
        Me.Col_GiftBarcode.ReadOnly = True
        Me.Col_GiftBarcode.ToolTipText = My.Resources.ArResources.PrintByCat
        '
        'Col_CreateDate
        '
        Me.Col_CreateDate.DataPropertyName = "Create_Date"
        DataGridViewCellStyle1.Format = "d"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.Col_CreateDate.DefaultCellStyle = DataGridViewCellStyle1
        resources.ApplyResources(Me.Col_CreateDate, "Col_CreateDate")
        Me.Col_CreateDate.Name = "Col_CreateDate"
        Me.Col_CreateDate.ReadOnly = True
        Me.Col_CreateDate.ToolTipText = My.Resources.ArResources.PrintByCat
        '
        'Col_PGiftValue
        '
        Me.Col_PGiftValue.DataPropertyName = "Gift_Value"
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.Col_PGiftValue.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.Col_PGiftValue, "Col_PGiftValue")
        Me.Col_PGiftValue.Name = "Col_PGiftValue"
        Me.Col_PGiftValue.ReadOnly = True
        Me.Col_PGiftValue.ToolTipText = My.Resources.ArResources.PrintByCat
        '
        'Col_CurrentValue
        '
        Me.Col_CurrentValue.DataPropertyName = "CurrentValue"
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.Col_CurrentValue.DefaultCellStyle = DataGridViewCellStyle3
        resources.ApplyResources(Me.Col_CurrentValue, "Col_CurrentValue")
        Me.Col_CurrentValue.Name = "Col_CurrentValue"
        Me.Col_CurrentValue.ReadOnly = True
        Me.Col_CurrentValue.ToolTipText = My.Resources.ArResources.PrintByCat
        '
        'DGvCust_Gift
        '
        resources.ApplyResources(Me.DGvCust_Gift, "DGvCust_Gift")
        Me.DGvCust_Gift.AllowUserToAddRows = False
        Me.DGvCust_Gift.AllowUserToDeleteRows = False
        Me.DGvCust_Gift.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DGvCust_Gift.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGvCust_Gift.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGvCust_Gift.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_No, Me.Col_GridDate, Me.Col_GiftValue, Me.Col_TotalValue})
        Me.DGvCust_Gift.GridColor = System.Drawing.SystemColors.ActiveCaption
        Me.DGvCust_Gift.MultiSelect = False
        Me.DGvCust_Gift.Name = "DGvCust_Gift"
        Me.DGvCust_Gift.ReadOnly = True
        Me.DGvCust_Gift.RowHeadersVisible = False
        Me.DGvCust_Gift.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Col_No
        '
        Me.Col_No.DataPropertyName = "NO"
        DataGridViewCellStyle4.Format = "N0"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.Col_No.DefaultCellStyle = DataGridViewCellStyle4
        resources.ApplyResources(Me.Col_No, "Col_No")
        Me.Col_No.Name = "Col_No"
        Me.Col_No.ReadOnly = True
        Me.Col_No.ToolTipText = My.Resources.ArResources.PrintByCat
        '
        'Col_GridDate
        '
        Me.Col_GridDate.DataPropertyName = "Create_Date"
        DataGridViewCellStyle5.Format = "d"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.Col_GridDate.DefaultCellStyle = DataGridViewCellStyle5
        resources.ApplyResources(Me.Col_GridDate, "Col_GridDate")
        Me.Col_GridDate.Name = "Col_GridDate"
        Me.Col_GridDate.ReadOnly = True
        Me.Col_GridDate.ToolTipText = My.Resources.ArResources.PrintByCat
        '
        'Col_GiftValue
        '
        Me.Col_GiftValue.DataPropertyName = "Cust_giftValue"
        DataGridViewCellStyle6.Format = "N3"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.Col_GiftValue.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.Col_GiftValue, "Col_GiftValue")
        Me.Col_GiftValue.Name = "Col_GiftValue"
        Me.Col_GiftValue.ReadOnly = True
        Me.Col_GiftValue.ToolTipText = My.Resources.ArResources.PrintByCat
        '
        'Col_TotalValue
        '
        Me.Col_TotalValue.DataPropertyName = "Cust_TotalInv"
        DataGridViewCellStyle7.Format = "N3"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.Col_TotalValue.DefaultCellStyle = DataGridViewCellStyle7
        resources.ApplyResources(Me.Col_TotalValue, "Col_TotalValue")
        Me.Col_TotalValue.Name = "Col_TotalValue"
        Me.Col_TotalValue.ReadOnly = True
        Me.Col_TotalValue.ToolTipText = My.Resources.ArResources.PrintByCat
        '
        'Btn_PointCard
        '
        resources.ApplyResources(Me.Btn_PointCard, "Btn_PointCard")
        Me.Btn_PointCard.ImageKey = My.Resources.ArResources.PrintByCat
        Me.Btn_PointCard.Name = "Btn_PointCard"
        Me.Btn_PointCard.UseVisualStyleBackColor = True
        '
        'tbPointCardAsVisaNumber
        '
        resources.ApplyResources(Me.tbPointCardAsVisaNumber, "tbPointCardAsVisaNumber")
        Me.tbPointCardAsVisaNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbPointCardAsVisaNumber.Name = "tbPointCardAsVisaNumber"
        Me.tbPointCardAsVisaNumber.ReadOnly = True
        '
        'Btn_PointCardAsVisaNumber
        '
        resources.ApplyResources(Me.Btn_PointCardAsVisaNumber, "Btn_PointCardAsVisaNumber")
        Me.Btn_PointCardAsVisaNumber.ImageKey = My.Resources.ArResources.PrintByCat
        Me.Btn_PointCardAsVisaNumber.Name = "Btn_PointCardAsVisaNumber"
        Me.Btn_PointCardAsVisaNumber.UseVisualStyleBackColor = True
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.ImageKey = My.Resources.ArResources.PrintByCat
        Me.Label23.Name = "Label23"
        '
        'lbl_CustCard
        '
        resources.ApplyResources(Me.lbl_CustCard, "lbl_CustCard")
        Me.lbl_CustCard.ImageKey = My.Resources.ArResources.PrintByCat
        Me.lbl_CustCard.Name = "lbl_CustCard"
        '
        'DTP_StartContract
        '
        resources.ApplyResources(Me.DTP_StartContract, "DTP_StartContract")
        Me.DTP_StartContract.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTP_StartContract.Name = "DTP_StartContract"
        '
        'lbl_CustStartContract
        '
        resources.ApplyResources(Me.lbl_CustStartContract, "lbl_CustStartContract")
        Me.lbl_CustStartContract.ImageKey = My.Resources.ArResources.PrintByCat
        Me.lbl_CustStartContract.Name = "lbl_CustStartContract"
        '
        'lbl_EndContract
        '
        resources.ApplyResources(Me.lbl_EndContract, "lbl_EndContract")
        Me.lbl_EndContract.ImageKey = My.Resources.ArResources.PrintByCat
        Me.lbl_EndContract.Name = "lbl_EndContract"
        '
        'lbl_PointCount1
        '
        resources.ApplyResources(Me.lbl_PointCount1, "lbl_PointCount1")
        Me.lbl_PointCount1.Name = "lbl_PointCount1"
        '
        'lbl_PointBalance
        '
        resources.ApplyResources(Me.lbl_PointBalance, "lbl_PointBalance")
        Me.lbl_PointBalance.Name = "lbl_PointBalance"
        '
        'lblValueInCurrence
        '
        resources.ApplyResources(Me.lblValueInCurrence, "lblValueInCurrence")
        Me.lblValueInCurrence.Name = "lblValueInCurrence"
        '
        'lblPointValue
        '
        resources.ApplyResources(Me.lblPointValue, "lblPointValue")
        Me.lblPointValue.Name = "lblPointValue"
        '
        'TreeCustomer
        '
        resources.ApplyResources(Me.TreeCustomer, "TreeCustomer")
        Me.TreeCustomer.Name = "TreeCustomer"
        '
        'lbl_City
        '
        resources.ApplyResources(Me.lbl_City, "lbl_City")
        Me.lbl_City.ImageKey = My.Resources.ArResources.PrintByCat
        Me.lbl_City.Name = "lbl_City"
        '
        'Cmd_City
        '
        resources.ApplyResources(Me.Cmd_City, "Cmd_City")
        Me.Cmd_City.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmd_City.FormattingEnabled = True
        Me.Cmd_City.Name = "Cmd_City"
        '
        'Cmd_Region
        '
        resources.ApplyResources(Me.Cmd_Region, "Cmd_Region")
        Me.Cmd_Region.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmd_Region.FormattingEnabled = True
        Me.Cmd_Region.Name = "Cmd_Region"
        '
        'lbl_Region
        '
        resources.ApplyResources(Me.lbl_Region, "lbl_Region")
        Me.lbl_Region.ImageKey = My.Resources.ArResources.PrintByCat
        Me.lbl_Region.Name = "lbl_Region"
        Me.lbl_Region.TabStop = True
        '
        'lbl_CustPhone2
        '
        resources.ApplyResources(Me.lbl_CustPhone2, "lbl_CustPhone2")
        Me.lbl_CustPhone2.ImageKey = My.Resources.ArResources.PrintByCat
        Me.lbl_CustPhone2.Name = "lbl_CustPhone2"
        '
        'txt_CustPhone2
        '
        resources.ApplyResources(Me.txt_CustPhone2, "txt_CustPhone2")
        Me.txt_CustPhone2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_CustPhone2.Name = "txt_CustPhone2"
        '
        'lbl_CountryName
        '
        resources.ApplyResources(Me.lbl_CountryName, "lbl_CountryName")
        Me.lbl_CountryName.ForeColor = System.Drawing.Color.Black
        Me.lbl_CountryName.ImageKey = My.Resources.ArResources.PrintByCat
        Me.lbl_CountryName.Name = "lbl_CountryName"
        '
        'cmbCountry
        '
        resources.ApplyResources(Me.cmbCountry, "cmbCountry")
        Me.cmbCountry.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbCountry.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCountry.FormattingEnabled = True
        Me.cmbCountry.Name = "cmbCountry"
        '
        'btn_DisplayKeyBoard
        '
        resources.ApplyResources(Me.btn_DisplayKeyBoard, "btn_DisplayKeyBoard")
        Me.btn_DisplayKeyBoard.ImageKey = My.Resources.ArResources.PrintByCat
        Me.btn_DisplayKeyBoard.Name = "btn_DisplayKeyBoard"
        Me.btn_DisplayKeyBoard.UseVisualStyleBackColor = True
        '
        'DTP_EndContract
        '
        resources.ApplyResources(Me.DTP_EndContract, "DTP_EndContract")
        Me.DTP_EndContract.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTP_EndContract.Name = "DTP_EndContract"
        '
        'lbl_EXP
        '
        resources.ApplyResources(Me.lbl_EXP, "lbl_EXP")
        Me.lbl_EXP.Name = "lbl_EXP"
        '
        'lbl_ZipCode
        '
        resources.ApplyResources(Me.lbl_ZipCode, "lbl_ZipCode")
        Me.lbl_ZipCode.Name = "lbl_ZipCode"
        Me.lbl_ZipCode.TabStop = True
        '
        'Txt_Search
        '
        resources.ApplyResources(Me.Txt_Search, "Txt_Search")
        Me.Txt_Search.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_Search.Name = "Txt_Search"
        '
        'Cmd_ZIPCODE
        '
        resources.ApplyResources(Me.Cmd_ZIPCODE, "Cmd_ZIPCODE")
        Me.Cmd_ZIPCODE.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.Cmd_ZIPCODE.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Cmd_ZIPCODE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmd_ZIPCODE.FormattingEnabled = True
        Me.Cmd_ZIPCODE.Name = "Cmd_ZIPCODE"
        '
        'Txt_Expiry
        '
        resources.ApplyResources(Me.Txt_Expiry, "Txt_Expiry")
        Me.Txt_Expiry.Name = "Txt_Expiry"
        '
        'lbl_BranchCallCenter
        '
        resources.ApplyResources(Me.lbl_BranchCallCenter, "lbl_BranchCallCenter")
        Me.lbl_BranchCallCenter.ImageKey = My.Resources.ArResources.PrintByCat
        Me.lbl_BranchCallCenter.Name = "lbl_BranchCallCenter"
        '
        'cmbBranchCallCenter
        '
        resources.ApplyResources(Me.cmbBranchCallCenter, "cmbBranchCallCenter")
        Me.cmbBranchCallCenter.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbBranchCallCenter.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbBranchCallCenter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBranchCallCenter.FormattingEnabled = True
        Me.cmbBranchCallCenter.Name = "cmbBranchCallCenter"
        '
        'cmbBranches
        '
        resources.ApplyResources(Me.cmbBranches, "cmbBranches")
        Me.cmbBranches.FormattingEnabled = True
        Me.cmbBranches.Name = "cmbBranches"
        '
        'lbl_BranchD
        '
        resources.ApplyResources(Me.lbl_BranchD, "lbl_BranchD")
        Me.lbl_BranchD.Name = "lbl_BranchD"
        '
        'btn_CustNo
        '
        resources.ApplyResources(Me.btn_CustNo, "btn_CustNo")
        Me.btn_CustNo.ImageKey = My.Resources.ArResources.PrintByCat
        Me.btn_CustNo.Name = "btn_CustNo"
        Me.btn_CustNo.UseVisualStyleBackColor = True
        '
        'btn_Name
        '
        resources.ApplyResources(Me.btn_Name, "btn_Name")
        Me.btn_Name.ImageKey = My.Resources.ArResources.PrintByCat
        Me.btn_Name.Name = "btn_Name"
        Me.btn_Name.UseVisualStyleBackColor = True
        '
        'btn_Email
        '
        resources.ApplyResources(Me.btn_Email, "btn_Email")
        Me.btn_Email.ImageKey = My.Resources.ArResources.PrintByCat
        Me.btn_Email.Name = "btn_Email"
        Me.btn_Email.UseVisualStyleBackColor = True
        '
        'btn_customerSales
        '
        resources.ApplyResources(Me.btn_customerSales, "btn_customerSales")
        Me.btn_customerSales.ImageKey = My.Resources.ArResources.PrintByCat
        Me.btn_customerSales.Name = "btn_customerSales"
        Me.btn_customerSales.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.btn_HistoryPoints)
        Me.GroupBox1.Controls.Add(Me.Btn_CustGift)
        Me.GroupBox1.Controls.Add(Me.Cust_TotalInv)
        Me.GroupBox1.Controls.Add(Me.btn_CustGivePoint)
        Me.GroupBox1.Controls.Add(Me.txtGivePoints)
        Me.GroupBox1.Controls.Add(Me.lbl_GiveCustomerPoints)
        Me.GroupBox1.Controls.Add(Me.lbl_ZDeliveryValue)
        Me.GroupBox1.Controls.Add(Me.lbl_CustTotalPurchase)
        Me.GroupBox1.Controls.Add(Me.btn_customerSales)
        Me.GroupBox1.Controls.Add(Me.btn_Email)
        Me.GroupBox1.Controls.Add(Me.btn_Name)
        Me.GroupBox1.Controls.Add(Me.btn_CustNo)
        Me.GroupBox1.Controls.Add(Me.lbl_BranchD)
        Me.GroupBox1.Controls.Add(Me.cmbBranches)
        Me.GroupBox1.Controls.Add(Me.cmbBranchCallCenter)
        Me.GroupBox1.Controls.Add(Me.lbl_BranchCallCenter)
        Me.GroupBox1.Controls.Add(Me.Txt_Expiry)
        Me.GroupBox1.Controls.Add(Me.Cmd_ZIPCODE)
        Me.GroupBox1.Controls.Add(Me.Txt_Search)
        Me.GroupBox1.Controls.Add(Me.lbl_ZipCode)
        Me.GroupBox1.Controls.Add(Me.lbl_EXP)
        Me.GroupBox1.Controls.Add(Me.DTP_EndContract)
        Me.GroupBox1.Controls.Add(Me.btn_DisplayKeyBoard)
        Me.GroupBox1.Controls.Add(Me.cmbCountry)
        Me.GroupBox1.Controls.Add(Me.lbl_CountryName)
        Me.GroupBox1.Controls.Add(Me.txt_CustPhone2)
        Me.GroupBox1.Controls.Add(Me.lbl_CustPhone2)
        Me.GroupBox1.Controls.Add(Me.lbl_Region)
        Me.GroupBox1.Controls.Add(Me.Cmd_Region)
        Me.GroupBox1.Controls.Add(Me.Cmd_City)
        Me.GroupBox1.Controls.Add(Me.lbl_City)
        Me.GroupBox1.Controls.Add(Me.TreeCustomer)
        Me.GroupBox1.Controls.Add(Me.lblPointValue)
        Me.GroupBox1.Controls.Add(Me.lblValueInCurrence)
        Me.GroupBox1.Controls.Add(Me.lbl_PointBalance)
        Me.GroupBox1.Controls.Add(Me.lbl_PointCount1)
        Me.GroupBox1.Controls.Add(Me.lbl_EndContract)
        Me.GroupBox1.Controls.Add(Me.lbl_CustStartContract)
        Me.GroupBox1.Controls.Add(Me.DTP_StartContract)
        Me.GroupBox1.Controls.Add(Me.lbl_CustCard)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.Btn_PointCardAsVisaNumber)
        Me.GroupBox1.Controls.Add(Me.tbPointCardAsVisaNumber)
        Me.GroupBox1.Controls.Add(Me.Btn_PointCard)
        Me.GroupBox1.Controls.Add(Me.DGvCust_Gift)
        Me.GroupBox1.Controls.Add(Me.DataGridGift)
        Me.GroupBox1.Controls.Add(Me.Btn_TreeSetting)
        Me.GroupBox1.Controls.Add(Me.Btn_CustTree)
        Me.GroupBox1.Controls.Add(Me.CB_CustClientIdentifier)
        Me.GroupBox1.Controls.Add(Me.txt_D_No)
        Me.GroupBox1.Controls.Add(Me.lbl_CustRegisterDate)
        Me.GroupBox1.Controls.Add(Me.Dp_register)
        Me.GroupBox1.Controls.Add(Me.Cmb_D_Customer)
        Me.GroupBox1.Controls.Add(Me.cmbTypePrice)
        Me.GroupBox1.Controls.Add(Me.lbl_CustSalePrice)
        Me.GroupBox1.Controls.Add(Me.txtContactEmail)
        Me.GroupBox1.Controls.Add(Me.cmbTaxType)
        Me.GroupBox1.Controls.Add(Me.lbl_CustSupplierEmail)
        Me.GroupBox1.Controls.Add(Me.lbl_CustTax)
        Me.GroupBox1.Controls.Add(Me.txtContactSSN)
        Me.GroupBox1.Controls.Add(Me.CB_NeedStamp)
        Me.GroupBox1.Controls.Add(Me.lbl_CustSupplierNationalNo)
        Me.GroupBox1.Controls.Add(Me.ll_CustomerGroup)
        Me.GroupBox1.Controls.Add(Me.txtContactName)
        Me.GroupBox1.Controls.Add(Me.lbl_CustLastName)
        Me.GroupBox1.Controls.Add(Me.ToolStrip2)
        Me.GroupBox1.Controls.Add(Me.lbl_CustSupplierMobileNo)
        Me.GroupBox1.Controls.Add(Me.lbl_CustSupplierInfo)
        Me.GroupBox1.Controls.Add(Me.txtContactMob)
        Me.GroupBox1.Controls.Add(Me.cmbPayType)
        Me.GroupBox1.Controls.Add(Me.lbl_CustPaymentType)
        Me.GroupBox1.Controls.Add(Me.lbl_CustCompNationalNo)
        Me.GroupBox1.Controls.Add(Me.txtCustSSN)
        Me.GroupBox1.Controls.Add(Me.cmbCustStatus)
        Me.GroupBox1.Controls.Add(Me.lbl_CustStatus)
        Me.GroupBox1.Controls.Add(Me.txtNotes)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.lbl_CustDiscountPer)
        Me.GroupBox1.Controls.Add(Me.txtDiscount)
        Me.GroupBox1.Controls.Add(Me.txtMax)
        Me.GroupBox1.Controls.Add(Me.cmbCustGrp)
        Me.GroupBox1.Controls.Add(Me.lbl_CustCreditLimit)
        Me.GroupBox1.Controls.Add(Me.lbl_CustNote)
        Me.GroupBox1.Controls.Add(Me.txtCustEMail)
        Me.GroupBox1.Controls.Add(Me.lbl_CustEmail)
        Me.GroupBox1.Controls.Add(Me.txtCustFax)
        Me.GroupBox1.Controls.Add(Me.lbl_CustFax)
        Me.GroupBox1.Controls.Add(Me.lbl_CustAddress)
        Me.GroupBox1.Controls.Add(Me.txtCustPhone)
        Me.GroupBox1.Controls.Add(Me.lbl_CustNo)
        Me.GroupBox1.Controls.Add(Me.txtCustAddress)
        Me.GroupBox1.Controls.Add(Me.txtCustName)
        Me.GroupBox1.Controls.Add(Me.lbl_CustName)
        Me.GroupBox1.Controls.Add(Me.lbl_CustID)
        Me.GroupBox1.Controls.Add(Me.txtCustNo)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'btn_HistoryPoints
        '
        resources.ApplyResources(Me.btn_HistoryPoints, "btn_HistoryPoints")
        Me.btn_HistoryPoints.Name = "btn_HistoryPoints"
        Me.btn_HistoryPoints.UseVisualStyleBackColor = True
        '
        'Btn_CustGift
        '
        resources.ApplyResources(Me.Btn_CustGift, "Btn_CustGift")
        Me.Btn_CustGift.ImageKey = My.Resources.ArResources.PrintByCat
        Me.Btn_CustGift.Name = "Btn_CustGift"
        Me.Btn_CustGift.UseVisualStyleBackColor = True
        '
        'Cust_TotalInv
        '
        resources.ApplyResources(Me.Cust_TotalInv, "Cust_TotalInv")
        Me.Cust_TotalInv.ImageKey = My.Resources.ArResources.PrintByCat
        Me.Cust_TotalInv.Name = "Cust_TotalInv"
        '
        'btn_CustGivePoint
        '
        resources.ApplyResources(Me.btn_CustGivePoint, "btn_CustGivePoint")
        Me.btn_CustGivePoint.Name = "btn_CustGivePoint"
        Me.btn_CustGivePoint.UseVisualStyleBackColor = True
        '
        'txtGivePoints
        '
        resources.ApplyResources(Me.txtGivePoints, "txtGivePoints")
        Me.txtGivePoints.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGivePoints.Name = "txtGivePoints"
        '
        'lbl_GiveCustomerPoints
        '
        resources.ApplyResources(Me.lbl_GiveCustomerPoints, "lbl_GiveCustomerPoints")
        Me.lbl_GiveCustomerPoints.Name = "lbl_GiveCustomerPoints"
        '
        'lbl_ZDeliveryValue
        '
        resources.ApplyResources(Me.lbl_ZDeliveryValue, "lbl_ZDeliveryValue")
        Me.lbl_ZDeliveryValue.ImageKey = My.Resources.ArResources.PrintByCat
        Me.lbl_ZDeliveryValue.Name = "lbl_ZDeliveryValue"
        '
        'lbl_CustTotalPurchase
        '
        resources.ApplyResources(Me.lbl_CustTotalPurchase, "lbl_CustTotalPurchase")
        Me.lbl_CustTotalPurchase.ImageKey = My.Resources.ArResources.PrintByCat
        Me.lbl_CustTotalPurchase.Name = "lbl_CustTotalPurchase"
        '
        'frm_Customer
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frm_Customer"
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        CType(Me.DataGridGift, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGvCust_Gift, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
