<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Company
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Company))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtClientId = New System.Windows.Forms.TextBox()
        Me.lbl_ClientID = New System.Windows.Forms.Label()
        Me.txtSecretKey = New System.Windows.Forms.TextBox()
        Me.lbl_SecretKeyTax = New System.Windows.Forms.Label()
        Me.txtIncomeSourceSeq = New System.Windows.Forms.TextBox()
        Me.lbl_IncomeSourceSeq = New System.Windows.Forms.Label()
        Me.txtBranchNote = New System.Windows.Forms.TextBox()
        Me.lbl_BranchNote = New System.Windows.Forms.Label()
        Me.txtCompNote = New System.Windows.Forms.TextBox()
        Me.lbl_CompanyNote = New System.Windows.Forms.Label()
        Me.lbl_sizeimage = New System.Windows.Forms.Label()
        Me.TreeCompany = New System.Windows.Forms.TreeView()
        Me.btn_UpdateItems = New System.Windows.Forms.Button()
        Me.txtServicePer = New System.Windows.Forms.TextBox()
        Me.lbl_PercentService = New System.Windows.Forms.Label()
        Me.lbl_EnCompanyName = New System.Windows.Forms.Label()
        Me.lbl_ArCompanyName = New System.Windows.Forms.Label()
        Me.CB_UnderTax = New System.Windows.Forms.CheckBox()
        Me.txtTaxDate = New System.Windows.Forms.DateTimePicker()
        Me.txtMantinanceDate = New System.Windows.Forms.DateTimePicker()
        Me.txtStartDate = New System.Windows.Forms.DateTimePicker()
        Me.imgCompay = New System.Windows.Forms.PictureBox()
        Me.Btn_Logo = New System.Windows.Forms.Button()
        Me.txtLogoPath = New System.Windows.Forms.TextBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btn_StripNew = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripUpdate = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_Keyboard1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripExit = New System.Windows.Forms.ToolStripButton()
        Me.lbl_MantinanceDate = New System.Windows.Forms.Label()
        Me.lbl_StartWorkDate = New System.Windows.Forms.Label()
        Me.txtTaxNo = New System.Windows.Forms.TextBox()
        Me.lbl_TaxNo = New System.Windows.Forms.Label()
        Me.lbl_RegTaxDate = New System.Windows.Forms.Label()
        Me.lbl_HeadRptBottom = New System.Windows.Forms.Label()
        Me.txtHeader = New System.Windows.Forms.TextBox()
        Me.lbl_HeadRptTop = New System.Windows.Forms.Label()
        Me.txtFooter = New System.Windows.Forms.TextBox()
        Me.txtEMail = New System.Windows.Forms.TextBox()
        Me.txtWebSite = New System.Windows.Forms.TextBox()
        Me.lbl_Website = New System.Windows.Forms.Label()
        Me.txtFax = New System.Windows.Forms.TextBox()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.txtCompShortName = New System.Windows.Forms.TextBox()
        Me.txtCompEName = New System.Windows.Forms.TextBox()
        Me.lbl_Email = New System.Windows.Forms.Label()
        Me.lbl_TelephonNo = New System.Windows.Forms.Label()
        Me.lbl_FaxNo = New System.Windows.Forms.Label()
        Me.lbl_Address = New System.Windows.Forms.Label()
        Me.lbl_ShortName = New System.Windows.Forms.Label()
        Me.txtCompAName = New System.Windows.Forms.TextBox()
        Me.lbl_CompanyNo = New System.Windows.Forms.Label()
        Me.txtCompNo = New System.Windows.Forms.TextBox()
        Me.PFD_Logo = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox1.SuspendLayout()
        CType(Me.imgCompay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.txtClientId)
        Me.GroupBox1.Controls.Add(Me.lbl_ClientID)
        Me.GroupBox1.Controls.Add(Me.txtSecretKey)
        Me.GroupBox1.Controls.Add(Me.lbl_SecretKeyTax)
        Me.GroupBox1.Controls.Add(Me.txtIncomeSourceSeq)
        Me.GroupBox1.Controls.Add(Me.lbl_IncomeSourceSeq)
        Me.GroupBox1.Controls.Add(Me.txtBranchNote)
        Me.GroupBox1.Controls.Add(Me.lbl_BranchNote)
        Me.GroupBox1.Controls.Add(Me.txtCompNote)
        Me.GroupBox1.Controls.Add(Me.lbl_CompanyNote)
        Me.GroupBox1.Controls.Add(Me.lbl_sizeimage)
        Me.GroupBox1.Controls.Add(Me.TreeCompany)
        Me.GroupBox1.Controls.Add(Me.btn_UpdateItems)
        Me.GroupBox1.Controls.Add(Me.txtServicePer)
        Me.GroupBox1.Controls.Add(Me.lbl_PercentService)
        Me.GroupBox1.Controls.Add(Me.lbl_EnCompanyName)
        Me.GroupBox1.Controls.Add(Me.lbl_ArCompanyName)
        Me.GroupBox1.Controls.Add(Me.CB_UnderTax)
        Me.GroupBox1.Controls.Add(Me.txtTaxDate)
        Me.GroupBox1.Controls.Add(Me.txtMantinanceDate)
        Me.GroupBox1.Controls.Add(Me.txtStartDate)
        Me.GroupBox1.Controls.Add(Me.imgCompay)
        Me.GroupBox1.Controls.Add(Me.Btn_Logo)
        Me.GroupBox1.Controls.Add(Me.txtLogoPath)
        Me.GroupBox1.Controls.Add(Me.ToolStrip1)
        Me.GroupBox1.Controls.Add(Me.lbl_MantinanceDate)
        Me.GroupBox1.Controls.Add(Me.lbl_StartWorkDate)
        Me.GroupBox1.Controls.Add(Me.txtTaxNo)
        Me.GroupBox1.Controls.Add(Me.lbl_TaxNo)
        Me.GroupBox1.Controls.Add(Me.lbl_RegTaxDate)
        Me.GroupBox1.Controls.Add(Me.lbl_HeadRptBottom)
        Me.GroupBox1.Controls.Add(Me.txtHeader)
        Me.GroupBox1.Controls.Add(Me.lbl_HeadRptTop)
        Me.GroupBox1.Controls.Add(Me.txtFooter)
        Me.GroupBox1.Controls.Add(Me.txtEMail)
        Me.GroupBox1.Controls.Add(Me.txtWebSite)
        Me.GroupBox1.Controls.Add(Me.lbl_Website)
        Me.GroupBox1.Controls.Add(Me.txtFax)
        Me.GroupBox1.Controls.Add(Me.txtAddress)
        Me.GroupBox1.Controls.Add(Me.txtPhone)
        Me.GroupBox1.Controls.Add(Me.txtCompShortName)
        Me.GroupBox1.Controls.Add(Me.txtCompEName)
        Me.GroupBox1.Controls.Add(Me.lbl_Email)
        Me.GroupBox1.Controls.Add(Me.lbl_TelephonNo)
        Me.GroupBox1.Controls.Add(Me.lbl_FaxNo)
        Me.GroupBox1.Controls.Add(Me.lbl_Address)
        Me.GroupBox1.Controls.Add(Me.lbl_ShortName)
        Me.GroupBox1.Controls.Add(Me.txtCompAName)
        Me.GroupBox1.Controls.Add(Me.lbl_CompanyNo)
        Me.GroupBox1.Controls.Add(Me.txtCompNo)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'txtClientId
        '
        resources.ApplyResources(Me.txtClientId, "txtClientId")
        Me.txtClientId.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtClientId.Name = "txtClientId"
        '
        'lbl_ClientID
        '
        resources.ApplyResources(Me.lbl_ClientID, "lbl_ClientID")
        Me.lbl_ClientID.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.lbl_ClientID.Name = "lbl_ClientID"
        '
        'txtSecretKey
        '
        resources.ApplyResources(Me.txtSecretKey, "txtSecretKey")
        Me.txtSecretKey.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSecretKey.Name = "txtSecretKey"
        '
        'lbl_SecretKeyTax
        '
        resources.ApplyResources(Me.lbl_SecretKeyTax, "lbl_SecretKeyTax")
        Me.lbl_SecretKeyTax.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.lbl_SecretKeyTax.Name = "lbl_SecretKeyTax"
        '
        'txtIncomeSourceSeq
        '
        resources.ApplyResources(Me.txtIncomeSourceSeq, "txtIncomeSourceSeq")
        Me.txtIncomeSourceSeq.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIncomeSourceSeq.Name = "txtIncomeSourceSeq"
        '
        'lbl_IncomeSourceSeq
        '
        resources.ApplyResources(Me.lbl_IncomeSourceSeq, "lbl_IncomeSourceSeq")
        Me.lbl_IncomeSourceSeq.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.lbl_IncomeSourceSeq.Name = "lbl_IncomeSourceSeq"
        '
        'txtBranchNote
        '
        resources.ApplyResources(Me.txtBranchNote, "txtBranchNote")
        Me.txtBranchNote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBranchNote.Name = "txtBranchNote"
        '
        'lbl_BranchNote
        '
        resources.ApplyResources(Me.lbl_BranchNote, "lbl_BranchNote")
        Me.lbl_BranchNote.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.lbl_BranchNote.Name = "lbl_BranchNote"
        '
        'txtCompNote
        '
        resources.ApplyResources(Me.txtCompNote, "txtCompNote")
        Me.txtCompNote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCompNote.Name = "txtCompNote"
        '
        'lbl_CompanyNote
        '
        resources.ApplyResources(Me.lbl_CompanyNote, "lbl_CompanyNote")
        Me.lbl_CompanyNote.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.lbl_CompanyNote.Name = "lbl_CompanyNote"
        '
        'lbl_sizeimage
        '
        resources.ApplyResources(Me.lbl_sizeimage, "lbl_sizeimage")
        Me.lbl_sizeimage.Name = "lbl_sizeimage"
        '
        'TreeCompany
        '
        resources.ApplyResources(Me.TreeCompany, "TreeCompany")
        Me.TreeCompany.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.TreeCompany.Name = "TreeCompany"
        Me.TreeCompany.SelectedImageKey = My.Resources.ArResources.StartWorkDate
        Me.TreeCompany.TabStop = False
        '
        'btn_UpdateItems
        '
        resources.ApplyResources(Me.btn_UpdateItems, "btn_UpdateItems")
        Me.btn_UpdateItems.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.btn_UpdateItems.Name = "btn_UpdateItems"
        Me.btn_UpdateItems.UseVisualStyleBackColor = True
        '
        'txtServicePer
        '
        resources.ApplyResources(Me.txtServicePer, "txtServicePer")
        Me.txtServicePer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtServicePer.Name = "txtServicePer"
        '
        'lbl_PercentService
        '
        resources.ApplyResources(Me.lbl_PercentService, "lbl_PercentService")
        Me.lbl_PercentService.ForeColor = System.Drawing.Color.Black
        Me.lbl_PercentService.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.lbl_PercentService.Name = "lbl_PercentService"
        '
        'lbl_EnCompanyName
        '
        resources.ApplyResources(Me.lbl_EnCompanyName, "lbl_EnCompanyName")
        Me.lbl_EnCompanyName.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.lbl_EnCompanyName.Name = "lbl_EnCompanyName"
        '
        'lbl_ArCompanyName
        '
        resources.ApplyResources(Me.lbl_ArCompanyName, "lbl_ArCompanyName")
        Me.lbl_ArCompanyName.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.lbl_ArCompanyName.Name = "lbl_ArCompanyName"
        '
        'CB_UnderTax
        '
        resources.ApplyResources(Me.CB_UnderTax, "CB_UnderTax")
        Me.CB_UnderTax.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.CB_UnderTax.Name = "CB_UnderTax"
        Me.CB_UnderTax.UseVisualStyleBackColor = True
        '
        'txtTaxDate
        '
        resources.ApplyResources(Me.txtTaxDate, "txtTaxDate")
        Me.txtTaxDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtTaxDate.Name = "txtTaxDate"
        '
        'txtMantinanceDate
        '
        resources.ApplyResources(Me.txtMantinanceDate, "txtMantinanceDate")
        Me.txtMantinanceDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtMantinanceDate.Name = "txtMantinanceDate"
        '
        'txtStartDate
        '
        resources.ApplyResources(Me.txtStartDate, "txtStartDate")
        Me.txtStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtStartDate.Name = "txtStartDate"
        '
        'imgCompay
        '
        resources.ApplyResources(Me.imgCompay, "imgCompay")
        Me.imgCompay.Name = "imgCompay"
        Me.imgCompay.TabStop = False
        '
        'Btn_Logo
        '
        resources.ApplyResources(Me.Btn_Logo, "Btn_Logo")
        Me.Btn_Logo.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.Btn_Logo.Name = "Btn_Logo"
        Me.Btn_Logo.TabStop = False
        Me.Btn_Logo.UseVisualStyleBackColor = True
        '
        'txtLogoPath
        '
        resources.ApplyResources(Me.txtLogoPath, "txtLogoPath")
        Me.txtLogoPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLogoPath.Name = "txtLogoPath"
        '
        'ToolStrip1
        '
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_StripNew, Me.ToolStripSeparator1, Me.btn_StripUpdate, Me.ToolStripSeparator2, Me.btn_StripDelete, Me.ToolStripSeparator4, Me.btn_StripSave, Me.ToolStripSeparator6, Me.btn_StripRefresh, Me.ToolStripSeparator7, Me.btn_Keyboard1, Me.ToolStripSeparator8, Me.btn_StripExit})
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'btn_StripNew
        '
        resources.ApplyResources(Me.btn_StripNew, "btn_StripNew")
        Me.btn_StripNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripNew.Name = "btn_StripNew"
        '
        'ToolStripSeparator1
        '
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'btn_StripUpdate
        '
        resources.ApplyResources(Me.btn_StripUpdate, "btn_StripUpdate")
        Me.btn_StripUpdate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripUpdate.Name = "btn_StripUpdate"
        '
        'ToolStripSeparator2
        '
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'btn_StripDelete
        '
        resources.ApplyResources(Me.btn_StripDelete, "btn_StripDelete")
        Me.btn_StripDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripDelete.Name = "btn_StripDelete"
        '
        'ToolStripSeparator4
        '
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'btn_StripSave
        '
        resources.ApplyResources(Me.btn_StripSave, "btn_StripSave")
        Me.btn_StripSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripSave.Name = "btn_StripSave"
        '
        'ToolStripSeparator6
        '
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        '
        'btn_StripRefresh
        '
        resources.ApplyResources(Me.btn_StripRefresh, "btn_StripRefresh")
        Me.btn_StripRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripRefresh.Name = "btn_StripRefresh"
        '
        'ToolStripSeparator7
        '
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        '
        'btn_Keyboard1
        '
        resources.ApplyResources(Me.btn_Keyboard1, "btn_Keyboard1")
        Me.btn_Keyboard1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_Keyboard1.Name = "btn_Keyboard1"
        '
        'ToolStripSeparator8
        '
        resources.ApplyResources(Me.ToolStripSeparator8, "ToolStripSeparator8")
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        '
        'btn_StripExit
        '
        resources.ApplyResources(Me.btn_StripExit, "btn_StripExit")
        Me.btn_StripExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripExit.Name = "btn_StripExit"
        '
        'lbl_MantinanceDate
        '
        resources.ApplyResources(Me.lbl_MantinanceDate, "lbl_MantinanceDate")
        Me.lbl_MantinanceDate.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.lbl_MantinanceDate.Name = "lbl_MantinanceDate"
        '
        'lbl_StartWorkDate
        '
        resources.ApplyResources(Me.lbl_StartWorkDate, "lbl_StartWorkDate")
        Me.lbl_StartWorkDate.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.lbl_StartWorkDate.Name = "lbl_StartWorkDate"
        '
        'txtTaxNo
        '
        resources.ApplyResources(Me.txtTaxNo, "txtTaxNo")
        Me.txtTaxNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxNo.Name = "txtTaxNo"
        '
        'lbl_TaxNo
        '
        resources.ApplyResources(Me.lbl_TaxNo, "lbl_TaxNo")
        Me.lbl_TaxNo.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.lbl_TaxNo.Name = "lbl_TaxNo"
        '
        'lbl_RegTaxDate
        '
        resources.ApplyResources(Me.lbl_RegTaxDate, "lbl_RegTaxDate")
        Me.lbl_RegTaxDate.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.lbl_RegTaxDate.Name = "lbl_RegTaxDate"
        '
        'lbl_HeadRptBottom
        '
        resources.ApplyResources(Me.lbl_HeadRptBottom, "lbl_HeadRptBottom")
        Me.lbl_HeadRptBottom.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.lbl_HeadRptBottom.Name = "lbl_HeadRptBottom"
        '
        'txtHeader
        '
        resources.ApplyResources(Me.txtHeader, "txtHeader")
        Me.txtHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHeader.Name = "txtHeader"
        '
        'lbl_HeadRptTop
        '
        resources.ApplyResources(Me.lbl_HeadRptTop, "lbl_HeadRptTop")
        Me.lbl_HeadRptTop.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.lbl_HeadRptTop.Name = "lbl_HeadRptTop"
        '
        'txtFooter
        '
        resources.ApplyResources(Me.txtFooter, "txtFooter")
        Me.txtFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFooter.Name = "txtFooter"
        '
        'txtEMail
        '
        resources.ApplyResources(Me.txtEMail, "txtEMail")
        Me.txtEMail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEMail.Name = "txtEMail"
        '
        'txtWebSite
        '
        resources.ApplyResources(Me.txtWebSite, "txtWebSite")
        Me.txtWebSite.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWebSite.Name = "txtWebSite"
        '
        'lbl_Website
        '
        resources.ApplyResources(Me.lbl_Website, "lbl_Website")
        Me.lbl_Website.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.lbl_Website.Name = "lbl_Website"
        '
        'txtFax
        '
        resources.ApplyResources(Me.txtFax, "txtFax")
        Me.txtFax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFax.Name = "txtFax"
        '
        'txtAddress
        '
        resources.ApplyResources(Me.txtAddress, "txtAddress")
        Me.txtAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddress.Name = "txtAddress"
        '
        'txtPhone
        '
        resources.ApplyResources(Me.txtPhone, "txtPhone")
        Me.txtPhone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPhone.Name = "txtPhone"
        '
        'txtCompShortName
        '
        resources.ApplyResources(Me.txtCompShortName, "txtCompShortName")
        Me.txtCompShortName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCompShortName.Name = "txtCompShortName"
        '
        'txtCompEName
        '
        resources.ApplyResources(Me.txtCompEName, "txtCompEName")
        Me.txtCompEName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCompEName.Name = "txtCompEName"
        '
        'lbl_Email
        '
        resources.ApplyResources(Me.lbl_Email, "lbl_Email")
        Me.lbl_Email.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.lbl_Email.Name = "lbl_Email"
        '
        'lbl_TelephonNo
        '
        resources.ApplyResources(Me.lbl_TelephonNo, "lbl_TelephonNo")
        Me.lbl_TelephonNo.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.lbl_TelephonNo.Name = "lbl_TelephonNo"
        '
        'lbl_FaxNo
        '
        resources.ApplyResources(Me.lbl_FaxNo, "lbl_FaxNo")
        Me.lbl_FaxNo.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.lbl_FaxNo.Name = "lbl_FaxNo"
        '
        'lbl_Address
        '
        resources.ApplyResources(Me.lbl_Address, "lbl_Address")
        Me.lbl_Address.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.lbl_Address.Name = "lbl_Address"
        '
        'lbl_ShortName
        '
        resources.ApplyResources(Me.lbl_ShortName, "lbl_ShortName")
        Me.lbl_ShortName.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.lbl_ShortName.Name = "lbl_ShortName"
        '
        'txtCompAName
        '
        resources.ApplyResources(Me.txtCompAName, "txtCompAName")
        Me.txtCompAName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCompAName.Name = "txtCompAName"
        '
        'lbl_CompanyNo
        '
        resources.ApplyResources(Me.lbl_CompanyNo, "lbl_CompanyNo")
        Me.lbl_CompanyNo.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.lbl_CompanyNo.Name = "lbl_CompanyNo"
        '
        'txtCompNo
        '
        resources.ApplyResources(Me.txtCompNo, "txtCompNo")
        Me.txtCompNo.BackColor = System.Drawing.Color.White
        Me.txtCompNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCompNo.Name = "txtCompNo"
        Me.txtCompNo.ReadOnly = True
        '
        'PFD_Logo
        '
        Me.PFD_Logo.FileName = "OpenFileDialog1"
        resources.ApplyResources(Me.PFD_Logo, "PFD_Logo")
        '
        'frm_Company
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frm_Company"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.imgCompay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CB_UnderTax As System.Windows.Forms.CheckBox
    Friend WithEvents txtTaxDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents imgCompay As System.Windows.Forms.PictureBox
    Friend WithEvents Btn_Logo As System.Windows.Forms.Button
    Friend WithEvents txtLogoPath As System.Windows.Forms.TextBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btn_StripNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripUpdate As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents TreeCompany As System.Windows.Forms.TreeView
    Friend WithEvents lbl_StartWorkDate As System.Windows.Forms.Label
    Friend WithEvents txtTaxNo As System.Windows.Forms.TextBox
    Friend WithEvents lbl_TaxNo As System.Windows.Forms.Label
    Friend WithEvents lbl_RegTaxDate As System.Windows.Forms.Label
    Friend WithEvents lbl_HeadRptBottom As System.Windows.Forms.Label
    Friend WithEvents txtHeader As System.Windows.Forms.TextBox
    Friend WithEvents lbl_HeadRptTop As System.Windows.Forms.Label
    Friend WithEvents txtFooter As System.Windows.Forms.TextBox
    Friend WithEvents txtEMail As System.Windows.Forms.TextBox
    Friend WithEvents txtWebSite As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Website As System.Windows.Forms.Label
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtCompShortName As System.Windows.Forms.TextBox
    Friend WithEvents txtCompEName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Email As System.Windows.Forms.Label
    Friend WithEvents lbl_TelephonNo As System.Windows.Forms.Label
    Friend WithEvents lbl_FaxNo As System.Windows.Forms.Label
    Friend WithEvents lbl_Address As System.Windows.Forms.Label
    Friend WithEvents lbl_ShortName As System.Windows.Forms.Label
    Friend WithEvents txtCompAName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CompanyNo As System.Windows.Forms.Label
    Friend WithEvents txtCompNo As System.Windows.Forms.TextBox
    Friend WithEvents lbl_EnCompanyName As System.Windows.Forms.Label
    Friend WithEvents lbl_ArCompanyName As System.Windows.Forms.Label
    Friend WithEvents txtServicePer As System.Windows.Forms.TextBox
    Friend WithEvents lbl_PercentService As System.Windows.Forms.Label
    Friend WithEvents btn_UpdateItems As System.Windows.Forms.Button
    Friend WithEvents PFD_Logo As System.Windows.Forms.OpenFileDialog
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtMantinanceDate As DateTimePicker
    Friend WithEvents lbl_MantinanceDate As Label
    Friend WithEvents lbl_sizeimage As Label
    Friend WithEvents txtBranchNote As TextBox
    Friend WithEvents lbl_BranchNote As Label
    Friend WithEvents txtCompNote As TextBox
    Friend WithEvents lbl_CompanyNote As Label
    Friend WithEvents btn_Keyboard1 As ToolStripButton
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents txtIncomeSourceSeq As TextBox
    Friend WithEvents lbl_IncomeSourceSeq As Label
    Friend WithEvents txtSecretKey As TextBox
    Friend WithEvents lbl_SecretKeyTax As Label
    Friend WithEvents txtClientId As TextBox
    Friend WithEvents lbl_ClientID As Label
End Class
