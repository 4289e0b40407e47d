<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AccountSetting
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AccountSetting))
        Me.Label128 = New System.Windows.Forms.Label()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.lbl_taxPurchase = New System.Windows.Forms.Label()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.btnSaveAccInteg = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CmbVtP = New System.Windows.Forms.ComboBox()
        Me.Cmb_Vtinv = New System.Windows.Forms.ComboBox()
        Me.CmbVtRinv = New System.Windows.Forms.ComboBox()
        Me.CmbVtRP = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Cmb_SaleReturn = New System.Windows.Forms.ComboBox()
        Me.Cmb_Sales = New System.Windows.Forms.ComboBox()
        Me.Cmb_Customers = New System.Windows.Forms.ComboBox()
        Me.Cmb_Suppliers = New System.Windows.Forms.ComboBox()
        Me.cmb_Purchase = New System.Windows.Forms.ComboBox()
        Me.cmb_Cash = New System.Windows.Forms.ComboBox()
        Me.cmb_PurchaseReturn = New System.Windows.Forms.ComboBox()
        Me.Cmb_Tax0 = New System.Windows.Forms.ComboBox()
        Me.lbl_taxsale = New System.Windows.Forms.Label()
        Me.Cmb_Tax8 = New System.Windows.Forms.ComboBox()
        Me.Cmb_Tax4 = New System.Windows.Forms.ComboBox()
        Me.Cmb_Tax16 = New System.Windows.Forms.ComboBox()
        Me.Cmb_Discount = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Cmb_Services = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Cmb_Cards = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmd_RecitV = New System.Windows.Forms.ComboBox()
        Me.cmd_Pay = New System.Windows.Forms.ComboBox()
        Me.lbl_Branch = New System.Windows.Forms.Label()
        Me.cmd_Branch = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmd_OutPurchase = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label128.Location = New System.Drawing.Point(181, 45)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(80, 13)
        Me.Label128.TabIndex = 233
        Me.Label128.Text = "حساب المبيعات"
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label127.Location = New System.Drawing.Point(181, 74)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(110, 13)
        Me.Label127.TabIndex = 232
        Me.Label127.Text = "حساب مرتجع المبيعات"
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label126.Location = New System.Drawing.Point(485, 74)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(90, 13)
        Me.Label126.TabIndex = 230
        Me.Label126.Text = "حساب المشتريات"
        '
        'Label125
        '
        Me.Label125.AutoSize = True
        Me.Label125.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label125.Location = New System.Drawing.Point(485, 102)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(120, 13)
        Me.Label125.TabIndex = 227
        Me.Label125.Text = "حساب مرتجع المشتريات"
        '
        'lbl_taxPurchase
        '
        Me.lbl_taxPurchase.AutoSize = True
        Me.lbl_taxPurchase.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbl_taxPurchase.Location = New System.Drawing.Point(485, 129)
        Me.lbl_taxPurchase.Name = "lbl_taxPurchase"
        Me.lbl_taxPurchase.Size = New System.Drawing.Size(95, 13)
        Me.lbl_taxPurchase.TabIndex = 225
        Me.lbl_taxPurchase.Text = "ضريبة المشتريات   "
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label123.Location = New System.Drawing.Point(485, 45)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(81, 13)
        Me.Label123.TabIndex = 222
        Me.Label123.Text = "حساب الصندوق"
        '
        'btnSaveAccInteg
        '
        Me.btnSaveAccInteg.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSaveAccInteg.Location = New System.Drawing.Point(223, 379)
        Me.btnSaveAccInteg.Name = "btnSaveAccInteg"
        Me.btnSaveAccInteg.Size = New System.Drawing.Size(167, 74)
        Me.btnSaveAccInteg.TabIndex = 234
        Me.btnSaveAccInteg.Text = "حفظ"
        Me.btnSaveAccInteg.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(485, 265)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 13)
        Me.Label1.TabIndex = 235
        Me.Label1.Text = "نوع سند المبيعات"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(485, 294)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 13)
        Me.Label2.TabIndex = 236
        Me.Label2.Text = "نوع سند المشتريات"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(181, 265)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(117, 13)
        Me.Label3.TabIndex = 237
        Me.Label3.Text = "نوع سند مردود المبيعات"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(181, 294)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(127, 13)
        Me.Label4.TabIndex = 238
        Me.Label4.Text = "نوع سند مردود المشتريات"
        '
        'CmbVtP
        '
        Me.CmbVtP.FormattingEnabled = True
        Me.CmbVtP.Location = New System.Drawing.Point(314, 290)
        Me.CmbVtP.Name = "CmbVtP"
        Me.CmbVtP.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbVtP.Size = New System.Drawing.Size(164, 21)
        Me.CmbVtP.TabIndex = 239
        '
        'Cmb_Vtinv
        '
        Me.Cmb_Vtinv.FormattingEnabled = True
        Me.Cmb_Vtinv.Location = New System.Drawing.Point(314, 261)
        Me.Cmb_Vtinv.Name = "Cmb_Vtinv"
        Me.Cmb_Vtinv.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Cmb_Vtinv.Size = New System.Drawing.Size(164, 21)
        Me.Cmb_Vtinv.TabIndex = 240
        '
        'CmbVtRinv
        '
        Me.CmbVtRinv.FormattingEnabled = True
        Me.CmbVtRinv.Location = New System.Drawing.Point(11, 261)
        Me.CmbVtRinv.Name = "CmbVtRinv"
        Me.CmbVtRinv.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbVtRinv.Size = New System.Drawing.Size(164, 21)
        Me.CmbVtRinv.TabIndex = 241
        '
        'CmbVtRP
        '
        Me.CmbVtRP.FormattingEnabled = True
        Me.CmbVtRP.Location = New System.Drawing.Point(11, 290)
        Me.CmbVtRP.Name = "CmbVtRP"
        Me.CmbVtRP.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbVtRP.Size = New System.Drawing.Size(164, 21)
        Me.CmbVtRP.TabIndex = 242
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(181, 102)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 13)
        Me.Label5.TabIndex = 225
        Me.Label5.Text = "العملاء"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(181, 129)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 13)
        Me.Label6.TabIndex = 225
        Me.Label6.Text = "الموردون"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(485, 157)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(94, 13)
        Me.Label7.TabIndex = 225
        Me.Label7.Text = "حساب الضريبة %4"
        Me.Label7.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(485, 186)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(94, 13)
        Me.Label8.TabIndex = 225
        Me.Label8.Text = "حساب الضريبة %8"
        Me.Label8.Visible = False
        '
        'Cmb_SaleReturn
        '
        Me.Cmb_SaleReturn.FormattingEnabled = True
        Me.Cmb_SaleReturn.Location = New System.Drawing.Point(12, 70)
        Me.Cmb_SaleReturn.Name = "Cmb_SaleReturn"
        Me.Cmb_SaleReturn.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Cmb_SaleReturn.Size = New System.Drawing.Size(164, 21)
        Me.Cmb_SaleReturn.TabIndex = 239
        '
        'Cmb_Sales
        '
        Me.Cmb_Sales.FormattingEnabled = True
        Me.Cmb_Sales.Location = New System.Drawing.Point(12, 41)
        Me.Cmb_Sales.Name = "Cmb_Sales"
        Me.Cmb_Sales.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Cmb_Sales.Size = New System.Drawing.Size(164, 21)
        Me.Cmb_Sales.TabIndex = 240
        '
        'Cmb_Customers
        '
        Me.Cmb_Customers.FormattingEnabled = True
        Me.Cmb_Customers.Location = New System.Drawing.Point(12, 98)
        Me.Cmb_Customers.Name = "Cmb_Customers"
        Me.Cmb_Customers.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Cmb_Customers.Size = New System.Drawing.Size(164, 21)
        Me.Cmb_Customers.TabIndex = 241
        '
        'Cmb_Suppliers
        '
        Me.Cmb_Suppliers.FormattingEnabled = True
        Me.Cmb_Suppliers.Location = New System.Drawing.Point(12, 125)
        Me.Cmb_Suppliers.Name = "Cmb_Suppliers"
        Me.Cmb_Suppliers.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Cmb_Suppliers.Size = New System.Drawing.Size(164, 21)
        Me.Cmb_Suppliers.TabIndex = 242
        '
        'cmb_Purchase
        '
        Me.cmb_Purchase.FormattingEnabled = True
        Me.cmb_Purchase.Location = New System.Drawing.Point(315, 70)
        Me.cmb_Purchase.Name = "cmb_Purchase"
        Me.cmb_Purchase.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmb_Purchase.Size = New System.Drawing.Size(164, 21)
        Me.cmb_Purchase.TabIndex = 239
        '
        'cmb_Cash
        '
        Me.cmb_Cash.FormattingEnabled = True
        Me.cmb_Cash.Location = New System.Drawing.Point(315, 41)
        Me.cmb_Cash.Name = "cmb_Cash"
        Me.cmb_Cash.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmb_Cash.Size = New System.Drawing.Size(164, 21)
        Me.cmb_Cash.TabIndex = 240
        '
        'cmb_PurchaseReturn
        '
        Me.cmb_PurchaseReturn.FormattingEnabled = True
        Me.cmb_PurchaseReturn.Location = New System.Drawing.Point(315, 98)
        Me.cmb_PurchaseReturn.Name = "cmb_PurchaseReturn"
        Me.cmb_PurchaseReturn.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmb_PurchaseReturn.Size = New System.Drawing.Size(164, 21)
        Me.cmb_PurchaseReturn.TabIndex = 241
        '
        'Cmb_Tax0
        '
        Me.Cmb_Tax0.FormattingEnabled = True
        Me.Cmb_Tax0.Location = New System.Drawing.Point(315, 125)
        Me.Cmb_Tax0.Name = "Cmb_Tax0"
        Me.Cmb_Tax0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Cmb_Tax0.Size = New System.Drawing.Size(164, 21)
        Me.Cmb_Tax0.TabIndex = 242
        '
        'lbl_taxsale
        '
        Me.lbl_taxsale.AutoSize = True
        Me.lbl_taxsale.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbl_taxsale.Location = New System.Drawing.Point(485, 217)
        Me.lbl_taxsale.Name = "lbl_taxsale"
        Me.lbl_taxsale.Size = New System.Drawing.Size(76, 13)
        Me.lbl_taxsale.TabIndex = 225
        Me.lbl_taxsale.Text = "ضريبة المبيعات"
        '
        'Cmb_Tax8
        '
        Me.Cmb_Tax8.FormattingEnabled = True
        Me.Cmb_Tax8.Location = New System.Drawing.Point(315, 182)
        Me.Cmb_Tax8.Name = "Cmb_Tax8"
        Me.Cmb_Tax8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Cmb_Tax8.Size = New System.Drawing.Size(164, 21)
        Me.Cmb_Tax8.TabIndex = 239
        Me.Cmb_Tax8.Visible = False
        '
        'Cmb_Tax4
        '
        Me.Cmb_Tax4.FormattingEnabled = True
        Me.Cmb_Tax4.Location = New System.Drawing.Point(315, 153)
        Me.Cmb_Tax4.Name = "Cmb_Tax4"
        Me.Cmb_Tax4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Cmb_Tax4.Size = New System.Drawing.Size(164, 21)
        Me.Cmb_Tax4.TabIndex = 240
        Me.Cmb_Tax4.Visible = False
        '
        'Cmb_Tax16
        '
        Me.Cmb_Tax16.FormattingEnabled = True
        Me.Cmb_Tax16.Location = New System.Drawing.Point(315, 213)
        Me.Cmb_Tax16.Name = "Cmb_Tax16"
        Me.Cmb_Tax16.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Cmb_Tax16.Size = New System.Drawing.Size(164, 21)
        Me.Cmb_Tax16.TabIndex = 241
        '
        'Cmb_Discount
        '
        Me.Cmb_Discount.FormattingEnabled = True
        Me.Cmb_Discount.Location = New System.Drawing.Point(12, 152)
        Me.Cmb_Discount.Name = "Cmb_Discount"
        Me.Cmb_Discount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Cmb_Discount.Size = New System.Drawing.Size(164, 21)
        Me.Cmb_Discount.TabIndex = 242
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(181, 156)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(71, 13)
        Me.Label10.TabIndex = 225
        Me.Label10.Text = "حساب الخصم"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(181, 185)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(78, 13)
        Me.Label11.TabIndex = 225
        Me.Label11.Text = "حساب الخدمات"
        '
        'Cmb_Services
        '
        Me.Cmb_Services.FormattingEnabled = True
        Me.Cmb_Services.Location = New System.Drawing.Point(12, 181)
        Me.Cmb_Services.Name = "Cmb_Services"
        Me.Cmb_Services.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Cmb_Services.Size = New System.Drawing.Size(164, 21)
        Me.Cmb_Services.TabIndex = 242
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(181, 216)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(79, 13)
        Me.Label12.TabIndex = 225
        Me.Label12.Text = "حساب البطاقات"
        '
        'Cmb_Cards
        '
        Me.Cmb_Cards.FormattingEnabled = True
        Me.Cmb_Cards.Location = New System.Drawing.Point(12, 212)
        Me.Cmb_Cards.Name = "Cmb_Cards"
        Me.Cmb_Cards.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Cmb_Cards.Size = New System.Drawing.Size(164, 21)
        Me.Cmb_Cards.TabIndex = 242
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(485, 325)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(78, 13)
        Me.Label13.TabIndex = 236
        Me.Label13.Text = "نوع سند القبض"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(181, 325)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(79, 13)
        Me.Label14.TabIndex = 238
        Me.Label14.Text = "نوع سند الصرف"
        '
        'cmd_RecitV
        '
        Me.cmd_RecitV.FormattingEnabled = True
        Me.cmd_RecitV.Location = New System.Drawing.Point(314, 321)
        Me.cmd_RecitV.Name = "cmd_RecitV"
        Me.cmd_RecitV.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmd_RecitV.Size = New System.Drawing.Size(164, 21)
        Me.cmd_RecitV.TabIndex = 239
        '
        'cmd_Pay
        '
        Me.cmd_Pay.FormattingEnabled = True
        Me.cmd_Pay.Location = New System.Drawing.Point(11, 321)
        Me.cmd_Pay.Name = "cmd_Pay"
        Me.cmd_Pay.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmd_Pay.Size = New System.Drawing.Size(164, 21)
        Me.cmd_Pay.TabIndex = 242
        '
        'lbl_Branch
        '
        Me.lbl_Branch.AutoSize = True
        Me.lbl_Branch.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbl_Branch.Location = New System.Drawing.Point(485, 17)
        Me.lbl_Branch.Name = "lbl_Branch"
        Me.lbl_Branch.Size = New System.Drawing.Size(31, 13)
        Me.lbl_Branch.TabIndex = 356
        Me.lbl_Branch.Text = "الفرع"
        Me.lbl_Branch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmd_Branch
        '
        Me.cmd_Branch.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_Branch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmd_Branch.FormattingEnabled = True
        Me.cmd_Branch.Location = New System.Drawing.Point(12, 12)
        Me.cmd_Branch.Name = "cmd_Branch"
        Me.cmd_Branch.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmd_Branch.Size = New System.Drawing.Size(467, 21)
        Me.cmd_Branch.TabIndex = 355
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(485, 356)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(89, 13)
        Me.Label15.TabIndex = 236
        Me.Label15.Text = "المصاريف الخارجية"
        '
        'cmd_OutPurchase
        '
        Me.cmd_OutPurchase.FormattingEnabled = True
        Me.cmd_OutPurchase.Location = New System.Drawing.Point(314, 352)
        Me.cmd_OutPurchase.Name = "cmd_OutPurchase"
        Me.cmd_OutPurchase.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmd_OutPurchase.Size = New System.Drawing.Size(164, 21)
        Me.cmd_OutPurchase.TabIndex = 239
        '
        'AccountSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(614, 465)
        Me.Controls.Add(Me.lbl_Branch)
        Me.Controls.Add(Me.cmd_Branch)
        Me.Controls.Add(Me.Cmb_Cards)
        Me.Controls.Add(Me.Cmb_Services)
        Me.Controls.Add(Me.Cmb_Discount)
        Me.Controls.Add(Me.Cmb_Tax0)
        Me.Controls.Add(Me.Cmb_Suppliers)
        Me.Controls.Add(Me.cmd_Pay)
        Me.Controls.Add(Me.CmbVtRP)
        Me.Controls.Add(Me.Cmb_Tax16)
        Me.Controls.Add(Me.cmb_PurchaseReturn)
        Me.Controls.Add(Me.Cmb_Customers)
        Me.Controls.Add(Me.CmbVtRinv)
        Me.Controls.Add(Me.Cmb_Tax4)
        Me.Controls.Add(Me.Cmb_Tax8)
        Me.Controls.Add(Me.cmb_Cash)
        Me.Controls.Add(Me.cmb_Purchase)
        Me.Controls.Add(Me.Cmb_Sales)
        Me.Controls.Add(Me.Cmb_SaleReturn)
        Me.Controls.Add(Me.cmd_OutPurchase)
        Me.Controls.Add(Me.cmd_RecitV)
        Me.Controls.Add(Me.Cmb_Vtinv)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.CmbVtP)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnSaveAccInteg)
        Me.Controls.Add(Me.Label128)
        Me.Controls.Add(Me.Label127)
        Me.Controls.Add(Me.Label126)
        Me.Controls.Add(Me.Label125)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lbl_taxsale)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lbl_taxPurchase)
        Me.Controls.Add(Me.Label123)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "AccountSetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "اعدادات المحاسبة"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label128 As Label
    Friend WithEvents Label127 As Label
    Friend WithEvents Label126 As Label
    Friend WithEvents Label125 As Label
    Friend WithEvents lbl_taxPurchase As Label
    Friend WithEvents Label123 As Label
    Friend WithEvents btnSaveAccInteg As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents CmbVtP As ComboBox
    Friend WithEvents Cmb_Vtinv As ComboBox
    Friend WithEvents CmbVtRinv As ComboBox
    Friend WithEvents CmbVtRP As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Cmb_SaleReturn As ComboBox
    Friend WithEvents Cmb_Sales As ComboBox
    Friend WithEvents Cmb_Customers As ComboBox
    Friend WithEvents Cmb_Suppliers As ComboBox
    Friend WithEvents cmb_Purchase As ComboBox
    Friend WithEvents cmb_Cash As ComboBox
    Friend WithEvents cmb_PurchaseReturn As ComboBox
    Friend WithEvents Cmb_Tax0 As ComboBox
    Friend WithEvents lbl_taxsale As Label
    Friend WithEvents Cmb_Tax8 As ComboBox
    Friend WithEvents Cmb_Tax4 As ComboBox
    Friend WithEvents Cmb_Tax16 As ComboBox
    Friend WithEvents Cmb_Discount As ComboBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Cmb_Services As ComboBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Cmb_Cards As ComboBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents cmd_RecitV As ComboBox
    Friend WithEvents cmd_Pay As ComboBox
    Friend WithEvents lbl_Branch As Label
    Friend WithEvents cmd_Branch As ComboBox
    Friend WithEvents Label15 As Label
    Friend WithEvents cmd_OutPurchase As ComboBox
End Class
