<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_InvoiceCustomer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_InvoiceCustomer))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TreeCustomer = New System.Windows.Forms.TreeView()
        Me.lbl_RegDate = New System.Windows.Forms.Label()
        Me.lbl_EndContract = New System.Windows.Forms.Label()
        Me.DTP_EndContract = New System.Windows.Forms.DateTimePicker()
        Me.lbl_CustDefine = New System.Windows.Forms.Label()
        Me.lbl_StartContract = New System.Windows.Forms.Label()
        Me.DTP_StartContract = New System.Windows.Forms.DateTimePicker()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.txt_D_No = New System.Windows.Forms.TextBox()
        Me.Dp_register = New System.Windows.Forms.DateTimePicker()
        Me.Cmb_D_Customer = New System.Windows.Forms.ComboBox()
        Me.Btn_Sale = New System.Windows.Forms.Button()
        Me.cmbTypePrice = New System.Windows.Forms.ComboBox()
        Me.lbl_CustSalePrice = New System.Windows.Forms.Label()
        Me.txtContactEmail = New System.Windows.Forms.TextBox()
        Me.cmbTaxType = New System.Windows.Forms.ComboBox()
        Me.lbl_ContactEmail = New System.Windows.Forms.Label()
        Me.lbl_Tax = New System.Windows.Forms.Label()
        Me.txtContactSSN = New System.Windows.Forms.TextBox()
        Me.CB_NeedStamp = New System.Windows.Forms.CheckBox()
        Me.lbl_ContactSSN = New System.Windows.Forms.Label()
        Me.ll_CustGroup = New System.Windows.Forms.LinkLabel()
        Me.txtContactName = New System.Windows.Forms.TextBox()
        Me.lbl_DelegateName = New System.Windows.Forms.Label()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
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
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripExit = New System.Windows.Forms.ToolStripButton()
        Me.lbl_ContactMobile = New System.Windows.Forms.Label()
        Me.lbl_CustSupplierInfo = New System.Windows.Forms.Label()
        Me.txtContactMob = New System.Windows.Forms.TextBox()
        Me.cmbPayType = New System.Windows.Forms.ComboBox()
        Me.lbl_PaymentType = New System.Windows.Forms.Label()
        Me.lbl_CustCompNationalNo = New System.Windows.Forms.Label()
        Me.txtCustSSN = New System.Windows.Forms.TextBox()
        Me.cmbCustStatus = New System.Windows.Forms.ComboBox()
        Me.lbl_CustCase = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lbl_CustDiscountPer = New System.Windows.Forms.Label()
        Me.txtDiscount = New System.Windows.Forms.TextBox()
        Me.txtMax = New System.Windows.Forms.TextBox()
        Me.cmbCustGrp = New System.Windows.Forms.ComboBox()
        Me.lbl_CustCreditLimit = New System.Windows.Forms.Label()
        Me.lbl_Notes = New System.Windows.Forms.Label()
        Me.txtCustEMail = New System.Windows.Forms.TextBox()
        Me.lbl_Email = New System.Windows.Forms.Label()
        Me.txtCustFax = New System.Windows.Forms.TextBox()
        Me.lbl_CustFax = New System.Windows.Forms.Label()
        Me.lbl_CustAddress = New System.Windows.Forms.Label()
        Me.txtCustPhone = New System.Windows.Forms.TextBox()
        Me.lbl_CustPhone = New System.Windows.Forms.Label()
        Me.txtCustAddress = New System.Windows.Forms.TextBox()
        Me.txtCustName = New System.Windows.Forms.TextBox()
        Me.lbl_CustName = New System.Windows.Forms.Label()
        Me.lbl_CustNo = New System.Windows.Forms.Label()
        Me.txtCustNo = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TreeCustomer)
        Me.GroupBox1.Controls.Add(Me.lbl_RegDate)
        Me.GroupBox1.Controls.Add(Me.lbl_EndContract)
        Me.GroupBox1.Controls.Add(Me.DTP_EndContract)
        Me.GroupBox1.Controls.Add(Me.lbl_CustDefine)
        Me.GroupBox1.Controls.Add(Me.lbl_StartContract)
        Me.GroupBox1.Controls.Add(Me.DTP_StartContract)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.txt_D_No)
        Me.GroupBox1.Controls.Add(Me.Dp_register)
        Me.GroupBox1.Controls.Add(Me.Cmb_D_Customer)
        Me.GroupBox1.Controls.Add(Me.Btn_Sale)
        Me.GroupBox1.Controls.Add(Me.cmbTypePrice)
        Me.GroupBox1.Controls.Add(Me.lbl_CustSalePrice)
        Me.GroupBox1.Controls.Add(Me.txtContactEmail)
        Me.GroupBox1.Controls.Add(Me.cmbTaxType)
        Me.GroupBox1.Controls.Add(Me.lbl_ContactEmail)
        Me.GroupBox1.Controls.Add(Me.lbl_Tax)
        Me.GroupBox1.Controls.Add(Me.txtContactSSN)
        Me.GroupBox1.Controls.Add(Me.CB_NeedStamp)
        Me.GroupBox1.Controls.Add(Me.lbl_ContactSSN)
        Me.GroupBox1.Controls.Add(Me.ll_CustGroup)
        Me.GroupBox1.Controls.Add(Me.txtContactName)
        Me.GroupBox1.Controls.Add(Me.lbl_DelegateName)
        Me.GroupBox1.Controls.Add(Me.ToolStrip2)
        Me.GroupBox1.Controls.Add(Me.lbl_ContactMobile)
        Me.GroupBox1.Controls.Add(Me.lbl_CustSupplierInfo)
        Me.GroupBox1.Controls.Add(Me.txtContactMob)
        Me.GroupBox1.Controls.Add(Me.cmbPayType)
        Me.GroupBox1.Controls.Add(Me.lbl_PaymentType)
        Me.GroupBox1.Controls.Add(Me.lbl_CustCompNationalNo)
        Me.GroupBox1.Controls.Add(Me.txtCustSSN)
        Me.GroupBox1.Controls.Add(Me.cmbCustStatus)
        Me.GroupBox1.Controls.Add(Me.lbl_CustCase)
        Me.GroupBox1.Controls.Add(Me.txtNotes)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.lbl_CustDiscountPer)
        Me.GroupBox1.Controls.Add(Me.txtDiscount)
        Me.GroupBox1.Controls.Add(Me.txtMax)
        Me.GroupBox1.Controls.Add(Me.cmbCustGrp)
        Me.GroupBox1.Controls.Add(Me.lbl_CustCreditLimit)
        Me.GroupBox1.Controls.Add(Me.lbl_Notes)
        Me.GroupBox1.Controls.Add(Me.txtCustEMail)
        Me.GroupBox1.Controls.Add(Me.lbl_Email)
        Me.GroupBox1.Controls.Add(Me.txtCustFax)
        Me.GroupBox1.Controls.Add(Me.lbl_CustFax)
        Me.GroupBox1.Controls.Add(Me.lbl_CustAddress)
        Me.GroupBox1.Controls.Add(Me.txtCustPhone)
        Me.GroupBox1.Controls.Add(Me.lbl_CustPhone)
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
        'lbl_RegDate
        '
        resources.ApplyResources(Me.lbl_RegDate, "lbl_RegDate")
        Me.lbl_RegDate.Name = "lbl_RegDate"
        '
        'lbl_EndContract
        '
        resources.ApplyResources(Me.lbl_EndContract, "lbl_EndContract")
        Me.lbl_EndContract.Name = "lbl_EndContract"
        '
        'DTP_EndContract
        '
        Me.DTP_EndContract.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.DTP_EndContract, "DTP_EndContract")
        Me.DTP_EndContract.Name = "DTP_EndContract"
        '
        'lbl_CustDefine
        '
        resources.ApplyResources(Me.lbl_CustDefine, "lbl_CustDefine")
        Me.lbl_CustDefine.Name = "lbl_CustDefine"
        '
        'lbl_StartContract
        '
        resources.ApplyResources(Me.lbl_StartContract, "lbl_StartContract")
        Me.lbl_StartContract.Name = "lbl_StartContract"
        '
        'DTP_StartContract
        '
        Me.DTP_StartContract.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.DTP_StartContract, "DTP_StartContract")
        Me.DTP_StartContract.Name = "DTP_StartContract"
        '
        'CheckBox1
        '
        resources.ApplyResources(Me.CheckBox1, "CheckBox1")
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'txt_D_No
        '
        Me.txt_D_No.BackColor = System.Drawing.Color.White
        Me.txt_D_No.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_D_No, "txt_D_No")
        Me.txt_D_No.Name = "txt_D_No"
        Me.txt_D_No.ReadOnly = True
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
        'Btn_Sale
        '
        resources.ApplyResources(Me.Btn_Sale, "Btn_Sale")
        Me.Btn_Sale.Name = "Btn_Sale"
        Me.Btn_Sale.UseVisualStyleBackColor = True
        '
        'cmbTypePrice
        '
        Me.cmbTypePrice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTypePrice, "cmbTypePrice")
        Me.cmbTypePrice.FormattingEnabled = True
        Me.cmbTypePrice.Name = "cmbTypePrice"
        '
        'lbl_CustSalePrice
        '
        resources.ApplyResources(Me.lbl_CustSalePrice, "lbl_CustSalePrice")
        Me.lbl_CustSalePrice.Name = "lbl_CustSalePrice"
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
        'lbl_ContactEmail
        '
        resources.ApplyResources(Me.lbl_ContactEmail, "lbl_ContactEmail")
        Me.lbl_ContactEmail.Name = "lbl_ContactEmail"
        '
        'lbl_Tax
        '
        resources.ApplyResources(Me.lbl_Tax, "lbl_Tax")
        Me.lbl_Tax.Name = "lbl_Tax"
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
        'lbl_ContactSSN
        '
        resources.ApplyResources(Me.lbl_ContactSSN, "lbl_ContactSSN")
        Me.lbl_ContactSSN.Name = "lbl_ContactSSN"
        '
        'll_CustGroup
        '
        resources.ApplyResources(Me.ll_CustGroup, "ll_CustGroup")
        Me.ll_CustGroup.Name = "ll_CustGroup"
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
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_StripNew, Me.ToolStripSeparator9, Me.btn_StripUpdate, Me.ToolStripSeparator10, Me.btn_StripDelete, Me.ToolStripSeparator11, Me.ToolStripSeparator12, Me.btn_StripSave, Me.ToolStripSeparator13, Me.ToolStripSeparator14, Me.btn_StripRefresh, Me.ToolStripSeparator15, Me.ToolStripSeparator16, Me.btn_StripExit})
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
        Me.btn_StripSave.Tag = My.Resources.UkrainianResources.String1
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
        Me.btn_StripRefresh.Tag = My.Resources.UkrainianResources.String1
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        resources.ApplyResources(Me.ToolStripSeparator15, "ToolStripSeparator15")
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
        'lbl_ContactMobile
        '
        resources.ApplyResources(Me.lbl_ContactMobile, "lbl_ContactMobile")
        Me.lbl_ContactMobile.Name = "lbl_ContactMobile"
        '
        'lbl_CustSupplierInfo
        '
        Me.lbl_CustSupplierInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.lbl_CustSupplierInfo, "lbl_CustSupplierInfo")
        Me.lbl_CustSupplierInfo.Name = "lbl_CustSupplierInfo"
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
        'lbl_PaymentType
        '
        resources.ApplyResources(Me.lbl_PaymentType, "lbl_PaymentType")
        Me.lbl_PaymentType.Name = "lbl_PaymentType"
        '
        'lbl_CustCompNationalNo
        '
        resources.ApplyResources(Me.lbl_CustCompNationalNo, "lbl_CustCompNationalNo")
        Me.lbl_CustCompNationalNo.Name = "lbl_CustCompNationalNo"
        '
        'txtCustSSN
        '
        Me.txtCustSSN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCustSSN, "txtCustSSN")
        Me.txtCustSSN.Name = "txtCustSSN"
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
        'lbl_CustDiscountPer
        '
        resources.ApplyResources(Me.lbl_CustDiscountPer, "lbl_CustDiscountPer")
        Me.lbl_CustDiscountPer.Name = "lbl_CustDiscountPer"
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
        'lbl_CustCreditLimit
        '
        resources.ApplyResources(Me.lbl_CustCreditLimit, "lbl_CustCreditLimit")
        Me.lbl_CustCreditLimit.Name = "lbl_CustCreditLimit"
        '
        'lbl_Notes
        '
        resources.ApplyResources(Me.lbl_Notes, "lbl_Notes")
        Me.lbl_Notes.Name = "lbl_Notes"
        '
        'txtCustEMail
        '
        Me.txtCustEMail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCustEMail, "txtCustEMail")
        Me.txtCustEMail.Name = "txtCustEMail"
        '
        'lbl_Email
        '
        resources.ApplyResources(Me.lbl_Email, "lbl_Email")
        Me.lbl_Email.Name = "lbl_Email"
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
        'lbl_CustPhone
        '
        resources.ApplyResources(Me.lbl_CustPhone, "lbl_CustPhone")
        Me.lbl_CustPhone.Name = "lbl_CustPhone"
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
        'frm_InvoiceCustomer
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frm_InvoiceCustomer"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbPayType As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_PaymentType As System.Windows.Forms.Label
    Friend WithEvents lbl_CustCompNationalNo As System.Windows.Forms.Label
    Friend WithEvents txtCustSSN As System.Windows.Forms.TextBox
    Friend WithEvents txtContactEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtContactMob As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ContactMobile As System.Windows.Forms.Label
    Friend WithEvents lbl_DelegateName As System.Windows.Forms.Label
    Friend WithEvents txtContactName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ContactSSN As System.Windows.Forms.Label
    Friend WithEvents txtContactSSN As System.Windows.Forms.TextBox
    Friend WithEvents cmbCustStatus As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_CustCase As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lbl_CustDiscountPer As System.Windows.Forms.Label
    Friend WithEvents txtDiscount As System.Windows.Forms.TextBox
    Friend WithEvents txtMax As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CustCreditLimit As System.Windows.Forms.Label
    Friend WithEvents lbl_Notes As System.Windows.Forms.Label
    Friend WithEvents TreeCustomer As System.Windows.Forms.TreeView
    Friend WithEvents txtCustEMail As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Email As System.Windows.Forms.Label
    Friend WithEvents txtCustFax As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CustFax As System.Windows.Forms.Label
    Friend WithEvents lbl_CustAddress As System.Windows.Forms.Label
    Friend WithEvents txtCustPhone As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CustPhone As System.Windows.Forms.Label
    Friend WithEvents txtCustAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtCustName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CustName As System.Windows.Forms.Label
    Friend WithEvents lbl_CustNo As System.Windows.Forms.Label
    Friend WithEvents txtCustNo As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ContactEmail As System.Windows.Forms.Label
    Friend WithEvents lbl_CustSupplierInfo As System.Windows.Forms.Label
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents btn_StripNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripUpdate As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ll_CustGroup As System.Windows.Forms.LinkLabel
    Friend WithEvents CB_NeedStamp As System.Windows.Forms.CheckBox
    Friend WithEvents cmbTaxType As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Tax As System.Windows.Forms.Label
    Friend WithEvents btn_StripSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmbCustGrp As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTypePrice As Windows.Forms.ComboBox
    Friend WithEvents lbl_CustSalePrice As Windows.Forms.Label
    Friend WithEvents Btn_Sale As Button
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents txt_D_No As TextBox
    Friend WithEvents Dp_register As DateTimePicker
    Friend WithEvents Cmb_D_Customer As ComboBox
    Friend WithEvents lbl_EndContract As Label
    Friend WithEvents lbl_StartContract As Label
    Friend WithEvents lbl_RegDate As Label
    Friend WithEvents DTP_EndContract As DateTimePicker
    Friend WithEvents lbl_CustDefine As Label
    Friend WithEvents DTP_StartContract As DateTimePicker
End Class
