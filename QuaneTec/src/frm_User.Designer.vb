Partial Class frm_User
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_User))
        Me.miniToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.TreeUser = New System.Windows.Forms.TreeView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lbl_BranchD = New System.Windows.Forms.LinkLabel()
        Me.cmbBranches = New System.Windows.Forms.ComboBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabP_UserInfo = New System.Windows.Forms.TabPage()
        Me.lbl_EndShift = New System.Windows.Forms.Label()
        Me.cmbEndShift = New System.Windows.Forms.ComboBox()
        Me.lbl_ImageName = New System.Windows.Forms.Label()
        Me.cmbPassShow = New System.Windows.Forms.CheckBox()
        Me.tbEmail = New System.Windows.Forms.TextBox()
        Me.lbl_Email = New System.Windows.Forms.Label()
        Me.txtHireDate = New System.Windows.Forms.DateTimePicker()
        Me.lbl_HireDate = New System.Windows.Forms.Label()
        Me.txtBirthDate = New System.Windows.Forms.DateTimePicker()
        Me.lbl_UserBirthDate = New System.Windows.Forms.Label()
        Me.lbl_Address = New System.Windows.Forms.Label()
        Me.tbPhoneNo = New System.Windows.Forms.TextBox()
        Me.tbAddress = New System.Windows.Forms.TextBox()
        Me.lbl_PhoneNo = New System.Windows.Forms.Label()
        Me.UserImage = New System.Windows.Forms.PictureBox()
        Me.BtnLogo = New System.Windows.Forms.Button()
        Me.txtImgPath = New System.Windows.Forms.TextBox()
        Me.lbl_EmpStatus = New System.Windows.Forms.Label()
        Me.lbl_Language = New System.Windows.Forms.Label()
        Me.cmbLang = New System.Windows.Forms.ComboBox()
        Me.RB_NotAvailable = New System.Windows.Forms.RadioButton()
        Me.txtFullName = New System.Windows.Forms.TextBox()
        Me.lbl_EmployeeName = New System.Windows.Forms.Label()
        Me.txtConfirmPW = New System.Windows.Forms.TextBox()
        Me.lbl_ReUserPass = New System.Windows.Forms.Label()
        Me.lbl_EmpType = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.lbl_UserPass = New System.Windows.Forms.Label()
        Me.txtUserName = New System.Windows.Forms.TextBox()
        Me.lbl_UserName = New System.Windows.Forms.Label()
        Me.RB_Available = New System.Windows.Forms.RadioButton()
        Me.cmbUserType = New System.Windows.Forms.ComboBox()
        Me.lbl_UserNo = New System.Windows.Forms.Label()
        Me.txtUserID = New System.Windows.Forms.TextBox()
        Me.TabP_UserPermission = New System.Windows.Forms.TabPage()
        Me.CB_TaxFree = New System.Windows.Forms.CheckBox()
        Me.lbl_Invoices = New System.Windows.Forms.Label()
        Me.txtNoinvoicePrinted = New System.Windows.Forms.TextBox()
        Me.lbl_NoInvoicePrinted = New System.Windows.Forms.Label()
        Me.txtPwdChangeQty = New System.Windows.Forms.TextBox()
        Me.lbl_PwdChangeQty = New System.Windows.Forms.Label()
        Me.txtPWDBtnSplit = New System.Windows.Forms.TextBox()
        Me.lbl_PWDBtnSplit = New System.Windows.Forms.Label()
        Me.txt_CaptnNameColor = New System.Windows.Forms.TextBox()
        Me.txt_BackgrondHold = New System.Windows.Forms.TextBox()
        Me.btn_CaptnNameColor = New System.Windows.Forms.Button()
        Me.lbl_CptnHoldColor = New System.Windows.Forms.Label()
        Me.btn_BackgrondHold = New System.Windows.Forms.Button()
        Me.lbl_TblBackgrondColor = New System.Windows.Forms.Label()
        Me.CB_ShowProducts = New System.Windows.Forms.CheckBox()
        Me.CB_ShowStoreSale = New System.Windows.Forms.CheckBox()
        Me.lbl_ClearItems = New System.Windows.Forms.Label()
        Me.txt_Gift = New System.Windows.Forms.TextBox()
        Me.CB_AllowGift = New System.Windows.Forms.CheckBox()
        Me.CB_ManufacturingQty = New System.Windows.Forms.CheckBox()
        Me.CB_ReceivablesSales = New System.Windows.Forms.CheckBox()
        Me.CB_ChangePermitions = New System.Windows.Forms.CheckBox()
        Me.CB_SalesReports = New System.Windows.Forms.CheckBox()
        Me.lbl_ChangeSalePrice = New System.Windows.Forms.Label()
        Me.CB_GetBackup = New System.Windows.Forms.CheckBox()
        Me.txtClearItems = New System.Windows.Forms.TextBox()
        Me.txtExitFromSalesScreen = New System.Windows.Forms.TextBox()
        Me.lbl_ExitFromSalesScreen = New System.Windows.Forms.Label()
        Me.CB_PasswordsShow = New System.Windows.Forms.CheckBox()
        Me.CB_AddPurchases = New System.Windows.Forms.CheckBox()
        Me.CB_AddReturnPurchases = New System.Windows.Forms.CheckBox()
        Me.CB_AddReceipts = New System.Windows.Forms.CheckBox()
        Me.CB_AddTransfer = New System.Windows.Forms.CheckBox()
        Me.CB_AllowPrintBarcode = New System.Windows.Forms.CheckBox()
        Me.CB_AddIssues = New System.Windows.Forms.CheckBox()
        Me.CB_OnlyReturnProcess = New System.Windows.Forms.CheckBox()
        Me.CB_PrintGiftVoucher = New System.Windows.Forms.CheckBox()
        Me.CB_ChangeTotal = New System.Windows.Forms.CheckBox()
        Me.txtChangeSalePrice = New System.Windows.Forms.TextBox()
        Me.lbl_WastedPassword = New System.Windows.Forms.Label()
        Me.CB_AllowChangeSalePrice = New System.Windows.Forms.CheckBox()
        Me.CB_CreditLimit = New System.Windows.Forms.CheckBox()
        Me.CB_AllowChangPrice = New System.Windows.Forms.CheckBox()
        Me.txtChangePrice = New System.Windows.Forms.TextBox()
        Me.lbl_ChangePrice = New System.Windows.Forms.Label()
        Me.CB_AllowPrintProforma = New System.Windows.Forms.CheckBox()
        Me.txtPrintProforma = New System.Windows.Forms.TextBox()
        Me.lbl_PrintProforma = New System.Windows.Forms.Label()
        Me.CB_AllowAddNewItem = New System.Windows.Forms.CheckBox()
        Me.txtPWAddNewItem = New System.Windows.Forms.TextBox()
        Me.lbl_PWAddNewItem = New System.Windows.Forms.Label()
        Me.CB_AllowReceiptVouchaers = New System.Windows.Forms.CheckBox()
        Me.txtReceiptVouchaers = New System.Windows.Forms.TextBox()
        Me.lbl_Gift = New System.Windows.Forms.Label()
        Me.CB_AllowAddOperation = New System.Windows.Forms.CheckBox()
        Me.CB_AllowDeleteOperation = New System.Windows.Forms.CheckBox()
        Me.CB_AllowEditOperation = New System.Windows.Forms.CheckBox()
        Me.CB_PrintInvoiceCh = New System.Windows.Forms.CheckBox()
        Me.txtPrintInvoice = New System.Windows.Forms.TextBox()
        Me.lbl_PrintInvoice = New System.Windows.Forms.Label()
        Me.CB_AllowWasted = New System.Windows.Forms.CheckBox()
        Me.CB_AllowReturnOperation = New System.Windows.Forms.CheckBox()
        Me.CB_AllowMaxDisCounPer = New System.Windows.Forms.CheckBox()
        Me.CB_AllowSample = New System.Windows.Forms.CheckBox()
        Me.CB_AllowStaffMeal = New System.Windows.Forms.CheckBox()
        Me.CB_AllowOpenCash = New System.Windows.Forms.CheckBox()
        Me.lbl_PassEmpOrder = New System.Windows.Forms.Label()
        Me.txtDeleteItemOfGrid = New System.Windows.Forms.TextBox()
        Me.txtReturnProductPassword = New System.Windows.Forms.TextBox()
        Me.txtWastedPassword = New System.Windows.Forms.TextBox()
        Me.txtOpenCashPassword = New System.Windows.Forms.TextBox()
        Me.txtMaxDisCoun_Per = New System.Windows.Forms.TextBox()
        Me.txtSamplePassword = New System.Windows.Forms.TextBox()
        Me.txtStaffMealPassword = New System.Windows.Forms.TextBox()
        Me.lbl_ReceiptVouchaers = New System.Windows.Forms.Label()
        Me.lbl_PassReturnItem = New System.Windows.Forms.Label()
        Me.lbl_DeleteItemOfGrid = New System.Windows.Forms.Label()
        Me.lbl_PassOpenCash = New System.Windows.Forms.Label()
        Me.lbl_MaxDiscountPer = New System.Windows.Forms.Label()
        Me.lbl_PassSample = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btn_StripNew = New System.Windows.Forms.ToolStripButton()
        Me.btn_StripUpdate = New System.Windows.Forms.ToolStripButton()
        Me.btn_StripDelete = New System.Windows.Forms.ToolStripButton()
        Me.btn_StripSave = New System.Windows.Forms.ToolStripButton()
        Me.btn_StripRefresh = New System.Windows.Forms.ToolStripButton()
        Me.btn_Keyboard1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripExit = New System.Windows.Forms.ToolStripButton()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabP_UserInfo.SuspendLayout()
        CType(Me.UserImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabP_UserPermission.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'miniToolStrip
        '
        Me.miniToolStrip.CanOverflow = False
        Me.miniToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.miniToolStrip.ImageScalingSize = New System.Drawing.Size(20, 20)
        resources.ApplyResources(Me.miniToolStrip, "miniToolStrip")
        Me.miniToolStrip.Name = "miniToolStrip"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        resources.ApplyResources(Me.ToolStripSeparator8, "ToolStripSeparator8")
        '
        'TreeUser
        '
        resources.ApplyResources(Me.TreeUser, "TreeUser")
        Me.TreeUser.ImageKey = My.Resources.ArResources.EmpType
        Me.TreeUser.Name = "TreeUser"
        Me.TreeUser.SelectedImageKey = My.Resources.ArResources.EmpType
        Me.TreeUser.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.GroupBox1.Controls.Add(Me.lbl_BranchD)
        Me.GroupBox1.Controls.Add(Me.cmbBranches)
        Me.GroupBox1.Controls.Add(Me.TreeUser)
        Me.GroupBox1.Controls.Add(Me.TabControl1)
        Me.GroupBox1.Controls.Add(Me.ToolStrip1)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'lbl_BranchD
        '
        resources.ApplyResources(Me.lbl_BranchD, "lbl_BranchD")
        Me.lbl_BranchD.BackColor = System.Drawing.Color.Transparent
        Me.lbl_BranchD.ImageKey = My.Resources.EnResources.CreditLimit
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
        'TabControl1
        '
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        ' The tab pages name an image key; Mono looks the key up in the tab control's image list, so it needs one.
        Me.TabControl1.ImageList = New System.Windows.Forms.ImageList()
        Me.TabControl1.Controls.Add(Me.TabP_UserInfo)
        Me.TabControl1.Controls.Add(Me.TabP_UserPermission)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        '
        'TabP_UserInfo
        '
        Me.TabP_UserInfo.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TabP_UserInfo.Controls.Add(Me.lbl_EndShift)
        Me.TabP_UserInfo.Controls.Add(Me.cmbEndShift)
        Me.TabP_UserInfo.Controls.Add(Me.lbl_ImageName)
        Me.TabP_UserInfo.Controls.Add(Me.cmbPassShow)
        Me.TabP_UserInfo.Controls.Add(Me.tbEmail)
        Me.TabP_UserInfo.Controls.Add(Me.lbl_Email)
        Me.TabP_UserInfo.Controls.Add(Me.txtHireDate)
        Me.TabP_UserInfo.Controls.Add(Me.lbl_HireDate)
        Me.TabP_UserInfo.Controls.Add(Me.txtBirthDate)
        Me.TabP_UserInfo.Controls.Add(Me.lbl_UserBirthDate)
        Me.TabP_UserInfo.Controls.Add(Me.lbl_Address)
        Me.TabP_UserInfo.Controls.Add(Me.tbPhoneNo)
        Me.TabP_UserInfo.Controls.Add(Me.tbAddress)
        Me.TabP_UserInfo.Controls.Add(Me.lbl_PhoneNo)
        Me.TabP_UserInfo.Controls.Add(Me.UserImage)
        Me.TabP_UserInfo.Controls.Add(Me.BtnLogo)
        Me.TabP_UserInfo.Controls.Add(Me.txtImgPath)
        Me.TabP_UserInfo.Controls.Add(Me.lbl_EmpStatus)
        Me.TabP_UserInfo.Controls.Add(Me.lbl_Language)
        Me.TabP_UserInfo.Controls.Add(Me.cmbLang)
        Me.TabP_UserInfo.Controls.Add(Me.RB_NotAvailable)
        Me.TabP_UserInfo.Controls.Add(Me.txtFullName)
        Me.TabP_UserInfo.Controls.Add(Me.lbl_EmployeeName)
        Me.TabP_UserInfo.Controls.Add(Me.txtConfirmPW)
        Me.TabP_UserInfo.Controls.Add(Me.lbl_ReUserPass)
        Me.TabP_UserInfo.Controls.Add(Me.lbl_EmpType)
        Me.TabP_UserInfo.Controls.Add(Me.txtPassword)
        Me.TabP_UserInfo.Controls.Add(Me.lbl_UserPass)
        Me.TabP_UserInfo.Controls.Add(Me.txtUserName)
        Me.TabP_UserInfo.Controls.Add(Me.lbl_UserName)
        Me.TabP_UserInfo.Controls.Add(Me.RB_Available)
        Me.TabP_UserInfo.Controls.Add(Me.cmbUserType)
        Me.TabP_UserInfo.Controls.Add(Me.lbl_UserNo)
        Me.TabP_UserInfo.Controls.Add(Me.txtUserID)
        Me.TabP_UserInfo.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.TabP_UserInfo, "TabP_UserInfo")
        Me.TabP_UserInfo.Name = "TabP_UserInfo"
        Me.TabP_UserInfo.ToolTipText = My.Resources.ArResources.EmpType
        '
        'lbl_EndShift
        '
        Me.lbl_EndShift.ForeColor = System.Drawing.Color.Black
        Me.lbl_EndShift.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.lbl_EndShift, "lbl_EndShift")
        Me.lbl_EndShift.Name = "lbl_EndShift"
        '
        'cmbEndShift
        '
        Me.cmbEndShift.FormattingEnabled = True
        Me.cmbEndShift.Items.AddRange(New Object() {resources.GetString("cmbEndShift.Items"), resources.GetString("cmbEndShift.Items1")})
        resources.ApplyResources(Me.cmbEndShift, "cmbEndShift")
        Me.cmbEndShift.Name = "cmbEndShift"
        '
        'lbl_ImageName
        '
        Me.lbl_ImageName.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.lbl_ImageName, "lbl_ImageName")
        Me.lbl_ImageName.Name = "lbl_ImageName"
        '
        'cmbPassShow
        '
        resources.ApplyResources(Me.cmbPassShow, "cmbPassShow")
        Me.cmbPassShow.ImageKey = My.Resources.ArResources.EmpType
        Me.cmbPassShow.Name = "cmbPassShow"
        Me.cmbPassShow.UseVisualStyleBackColor = True
        '
        'tbEmail
        '
        resources.ApplyResources(Me.tbEmail, "tbEmail")
        Me.tbEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbEmail.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbEmail.Name = "tbEmail"
        '
        'lbl_Email
        '
        resources.ApplyResources(Me.lbl_Email, "lbl_Email")
        Me.lbl_Email.ImageKey = My.Resources.ArResources.EmpType
        Me.lbl_Email.Name = "lbl_Email"
        '
        'txtHireDate
        '
        resources.ApplyResources(Me.txtHireDate, "txtHireDate")
        Me.txtHireDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtHireDate.MaxDate = System.Windows.Forms.DateTimePicker.MaximumDateTime
        Me.txtHireDate.Name = "txtHireDate"
        Me.txtHireDate.Value = New Date(2012, 7, 16, 0, 0, 0, 0)
        '
        'lbl_HireDate
        '
        resources.ApplyResources(Me.lbl_HireDate, "lbl_HireDate")
        Me.lbl_HireDate.ImageKey = My.Resources.ArResources.EmpType
        Me.lbl_HireDate.Name = "lbl_HireDate"
        '
        'txtBirthDate
        '
        resources.ApplyResources(Me.txtBirthDate, "txtBirthDate")
        Me.txtBirthDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtBirthDate.Name = "txtBirthDate"
        '
        'lbl_UserBirthDate
        '
        resources.ApplyResources(Me.lbl_UserBirthDate, "lbl_UserBirthDate")
        Me.lbl_UserBirthDate.ImageKey = My.Resources.ArResources.EmpType
        Me.lbl_UserBirthDate.Name = "lbl_UserBirthDate"
        '
        'lbl_Address
        '
        resources.ApplyResources(Me.lbl_Address, "lbl_Address")
        Me.lbl_Address.ImageKey = My.Resources.ArResources.EmpType
        Me.lbl_Address.Name = "lbl_Address"
        '
        'tbPhoneNo
        '
        resources.ApplyResources(Me.tbPhoneNo, "tbPhoneNo")
        Me.tbPhoneNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbPhoneNo.Name = "tbPhoneNo"
        '
        'tbAddress
        '
        resources.ApplyResources(Me.tbAddress, "tbAddress")
        Me.tbAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbAddress.Name = "tbAddress"
        '
        'lbl_PhoneNo
        '
        resources.ApplyResources(Me.lbl_PhoneNo, "lbl_PhoneNo")
        Me.lbl_PhoneNo.ImageKey = My.Resources.ArResources.EmpType
        Me.lbl_PhoneNo.Name = "lbl_PhoneNo"
        '
        'UserImage
        '
        resources.ApplyResources(Me.UserImage, "UserImage")
        Me.UserImage.Name = "UserImage"
        Me.UserImage.TabStop = False
        '
        'BtnLogo
        '
        resources.ApplyResources(Me.BtnLogo, "BtnLogo")
        Me.BtnLogo.ImageKey = My.Resources.ArResources.EmpType
        Me.BtnLogo.Name = "BtnLogo"
        Me.BtnLogo.UseVisualStyleBackColor = True
        '
        'txtImgPath
        '
        Me.txtImgPath.BackColor = System.Drawing.Color.Azure
        Me.txtImgPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtImgPath, "txtImgPath")
        Me.txtImgPath.Name = "txtImgPath"
        Me.txtImgPath.ReadOnly = True
        Me.txtImgPath.TabStop = False
        '
        'lbl_EmpStatus
        '
        resources.ApplyResources(Me.lbl_EmpStatus, "lbl_EmpStatus")
        Me.lbl_EmpStatus.ImageKey = My.Resources.ArResources.EmpType
        Me.lbl_EmpStatus.Name = "lbl_EmpStatus"
        '
        'lbl_Language
        '
        resources.ApplyResources(Me.lbl_Language, "lbl_Language")
        Me.lbl_Language.ForeColor = System.Drawing.Color.Black
        Me.lbl_Language.ImageKey = My.Resources.ArResources.EmpType
        Me.lbl_Language.Name = "lbl_Language"
        '
        'cmbLang
        '
        resources.ApplyResources(Me.cmbLang, "cmbLang")
        Me.cmbLang.FormattingEnabled = True
        Me.cmbLang.Name = "cmbLang"
        '
        'RB_NotAvailable
        '
        resources.ApplyResources(Me.RB_NotAvailable, "RB_NotAvailable")
        Me.RB_NotAvailable.ImageKey = My.Resources.ArResources.EmpType
        Me.RB_NotAvailable.Name = "RB_NotAvailable"
        Me.RB_NotAvailable.UseVisualStyleBackColor = True
        '
        'txtFullName
        '
        resources.ApplyResources(Me.txtFullName, "txtFullName")
        Me.txtFullName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFullName.Name = "txtFullName"
        '
        'lbl_EmployeeName
        '
        resources.ApplyResources(Me.lbl_EmployeeName, "lbl_EmployeeName")
        Me.lbl_EmployeeName.ImageKey = My.Resources.ArResources.EmpType
        Me.lbl_EmployeeName.Name = "lbl_EmployeeName"
        '
        'txtConfirmPW
        '
        resources.ApplyResources(Me.txtConfirmPW, "txtConfirmPW")
        Me.txtConfirmPW.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtConfirmPW.Name = "txtConfirmPW"
        '
        'lbl_ReUserPass
        '
        resources.ApplyResources(Me.lbl_ReUserPass, "lbl_ReUserPass")
        Me.lbl_ReUserPass.ImageKey = My.Resources.ArResources.EmpType
        Me.lbl_ReUserPass.Name = "lbl_ReUserPass"
        '
        'lbl_EmpType
        '
        resources.ApplyResources(Me.lbl_EmpType, "lbl_EmpType")
        Me.lbl_EmpType.ImageKey = My.Resources.ArResources.EmpType
        Me.lbl_EmpType.Name = "lbl_EmpType"
        '
        'txtPassword
        '
        resources.ApplyResources(Me.txtPassword, "txtPassword")
        Me.txtPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPassword.Name = "txtPassword"
        '
        'lbl_UserPass
        '
        resources.ApplyResources(Me.lbl_UserPass, "lbl_UserPass")
        Me.lbl_UserPass.ImageKey = My.Resources.ArResources.EmpType
        Me.lbl_UserPass.Name = "lbl_UserPass"
        '
        'txtUserName
        '
        resources.ApplyResources(Me.txtUserName, "txtUserName")
        Me.txtUserName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUserName.Name = "txtUserName"
        '
        'lbl_UserName
        '
        resources.ApplyResources(Me.lbl_UserName, "lbl_UserName")
        Me.lbl_UserName.ImageKey = My.Resources.ArResources.EmpType
        Me.lbl_UserName.Name = "lbl_UserName"
        '
        'RB_Available
        '
        resources.ApplyResources(Me.RB_Available, "RB_Available")
        Me.RB_Available.Checked = True
        Me.RB_Available.ImageKey = My.Resources.ArResources.EmpType
        Me.RB_Available.Name = "RB_Available"
        Me.RB_Available.TabStop = True
        Me.RB_Available.UseVisualStyleBackColor = True
        '
        'cmbUserType
        '
        resources.ApplyResources(Me.cmbUserType, "cmbUserType")
        Me.cmbUserType.FormattingEnabled = True
        Me.cmbUserType.Name = "cmbUserType"
        '
        'lbl_UserNo
        '
        resources.ApplyResources(Me.lbl_UserNo, "lbl_UserNo")
        Me.lbl_UserNo.ImageKey = My.Resources.ArResources.EmpType
        Me.lbl_UserNo.Name = "lbl_UserNo"
        '
        'txtUserID
        '
        resources.ApplyResources(Me.txtUserID, "txtUserID")
        Me.txtUserID.BackColor = System.Drawing.Color.Azure
        Me.txtUserID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.ReadOnly = True
        Me.txtUserID.TabStop = False
        '
        'TabP_UserPermission
        '
        Me.TabP_UserPermission.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TabP_UserPermission.Controls.Add(Me.CB_TaxFree)
        Me.TabP_UserPermission.Controls.Add(Me.lbl_Invoices)
        Me.TabP_UserPermission.Controls.Add(Me.txtNoinvoicePrinted)
        Me.TabP_UserPermission.Controls.Add(Me.lbl_NoInvoicePrinted)
        Me.TabP_UserPermission.Controls.Add(Me.txtPwdChangeQty)
        Me.TabP_UserPermission.Controls.Add(Me.lbl_PwdChangeQty)
        Me.TabP_UserPermission.Controls.Add(Me.txtPWDBtnSplit)
        Me.TabP_UserPermission.Controls.Add(Me.lbl_PWDBtnSplit)
        Me.TabP_UserPermission.Controls.Add(Me.txt_CaptnNameColor)
        Me.TabP_UserPermission.Controls.Add(Me.txt_BackgrondHold)
        Me.TabP_UserPermission.Controls.Add(Me.btn_CaptnNameColor)
        Me.TabP_UserPermission.Controls.Add(Me.lbl_CptnHoldColor)
        Me.TabP_UserPermission.Controls.Add(Me.btn_BackgrondHold)
        Me.TabP_UserPermission.Controls.Add(Me.lbl_TblBackgrondColor)
        Me.TabP_UserPermission.Controls.Add(Me.CB_ShowProducts)
        Me.TabP_UserPermission.Controls.Add(Me.CB_ShowStoreSale)
        Me.TabP_UserPermission.Controls.Add(Me.lbl_ClearItems)
        Me.TabP_UserPermission.Controls.Add(Me.txt_Gift)
        Me.TabP_UserPermission.Controls.Add(Me.CB_AllowGift)
        Me.TabP_UserPermission.Controls.Add(Me.CB_ManufacturingQty)
        Me.TabP_UserPermission.Controls.Add(Me.CB_ReceivablesSales)
        Me.TabP_UserPermission.Controls.Add(Me.CB_ChangePermitions)
        Me.TabP_UserPermission.Controls.Add(Me.CB_SalesReports)
        Me.TabP_UserPermission.Controls.Add(Me.lbl_ChangeSalePrice)
        Me.TabP_UserPermission.Controls.Add(Me.CB_GetBackup)
        Me.TabP_UserPermission.Controls.Add(Me.txtClearItems)
        Me.TabP_UserPermission.Controls.Add(Me.txtExitFromSalesScreen)
        Me.TabP_UserPermission.Controls.Add(Me.lbl_ExitFromSalesScreen)
        Me.TabP_UserPermission.Controls.Add(Me.CB_PasswordsShow)
        Me.TabP_UserPermission.Controls.Add(Me.CB_AddPurchases)
        Me.TabP_UserPermission.Controls.Add(Me.CB_AddReturnPurchases)
        Me.TabP_UserPermission.Controls.Add(Me.CB_AddReceipts)
        Me.TabP_UserPermission.Controls.Add(Me.CB_AddTransfer)
        Me.TabP_UserPermission.Controls.Add(Me.CB_AllowPrintBarcode)
        Me.TabP_UserPermission.Controls.Add(Me.CB_AddIssues)
        Me.TabP_UserPermission.Controls.Add(Me.CB_OnlyReturnProcess)
        Me.TabP_UserPermission.Controls.Add(Me.CB_PrintGiftVoucher)
        Me.TabP_UserPermission.Controls.Add(Me.CB_ChangeTotal)
        Me.TabP_UserPermission.Controls.Add(Me.txtChangeSalePrice)
        Me.TabP_UserPermission.Controls.Add(Me.lbl_WastedPassword)
        Me.TabP_UserPermission.Controls.Add(Me.CB_AllowChangeSalePrice)
        Me.TabP_UserPermission.Controls.Add(Me.CB_CreditLimit)
        Me.TabP_UserPermission.Controls.Add(Me.CB_AllowChangPrice)
        Me.TabP_UserPermission.Controls.Add(Me.txtChangePrice)
        Me.TabP_UserPermission.Controls.Add(Me.lbl_ChangePrice)
        Me.TabP_UserPermission.Controls.Add(Me.CB_AllowPrintProforma)
        Me.TabP_UserPermission.Controls.Add(Me.txtPrintProforma)
        Me.TabP_UserPermission.Controls.Add(Me.lbl_PrintProforma)
        Me.TabP_UserPermission.Controls.Add(Me.CB_AllowAddNewItem)
        Me.TabP_UserPermission.Controls.Add(Me.txtPWAddNewItem)
        Me.TabP_UserPermission.Controls.Add(Me.lbl_PWAddNewItem)
        Me.TabP_UserPermission.Controls.Add(Me.CB_AllowReceiptVouchaers)
        Me.TabP_UserPermission.Controls.Add(Me.txtReceiptVouchaers)
        Me.TabP_UserPermission.Controls.Add(Me.lbl_Gift)
        Me.TabP_UserPermission.Controls.Add(Me.CB_AllowAddOperation)
        Me.TabP_UserPermission.Controls.Add(Me.CB_AllowDeleteOperation)
        Me.TabP_UserPermission.Controls.Add(Me.CB_AllowEditOperation)
        Me.TabP_UserPermission.Controls.Add(Me.CB_PrintInvoiceCh)
        Me.TabP_UserPermission.Controls.Add(Me.txtPrintInvoice)
        Me.TabP_UserPermission.Controls.Add(Me.lbl_PrintInvoice)
        Me.TabP_UserPermission.Controls.Add(Me.CB_AllowWasted)
        Me.TabP_UserPermission.Controls.Add(Me.CB_AllowReturnOperation)
        Me.TabP_UserPermission.Controls.Add(Me.CB_AllowMaxDisCounPer)
        Me.TabP_UserPermission.Controls.Add(Me.CB_AllowSample)
        Me.TabP_UserPermission.Controls.Add(Me.CB_AllowStaffMeal)
        Me.TabP_UserPermission.Controls.Add(Me.CB_AllowOpenCash)
        Me.TabP_UserPermission.Controls.Add(Me.lbl_PassEmpOrder)
        Me.TabP_UserPermission.Controls.Add(Me.txtDeleteItemOfGrid)
        Me.TabP_UserPermission.Controls.Add(Me.txtReturnProductPassword)
        Me.TabP_UserPermission.Controls.Add(Me.txtWastedPassword)
        Me.TabP_UserPermission.Controls.Add(Me.txtOpenCashPassword)
        Me.TabP_UserPermission.Controls.Add(Me.txtMaxDisCoun_Per)
        Me.TabP_UserPermission.Controls.Add(Me.txtSamplePassword)
        Me.TabP_UserPermission.Controls.Add(Me.txtStaffMealPassword)
        Me.TabP_UserPermission.Controls.Add(Me.lbl_ReceiptVouchaers)
        Me.TabP_UserPermission.Controls.Add(Me.lbl_PassReturnItem)
        Me.TabP_UserPermission.Controls.Add(Me.lbl_DeleteItemOfGrid)
        Me.TabP_UserPermission.Controls.Add(Me.lbl_PassOpenCash)
        Me.TabP_UserPermission.Controls.Add(Me.lbl_MaxDiscountPer)
        Me.TabP_UserPermission.Controls.Add(Me.lbl_PassSample)
        Me.TabP_UserPermission.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.TabP_UserPermission, "TabP_UserPermission")
        Me.TabP_UserPermission.Name = "TabP_UserPermission"
        Me.TabP_UserPermission.ToolTipText = My.Resources.ArResources.EmpType
        '
        'CB_TaxFree
        '
        resources.ApplyResources(Me.CB_TaxFree, "CB_TaxFree")
        Me.CB_TaxFree.Name = "CB_TaxFree"
        Me.CB_TaxFree.UseVisualStyleBackColor = True
        '
        'lbl_Invoices
        '
        resources.ApplyResources(Me.lbl_Invoices, "lbl_Invoices")
        Me.lbl_Invoices.Name = "lbl_Invoices"
        '
        'txtNoinvoicePrinted
        '
        resources.ApplyResources(Me.txtNoinvoicePrinted, "txtNoinvoicePrinted")
        Me.txtNoinvoicePrinted.Name = "txtNoinvoicePrinted"
        '
        'lbl_NoInvoicePrinted
        '
        Me.lbl_NoInvoicePrinted.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.lbl_NoInvoicePrinted, "lbl_NoInvoicePrinted")
        Me.lbl_NoInvoicePrinted.Name = "lbl_NoInvoicePrinted"
        '
        'txtPwdChangeQty
        '
        resources.ApplyResources(Me.txtPwdChangeQty, "txtPwdChangeQty")
        Me.txtPwdChangeQty.Name = "txtPwdChangeQty"
        '
        'lbl_PwdChangeQty
        '
        Me.lbl_PwdChangeQty.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.lbl_PwdChangeQty, "lbl_PwdChangeQty")
        Me.lbl_PwdChangeQty.Name = "lbl_PwdChangeQty"
        '
        'txtPWDBtnSplit
        '
        resources.ApplyResources(Me.txtPWDBtnSplit, "txtPWDBtnSplit")
        Me.txtPWDBtnSplit.Name = "txtPWDBtnSplit"
        '
        'lbl_PWDBtnSplit
        '
        resources.ApplyResources(Me.lbl_PWDBtnSplit, "lbl_PWDBtnSplit")
        Me.lbl_PWDBtnSplit.ImageKey = My.Resources.ArResources.EmpType
        Me.lbl_PWDBtnSplit.Name = "lbl_PWDBtnSplit"
        '
        'txt_CaptnNameColor
        '
        resources.ApplyResources(Me.txt_CaptnNameColor, "txt_CaptnNameColor")
        Me.txt_CaptnNameColor.Name = "txt_CaptnNameColor"
        '
        'txt_BackgrondHold
        '
        resources.ApplyResources(Me.txt_BackgrondHold, "txt_BackgrondHold")
        Me.txt_BackgrondHold.Name = "txt_BackgrondHold"
        '
        'btn_CaptnNameColor
        '
        resources.ApplyResources(Me.btn_CaptnNameColor, "btn_CaptnNameColor")
        Me.btn_CaptnNameColor.ImageKey = My.Resources.ArResources.EmpType
        Me.btn_CaptnNameColor.Name = "btn_CaptnNameColor"
        Me.btn_CaptnNameColor.UseVisualStyleBackColor = True
        '
        'lbl_CptnHoldColor
        '
        resources.ApplyResources(Me.lbl_CptnHoldColor, "lbl_CptnHoldColor")
        Me.lbl_CptnHoldColor.ForeColor = System.Drawing.Color.Black
        Me.lbl_CptnHoldColor.ImageKey = My.Resources.ArResources.EmpType
        Me.lbl_CptnHoldColor.Name = "lbl_CptnHoldColor"
        '
        'btn_BackgrondHold
        '
        resources.ApplyResources(Me.btn_BackgrondHold, "btn_BackgrondHold")
        Me.btn_BackgrondHold.ImageKey = My.Resources.ArResources.EmpType
        Me.btn_BackgrondHold.Name = "btn_BackgrondHold"
        Me.btn_BackgrondHold.UseVisualStyleBackColor = True
        '
        'lbl_TblBackgrondColor
        '
        resources.ApplyResources(Me.lbl_TblBackgrondColor, "lbl_TblBackgrondColor")
        Me.lbl_TblBackgrondColor.ForeColor = System.Drawing.Color.Black
        Me.lbl_TblBackgrondColor.ImageKey = My.Resources.ArResources.EmpType
        Me.lbl_TblBackgrondColor.Name = "lbl_TblBackgrondColor"
        '
        'CB_ShowProducts
        '
        resources.ApplyResources(Me.CB_ShowProducts, "CB_ShowProducts")
        Me.CB_ShowProducts.Name = "CB_ShowProducts"
        Me.CB_ShowProducts.UseVisualStyleBackColor = True
        '
        'CB_ShowStoreSale
        '
        resources.ApplyResources(Me.CB_ShowStoreSale, "CB_ShowStoreSale")
        Me.CB_ShowStoreSale.Name = "CB_ShowStoreSale"
        Me.CB_ShowStoreSale.UseVisualStyleBackColor = True
        '
        'lbl_ClearItems
        '
        Me.lbl_ClearItems.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.lbl_ClearItems, "lbl_ClearItems")
        Me.lbl_ClearItems.Name = "lbl_ClearItems"
        '
        'txt_Gift
        '
        resources.ApplyResources(Me.txt_Gift, "txt_Gift")
        Me.txt_Gift.Name = "txt_Gift"
        '
        'CB_AllowGift
        '
        Me.CB_AllowGift.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.CB_AllowGift, "CB_AllowGift")
        Me.CB_AllowGift.Name = "CB_AllowGift"
        Me.CB_AllowGift.UseVisualStyleBackColor = True
        '
        'CB_ManufacturingQty
        '
        Me.CB_ManufacturingQty.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.CB_ManufacturingQty, "CB_ManufacturingQty")
        Me.CB_ManufacturingQty.Name = "CB_ManufacturingQty"
        Me.CB_ManufacturingQty.UseVisualStyleBackColor = True
        '
        'CB_ReceivablesSales
        '
        Me.CB_ReceivablesSales.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.CB_ReceivablesSales, "CB_ReceivablesSales")
        Me.CB_ReceivablesSales.Name = "CB_ReceivablesSales"
        Me.CB_ReceivablesSales.UseVisualStyleBackColor = True
        '
        'CB_ChangePermitions
        '
        Me.CB_ChangePermitions.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.CB_ChangePermitions, "CB_ChangePermitions")
        Me.CB_ChangePermitions.Name = "CB_ChangePermitions"
        Me.CB_ChangePermitions.UseVisualStyleBackColor = True
        '
        'CB_SalesReports
        '
        Me.CB_SalesReports.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.CB_SalesReports, "CB_SalesReports")
        Me.CB_SalesReports.Name = "CB_SalesReports"
        Me.CB_SalesReports.UseVisualStyleBackColor = True
        '
        'lbl_ChangeSalePrice
        '
        Me.lbl_ChangeSalePrice.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.lbl_ChangeSalePrice, "lbl_ChangeSalePrice")
        Me.lbl_ChangeSalePrice.Name = "lbl_ChangeSalePrice"
        '
        'CB_GetBackup
        '
        Me.CB_GetBackup.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.CB_GetBackup, "CB_GetBackup")
        Me.CB_GetBackup.Name = "CB_GetBackup"
        Me.CB_GetBackup.UseVisualStyleBackColor = True
        '
        'txtClearItems
        '
        resources.ApplyResources(Me.txtClearItems, "txtClearItems")
        Me.txtClearItems.Name = "txtClearItems"
        '
        'txtExitFromSalesScreen
        '
        resources.ApplyResources(Me.txtExitFromSalesScreen, "txtExitFromSalesScreen")
        Me.txtExitFromSalesScreen.Name = "txtExitFromSalesScreen"
        '
        'lbl_ExitFromSalesScreen
        '
        Me.lbl_ExitFromSalesScreen.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.lbl_ExitFromSalesScreen, "lbl_ExitFromSalesScreen")
        Me.lbl_ExitFromSalesScreen.Name = "lbl_ExitFromSalesScreen"
        '
        'CB_PasswordsShow
        '
        Me.CB_PasswordsShow.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.CB_PasswordsShow, "CB_PasswordsShow")
        Me.CB_PasswordsShow.Name = "CB_PasswordsShow"
        Me.CB_PasswordsShow.UseVisualStyleBackColor = True
        '
        'CB_AddPurchases
        '
        Me.CB_AddPurchases.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.CB_AddPurchases, "CB_AddPurchases")
        Me.CB_AddPurchases.Name = "CB_AddPurchases"
        Me.CB_AddPurchases.UseVisualStyleBackColor = True
        '
        'CB_AddReturnPurchases
        '
        Me.CB_AddReturnPurchases.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.CB_AddReturnPurchases, "CB_AddReturnPurchases")
        Me.CB_AddReturnPurchases.Name = "CB_AddReturnPurchases"
        Me.CB_AddReturnPurchases.UseVisualStyleBackColor = True
        '
        'CB_AddReceipts
        '
        Me.CB_AddReceipts.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.CB_AddReceipts, "CB_AddReceipts")
        Me.CB_AddReceipts.Name = "CB_AddReceipts"
        Me.CB_AddReceipts.UseVisualStyleBackColor = True
        '
        'CB_AddTransfer
        '
        Me.CB_AddTransfer.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.CB_AddTransfer, "CB_AddTransfer")
        Me.CB_AddTransfer.Name = "CB_AddTransfer"
        Me.CB_AddTransfer.UseVisualStyleBackColor = True
        '
        'CB_AllowPrintBarcode
        '
        Me.CB_AllowPrintBarcode.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.CB_AllowPrintBarcode, "CB_AllowPrintBarcode")
        Me.CB_AllowPrintBarcode.Name = "CB_AllowPrintBarcode"
        Me.CB_AllowPrintBarcode.UseVisualStyleBackColor = True
        '
        'CB_AddIssues
        '
        Me.CB_AddIssues.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.CB_AddIssues, "CB_AddIssues")
        Me.CB_AddIssues.Name = "CB_AddIssues"
        Me.CB_AddIssues.UseVisualStyleBackColor = True
        '
        'CB_OnlyReturnProcess
        '
        resources.ApplyResources(Me.CB_OnlyReturnProcess, "CB_OnlyReturnProcess")
        Me.CB_OnlyReturnProcess.ImageKey = My.Resources.ArResources.EmpType
        Me.CB_OnlyReturnProcess.Name = "CB_OnlyReturnProcess"
        Me.CB_OnlyReturnProcess.UseVisualStyleBackColor = True
        '
        'CB_PrintGiftVoucher
        '
        Me.CB_PrintGiftVoucher.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.CB_PrintGiftVoucher, "CB_PrintGiftVoucher")
        Me.CB_PrintGiftVoucher.Name = "CB_PrintGiftVoucher"
        Me.CB_PrintGiftVoucher.UseVisualStyleBackColor = True
        '
        'CB_ChangeTotal
        '
        Me.CB_ChangeTotal.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.CB_ChangeTotal, "CB_ChangeTotal")
        Me.CB_ChangeTotal.Name = "CB_ChangeTotal"
        Me.CB_ChangeTotal.UseVisualStyleBackColor = True
        '
        'txtChangeSalePrice
        '
        resources.ApplyResources(Me.txtChangeSalePrice, "txtChangeSalePrice")
        Me.txtChangeSalePrice.Name = "txtChangeSalePrice"
        Me.txtChangeSalePrice.UseSystemPasswordChar = True
        '
        'lbl_WastedPassword
        '
        Me.lbl_WastedPassword.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.lbl_WastedPassword, "lbl_WastedPassword")
        Me.lbl_WastedPassword.Name = "lbl_WastedPassword"
        '
        'CB_AllowChangeSalePrice
        '
        Me.CB_AllowChangeSalePrice.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.CB_AllowChangeSalePrice, "CB_AllowChangeSalePrice")
        Me.CB_AllowChangeSalePrice.Name = "CB_AllowChangeSalePrice"
        Me.CB_AllowChangeSalePrice.UseVisualStyleBackColor = True
        '
        'CB_CreditLimit
        '
        Me.CB_CreditLimit.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.CB_CreditLimit, "CB_CreditLimit")
        Me.CB_CreditLimit.Name = "CB_CreditLimit"
        Me.CB_CreditLimit.UseVisualStyleBackColor = True
        '
        'CB_AllowChangPrice
        '
        resources.ApplyResources(Me.CB_AllowChangPrice, "CB_AllowChangPrice")
        Me.CB_AllowChangPrice.ImageKey = My.Resources.ArResources.EmpType
        Me.CB_AllowChangPrice.Name = "CB_AllowChangPrice"
        Me.CB_AllowChangPrice.UseVisualStyleBackColor = True
        '
        'txtChangePrice
        '
        resources.ApplyResources(Me.txtChangePrice, "txtChangePrice")
        Me.txtChangePrice.Name = "txtChangePrice"
        '
        'lbl_ChangePrice
        '
        Me.lbl_ChangePrice.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.lbl_ChangePrice, "lbl_ChangePrice")
        Me.lbl_ChangePrice.Name = "lbl_ChangePrice"
        '
        'CB_AllowPrintProforma
        '
        Me.CB_AllowPrintProforma.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.CB_AllowPrintProforma, "CB_AllowPrintProforma")
        Me.CB_AllowPrintProforma.Name = "CB_AllowPrintProforma"
        Me.CB_AllowPrintProforma.UseVisualStyleBackColor = True
        '
        'txtPrintProforma
        '
        resources.ApplyResources(Me.txtPrintProforma, "txtPrintProforma")
        Me.txtPrintProforma.Name = "txtPrintProforma"
        '
        'lbl_PrintProforma
        '
        Me.lbl_PrintProforma.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.lbl_PrintProforma, "lbl_PrintProforma")
        Me.lbl_PrintProforma.Name = "lbl_PrintProforma"
        '
        'CB_AllowAddNewItem
        '
        Me.CB_AllowAddNewItem.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.CB_AllowAddNewItem, "CB_AllowAddNewItem")
        Me.CB_AllowAddNewItem.Name = "CB_AllowAddNewItem"
        Me.CB_AllowAddNewItem.UseVisualStyleBackColor = True
        '
        'txtPWAddNewItem
        '
        resources.ApplyResources(Me.txtPWAddNewItem, "txtPWAddNewItem")
        Me.txtPWAddNewItem.Name = "txtPWAddNewItem"
        '
        'lbl_PWAddNewItem
        '
        Me.lbl_PWAddNewItem.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.lbl_PWAddNewItem, "lbl_PWAddNewItem")
        Me.lbl_PWAddNewItem.Name = "lbl_PWAddNewItem"
        '
        'CB_AllowReceiptVouchaers
        '
        Me.CB_AllowReceiptVouchaers.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.CB_AllowReceiptVouchaers, "CB_AllowReceiptVouchaers")
        Me.CB_AllowReceiptVouchaers.Name = "CB_AllowReceiptVouchaers"
        Me.CB_AllowReceiptVouchaers.UseVisualStyleBackColor = True
        '
        'txtReceiptVouchaers
        '
        resources.ApplyResources(Me.txtReceiptVouchaers, "txtReceiptVouchaers")
        Me.txtReceiptVouchaers.Name = "txtReceiptVouchaers"
        '
        'lbl_Gift
        '
        Me.lbl_Gift.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.lbl_Gift, "lbl_Gift")
        Me.lbl_Gift.Name = "lbl_Gift"
        '
        'CB_AllowAddOperation
        '
        Me.CB_AllowAddOperation.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.CB_AllowAddOperation, "CB_AllowAddOperation")
        Me.CB_AllowAddOperation.Name = "CB_AllowAddOperation"
        Me.CB_AllowAddOperation.UseVisualStyleBackColor = True
        '
        'CB_AllowDeleteOperation
        '
        Me.CB_AllowDeleteOperation.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.CB_AllowDeleteOperation, "CB_AllowDeleteOperation")
        Me.CB_AllowDeleteOperation.Name = "CB_AllowDeleteOperation"
        Me.CB_AllowDeleteOperation.UseVisualStyleBackColor = True
        '
        'CB_AllowEditOperation
        '
        Me.CB_AllowEditOperation.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.CB_AllowEditOperation, "CB_AllowEditOperation")
        Me.CB_AllowEditOperation.Name = "CB_AllowEditOperation"
        Me.CB_AllowEditOperation.UseVisualStyleBackColor = True
        '
        'CB_PrintInvoiceCh
        '
        Me.CB_PrintInvoiceCh.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.CB_PrintInvoiceCh, "CB_PrintInvoiceCh")
        Me.CB_PrintInvoiceCh.Name = "CB_PrintInvoiceCh"
        Me.CB_PrintInvoiceCh.UseVisualStyleBackColor = True
        '
        'txtPrintInvoice
        '
        resources.ApplyResources(Me.txtPrintInvoice, "txtPrintInvoice")
        Me.txtPrintInvoice.Name = "txtPrintInvoice"
        '
        'lbl_PrintInvoice
        '
        Me.lbl_PrintInvoice.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.lbl_PrintInvoice, "lbl_PrintInvoice")
        Me.lbl_PrintInvoice.Name = "lbl_PrintInvoice"
        '
        'CB_AllowWasted
        '
        Me.CB_AllowWasted.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.CB_AllowWasted, "CB_AllowWasted")
        Me.CB_AllowWasted.Name = "CB_AllowWasted"
        Me.CB_AllowWasted.UseVisualStyleBackColor = True
        '
        'CB_AllowReturnOperation
        '
        Me.CB_AllowReturnOperation.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.CB_AllowReturnOperation, "CB_AllowReturnOperation")
        Me.CB_AllowReturnOperation.Name = "CB_AllowReturnOperation"
        Me.CB_AllowReturnOperation.UseVisualStyleBackColor = True
        '
        'CB_AllowMaxDisCounPer
        '
        Me.CB_AllowMaxDisCounPer.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.CB_AllowMaxDisCounPer, "CB_AllowMaxDisCounPer")
        Me.CB_AllowMaxDisCounPer.Name = "CB_AllowMaxDisCounPer"
        Me.CB_AllowMaxDisCounPer.UseVisualStyleBackColor = True
        '
        'CB_AllowSample
        '
        Me.CB_AllowSample.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.CB_AllowSample, "CB_AllowSample")
        Me.CB_AllowSample.Name = "CB_AllowSample"
        Me.CB_AllowSample.UseVisualStyleBackColor = True
        '
        'CB_AllowStaffMeal
        '
        Me.CB_AllowStaffMeal.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.CB_AllowStaffMeal, "CB_AllowStaffMeal")
        Me.CB_AllowStaffMeal.Name = "CB_AllowStaffMeal"
        Me.CB_AllowStaffMeal.UseVisualStyleBackColor = True
        '
        'CB_AllowOpenCash
        '
        Me.CB_AllowOpenCash.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.CB_AllowOpenCash, "CB_AllowOpenCash")
        Me.CB_AllowOpenCash.Name = "CB_AllowOpenCash"
        Me.CB_AllowOpenCash.UseVisualStyleBackColor = True
        '
        'lbl_PassEmpOrder
        '
        Me.lbl_PassEmpOrder.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.lbl_PassEmpOrder, "lbl_PassEmpOrder")
        Me.lbl_PassEmpOrder.Name = "lbl_PassEmpOrder"
        '
        'txtDeleteItemOfGrid
        '
        resources.ApplyResources(Me.txtDeleteItemOfGrid, "txtDeleteItemOfGrid")
        Me.txtDeleteItemOfGrid.Name = "txtDeleteItemOfGrid"
        '
        'txtReturnProductPassword
        '
        resources.ApplyResources(Me.txtReturnProductPassword, "txtReturnProductPassword")
        Me.txtReturnProductPassword.Name = "txtReturnProductPassword"
        '
        'txtWastedPassword
        '
        resources.ApplyResources(Me.txtWastedPassword, "txtWastedPassword")
        Me.txtWastedPassword.Name = "txtWastedPassword"
        '
        'txtOpenCashPassword
        '
        resources.ApplyResources(Me.txtOpenCashPassword, "txtOpenCashPassword")
        Me.txtOpenCashPassword.Name = "txtOpenCashPassword"
        '
        'txtMaxDisCoun_Per
        '
        resources.ApplyResources(Me.txtMaxDisCoun_Per, "txtMaxDisCoun_Per")
        Me.txtMaxDisCoun_Per.Name = "txtMaxDisCoun_Per"
        '
        'txtSamplePassword
        '
        resources.ApplyResources(Me.txtSamplePassword, "txtSamplePassword")
        Me.txtSamplePassword.Name = "txtSamplePassword"
        '
        'txtStaffMealPassword
        '
        resources.ApplyResources(Me.txtStaffMealPassword, "txtStaffMealPassword")
        Me.txtStaffMealPassword.Name = "txtStaffMealPassword"
        '
        'lbl_ReceiptVouchaers
        '
        Me.lbl_ReceiptVouchaers.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.lbl_ReceiptVouchaers, "lbl_ReceiptVouchaers")
        Me.lbl_ReceiptVouchaers.Name = "lbl_ReceiptVouchaers"
        '
        'lbl_PassReturnItem
        '
        Me.lbl_PassReturnItem.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.lbl_PassReturnItem, "lbl_PassReturnItem")
        Me.lbl_PassReturnItem.Name = "lbl_PassReturnItem"
        '
        'lbl_DeleteItemOfGrid
        '
        Me.lbl_DeleteItemOfGrid.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.lbl_DeleteItemOfGrid, "lbl_DeleteItemOfGrid")
        Me.lbl_DeleteItemOfGrid.Name = "lbl_DeleteItemOfGrid"
        '
        'lbl_PassOpenCash
        '
        Me.lbl_PassOpenCash.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.lbl_PassOpenCash, "lbl_PassOpenCash")
        Me.lbl_PassOpenCash.Name = "lbl_PassOpenCash"
        '
        'lbl_MaxDiscountPer
        '
        Me.lbl_MaxDiscountPer.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.lbl_MaxDiscountPer, "lbl_MaxDiscountPer")
        Me.lbl_MaxDiscountPer.Name = "lbl_MaxDiscountPer"
        '
        'lbl_PassSample
        '
        Me.lbl_PassSample.ImageKey = My.Resources.ArResources.EmpType
        resources.ApplyResources(Me.lbl_PassSample, "lbl_PassSample")
        Me.lbl_PassSample.Name = "lbl_PassSample"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_StripNew, Me.ToolStripSeparator3, Me.btn_StripUpdate, Me.ToolStripSeparator8, Me.btn_StripDelete, Me.ToolStripSeparator7, Me.btn_StripSave, Me.ToolStripSeparator6, Me.btn_StripRefresh, Me.ToolStripSeparator5, Me.btn_Keyboard1, Me.ToolStripSeparator1, Me.btn_StripExit})
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'btn_StripNew
        '
        Me.btn_StripNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripNew, "btn_StripNew")
        Me.btn_StripNew.Name = "btn_StripNew"
        Me.btn_StripNew.Tag = "اضافة جديدِ"
        '
        'btn_StripUpdate
        '
        Me.btn_StripUpdate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripUpdate, "btn_StripUpdate")
        Me.btn_StripUpdate.Name = "btn_StripUpdate"
        '
        'btn_StripDelete
        '
        Me.btn_StripDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripDelete, "btn_StripDelete")
        Me.btn_StripDelete.Name = "btn_StripDelete"
        '
        'btn_StripSave
        '
        Me.btn_StripSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripSave, "btn_StripSave")
        Me.btn_StripSave.Name = "btn_StripSave"
        '
        'btn_StripRefresh
        '
        Me.btn_StripRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripRefresh, "btn_StripRefresh")
        Me.btn_StripRefresh.Name = "btn_StripRefresh"
        '
        'btn_Keyboard1
        '
        Me.btn_Keyboard1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_Keyboard1, "btn_Keyboard1")
        Me.btn_Keyboard1.Name = "btn_Keyboard1"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'btn_StripExit
        '
        Me.btn_StripExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripExit, "btn_StripExit")
        Me.btn_StripExit.Name = "btn_StripExit"
        '
        'frm_User
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frm_User"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabP_UserInfo.ResumeLayout(False)
        Me.TabP_UserInfo.PerformLayout()
        CType(Me.UserImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabP_UserPermission.ResumeLayout(False)
        Me.TabP_UserPermission.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
