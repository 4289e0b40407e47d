<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_PurchasesSupplier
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_PurchasesSupplier))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TreeSupplier = New System.Windows.Forms.TreeView()
        Me.CB_AllDays = New System.Windows.Forms.CheckBox()
        Me.lbl_Phone2 = New System.Windows.Forms.Label()
        Me.lbl_Phone1 = New System.Windows.Forms.Label()
        Me.txt_DebtCount = New System.Windows.Forms.TextBox()
        Me.lbl_CreditDays = New System.Windows.Forms.Label()
        Me.tbTaxNumber = New System.Windows.Forms.TextBox()
        Me.CB_ُExternalSup = New System.Windows.Forms.CheckBox()
        Me.CB_UnderTax = New System.Windows.Forms.CheckBox()
        Me.lbl_TaxNo = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CB_Friday = New System.Windows.Forms.CheckBox()
        Me.CB_Thursday = New System.Windows.Forms.CheckBox()
        Me.CB_Wednesday = New System.Windows.Forms.CheckBox()
        Me.CB_Tuesday = New System.Windows.Forms.CheckBox()
        Me.CB_Monday = New System.Windows.Forms.CheckBox()
        Me.CB_Sunday = New System.Windows.Forms.CheckBox()
        Me.CB_Saturday = New System.Windows.Forms.CheckBox()
        Me.lbl_VistDays = New System.Windows.Forms.Label()
        Me.tbDebtRoof = New System.Windows.Forms.TextBox()
        Me.lbl_CustCreditLimit = New System.Windows.Forms.Label()
        Me.lbl_PersonInfo = New System.Windows.Forms.Label()
        Me.txtSupEMail = New System.Windows.Forms.TextBox()
        Me.txtContactEmail = New System.Windows.Forms.TextBox()
        Me.lbl_Email = New System.Windows.Forms.Label()
        Me.lbl_ContactEmail = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.txtContactSSN = New System.Windows.Forms.TextBox()
        Me.lbl_Notes = New System.Windows.Forms.Label()
        Me.lbl_SSN = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lbl_PersonName = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btn_StripNew = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripUpdate = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_Keyboard1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripExit = New System.Windows.Forms.ToolStripButton()
        Me.lbl_ContactMobile = New System.Windows.Forms.Label()
        Me.txtContactMobile = New System.Windows.Forms.TextBox()
        Me.txtFax = New System.Windows.Forms.TextBox()
        Me.txtContactName = New System.Windows.Forms.TextBox()
        Me.txtPhone1 = New System.Windows.Forms.TextBox()
        Me.txtPhone2 = New System.Windows.Forms.TextBox()
        Me.lbl_Fax = New System.Windows.Forms.Label()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.lbl_Address = New System.Windows.Forms.Label()
        Me.txtSupName = New System.Windows.Forms.TextBox()
        Me.lbl_TradeName = New System.Windows.Forms.Label()
        Me.lbl_SupNo = New System.Windows.Forms.Label()
        Me.txtSupNo = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TreeSupplier)
        Me.GroupBox1.Controls.Add(Me.CB_AllDays)
        Me.GroupBox1.Controls.Add(Me.lbl_Phone2)
        Me.GroupBox1.Controls.Add(Me.lbl_Phone1)
        Me.GroupBox1.Controls.Add(Me.txt_DebtCount)
        Me.GroupBox1.Controls.Add(Me.lbl_CreditDays)
        Me.GroupBox1.Controls.Add(Me.tbTaxNumber)
        Me.GroupBox1.Controls.Add(Me.CB_ُExternalSup)
        Me.GroupBox1.Controls.Add(Me.CB_UnderTax)
        Me.GroupBox1.Controls.Add(Me.lbl_TaxNo)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.CB_Friday)
        Me.GroupBox1.Controls.Add(Me.CB_Thursday)
        Me.GroupBox1.Controls.Add(Me.CB_Wednesday)
        Me.GroupBox1.Controls.Add(Me.CB_Tuesday)
        Me.GroupBox1.Controls.Add(Me.CB_Monday)
        Me.GroupBox1.Controls.Add(Me.CB_Sunday)
        Me.GroupBox1.Controls.Add(Me.CB_Saturday)
        Me.GroupBox1.Controls.Add(Me.lbl_VistDays)
        Me.GroupBox1.Controls.Add(Me.tbDebtRoof)
        Me.GroupBox1.Controls.Add(Me.lbl_CustCreditLimit)
        Me.GroupBox1.Controls.Add(Me.lbl_PersonInfo)
        Me.GroupBox1.Controls.Add(Me.txtSupEMail)
        Me.GroupBox1.Controls.Add(Me.txtContactEmail)
        Me.GroupBox1.Controls.Add(Me.lbl_Email)
        Me.GroupBox1.Controls.Add(Me.lbl_ContactEmail)
        Me.GroupBox1.Controls.Add(Me.txtNotes)
        Me.GroupBox1.Controls.Add(Me.txtContactSSN)
        Me.GroupBox1.Controls.Add(Me.lbl_Notes)
        Me.GroupBox1.Controls.Add(Me.lbl_SSN)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.lbl_PersonName)
        Me.GroupBox1.Controls.Add(Me.ToolStrip1)
        Me.GroupBox1.Controls.Add(Me.lbl_ContactMobile)
        Me.GroupBox1.Controls.Add(Me.txtContactMobile)
        Me.GroupBox1.Controls.Add(Me.txtFax)
        Me.GroupBox1.Controls.Add(Me.txtContactName)
        Me.GroupBox1.Controls.Add(Me.txtPhone1)
        Me.GroupBox1.Controls.Add(Me.txtPhone2)
        Me.GroupBox1.Controls.Add(Me.lbl_Fax)
        Me.GroupBox1.Controls.Add(Me.txtAddress)
        Me.GroupBox1.Controls.Add(Me.lbl_Address)
        Me.GroupBox1.Controls.Add(Me.txtSupName)
        Me.GroupBox1.Controls.Add(Me.lbl_TradeName)
        Me.GroupBox1.Controls.Add(Me.lbl_SupNo)
        Me.GroupBox1.Controls.Add(Me.txtSupNo)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'TreeSupplier
        '
        Me.TreeSupplier.ImageKey = My.Resources.EnResources.RequestReport
        resources.ApplyResources(Me.TreeSupplier, "TreeSupplier")
        Me.TreeSupplier.Name = "TreeSupplier"
        Me.TreeSupplier.SelectedImageKey = My.Resources.EnResources.RequestReport
        Me.TreeSupplier.TabStop = False
        '
        'CB_AllDays
        '
        Me.CB_AllDays.ImageKey = My.Resources.EnResources.RequestReport
        resources.ApplyResources(Me.CB_AllDays, "CB_AllDays")
        Me.CB_AllDays.Name = "CB_AllDays"
        Me.CB_AllDays.UseVisualStyleBackColor = True
        '
        'lbl_Phone2
        '
        resources.ApplyResources(Me.lbl_Phone2, "lbl_Phone2")
        Me.lbl_Phone2.Name = "lbl_Phone2"
        '
        'lbl_Phone1
        '
        resources.ApplyResources(Me.lbl_Phone1, "lbl_Phone1")
        Me.lbl_Phone1.Name = "lbl_Phone1"
        '
        'txt_DebtCount
        '
        Me.txt_DebtCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_DebtCount, "txt_DebtCount")
        Me.txt_DebtCount.Name = "txt_DebtCount"
        '
        'lbl_CreditDays
        '
        Me.lbl_CreditDays.ForeColor = System.Drawing.Color.Black
        Me.lbl_CreditDays.ImageKey = My.Resources.EnResources.RequestReport
        resources.ApplyResources(Me.lbl_CreditDays, "lbl_CreditDays")
        Me.lbl_CreditDays.Name = "lbl_CreditDays"
        '
        'tbTaxNumber
        '
        Me.tbTaxNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbTaxNumber, "tbTaxNumber")
        Me.tbTaxNumber.Name = "tbTaxNumber"
        '
        'CB_ُExternalSup
        '
        Me.CB_ُExternalSup.ForeColor = System.Drawing.Color.Black
        Me.CB_ُExternalSup.ImageKey = My.Resources.EnResources.RequestReport
        resources.ApplyResources(Me.CB_ُExternalSup, "CB_ُExternalSup")
        Me.CB_ُExternalSup.Name = "CB_ُExternalSup"
        Me.CB_ُExternalSup.TabStop = False
        Me.CB_ُExternalSup.UseVisualStyleBackColor = True
        '
        'CB_UnderTax
        '
        Me.CB_UnderTax.ForeColor = System.Drawing.Color.Black
        Me.CB_UnderTax.ImageKey = My.Resources.EnResources.RequestReport
        resources.ApplyResources(Me.CB_UnderTax, "CB_UnderTax")
        Me.CB_UnderTax.Name = "CB_UnderTax"
        Me.CB_UnderTax.UseVisualStyleBackColor = True
        '
        'lbl_TaxNo
        '
        resources.ApplyResources(Me.lbl_TaxNo, "lbl_TaxNo")
        Me.lbl_TaxNo.ForeColor = System.Drawing.Color.Black
        Me.lbl_TaxNo.ImageKey = My.Resources.EnResources.RequestReport
        Me.lbl_TaxNo.Name = "lbl_TaxNo"
        '
        'CheckBox1
        '
        Me.CheckBox1.ImageKey = My.Resources.EnResources.RequestReport
        resources.ApplyResources(Me.CheckBox1, "CheckBox1")
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CB_Friday
        '
        Me.CB_Friday.ImageKey = My.Resources.EnResources.RequestReport
        resources.ApplyResources(Me.CB_Friday, "CB_Friday")
        Me.CB_Friday.Name = "CB_Friday"
        Me.CB_Friday.UseVisualStyleBackColor = True
        '
        'CB_Thursday
        '
        Me.CB_Thursday.ImageKey = My.Resources.EnResources.RequestReport
        resources.ApplyResources(Me.CB_Thursday, "CB_Thursday")
        Me.CB_Thursday.Name = "CB_Thursday"
        Me.CB_Thursday.UseVisualStyleBackColor = True
        '
        'CB_Wednesday
        '
        Me.CB_Wednesday.ImageKey = My.Resources.EnResources.RequestReport
        resources.ApplyResources(Me.CB_Wednesday, "CB_Wednesday")
        Me.CB_Wednesday.Name = "CB_Wednesday"
        Me.CB_Wednesday.UseVisualStyleBackColor = True
        '
        'CB_Tuesday
        '
        Me.CB_Tuesday.ImageKey = My.Resources.EnResources.RequestReport
        resources.ApplyResources(Me.CB_Tuesday, "CB_Tuesday")
        Me.CB_Tuesday.Name = "CB_Tuesday"
        Me.CB_Tuesday.UseVisualStyleBackColor = True
        '
        'CB_Monday
        '
        Me.CB_Monday.ImageKey = My.Resources.EnResources.RequestReport
        resources.ApplyResources(Me.CB_Monday, "CB_Monday")
        Me.CB_Monday.Name = "CB_Monday"
        Me.CB_Monday.UseVisualStyleBackColor = True
        '
        'CB_Sunday
        '
        Me.CB_Sunday.ImageKey = My.Resources.EnResources.RequestReport
        resources.ApplyResources(Me.CB_Sunday, "CB_Sunday")
        Me.CB_Sunday.Name = "CB_Sunday"
        Me.CB_Sunday.UseVisualStyleBackColor = True
        '
        'CB_Saturday
        '
        Me.CB_Saturday.ImageKey = My.Resources.EnResources.RequestReport
        resources.ApplyResources(Me.CB_Saturday, "CB_Saturday")
        Me.CB_Saturday.Name = "CB_Saturday"
        Me.CB_Saturday.UseVisualStyleBackColor = True
        '
        'lbl_VistDays
        '
        Me.lbl_VistDays.ForeColor = System.Drawing.Color.Black
        Me.lbl_VistDays.ImageKey = My.Resources.EnResources.RequestReport
        resources.ApplyResources(Me.lbl_VistDays, "lbl_VistDays")
        Me.lbl_VistDays.Name = "lbl_VistDays"
        '
        'tbDebtRoof
        '
        Me.tbDebtRoof.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbDebtRoof, "tbDebtRoof")
        Me.tbDebtRoof.Name = "tbDebtRoof"
        '
        'lbl_CustCreditLimit
        '
        resources.ApplyResources(Me.lbl_CustCreditLimit, "lbl_CustCreditLimit")
        Me.lbl_CustCreditLimit.ForeColor = System.Drawing.Color.Black
        Me.lbl_CustCreditLimit.ImageKey = My.Resources.EnResources.RequestReport
        Me.lbl_CustCreditLimit.Name = "lbl_CustCreditLimit"
        '
        'lbl_PersonInfo
        '
        resources.ApplyResources(Me.lbl_PersonInfo, "lbl_PersonInfo")
        Me.lbl_PersonInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_PersonInfo.ImageKey = My.Resources.EnResources.RequestReport
        Me.lbl_PersonInfo.Name = "lbl_PersonInfo"
        '
        'txtSupEMail
        '
        Me.txtSupEMail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtSupEMail, "txtSupEMail")
        Me.txtSupEMail.Name = "txtSupEMail"
        '
        'txtContactEmail
        '
        Me.txtContactEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtContactEmail, "txtContactEmail")
        Me.txtContactEmail.Name = "txtContactEmail"
        '
        'lbl_Email
        '
        resources.ApplyResources(Me.lbl_Email, "lbl_Email")
        Me.lbl_Email.ImageKey = My.Resources.EnResources.RequestReport
        Me.lbl_Email.Name = "lbl_Email"
        '
        'lbl_ContactEmail
        '
        resources.ApplyResources(Me.lbl_ContactEmail, "lbl_ContactEmail")
        Me.lbl_ContactEmail.ImageKey = My.Resources.EnResources.RequestReport
        Me.lbl_ContactEmail.Name = "lbl_ContactEmail"
        '
        'txtNotes
        '
        Me.txtNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtNotes, "txtNotes")
        Me.txtNotes.Name = "txtNotes"
        '
        'txtContactSSN
        '
        Me.txtContactSSN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtContactSSN, "txtContactSSN")
        Me.txtContactSSN.Name = "txtContactSSN"
        '
        'lbl_Notes
        '
        resources.ApplyResources(Me.lbl_Notes, "lbl_Notes")
        Me.lbl_Notes.ImageKey = My.Resources.EnResources.RequestReport
        Me.lbl_Notes.Name = "lbl_Notes"
        '
        'lbl_SSN
        '
        resources.ApplyResources(Me.lbl_SSN, "lbl_SSN")
        Me.lbl_SSN.ImageKey = My.Resources.EnResources.RequestReport
        Me.lbl_SSN.Name = "lbl_SSN"
        '
        'GroupBox2
        '
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'lbl_PersonName
        '
        resources.ApplyResources(Me.lbl_PersonName, "lbl_PersonName")
        Me.lbl_PersonName.ImageKey = My.Resources.EnResources.RequestReport
        Me.lbl_PersonName.Name = "lbl_PersonName"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_StripNew, Me.ToolStripSeparator1, Me.btn_StripUpdate, Me.ToolStripSeparator2, Me.btn_StripDelete, Me.ToolStripSeparator3, Me.ToolStripSeparator4, Me.btn_StripSave, Me.ToolStripSeparator5, Me.ToolStripSeparator6, Me.btn_StripRefresh, Me.ToolStripSeparator7, Me.btn_Keyboard1, Me.ToolStripSeparator8, Me.btn_StripExit})
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'btn_StripNew
        '
        Me.btn_StripNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripNew, "btn_StripNew")
        Me.btn_StripNew.Name = "btn_StripNew"
        Me.btn_StripNew.Tag = "جديد"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'btn_StripUpdate
        '
        Me.btn_StripUpdate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripUpdate, "btn_StripUpdate")
        Me.btn_StripUpdate.Name = "btn_StripUpdate"
        Me.btn_StripUpdate.Tag = "تعديل"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'btn_StripDelete
        '
        Me.btn_StripDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripDelete, "btn_StripDelete")
        Me.btn_StripDelete.Name = "btn_StripDelete"
        Me.btn_StripDelete.Tag = "حذف"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'btn_StripSave
        '
        Me.btn_StripSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripSave, "btn_StripSave")
        Me.btn_StripSave.Name = "btn_StripSave"
        Me.btn_StripSave.Tag = "حفظ"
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
        'btn_StripRefresh
        '
        Me.btn_StripRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripRefresh, "btn_StripRefresh")
        Me.btn_StripRefresh.Name = "btn_StripRefresh"
        Me.btn_StripRefresh.Tag = "تحديث"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        '
        'btn_Keyboard1
        '
        Me.btn_Keyboard1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_Keyboard1, "btn_Keyboard1")
        Me.btn_Keyboard1.Name = "btn_Keyboard1"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        resources.ApplyResources(Me.ToolStripSeparator8, "ToolStripSeparator8")
        '
        'btn_StripExit
        '
        Me.btn_StripExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripExit, "btn_StripExit")
        Me.btn_StripExit.Name = "btn_StripExit"
        Me.btn_StripExit.Tag = "خروج"
        '
        'lbl_ContactMobile
        '
        resources.ApplyResources(Me.lbl_ContactMobile, "lbl_ContactMobile")
        Me.lbl_ContactMobile.ImageKey = My.Resources.EnResources.RequestReport
        Me.lbl_ContactMobile.Name = "lbl_ContactMobile"
        '
        'txtContactMobile
        '
        Me.txtContactMobile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtContactMobile, "txtContactMobile")
        Me.txtContactMobile.Name = "txtContactMobile"
        '
        'txtFax
        '
        Me.txtFax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtFax, "txtFax")
        Me.txtFax.Name = "txtFax"
        '
        'txtContactName
        '
        Me.txtContactName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtContactName, "txtContactName")
        Me.txtContactName.Name = "txtContactName"
        '
        'txtPhone1
        '
        Me.txtPhone1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtPhone1, "txtPhone1")
        Me.txtPhone1.Name = "txtPhone1"
        '
        'txtPhone2
        '
        Me.txtPhone2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtPhone2, "txtPhone2")
        Me.txtPhone2.Name = "txtPhone2"
        '
        'lbl_Fax
        '
        resources.ApplyResources(Me.lbl_Fax, "lbl_Fax")
        Me.lbl_Fax.ImageKey = My.Resources.EnResources.RequestReport
        Me.lbl_Fax.Name = "lbl_Fax"
        '
        'txtAddress
        '
        Me.txtAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtAddress, "txtAddress")
        Me.txtAddress.Name = "txtAddress"
        '
        'lbl_Address
        '
        resources.ApplyResources(Me.lbl_Address, "lbl_Address")
        Me.lbl_Address.ImageKey = My.Resources.EnResources.RequestReport
        Me.lbl_Address.Name = "lbl_Address"
        '
        'txtSupName
        '
        Me.txtSupName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtSupName, "txtSupName")
        Me.txtSupName.Name = "txtSupName"
        '
        'lbl_TradeName
        '
        resources.ApplyResources(Me.lbl_TradeName, "lbl_TradeName")
        Me.lbl_TradeName.ImageKey = My.Resources.EnResources.RequestReport
        Me.lbl_TradeName.Name = "lbl_TradeName"
        '
        'lbl_SupNo
        '
        resources.ApplyResources(Me.lbl_SupNo, "lbl_SupNo")
        Me.lbl_SupNo.ImageKey = My.Resources.EnResources.RequestReport
        Me.lbl_SupNo.Name = "lbl_SupNo"
        '
        'txtSupNo
        '
        Me.txtSupNo.BackColor = System.Drawing.Color.White
        Me.txtSupNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtSupNo, "txtSupNo")
        Me.txtSupNo.Name = "txtSupNo"
        '
        'frm_PurchasesSupplier
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frm_PurchasesSupplier"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents btn_StripNew As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents btn_StripUpdate As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents btn_StripDelete As ToolStripButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents btn_StripSave As ToolStripButton
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents btn_StripRefresh As ToolStripButton
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents btn_StripExit As ToolStripButton
    Friend WithEvents TreeSupplier As TreeView
    Friend WithEvents txtFax As TextBox
    Friend WithEvents txtPhone1 As TextBox
    Friend WithEvents txtPhone2 As TextBox
    Friend WithEvents txtContactName As TextBox
    Friend WithEvents lbl_Fax As Label
    Friend WithEvents txtAddress As TextBox
    Friend WithEvents lbl_Address As Label
    Friend WithEvents txtSupName As TextBox
    Friend WithEvents lbl_TradeName As Label
    Friend WithEvents lbl_SupNo As Label
    Friend WithEvents txtSupNo As TextBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents txtContactEmail As TextBox
    Friend WithEvents lbl_ContactEmail As Label
    Friend WithEvents txtContactSSN As TextBox
    Friend WithEvents lbl_SSN As Label
    Friend WithEvents lbl_PersonName As Label
    Friend WithEvents lbl_ContactMobile As Label
    Friend WithEvents txtContactMobile As TextBox
    Friend WithEvents lbl_PersonInfo As Label
    Friend WithEvents txtNotes As TextBox
    Friend WithEvents lbl_Notes As Label
    Friend WithEvents txtSupEMail As TextBox
    Friend WithEvents lbl_Email As Label
    Friend WithEvents tbDebtRoof As TextBox
    Friend WithEvents lbl_CustCreditLimit As Label
    Friend WithEvents CB_AllDays As CheckBox
    Friend WithEvents CB_Friday As CheckBox
    Friend WithEvents CB_Thursday As CheckBox
    Friend WithEvents CB_Wednesday As CheckBox
    Friend WithEvents CB_Tuesday As CheckBox
    Friend WithEvents CB_Monday As CheckBox
    Friend WithEvents CB_Sunday As CheckBox
    Friend WithEvents CB_Saturday As CheckBox
    Friend WithEvents lbl_VistDays As Label
    Friend WithEvents tbTaxNumber As TextBox
    Friend WithEvents lbl_TaxNo As Label
    Friend WithEvents CB_UnderTax As CheckBox
    Friend WithEvents CB_ُExternalSup As CheckBox
    Friend WithEvents txt_DebtCount As TextBox
    Friend WithEvents lbl_CreditDays As Label
    Friend WithEvents lbl_Phone1 As Label
    Friend WithEvents lbl_Phone2 As Label
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents btn_Keyboard1 As ToolStripButton
End Class
