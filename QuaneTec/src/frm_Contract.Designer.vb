<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Contract
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Contract))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TreeCustomer = New System.Windows.Forms.TreeView()
        Me.lblNationalNo = New System.Windows.Forms.Label()
        Me.txtCustSSN = New System.Windows.Forms.TextBox()
        Me.lbl_EndContract = New System.Windows.Forms.Label()
        Me.lbl_StartContract = New System.Windows.Forms.Label()
        Me.DTP_EndContract = New System.Windows.Forms.DateTimePicker()
        Me.lbl_CardNo = New System.Windows.Forms.Label()
        Me.DTP_StartContract = New System.Windows.Forms.DateTimePicker()
        Me.lbl_No = New System.Windows.Forms.Label()
        Me.Btn_PointCardAsVisaNumber = New System.Windows.Forms.Button()
        Me.tbPointCardAsVisaNumber = New System.Windows.Forms.TextBox()
        Me.Btn_PointCard = New System.Windows.Forms.Button()
        Me.BomGift = New System.Windows.Forms.Button()
        Me.Cust_TotalInv = New System.Windows.Forms.Label()
        Me.lbl_TotalInv = New System.Windows.Forms.Label()
        Me.DG_CustGift = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GV_DataGridGift = New System.Windows.Forms.DataGridView()
        Me.Col_Barcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Value = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_CurrentValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Btm_TreeSetting = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.CB_CustDefine = New System.Windows.Forms.CheckBox()
        Me.txt_D_No = New System.Windows.Forms.TextBox()
        Me.lbl_ = New System.Windows.Forms.Label()
        Me.lbl_RegDate = New System.Windows.Forms.Label()
        Me.Dp_register = New System.Windows.Forms.DateTimePicker()
        Me.Cmb_D_Customer = New System.Windows.Forms.ComboBox()
        Me.cmbTypePrice = New System.Windows.Forms.ComboBox()
        Me.lbl_Price = New System.Windows.Forms.Label()
        Me.txtContactEmail = New System.Windows.Forms.TextBox()
        Me.cmbTaxType = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Tax = New System.Windows.Forms.Label()
        Me.txtContactSSN = New System.Windows.Forms.TextBox()
        Me.CB_NeedStamp = New System.Windows.Forms.CheckBox()
        Me.lbl_NationalNo = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.txtContactName = New System.Windows.Forms.TextBox()
        Me.lbl_DelegateName = New System.Windows.Forms.Label()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.btn_StripNew = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripUpdate = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripExit = New System.Windows.Forms.ToolStripButton()
        Me.lbl_Phone = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtContactMob = New System.Windows.Forms.TextBox()
        Me.cmbPayType = New System.Windows.Forms.ComboBox()
        Me.lbl_PayMethod = New System.Windows.Forms.Label()
        Me.cmbCustStatus = New System.Windows.Forms.ComboBox()
        Me.lbl_CustCase = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lbl_Disc = New System.Windows.Forms.Label()
        Me.txtDiscount = New System.Windows.Forms.TextBox()
        Me.txtMax = New System.Windows.Forms.TextBox()
        Me.cmbCustGrp = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lbl_Note = New System.Windows.Forms.Label()
        Me.txtCustEMail = New System.Windows.Forms.TextBox()
        Me.lbl_EMail = New System.Windows.Forms.Label()
        Me.txtCustFax = New System.Windows.Forms.TextBox()
        Me.lbl_CustFax = New System.Windows.Forms.Label()
        Me.lbl_CustAddress = New System.Windows.Forms.Label()
        Me.txtCustPhone = New System.Windows.Forms.TextBox()
        Me.txtCustAddress = New System.Windows.Forms.TextBox()
        Me.txtCustName = New System.Windows.Forms.TextBox()
        Me.lbl_CustName = New System.Windows.Forms.Label()
        Me.lbl_CustNo = New System.Windows.Forms.Label()
        Me.txtCustNo = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DG_CustGift, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GV_DataGridGift, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TreeCustomer)
        Me.GroupBox1.Controls.Add(Me.lblNationalNo)
        Me.GroupBox1.Controls.Add(Me.txtCustSSN)
        Me.GroupBox1.Controls.Add(Me.lbl_EndContract)
        Me.GroupBox1.Controls.Add(Me.lbl_StartContract)
        Me.GroupBox1.Controls.Add(Me.DTP_EndContract)
        Me.GroupBox1.Controls.Add(Me.lbl_CardNo)
        Me.GroupBox1.Controls.Add(Me.DTP_StartContract)
        Me.GroupBox1.Controls.Add(Me.lbl_No)
        Me.GroupBox1.Controls.Add(Me.Btn_PointCardAsVisaNumber)
        Me.GroupBox1.Controls.Add(Me.tbPointCardAsVisaNumber)
        Me.GroupBox1.Controls.Add(Me.Btn_PointCard)
        Me.GroupBox1.Controls.Add(Me.BomGift)
        Me.GroupBox1.Controls.Add(Me.Cust_TotalInv)
        Me.GroupBox1.Controls.Add(Me.lbl_TotalInv)
        Me.GroupBox1.Controls.Add(Me.DG_CustGift)
        Me.GroupBox1.Controls.Add(Me.GV_DataGridGift)
        Me.GroupBox1.Controls.Add(Me.Btm_TreeSetting)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.CB_CustDefine)
        Me.GroupBox1.Controls.Add(Me.txt_D_No)
        Me.GroupBox1.Controls.Add(Me.lbl_)
        Me.GroupBox1.Controls.Add(Me.lbl_RegDate)
        Me.GroupBox1.Controls.Add(Me.Dp_register)
        Me.GroupBox1.Controls.Add(Me.Cmb_D_Customer)
        Me.GroupBox1.Controls.Add(Me.cmbTypePrice)
        Me.GroupBox1.Controls.Add(Me.lbl_Price)
        Me.GroupBox1.Controls.Add(Me.txtContactEmail)
        Me.GroupBox1.Controls.Add(Me.cmbTaxType)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Tax)
        Me.GroupBox1.Controls.Add(Me.txtContactSSN)
        Me.GroupBox1.Controls.Add(Me.CB_NeedStamp)
        Me.GroupBox1.Controls.Add(Me.lbl_NationalNo)
        Me.GroupBox1.Controls.Add(Me.LinkLabel1)
        Me.GroupBox1.Controls.Add(Me.txtContactName)
        Me.GroupBox1.Controls.Add(Me.lbl_DelegateName)
        Me.GroupBox1.Controls.Add(Me.ToolStrip2)
        Me.GroupBox1.Controls.Add(Me.lbl_Phone)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.txtContactMob)
        Me.GroupBox1.Controls.Add(Me.cmbPayType)
        Me.GroupBox1.Controls.Add(Me.lbl_PayMethod)
        Me.GroupBox1.Controls.Add(Me.cmbCustStatus)
        Me.GroupBox1.Controls.Add(Me.lbl_CustCase)
        Me.GroupBox1.Controls.Add(Me.txtNotes)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.lbl_Disc)
        Me.GroupBox1.Controls.Add(Me.txtDiscount)
        Me.GroupBox1.Controls.Add(Me.txtMax)
        Me.GroupBox1.Controls.Add(Me.cmbCustGrp)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.lbl_Note)
        Me.GroupBox1.Controls.Add(Me.txtCustEMail)
        Me.GroupBox1.Controls.Add(Me.lbl_EMail)
        Me.GroupBox1.Controls.Add(Me.txtCustFax)
        Me.GroupBox1.Controls.Add(Me.lbl_CustFax)
        Me.GroupBox1.Controls.Add(Me.lbl_CustAddress)
        Me.GroupBox1.Controls.Add(Me.txtCustPhone)
        Me.GroupBox1.Controls.Add(Me.txtCustAddress)
        Me.GroupBox1.Controls.Add(Me.txtCustName)
        Me.GroupBox1.Controls.Add(Me.lbl_CustName)
        Me.GroupBox1.Controls.Add(Me.lbl_CustNo)
        Me.GroupBox1.Controls.Add(Me.txtCustNo)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'TreeCustomer
        '
        resources.ApplyResources(Me.TreeCustomer, "TreeCustomer")
        Me.TreeCustomer.Name = "TreeCustomer"
        '
        'lblNationalNo
        '
        resources.ApplyResources(Me.lblNationalNo, "lblNationalNo")
        Me.lblNationalNo.Name = "lblNationalNo"
        '
        'txtCustSSN
        '
        Me.txtCustSSN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCustSSN, "txtCustSSN")
        Me.txtCustSSN.Name = "txtCustSSN"
        '
        'lbl_EndContract
        '
        resources.ApplyResources(Me.lbl_EndContract, "lbl_EndContract")
        Me.lbl_EndContract.Name = "lbl_EndContract"
        '
        'lbl_StartContract
        '
        resources.ApplyResources(Me.lbl_StartContract, "lbl_StartContract")
        Me.lbl_StartContract.Name = "lbl_StartContract"
        '
        'DTP_EndContract
        '
        Me.DTP_EndContract.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.DTP_EndContract, "DTP_EndContract")
        Me.DTP_EndContract.Name = "DTP_EndContract"
        '
        'lbl_CardNo
        '
        resources.ApplyResources(Me.lbl_CardNo, "lbl_CardNo")
        Me.lbl_CardNo.Name = "lbl_CardNo"
        '
        'DTP_StartContract
        '
        Me.DTP_StartContract.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.DTP_StartContract, "DTP_StartContract")
        Me.DTP_StartContract.Name = "DTP_StartContract"
        '
        'lbl_No
        '
        resources.ApplyResources(Me.lbl_No, "lbl_No")
        Me.lbl_No.Name = "lbl_No"
        '
        'Btn_PointCardAsVisaNumber
        '
        resources.ApplyResources(Me.Btn_PointCardAsVisaNumber, "Btn_PointCardAsVisaNumber")
        Me.Btn_PointCardAsVisaNumber.Name = "Btn_PointCardAsVisaNumber"
        Me.Btn_PointCardAsVisaNumber.UseVisualStyleBackColor = True
        '
        'tbPointCardAsVisaNumber
        '
        Me.tbPointCardAsVisaNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbPointCardAsVisaNumber, "tbPointCardAsVisaNumber")
        Me.tbPointCardAsVisaNumber.Name = "tbPointCardAsVisaNumber"
        Me.tbPointCardAsVisaNumber.ReadOnly = True
        '
        'Btn_PointCard
        '
        resources.ApplyResources(Me.Btn_PointCard, "Btn_PointCard")
        Me.Btn_PointCard.Name = "Btn_PointCard"
        Me.Btn_PointCard.UseVisualStyleBackColor = True
        '
        'BomGift
        '
        resources.ApplyResources(Me.BomGift, "BomGift")
        Me.BomGift.Name = "BomGift"
        Me.BomGift.UseVisualStyleBackColor = True
        '
        'Cust_TotalInv
        '
        resources.ApplyResources(Me.Cust_TotalInv, "Cust_TotalInv")
        Me.Cust_TotalInv.Name = "Cust_TotalInv"
        '
        'lbl_TotalInv
        '
        resources.ApplyResources(Me.lbl_TotalInv, "lbl_TotalInv")
        Me.lbl_TotalInv.Name = "lbl_TotalInv"
        '
        'DG_CustGift
        '
        Me.DG_CustGift.AllowUserToAddRows = False
        Me.DG_CustGift.AllowUserToDeleteRows = False
        Me.DG_CustGift.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DG_CustGift.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DG_CustGift.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG_CustGift.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4})
        Me.DG_CustGift.GridColor = System.Drawing.SystemColors.ActiveCaption
        resources.ApplyResources(Me.DG_CustGift, "DG_CustGift")
        Me.DG_CustGift.MultiSelect = False
        Me.DG_CustGift.Name = "DG_CustGift"
        Me.DG_CustGift.ReadOnly = True
        Me.DG_CustGift.RowHeadersVisible = False
        Me.DG_CustGift.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "NO"
        DataGridViewCellStyle1.Format = "N0"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle1
        resources.ApplyResources(Me.DataGridViewTextBoxColumn1, "DataGridViewTextBoxColumn1")
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Create_Date"
        DataGridViewCellStyle5.Format = "d"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle5
        resources.ApplyResources(Me.DataGridViewTextBoxColumn2, "DataGridViewTextBoxColumn2")
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Cust_giftValue"
        DataGridViewCellStyle4.Format = "N3"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle4
        resources.ApplyResources(Me.DataGridViewTextBoxColumn3, "DataGridViewTextBoxColumn3")
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Cust_TotalInv"
        DataGridViewCellStyle2.Format = "N3"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.DataGridViewTextBoxColumn4, "DataGridViewTextBoxColumn4")
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'GV_DataGridGift
        '
        Me.GV_DataGridGift.AllowUserToAddRows = False
        Me.GV_DataGridGift.BackgroundColor = System.Drawing.SystemColors.Control
        Me.GV_DataGridGift.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GV_DataGridGift.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GV_DataGridGift.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_Barcode, Me.Col_Date, Me.Col_Value, Me.Col_CurrentValue})
        Me.GV_DataGridGift.GridColor = System.Drawing.SystemColors.ActiveCaption
        resources.ApplyResources(Me.GV_DataGridGift, "GV_DataGridGift")
        Me.GV_DataGridGift.MultiSelect = False
        Me.GV_DataGridGift.Name = "GV_DataGridGift"
        Me.GV_DataGridGift.ReadOnly = True
        Me.GV_DataGridGift.RowHeadersVisible = False
        Me.GV_DataGridGift.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Col_Barcode
        '
        Me.Col_Barcode.DataPropertyName = "Gift_Barcode"
        resources.ApplyResources(Me.Col_Barcode, "Col_Barcode")
        Me.Col_Barcode.Name = "Col_Barcode"
        Me.Col_Barcode.ReadOnly = True
        '
        'Col_Date
        '
        Me.Col_Date.DataPropertyName = "Create_Date"
        DataGridViewCellStyle6.Format = "d"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.Col_Date.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.Col_Date, "Col_Date")
        Me.Col_Date.Name = "Col_Date"
        Me.Col_Date.ReadOnly = True
        '
        'Col_Value
        '
        Me.Col_Value.DataPropertyName = "Gift_Value"
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.Col_Value.DefaultCellStyle = DataGridViewCellStyle7
        resources.ApplyResources(Me.Col_Value, "Col_Value")
        Me.Col_Value.Name = "Col_Value"
        Me.Col_Value.ReadOnly = True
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
        '
        'Btm_TreeSetting
        '
        resources.ApplyResources(Me.Btm_TreeSetting, "Btm_TreeSetting")
        Me.Btm_TreeSetting.Name = "Btm_TreeSetting"
        Me.Btm_TreeSetting.UseVisualStyleBackColor = True
        '
        'Button1
        '
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'CB_CustDefine
        '
        resources.ApplyResources(Me.CB_CustDefine, "CB_CustDefine")
        Me.CB_CustDefine.Name = "CB_CustDefine"
        Me.CB_CustDefine.UseVisualStyleBackColor = True
        '
        'txt_D_No
        '
        Me.txt_D_No.BackColor = System.Drawing.Color.White
        Me.txt_D_No.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_D_No, "txt_D_No")
        Me.txt_D_No.Name = "txt_D_No"
        Me.txt_D_No.ReadOnly = True
        '
        'lbl_
        '
        resources.ApplyResources(Me.lbl_, "lbl_")
        Me.lbl_.Name = "lbl_"
        '
        'lbl_RegDate
        '
        resources.ApplyResources(Me.lbl_RegDate, "lbl_RegDate")
        Me.lbl_RegDate.Name = "lbl_RegDate"
        '
        'Dp_register
        '
        Me.Dp_register.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.Dp_register, "Dp_register")
        Me.Dp_register.Name = "Dp_register"
        '
        'Cmb_D_Customer
        '
        Me.Cmb_D_Customer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.Cmb_D_Customer, "Cmb_D_Customer")
        Me.Cmb_D_Customer.FormattingEnabled = True
        Me.Cmb_D_Customer.Name = "Cmb_D_Customer"
        '
        'cmbTypePrice
        '
        Me.cmbTypePrice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTypePrice, "cmbTypePrice")
        Me.cmbTypePrice.FormattingEnabled = True
        Me.cmbTypePrice.Name = "cmbTypePrice"
        '
        'lbl_Price
        '
        resources.ApplyResources(Me.lbl_Price, "lbl_Price")
        Me.lbl_Price.Name = "lbl_Price"
        '
        'txtContactEmail
        '
        Me.txtContactEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtContactEmail, "txtContactEmail")
        Me.txtContactEmail.Name = "txtContactEmail"
        '
        'cmbTaxType
        '
        Me.cmbTaxType.DisplayMember = "1"
        Me.cmbTaxType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTaxType, "cmbTaxType")
        Me.cmbTaxType.FormattingEnabled = True
        Me.cmbTaxType.Name = "cmbTaxType"
        Me.cmbTaxType.ValueMember = "1"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'Tax
        '
        resources.ApplyResources(Me.Tax, "Tax")
        Me.Tax.Name = "Tax"
        '
        'txtContactSSN
        '
        Me.txtContactSSN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtContactSSN, "txtContactSSN")
        Me.txtContactSSN.Name = "txtContactSSN"
        '
        'CB_NeedStamp
        '
        resources.ApplyResources(Me.CB_NeedStamp, "CB_NeedStamp")
        Me.CB_NeedStamp.Name = "CB_NeedStamp"
        Me.CB_NeedStamp.UseVisualStyleBackColor = True
        '
        'lbl_NationalNo
        '
        resources.ApplyResources(Me.lbl_NationalNo, "lbl_NationalNo")
        Me.lbl_NationalNo.Name = "lbl_NationalNo"
        '
        'LinkLabel1
        '
        resources.ApplyResources(Me.LinkLabel1, "LinkLabel1")
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.TabStop = True
        '
        'txtContactName
        '
        Me.txtContactName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtContactName, "txtContactName")
        Me.txtContactName.Name = "txtContactName"
        '
        'lbl_DelegateName
        '
        resources.ApplyResources(Me.lbl_DelegateName, "lbl_DelegateName")
        Me.lbl_DelegateName.Name = "lbl_DelegateName"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_StripNew, Me.ToolStripSeparator9, Me.btn_StripUpdate, Me.ToolStripSeparator10, Me.btn_StripDelete, Me.ToolStripSeparator11, Me.btn_StripSave, Me.ToolStripSeparator13, Me.btn_StripRefresh, Me.ToolStripSeparator16, Me.btn_StripExit})
        resources.ApplyResources(Me.ToolStrip2, "ToolStrip2")
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.TabStop = True
        '
        'btn_StripNew
        '
        Me.btn_StripNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripNew, "btn_StripNew")
        Me.btn_StripNew.Name = "btn_StripNew"
        Me.btn_StripNew.Tag = My.Resources.UkrainianResources.String1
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
        Me.btn_StripUpdate.Tag = My.Resources.UkrainianResources.String1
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
        Me.btn_StripDelete.Tag = My.Resources.UkrainianResources.String1
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        resources.ApplyResources(Me.ToolStripSeparator11, "ToolStripSeparator11")
        '
        'btn_StripSave
        '
        Me.btn_StripSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripSave, "btn_StripSave")
        Me.btn_StripSave.Name = "btn_StripSave"
        Me.btn_StripSave.Tag = My.Resources.UkrainianResources.String1
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        resources.ApplyResources(Me.ToolStripSeparator13, "ToolStripSeparator13")
        '
        'btn_StripRefresh
        '
        Me.btn_StripRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripRefresh, "btn_StripRefresh")
        Me.btn_StripRefresh.Name = "btn_StripRefresh"
        Me.btn_StripRefresh.Tag = My.Resources.UkrainianResources.String1
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        resources.ApplyResources(Me.ToolStripSeparator16, "ToolStripSeparator16")
        '
        'btn_StripExit
        '
        Me.btn_StripExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripExit, "btn_StripExit")
        Me.btn_StripExit.Name = "btn_StripExit"
        Me.btn_StripExit.Tag = My.Resources.UkrainianResources.String1
        '
        'lbl_Phone
        '
        resources.ApplyResources(Me.lbl_Phone, "lbl_Phone")
        Me.lbl_Phone.Name = "lbl_Phone"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label19.Name = "Label19"
        '
        'txtContactMob
        '
        Me.txtContactMob.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtContactMob, "txtContactMob")
        Me.txtContactMob.Name = "txtContactMob"
        '
        'cmbPayType
        '
        Me.cmbPayType.DisplayMember = "1"
        Me.cmbPayType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbPayType, "cmbPayType")
        Me.cmbPayType.FormattingEnabled = True
        Me.cmbPayType.Name = "cmbPayType"
        Me.cmbPayType.ValueMember = "1"
        '
        'lbl_PayMethod
        '
        resources.ApplyResources(Me.lbl_PayMethod, "lbl_PayMethod")
        Me.lbl_PayMethod.Name = "lbl_PayMethod"
        '
        'cmbCustStatus
        '
        Me.cmbCustStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbCustStatus, "cmbCustStatus")
        Me.cmbCustStatus.FormattingEnabled = True
        Me.cmbCustStatus.Name = "cmbCustStatus"
        '
        'lbl_CustCase
        '
        resources.ApplyResources(Me.lbl_CustCase, "lbl_CustCase")
        Me.lbl_CustCase.Name = "lbl_CustCase"
        '
        'txtNotes
        '
        Me.txtNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtNotes, "txtNotes")
        Me.txtNotes.Name = "txtNotes"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'lbl_Disc
        '
        resources.ApplyResources(Me.lbl_Disc, "lbl_Disc")
        Me.lbl_Disc.Name = "lbl_Disc"
        '
        'txtDiscount
        '
        Me.txtDiscount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtDiscount, "txtDiscount")
        Me.txtDiscount.Name = "txtDiscount"
        '
        'txtMax
        '
        Me.txtMax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtMax, "txtMax")
        Me.txtMax.Name = "txtMax"
        '
        'cmbCustGrp
        '
        Me.cmbCustGrp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbCustGrp, "cmbCustGrp")
        Me.cmbCustGrp.FormattingEnabled = True
        Me.cmbCustGrp.Name = "cmbCustGrp"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'lbl_Note
        '
        resources.ApplyResources(Me.lbl_Note, "lbl_Note")
        Me.lbl_Note.Name = "lbl_Note"
        '
        'txtCustEMail
        '
        Me.txtCustEMail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCustEMail, "txtCustEMail")
        Me.txtCustEMail.Name = "txtCustEMail"
        '
        'lbl_EMail
        '
        resources.ApplyResources(Me.lbl_EMail, "lbl_EMail")
        Me.lbl_EMail.Name = "lbl_EMail"
        '
        'txtCustFax
        '
        Me.txtCustFax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCustFax, "txtCustFax")
        Me.txtCustFax.Name = "txtCustFax"
        '
        'lbl_CustFax
        '
        resources.ApplyResources(Me.lbl_CustFax, "lbl_CustFax")
        Me.lbl_CustFax.Name = "lbl_CustFax"
        '
        'lbl_CustAddress
        '
        resources.ApplyResources(Me.lbl_CustAddress, "lbl_CustAddress")
        Me.lbl_CustAddress.Name = "lbl_CustAddress"
        '
        'txtCustPhone
        '
        Me.txtCustPhone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCustPhone, "txtCustPhone")
        Me.txtCustPhone.Name = "txtCustPhone"
        '
        'txtCustAddress
        '
        Me.txtCustAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCustAddress, "txtCustAddress")
        Me.txtCustAddress.Name = "txtCustAddress"
        '
        'txtCustName
        '
        Me.txtCustName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCustName, "txtCustName")
        Me.txtCustName.Name = "txtCustName"
        '
        'lbl_CustName
        '
        resources.ApplyResources(Me.lbl_CustName, "lbl_CustName")
        Me.lbl_CustName.Name = "lbl_CustName"
        '
        'lbl_CustNo
        '
        resources.ApplyResources(Me.lbl_CustNo, "lbl_CustNo")
        Me.lbl_CustNo.Name = "lbl_CustNo"
        '
        'txtCustNo
        '
        Me.txtCustNo.BackColor = System.Drawing.Color.White
        Me.txtCustNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCustNo, "txtCustNo")
        Me.txtCustNo.Name = "txtCustNo"
        Me.txtCustNo.ReadOnly = True
        '
        'frm_Contract
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frm_Contract"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DG_CustGift, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GV_DataGridGift, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbPayType As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_PayMethod As System.Windows.Forms.Label
    Friend WithEvents txtContactEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtContactMob As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Phone As System.Windows.Forms.Label
    Friend WithEvents lbl_DelegateName As System.Windows.Forms.Label
    Friend WithEvents txtContactName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_NationalNo As System.Windows.Forms.Label
    Friend WithEvents txtContactSSN As System.Windows.Forms.TextBox
    Friend WithEvents cmbCustStatus As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_CustCase As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lbl_Disc As System.Windows.Forms.Label
    Friend WithEvents txtDiscount As System.Windows.Forms.TextBox
    Friend WithEvents txtMax As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lbl_Note As System.Windows.Forms.Label
    Friend WithEvents TreeCustomer As System.Windows.Forms.TreeView
    Friend WithEvents txtCustEMail As System.Windows.Forms.TextBox
    Friend WithEvents lbl_EMail As System.Windows.Forms.Label
    Friend WithEvents txtCustFax As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CustFax As System.Windows.Forms.Label
    Friend WithEvents lbl_CustAddress As System.Windows.Forms.Label
    Friend WithEvents txtCustAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtCustName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CustName As System.Windows.Forms.Label
    Friend WithEvents lbl_CustNo As System.Windows.Forms.Label
    Friend WithEvents txtCustNo As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents btn_StripNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripUpdate As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents CB_NeedStamp As System.Windows.Forms.CheckBox
    Friend WithEvents cmbTaxType As System.Windows.Forms.ComboBox
    Friend WithEvents Tax As System.Windows.Forms.Label
    Friend WithEvents btn_StripSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmbCustGrp As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTypePrice As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Price As System.Windows.Forms.Label
    Friend WithEvents txt_D_No As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ As System.Windows.Forms.Label
    Friend WithEvents lbl_RegDate As System.Windows.Forms.Label
    Friend WithEvents Dp_register As System.Windows.Forms.DateTimePicker
    Friend WithEvents Cmb_D_Customer As System.Windows.Forms.ComboBox
    Friend WithEvents CB_CustDefine As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Btm_TreeSetting As System.Windows.Forms.Button
    Friend WithEvents GV_DataGridGift As System.Windows.Forms.DataGridView
    Friend WithEvents DG_CustGift As System.Windows.Forms.DataGridView
    Friend WithEvents Cust_TotalInv As System.Windows.Forms.Label
    Friend WithEvents lbl_TotalInv As System.Windows.Forms.Label
    Friend WithEvents BomGift As System.Windows.Forms.Button
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Btn_PointCard As System.Windows.Forms.Button
    Friend WithEvents Btn_PointCardAsVisaNumber As System.Windows.Forms.Button
    Friend WithEvents lbl_No As System.Windows.Forms.Label
    Public WithEvents tbPointCardAsVisaNumber As System.Windows.Forms.TextBox
    Public WithEvents txtCustPhone As TextBox
    Friend WithEvents lbl_StartContract As Label
    Friend WithEvents DTP_EndContract As DateTimePicker
    Friend WithEvents lbl_CardNo As Label
    Friend WithEvents DTP_StartContract As DateTimePicker
    Friend WithEvents lbl_EndContract As Label
    Friend WithEvents lblNationalNo As Label
    Friend WithEvents txtCustSSN As TextBox
    Friend WithEvents Col_Barcode As DataGridViewTextBoxColumn
    Friend WithEvents Col_Date As DataGridViewTextBoxColumn
    Friend WithEvents Col_Value As DataGridViewTextBoxColumn
    Friend WithEvents Col_CurrentValue As DataGridViewTextBoxColumn
End Class
