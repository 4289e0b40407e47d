<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_CompanyInfoSetting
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_CompanyInfoSetting))
        Me.btn_Next = New System.Windows.Forms.Button()
        Me.PFD_Logo = New System.Windows.Forms.OpenFileDialog()
        Me.txtCompNo = New System.Windows.Forms.TextBox()
        Me.lbl_CompanyNo = New System.Windows.Forms.Label()
        Me.txtCompAName = New System.Windows.Forms.TextBox()
        Me.lbl_ShortName = New System.Windows.Forms.Label()
        Me.lbl_Address = New System.Windows.Forms.Label()
        Me.lbl_FaxNo = New System.Windows.Forms.Label()
        Me.lbl_TelephonNo = New System.Windows.Forms.Label()
        Me.lbl_Email = New System.Windows.Forms.Label()
        Me.txtCompEName = New System.Windows.Forms.TextBox()
        Me.txtCompShortName = New System.Windows.Forms.TextBox()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.txtFax = New System.Windows.Forms.TextBox()
        Me.lbl_Website = New System.Windows.Forms.Label()
        Me.txtWebSite = New System.Windows.Forms.TextBox()
        Me.txtEMail = New System.Windows.Forms.TextBox()
        Me.lbl_StartWorkDate = New System.Windows.Forms.Label()
        Me.lbl_MantinanceDate = New System.Windows.Forms.Label()
        Me.txtStartDate = New System.Windows.Forms.DateTimePicker()
        Me.txtMantinanceDate = New System.Windows.Forms.DateTimePicker()
        Me.lbl_ArCompanyName = New System.Windows.Forms.Label()
        Me.lbl_EnCompanyName = New System.Windows.Forms.Label()
        Me.Btn_Logo = New System.Windows.Forms.Button()
        Me.txtFooter = New System.Windows.Forms.TextBox()
        Me.lbl_HeadRptTop = New System.Windows.Forms.Label()
        Me.txtHeader = New System.Windows.Forms.TextBox()
        Me.lbl_HeadRptBottom = New System.Windows.Forms.Label()
        Me.lbl_RegTaxDate = New System.Windows.Forms.Label()
        Me.lbl_TaxNo = New System.Windows.Forms.Label()
        Me.txtTaxNo = New System.Windows.Forms.TextBox()
        Me.txtTaxDate = New System.Windows.Forms.DateTimePicker()
        Me.CB_UnderTax = New System.Windows.Forms.CheckBox()
        Me.lbl_PercentService = New System.Windows.Forms.Label()
        Me.txtServicePer = New System.Windows.Forms.TextBox()
        Me.txtLogoPath = New System.Windows.Forms.TextBox()
        Me.imgCompay = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lbl_SecretKey = New System.Windows.Forms.Label()
        Me.txtSecretKey = New System.Windows.Forms.TextBox()
        Me.lbl_ClientID = New System.Windows.Forms.Label()
        Me.txtClientID = New System.Windows.Forms.TextBox()
        Me.btn_Back7 = New System.Windows.Forms.Button()
        Me.lbl_Per = New System.Windows.Forms.Label()
        Me.lbl_compInfo = New System.Windows.Forms.Label()
        CType(Me.imgCompay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_Next
        '
        resources.ApplyResources(Me.btn_Next, "btn_Next")
        Me.btn_Next.Name = "btn_Next"
        Me.btn_Next.UseVisualStyleBackColor = True
        '
        'PFD_Logo
        '
        Me.PFD_Logo.FileName = "OpenFileDialog1"
        '
        'txtCompNo
        '
        Me.txtCompNo.BackColor = System.Drawing.Color.White
        Me.txtCompNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCompNo, "txtCompNo")
        Me.txtCompNo.Name = "txtCompNo"
        Me.txtCompNo.ReadOnly = True
        '
        'lbl_CompanyNo
        '
        resources.ApplyResources(Me.lbl_CompanyNo, "lbl_CompanyNo")
        Me.lbl_CompanyNo.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.lbl_CompanyNo.Name = "lbl_CompanyNo"
        '
        'txtCompAName
        '
        Me.txtCompAName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCompAName, "txtCompAName")
        Me.txtCompAName.Name = "txtCompAName"
        '
        'lbl_ShortName
        '
        resources.ApplyResources(Me.lbl_ShortName, "lbl_ShortName")
        Me.lbl_ShortName.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.lbl_ShortName.Name = "lbl_ShortName"
        '
        'lbl_Address
        '
        resources.ApplyResources(Me.lbl_Address, "lbl_Address")
        Me.lbl_Address.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.lbl_Address.Name = "lbl_Address"
        '
        'lbl_FaxNo
        '
        resources.ApplyResources(Me.lbl_FaxNo, "lbl_FaxNo")
        Me.lbl_FaxNo.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.lbl_FaxNo.Name = "lbl_FaxNo"
        '
        'lbl_TelephonNo
        '
        resources.ApplyResources(Me.lbl_TelephonNo, "lbl_TelephonNo")
        Me.lbl_TelephonNo.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.lbl_TelephonNo.Name = "lbl_TelephonNo"
        '
        'lbl_Email
        '
        resources.ApplyResources(Me.lbl_Email, "lbl_Email")
        Me.lbl_Email.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.lbl_Email.Name = "lbl_Email"
        '
        'txtCompEName
        '
        Me.txtCompEName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCompEName, "txtCompEName")
        Me.txtCompEName.Name = "txtCompEName"
        '
        'txtCompShortName
        '
        Me.txtCompShortName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCompShortName, "txtCompShortName")
        Me.txtCompShortName.Name = "txtCompShortName"
        '
        'txtPhone
        '
        Me.txtPhone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtPhone, "txtPhone")
        Me.txtPhone.Name = "txtPhone"
        '
        'txtAddress
        '
        Me.txtAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtAddress, "txtAddress")
        Me.txtAddress.Name = "txtAddress"
        '
        'txtFax
        '
        Me.txtFax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtFax, "txtFax")
        Me.txtFax.Name = "txtFax"
        '
        'lbl_Website
        '
        resources.ApplyResources(Me.lbl_Website, "lbl_Website")
        Me.lbl_Website.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.lbl_Website.Name = "lbl_Website"
        '
        'txtWebSite
        '
        Me.txtWebSite.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtWebSite, "txtWebSite")
        Me.txtWebSite.Name = "txtWebSite"
        '
        'txtEMail
        '
        Me.txtEMail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtEMail, "txtEMail")
        Me.txtEMail.Name = "txtEMail"
        '
        'lbl_StartWorkDate
        '
        resources.ApplyResources(Me.lbl_StartWorkDate, "lbl_StartWorkDate")
        Me.lbl_StartWorkDate.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.lbl_StartWorkDate.Name = "lbl_StartWorkDate"
        '
        'lbl_MantinanceDate
        '
        resources.ApplyResources(Me.lbl_MantinanceDate, "lbl_MantinanceDate")
        Me.lbl_MantinanceDate.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.lbl_MantinanceDate.Name = "lbl_MantinanceDate"
        '
        'txtStartDate
        '
        resources.ApplyResources(Me.txtStartDate, "txtStartDate")
        Me.txtStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtStartDate.Name = "txtStartDate"
        '
        'txtMantinanceDate
        '
        resources.ApplyResources(Me.txtMantinanceDate, "txtMantinanceDate")
        Me.txtMantinanceDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtMantinanceDate.Name = "txtMantinanceDate"
        '
        'lbl_ArCompanyName
        '
        resources.ApplyResources(Me.lbl_ArCompanyName, "lbl_ArCompanyName")
        Me.lbl_ArCompanyName.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.lbl_ArCompanyName.Name = "lbl_ArCompanyName"
        '
        'lbl_EnCompanyName
        '
        resources.ApplyResources(Me.lbl_EnCompanyName, "lbl_EnCompanyName")
        Me.lbl_EnCompanyName.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.lbl_EnCompanyName.Name = "lbl_EnCompanyName"
        '
        'Btn_Logo
        '
        resources.ApplyResources(Me.Btn_Logo, "Btn_Logo")
        Me.Btn_Logo.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.Btn_Logo.Name = "Btn_Logo"
        Me.Btn_Logo.TabStop = False
        Me.Btn_Logo.UseVisualStyleBackColor = True
        '
        'txtFooter
        '
        Me.txtFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtFooter, "txtFooter")
        Me.txtFooter.Name = "txtFooter"
        '
        'lbl_HeadRptTop
        '
        Me.lbl_HeadRptTop.ImageKey = My.Resources.ArResources.StartWorkDate
        resources.ApplyResources(Me.lbl_HeadRptTop, "lbl_HeadRptTop")
        Me.lbl_HeadRptTop.Name = "lbl_HeadRptTop"
        '
        'txtHeader
        '
        Me.txtHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtHeader, "txtHeader")
        Me.txtHeader.Name = "txtHeader"
        '
        'lbl_HeadRptBottom
        '
        Me.lbl_HeadRptBottom.ImageKey = My.Resources.ArResources.StartWorkDate
        resources.ApplyResources(Me.lbl_HeadRptBottom, "lbl_HeadRptBottom")
        Me.lbl_HeadRptBottom.Name = "lbl_HeadRptBottom"
        '
        'lbl_RegTaxDate
        '
        resources.ApplyResources(Me.lbl_RegTaxDate, "lbl_RegTaxDate")
        Me.lbl_RegTaxDate.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.lbl_RegTaxDate.Name = "lbl_RegTaxDate"
        '
        'lbl_TaxNo
        '
        resources.ApplyResources(Me.lbl_TaxNo, "lbl_TaxNo")
        Me.lbl_TaxNo.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.lbl_TaxNo.Name = "lbl_TaxNo"
        '
        'txtTaxNo
        '
        Me.txtTaxNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtTaxNo, "txtTaxNo")
        Me.txtTaxNo.Name = "txtTaxNo"
        '
        'txtTaxDate
        '
        Me.txtTaxDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.txtTaxDate, "txtTaxDate")
        Me.txtTaxDate.Name = "txtTaxDate"
        '
        'CB_UnderTax
        '
        resources.ApplyResources(Me.CB_UnderTax, "CB_UnderTax")
        Me.CB_UnderTax.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.CB_UnderTax.Name = "CB_UnderTax"
        Me.CB_UnderTax.UseVisualStyleBackColor = True
        '
        'lbl_PercentService
        '
        resources.ApplyResources(Me.lbl_PercentService, "lbl_PercentService")
        Me.lbl_PercentService.ForeColor = System.Drawing.Color.Black
        Me.lbl_PercentService.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.lbl_PercentService.Name = "lbl_PercentService"
        '
        'txtServicePer
        '
        Me.txtServicePer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtServicePer, "txtServicePer")
        Me.txtServicePer.Name = "txtServicePer"
        '
        'txtLogoPath
        '
        Me.txtLogoPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtLogoPath, "txtLogoPath")
        Me.txtLogoPath.Name = "txtLogoPath"
        '
        'imgCompay
        '
        resources.ApplyResources(Me.imgCompay, "imgCompay")
        Me.imgCompay.Name = "imgCompay"
        Me.imgCompay.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lbl_SecretKey)
        Me.GroupBox1.Controls.Add(Me.txtSecretKey)
        Me.GroupBox1.Controls.Add(Me.lbl_ClientID)
        Me.GroupBox1.Controls.Add(Me.txtClientID)
        Me.GroupBox1.Controls.Add(Me.btn_Back7)
        Me.GroupBox1.Controls.Add(Me.lbl_Per)
        Me.GroupBox1.Controls.Add(Me.btn_Next)
        Me.GroupBox1.Controls.Add(Me.imgCompay)
        Me.GroupBox1.Controls.Add(Me.txtLogoPath)
        Me.GroupBox1.Controls.Add(Me.txtServicePer)
        Me.GroupBox1.Controls.Add(Me.lbl_PercentService)
        Me.GroupBox1.Controls.Add(Me.CB_UnderTax)
        Me.GroupBox1.Controls.Add(Me.txtTaxDate)
        Me.GroupBox1.Controls.Add(Me.txtTaxNo)
        Me.GroupBox1.Controls.Add(Me.lbl_TaxNo)
        Me.GroupBox1.Controls.Add(Me.lbl_RegTaxDate)
        Me.GroupBox1.Controls.Add(Me.lbl_HeadRptBottom)
        Me.GroupBox1.Controls.Add(Me.txtHeader)
        Me.GroupBox1.Controls.Add(Me.lbl_HeadRptTop)
        Me.GroupBox1.Controls.Add(Me.txtFooter)
        Me.GroupBox1.Controls.Add(Me.Btn_Logo)
        Me.GroupBox1.Controls.Add(Me.lbl_EnCompanyName)
        Me.GroupBox1.Controls.Add(Me.lbl_ArCompanyName)
        Me.GroupBox1.Controls.Add(Me.txtMantinanceDate)
        Me.GroupBox1.Controls.Add(Me.txtStartDate)
        Me.GroupBox1.Controls.Add(Me.lbl_MantinanceDate)
        Me.GroupBox1.Controls.Add(Me.lbl_StartWorkDate)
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
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'lbl_SecretKey
        '
        Me.lbl_SecretKey.ImageKey = My.Resources.ArResources.StartWorkDate
        resources.ApplyResources(Me.lbl_SecretKey, "lbl_SecretKey")
        Me.lbl_SecretKey.Name = "lbl_SecretKey"
        '
        'txtSecretKey
        '
        Me.txtSecretKey.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtSecretKey, "txtSecretKey")
        Me.txtSecretKey.Name = "txtSecretKey"
        '
        'lbl_ClientID
        '
        Me.lbl_ClientID.ImageKey = My.Resources.ArResources.StartWorkDate
        resources.ApplyResources(Me.lbl_ClientID, "lbl_ClientID")
        Me.lbl_ClientID.Name = "lbl_ClientID"
        '
        'txtClientID
        '
        Me.txtClientID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtClientID, "txtClientID")
        Me.txtClientID.Name = "txtClientID"
        '
        'btn_Back7
        '
        resources.ApplyResources(Me.btn_Back7, "btn_Back7")
        Me.btn_Back7.Name = "btn_Back7"
        Me.btn_Back7.UseVisualStyleBackColor = True
        '
        'lbl_Per
        '
        resources.ApplyResources(Me.lbl_Per, "lbl_Per")
        Me.lbl_Per.Name = "lbl_Per"
        '
        'lbl_compInfo
        '
        resources.ApplyResources(Me.lbl_compInfo, "lbl_compInfo")
        Me.lbl_compInfo.Name = "lbl_compInfo"
        '
        'frm_CompanyInfoSetting
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lbl_compInfo)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_CompanyInfoSetting"
        Me.TopMost = True
        CType(Me.imgCompay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_Next As Button
    Friend WithEvents PFD_Logo As OpenFileDialog
    Friend WithEvents txtCompNo As TextBox
    Friend WithEvents lbl_CompanyNo As Label
    Friend WithEvents txtCompAName As TextBox
    Friend WithEvents lbl_ShortName As Label
    Friend WithEvents lbl_Address As Label
    Friend WithEvents lbl_FaxNo As Label
    Friend WithEvents lbl_TelephonNo As Label
    Friend WithEvents lbl_Email As Label
    Friend WithEvents txtCompEName As TextBox
    Friend WithEvents txtCompShortName As TextBox
    Friend WithEvents txtPhone As TextBox
    Friend WithEvents txtAddress As TextBox
    Friend WithEvents txtFax As TextBox
    Friend WithEvents lbl_Website As Label
    Friend WithEvents txtWebSite As TextBox
    Friend WithEvents txtEMail As TextBox
    Friend WithEvents lbl_StartWorkDate As Label
    Friend WithEvents lbl_MantinanceDate As Label
    Friend WithEvents txtStartDate As DateTimePicker
    Friend WithEvents txtMantinanceDate As DateTimePicker
    Friend WithEvents lbl_ArCompanyName As Label
    Friend WithEvents lbl_EnCompanyName As Label
    Friend WithEvents Btn_Logo As Button
    Friend WithEvents txtFooter As TextBox
    Friend WithEvents lbl_HeadRptTop As Label
    Friend WithEvents txtHeader As TextBox
    Friend WithEvents lbl_HeadRptBottom As Label
    Friend WithEvents lbl_RegTaxDate As Label
    Friend WithEvents lbl_TaxNo As Label
    Friend WithEvents txtTaxNo As TextBox
    Friend WithEvents txtTaxDate As DateTimePicker
    Friend WithEvents CB_UnderTax As CheckBox
    Friend WithEvents lbl_PercentService As Label
    Friend WithEvents txtServicePer As TextBox
    Friend WithEvents txtLogoPath As TextBox
    Friend WithEvents imgCompay As PictureBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents lbl_Per As Label
    Friend WithEvents btn_Back7 As Button
    Friend WithEvents lbl_compInfo As Label
    Friend WithEvents lbl_SecretKey As Label
    Friend WithEvents txtSecretKey As TextBox
    Friend WithEvents lbl_ClientID As Label
    Friend WithEvents txtClientID As TextBox
End Class
