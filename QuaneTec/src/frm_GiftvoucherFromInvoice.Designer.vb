<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_GiftvoucherFromInvoice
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_GiftvoucherFromInvoice))
        Me.miniToolStrip = New System.Windows.Forms.ToolStrip()
        Me.txtSN = New System.Windows.Forms.TextBox()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.btnNew = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnUpdate = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExit = New System.Windows.Forms.ToolStripButton()
        Me.lbl_SN = New System.Windows.Forms.Label()
        Me.lbl_Owner = New System.Windows.Forms.Label()
        Me.txtOwner = New System.Windows.Forms.ComboBox()
        Me.lbl_Barcode = New System.Windows.Forms.Label()
        Me.txtBarcode = New System.Windows.Forms.TextBox()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.lbl_Phone = New System.Windows.Forms.Label()
        Me.Btn_PrintSave = New System.Windows.Forms.Button()
        Me.lbl_Value = New System.Windows.Forms.Label()
        Me.txtValue = New System.Windows.Forms.TextBox()
        Me.cmbCustomerName = New System.Windows.Forms.ComboBox()
        Me.txtCustomerNo = New System.Windows.Forms.TextBox()
        Me.lbl_CustName = New System.Windows.Forms.Label()
        Me.lbl_Date = New System.Windows.Forms.Label()
        Me.lblExpDate = New System.Windows.Forms.Label()
        Me.lbldays = New System.Windows.Forms.Label()
        Me.imgPath = New System.Windows.Forms.TextBox()
        Me.imgVoucher = New System.Windows.Forms.PictureBox()
        Me.lbl_TaxFreeNo = New System.Windows.Forms.Label()
        Me.txtCustFax = New System.Windows.Forms.TextBox()
        Me.BtnLogo = New System.Windows.Forms.Button()
        Me.txtChequeNo = New System.Windows.Forms.TextBox()
        Me.lbl_ChequeNo = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RB_Credit = New System.Windows.Forms.RadioButton()
        Me.RB_Cheque1 = New System.Windows.Forms.RadioButton()
        Me.lbl_TaxFree = New System.Windows.Forms.Label()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.RB_Master = New System.Windows.Forms.RadioButton()
        Me.button0 = New System.Windows.Forms.Button()
        Me.RB_Visa1 = New System.Windows.Forms.RadioButton()
        Me.buttonc = New System.Windows.Forms.Button()
        Me.RB_Cash1 = New System.Windows.Forms.RadioButton()
        Me.button7 = New System.Windows.Forms.Button()
        Me.button8 = New System.Windows.Forms.Button()
        Me.button9 = New System.Windows.Forms.Button()
        Me.button4 = New System.Windows.Forms.Button()
        Me.button5 = New System.Windows.Forms.Button()
        Me.button6 = New System.Windows.Forms.Button()
        Me.button3 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Btn_Exit1 = New System.Windows.Forms.Button()
        Me.Btn_Generate = New System.Windows.Forms.Button()
        Me.txtDate = New System.Windows.Forms.DateTimePicker()
        Me.lbl_PaymentType = New System.Windows.Forms.Label()
        Me.ToolStrip2.SuspendLayout()
        CType(Me.imgVoucher, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'miniToolStrip
        '
        resources.ApplyResources(Me.miniToolStrip, "miniToolStrip")
        Me.miniToolStrip.CanOverflow = False
        Me.miniToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.miniToolStrip.Name = "miniToolStrip"
        '
        'txtSN
        '
        Me.txtSN.BackColor = System.Drawing.Color.White
        Me.txtSN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtSN, "txtSN")
        Me.txtSN.Name = "txtSN"
        Me.txtSN.TabStop = False
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.ToolStripSeparator9, Me.btnUpdate, Me.ToolStripSeparator10, Me.btnDelete, Me.ToolStripSeparator11, Me.ToolStripSeparator12, Me.btnSave, Me.ToolStripSeparator13, Me.ToolStripSeparator14, Me.btnRefresh, Me.ToolStripSeparator15, Me.ToolStripSeparator16, Me.btnExit})
        resources.ApplyResources(Me.ToolStrip2, "ToolStrip2")
        Me.ToolStrip2.Name = "ToolStrip2"
        '
        'btnNew
        '
        Me.btnNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btnNew, "btnNew")
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Tag = My.Resources.EnResources.Generate
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        resources.ApplyResources(Me.ToolStripSeparator9, "ToolStripSeparator9")
        '
        'btnUpdate
        '
        Me.btnUpdate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btnUpdate, "btnUpdate")
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Tag = My.Resources.EnResources.Generate
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        resources.ApplyResources(Me.ToolStripSeparator10, "ToolStripSeparator10")
        '
        'btnDelete
        '
        Me.btnDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btnDelete, "btnDelete")
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Tag = My.Resources.EnResources.Generate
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
        'btnSave
        '
        Me.btnSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btnSave, "btnSave")
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Tag = My.Resources.EnResources.Generate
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
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btnRefresh, "btnRefresh")
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Tag = My.Resources.EnResources.Generate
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
        'btnExit
        '
        Me.btnExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btnExit, "btnExit")
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Tag = My.Resources.EnResources.Generate
        '
        'lbl_SN
        '
        Me.lbl_SN.ImageKey = My.Resources.EnResources.Generate
        resources.ApplyResources(Me.lbl_SN, "lbl_SN")
        Me.lbl_SN.Name = "lbl_SN"
        '
        'lbl_Owner
        '
        Me.lbl_Owner.ImageKey = My.Resources.EnResources.Generate
        resources.ApplyResources(Me.lbl_Owner, "lbl_Owner")
        Me.lbl_Owner.Name = "lbl_Owner"
        '
        'txtOwner
        '
        Me.txtOwner.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtOwner.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        resources.ApplyResources(Me.txtOwner, "txtOwner")
        Me.txtOwner.Name = "txtOwner"
        '
        'lbl_Barcode
        '
        Me.lbl_Barcode.ImageKey = My.Resources.EnResources.Generate
        resources.ApplyResources(Me.lbl_Barcode, "lbl_Barcode")
        Me.lbl_Barcode.Name = "lbl_Barcode"
        '
        'txtBarcode
        '
        Me.txtBarcode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBarcode, "txtBarcode")
        Me.txtBarcode.Name = "txtBarcode"
        '
        'txtPhone
        '
        Me.txtPhone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtPhone, "txtPhone")
        Me.txtPhone.Name = "txtPhone"
        '
        'lbl_Phone
        '
        Me.lbl_Phone.ImageKey = My.Resources.EnResources.Generate
        resources.ApplyResources(Me.lbl_Phone, "lbl_Phone")
        Me.lbl_Phone.Name = "lbl_Phone"
        '
        'Btn_PrintSave
        '
        Me.Btn_PrintSave.ImageKey = My.Resources.EnResources.Generate
        resources.ApplyResources(Me.Btn_PrintSave, "Btn_PrintSave")
        Me.Btn_PrintSave.Name = "Btn_PrintSave"
        Me.Btn_PrintSave.UseVisualStyleBackColor = True
        '
        'lbl_Value
        '
        Me.lbl_Value.ImageKey = My.Resources.EnResources.Generate
        resources.ApplyResources(Me.lbl_Value, "lbl_Value")
        Me.lbl_Value.Name = "lbl_Value"
        '
        'txtValue
        '
        Me.txtValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtValue, "txtValue")
        Me.txtValue.Name = "txtValue"
        '
        'cmbCustomerName
        '
        Me.cmbCustomerName.FormattingEnabled = True
        resources.ApplyResources(Me.cmbCustomerName, "cmbCustomerName")
        Me.cmbCustomerName.Name = "cmbCustomerName"
        '
        'txtCustomerNo
        '
        Me.txtCustomerNo.BackColor = System.Drawing.Color.White
        Me.txtCustomerNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCustomerNo, "txtCustomerNo")
        Me.txtCustomerNo.Name = "txtCustomerNo"
        '
        'lbl_CustName
        '
        Me.lbl_CustName.ImageKey = My.Resources.EnResources.Generate
        resources.ApplyResources(Me.lbl_CustName, "lbl_CustName")
        Me.lbl_CustName.Name = "lbl_CustName"
        '
        'lbl_Date
        '
        Me.lbl_Date.ImageKey = My.Resources.EnResources.Generate
        resources.ApplyResources(Me.lbl_Date, "lbl_Date")
        Me.lbl_Date.Name = "lbl_Date"
        '
        'lblExpDate
        '
        Me.lblExpDate.ForeColor = System.Drawing.Color.Red
        Me.lblExpDate.ImageKey = My.Resources.EnResources.Generate
        resources.ApplyResources(Me.lblExpDate, "lblExpDate")
        Me.lblExpDate.Name = "lblExpDate"
        '
        'lbldays
        '
        resources.ApplyResources(Me.lbldays, "lbldays")
        Me.lbldays.ForeColor = System.Drawing.Color.Red
        Me.lbldays.ImageKey = My.Resources.EnResources.Generate
        Me.lbldays.Name = "lbldays"
        '
        'imgPath
        '
        resources.ApplyResources(Me.imgPath, "imgPath")
        Me.imgPath.Name = "imgPath"
        '
        'imgVoucher
        '
        resources.ApplyResources(Me.imgVoucher, "imgVoucher")
        Me.imgVoucher.Name = "imgVoucher"
        Me.imgVoucher.TabStop = False
        '
        'lbl_TaxFreeNo
        '
        Me.lbl_TaxFreeNo.ImageKey = My.Resources.EnResources.Generate
        resources.ApplyResources(Me.lbl_TaxFreeNo, "lbl_TaxFreeNo")
        Me.lbl_TaxFreeNo.Name = "lbl_TaxFreeNo"
        Me.lbl_TaxFreeNo.UseWaitCursor = True
        '
        'txtCustFax
        '
        Me.txtCustFax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCustFax, "txtCustFax")
        Me.txtCustFax.Name = "txtCustFax"
        Me.txtCustFax.TabStop = False
        '
        'BtnLogo
        '
        resources.ApplyResources(Me.BtnLogo, "BtnLogo")
        Me.BtnLogo.ImageKey = My.Resources.EnResources.Generate
        Me.BtnLogo.Name = "BtnLogo"
        Me.BtnLogo.TabStop = False
        Me.BtnLogo.UseVisualStyleBackColor = True
        '
        'txtChequeNo
        '
        Me.txtChequeNo.BackColor = System.Drawing.Color.White
        Me.txtChequeNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtChequeNo, "txtChequeNo")
        Me.txtChequeNo.Name = "txtChequeNo"
        '
        'lbl_ChequeNo
        '
        Me.lbl_ChequeNo.ImageKey = My.Resources.EnResources.Generate
        resources.ApplyResources(Me.lbl_ChequeNo, "lbl_ChequeNo")
        Me.lbl_ChequeNo.Name = "lbl_ChequeNo"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.imgPath)
        Me.GroupBox1.Controls.Add(Me.RB_Credit)
        Me.GroupBox1.Controls.Add(Me.imgVoucher)
        Me.GroupBox1.Controls.Add(Me.RB_Cheque1)
        Me.GroupBox1.Controls.Add(Me.lbl_TaxFree)
        Me.GroupBox1.Controls.Add(Me.lbl_TaxFreeNo)
        Me.GroupBox1.Controls.Add(Me.Button10)
        Me.GroupBox1.Controls.Add(Me.txtCustFax)
        Me.GroupBox1.Controls.Add(Me.RB_Master)
        Me.GroupBox1.Controls.Add(Me.BtnLogo)
        Me.GroupBox1.Controls.Add(Me.button0)
        Me.GroupBox1.Controls.Add(Me.RB_Visa1)
        Me.GroupBox1.Controls.Add(Me.buttonc)
        Me.GroupBox1.Controls.Add(Me.RB_Cash1)
        Me.GroupBox1.Controls.Add(Me.button7)
        Me.GroupBox1.Controls.Add(Me.button8)
        Me.GroupBox1.Controls.Add(Me.button9)
        Me.GroupBox1.Controls.Add(Me.button4)
        Me.GroupBox1.Controls.Add(Me.button5)
        Me.GroupBox1.Controls.Add(Me.button6)
        Me.GroupBox1.Controls.Add(Me.button3)
        Me.GroupBox1.Controls.Add(Me.Button11)
        Me.GroupBox1.Controls.Add(Me.Button12)
        Me.GroupBox1.Controls.Add(Me.Btn_Exit1)
        Me.GroupBox1.Controls.Add(Me.Btn_Generate)
        Me.GroupBox1.Controls.Add(Me.txtDate)
        Me.GroupBox1.Controls.Add(Me.lbl_ChequeNo)
        Me.GroupBox1.Controls.Add(Me.txtChequeNo)
        Me.GroupBox1.Controls.Add(Me.lbldays)
        Me.GroupBox1.Controls.Add(Me.lblExpDate)
        Me.GroupBox1.Controls.Add(Me.lbl_Date)
        Me.GroupBox1.Controls.Add(Me.lbl_PaymentType)
        Me.GroupBox1.Controls.Add(Me.lbl_CustName)
        Me.GroupBox1.Controls.Add(Me.txtCustomerNo)
        Me.GroupBox1.Controls.Add(Me.cmbCustomerName)
        Me.GroupBox1.Controls.Add(Me.txtValue)
        Me.GroupBox1.Controls.Add(Me.lbl_Value)
        Me.GroupBox1.Controls.Add(Me.Btn_PrintSave)
        Me.GroupBox1.Controls.Add(Me.lbl_Phone)
        Me.GroupBox1.Controls.Add(Me.txtPhone)
        Me.GroupBox1.Controls.Add(Me.txtBarcode)
        Me.GroupBox1.Controls.Add(Me.lbl_Barcode)
        Me.GroupBox1.Controls.Add(Me.txtOwner)
        Me.GroupBox1.Controls.Add(Me.lbl_Owner)
        Me.GroupBox1.Controls.Add(Me.lbl_SN)
        Me.GroupBox1.Controls.Add(Me.txtSN)
        Me.GroupBox1.Controls.Add(Me.ToolStrip2)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'RB_Credit
        '
        resources.ApplyResources(Me.RB_Credit, "RB_Credit")
        Me.RB_Credit.ImageKey = My.Resources.EnResources.Generate
        Me.RB_Credit.Name = "RB_Credit"
        Me.RB_Credit.UseVisualStyleBackColor = True
        '
        'RB_Cheque1
        '
        resources.ApplyResources(Me.RB_Cheque1, "RB_Cheque1")
        Me.RB_Cheque1.ImageKey = My.Resources.EnResources.Generate
        Me.RB_Cheque1.Name = "RB_Cheque1"
        Me.RB_Cheque1.UseVisualStyleBackColor = True
        '
        'lbl_TaxFree
        '
        Me.lbl_TaxFree.ImageKey = My.Resources.EnResources.Generate
        resources.ApplyResources(Me.lbl_TaxFree, "lbl_TaxFree")
        Me.lbl_TaxFree.Name = "lbl_TaxFree"
        Me.lbl_TaxFree.UseWaitCursor = True
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button10, "Button10")
        Me.Button10.ImageKey = My.Resources.EnResources.Generate
        Me.Button10.Name = "Button10"
        Me.Button10.TabStop = False
        Me.Button10.UseVisualStyleBackColor = False
        '
        'RB_Master
        '
        resources.ApplyResources(Me.RB_Master, "RB_Master")
        Me.RB_Master.ImageKey = My.Resources.EnResources.Generate
        Me.RB_Master.Name = "RB_Master"
        Me.RB_Master.UseVisualStyleBackColor = True
        '
        'button0
        '
        Me.button0.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.button0, "button0")
        Me.button0.ImageKey = My.Resources.EnResources.Generate
        Me.button0.Name = "button0"
        Me.button0.TabStop = False
        Me.button0.UseVisualStyleBackColor = False
        '
        'RB_Visa1
        '
        resources.ApplyResources(Me.RB_Visa1, "RB_Visa1")
        Me.RB_Visa1.ImageKey = My.Resources.EnResources.Generate
        Me.RB_Visa1.Name = "RB_Visa1"
        Me.RB_Visa1.UseVisualStyleBackColor = True
        '
        'buttonc
        '
        Me.buttonc.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.buttonc, "buttonc")
        Me.buttonc.ForeColor = System.Drawing.Color.Red
        Me.buttonc.ImageKey = My.Resources.EnResources.Generate
        Me.buttonc.Name = "buttonc"
        Me.buttonc.TabStop = False
        Me.buttonc.UseVisualStyleBackColor = False
        '
        'RB_Cash1
        '
        resources.ApplyResources(Me.RB_Cash1, "RB_Cash1")
        Me.RB_Cash1.Checked = True
        Me.RB_Cash1.ImageKey = My.Resources.EnResources.Generate
        Me.RB_Cash1.Name = "RB_Cash1"
        Me.RB_Cash1.TabStop = True
        Me.RB_Cash1.UseVisualStyleBackColor = True
        '
        'button7
        '
        Me.button7.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.button7, "button7")
        Me.button7.ImageKey = My.Resources.EnResources.Generate
        Me.button7.Name = "button7"
        Me.button7.TabStop = False
        Me.button7.UseVisualStyleBackColor = False
        '
        'button8
        '
        Me.button8.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.button8, "button8")
        Me.button8.ImageKey = My.Resources.EnResources.Generate
        Me.button8.Name = "button8"
        Me.button8.TabStop = False
        Me.button8.UseVisualStyleBackColor = False
        '
        'button9
        '
        Me.button9.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.button9, "button9")
        Me.button9.ImageKey = My.Resources.EnResources.Generate
        Me.button9.Name = "button9"
        Me.button9.TabStop = False
        Me.button9.UseVisualStyleBackColor = False
        '
        'button4
        '
        Me.button4.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.button4, "button4")
        Me.button4.ImageKey = My.Resources.EnResources.Generate
        Me.button4.Name = "button4"
        Me.button4.TabStop = False
        Me.button4.UseVisualStyleBackColor = False
        '
        'button5
        '
        Me.button5.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.button5, "button5")
        Me.button5.ImageKey = My.Resources.EnResources.Generate
        Me.button5.Name = "button5"
        Me.button5.TabStop = False
        Me.button5.UseVisualStyleBackColor = False
        '
        'button6
        '
        Me.button6.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.button6, "button6")
        Me.button6.ImageKey = My.Resources.EnResources.Generate
        Me.button6.Name = "button6"
        Me.button6.TabStop = False
        Me.button6.UseVisualStyleBackColor = False
        '
        'button3
        '
        Me.button3.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.button3, "button3")
        Me.button3.ImageKey = My.Resources.EnResources.Generate
        Me.button3.Name = "button3"
        Me.button3.TabStop = False
        Me.button3.UseVisualStyleBackColor = False
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button11, "Button11")
        Me.Button11.ImageKey = My.Resources.EnResources.Generate
        Me.Button11.Name = "Button11"
        Me.Button11.TabStop = False
        Me.Button11.UseVisualStyleBackColor = False
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button12, "Button12")
        Me.Button12.ImageKey = My.Resources.EnResources.Generate
        Me.Button12.Name = "Button12"
        Me.Button12.TabStop = False
        Me.Button12.UseVisualStyleBackColor = False
        '
        'Btn_Exit1
        '
        Me.Btn_Exit1.ImageKey = My.Resources.EnResources.Generate
        resources.ApplyResources(Me.Btn_Exit1, "Btn_Exit1")
        Me.Btn_Exit1.Name = "Btn_Exit1"
        Me.Btn_Exit1.UseVisualStyleBackColor = True
        '
        'Btn_Generate
        '
        Me.Btn_Generate.ImageKey = My.Resources.EnResources.Generate
        resources.ApplyResources(Me.Btn_Generate, "Btn_Generate")
        Me.Btn_Generate.Name = "Btn_Generate"
        Me.Btn_Generate.TabStop = False
        Me.Btn_Generate.UseVisualStyleBackColor = True
        '
        'txtDate
        '
        resources.ApplyResources(Me.txtDate, "txtDate")
        Me.txtDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDate.Name = "txtDate"
        '
        'lbl_PaymentType
        '
        Me.lbl_PaymentType.ImageKey = My.Resources.EnResources.Generate
        resources.ApplyResources(Me.lbl_PaymentType, "lbl_PaymentType")
        Me.lbl_PaymentType.Name = "lbl_PaymentType"
        '
        'frm_GiftvoucherFromInvoice
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frm_GiftvoucherFromInvoice"
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        CType(Me.imgVoucher, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents miniToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents txtSN As System.Windows.Forms.TextBox
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnUpdate As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents lbl_SN As System.Windows.Forms.Label
    Friend WithEvents lbl_Owner As System.Windows.Forms.Label
    Friend WithEvents txtOwner As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Barcode As System.Windows.Forms.Label
    Friend WithEvents txtBarcode As System.Windows.Forms.TextBox
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Phone As System.Windows.Forms.Label
    Friend WithEvents Btn_PrintSave As System.Windows.Forms.Button
    Friend WithEvents lbl_Value As System.Windows.Forms.Label
    Friend WithEvents txtValue As System.Windows.Forms.TextBox
    Friend WithEvents cmbCustomerName As System.Windows.Forms.ComboBox
    Friend WithEvents txtCustomerNo As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CustName As System.Windows.Forms.Label
    Friend WithEvents lbl_Date As System.Windows.Forms.Label
    Friend WithEvents lblExpDate As System.Windows.Forms.Label
    Friend WithEvents lbldays As System.Windows.Forms.Label
    Friend WithEvents imgVoucher As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_TaxFreeNo As System.Windows.Forms.Label
    Friend WithEvents txtCustFax As System.Windows.Forms.TextBox
    Friend WithEvents BtnLogo As System.Windows.Forms.Button
    Friend WithEvents txtChequeNo As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ChequeNo As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Btn_Generate As System.Windows.Forms.Button
    Friend WithEvents imgPath As System.Windows.Forms.TextBox
    Friend WithEvents Btn_Exit1 As System.Windows.Forms.Button
    Private WithEvents Button10 As Button
    Private WithEvents button0 As Button
    Private WithEvents buttonc As Button
    Private WithEvents button7 As Button
    Private WithEvents button8 As Button
    Private WithEvents button9 As Button
    Private WithEvents button4 As Button
    Private WithEvents button5 As Button
    Private WithEvents button6 As Button
    Private WithEvents button3 As Button
    Private WithEvents Button11 As Button
    Private WithEvents Button12 As Button
    Friend WithEvents RB_Credit As System.Windows.Forms.RadioButton
    Friend WithEvents RB_Cheque1 As System.Windows.Forms.RadioButton
    Friend WithEvents RB_Master As System.Windows.Forms.RadioButton
    Friend WithEvents RB_Visa1 As System.Windows.Forms.RadioButton
    Friend WithEvents RB_Cash1 As System.Windows.Forms.RadioButton
    Friend WithEvents lbl_PaymentType As System.Windows.Forms.Label
    Friend WithEvents lbl_TaxFree As System.Windows.Forms.Label
End Class
