Partial Class frmPurchase
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPurchase))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Me.IndexRow = New System.Data.DataColumn()
        Me.lblTime = New System.Windows.Forms.Label()
        Me.lblDay = New System.Windows.Forms.Label()
        Me.lblDayName = New System.Windows.Forms.Label()
        Me.LogoPanel = New System.Windows.Forms.Panel()
        Me.cmbTypePrice = New System.Windows.Forms.ComboBox()
        Me.cmbInvoiceTax = New System.Windows.Forms.ComboBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cmbSuppliersNames = New System.Windows.Forms.ComboBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.lblChangeValue = New System.Windows.Forms.Label()
        Me.lblChange = New System.Windows.Forms.Label()
        Me.lblBarcode = New System.Windows.Forms.Label()
        Me.tbBarCode = New System.Windows.Forms.TextBox()
        Me.nformationOFOrdersGV = New System.Windows.Forms.DataGridView()
        Me.Column3 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnitPriceWithTDS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Qty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ExpairyDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemSalePrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemTaxPer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.isFamilyCombo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ComboQty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IsReplaceP1P2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.P2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.G_IDGV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ServicesVGV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ServicesGV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.P_IDGV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DiscountGV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Price_TypeGV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.P_CostGV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unit_NoGV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumberOfPrintGV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OldHoldNumberGV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QtyInHoldGV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.index = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TaxValues = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TaxGV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DiscountVGV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Barcodee = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.groupItemPNL = New System.Windows.Forms.Panel()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.btnService = New System.Windows.Forms.Button()
        Me.lblTAXTOTAL = New System.Windows.Forms.Label()
        Me.lblDISCUNTTOTAL = New System.Windows.Forms.Label()
        Me.lblSERVICETOTAL = New System.Windows.Forms.Label()
        Me.btnDiscount = New System.Windows.Forms.Button()
        Me.lblSubTotal = New System.Windows.Forms.Label()
        Me.TAXTOTAL = New System.Windows.Forms.Label()
        Me.SUBTOTAL = New System.Windows.Forms.Label()
        Me.Barcode = New System.Data.DataColumn()
        Me.ItemName = New System.Data.DataColumn()
        Me.pnlTotal = New System.Windows.Forms.Panel()
        Me.btnCloseAuto = New System.Windows.Forms.Button()
        Me.btnTotal = New System.Windows.Forms.Button()
        Me.btnFlavors = New System.Windows.Forms.Button()
        Me.btnHold = New System.Windows.Forms.Button()
        Me.dtsAllTable = New System.Data.DataSet()
        Me.dtSaleItems = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DiscountV = New System.Data.DataColumn()
        Me.TaxV = New System.Data.DataColumn()
        Me.ServicesV = New System.Data.DataColumn()
        Me.Services = New System.Data.DataColumn()
        Me.Discount = New System.Data.DataColumn()
        Me.P_ID = New System.Data.DataColumn()
        Me.G_ID = New System.Data.DataColumn()
        Me.Price_Type = New System.Data.DataColumn()
        Me.Unit_No = New System.Data.DataColumn()
        Me.P_Cost = New System.Data.DataColumn()
        Me.NumberOfPrint = New System.Data.DataColumn()
        Me.OldHoldNumber = New System.Data.DataColumn()
        Me.QtyInHold = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me.DataColumn8 = New System.Data.DataColumn()
        Me.IsReplP1P2 = New System.Data.DataColumn()
        Me.DataColumn9 = New System.Data.DataColumn()
        Me.DataColumn10 = New System.Data.DataColumn()
        Me.DataColumn11 = New System.Data.DataColumn()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.chkCostWithOutTax = New System.Windows.Forms.CheckBox()
        Me.btnPrintLastInvoice = New System.Windows.Forms.Button()
        Me.btnSearchAboutItemByName = New System.Windows.Forms.Button()
        Me.btnOpenCash = New System.Windows.Forms.Button()
        Me.btnReceiptVouchers = New System.Windows.Forms.Button()
        Me.btnAlart = New System.Windows.Forms.Button()
        Me.itemOfGroupPNL = New System.Windows.Forms.Panel()
        Me.timerDate = New System.Windows.Forms.Timer(Me.components)
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.TotalPrice = New System.Data.DataColumn()
        Me.Quantity = New System.Data.DataColumn()
        Me.SalePrice = New System.Data.DataColumn()
        Me.LogoPanel.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nformationOFOrdersGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.pnlTotal.SuspendLayout()
        CType(Me.dtsAllTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtSaleItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'IndexRow
        '
        Me.IndexRow.Caption = "IndexRow"
        Me.IndexRow.ColumnName = "IndexRow"
        Me.IndexRow.DataType = GetType(Integer)
        '
        'lblTime
        '
        resources.ApplyResources(Me.lblTime, "lblTime")
        Me.lblTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTime.ForeColor = System.Drawing.Color.White
        Me.lblTime.Name = "lblTime"
        '
        'lblDay
        '
        resources.ApplyResources(Me.lblDay, "lblDay")
        Me.lblDay.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDay.ForeColor = System.Drawing.Color.White
        Me.lblDay.Name = "lblDay"
        '
        'lblDayName
        '
        resources.ApplyResources(Me.lblDayName, "lblDayName")
        Me.lblDayName.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDayName.ForeColor = System.Drawing.Color.White
        Me.lblDayName.Name = "lblDayName"
        '
        'LogoPanel
        '
        resources.ApplyResources(Me.LogoPanel, "LogoPanel")
        Me.LogoPanel.BackColor = System.Drawing.Color.MidnightBlue
        Me.LogoPanel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LogoPanel.Controls.Add(Me.cmbTypePrice)
        Me.LogoPanel.Controls.Add(Me.cmbInvoiceTax)
        Me.LogoPanel.Name = "LogoPanel"
        '
        'cmbTypePrice
        '
        resources.ApplyResources(Me.cmbTypePrice, "cmbTypePrice")
        Me.cmbTypePrice.FormattingEnabled = True
        Me.cmbTypePrice.Name = "cmbTypePrice"
        '
        'cmbInvoiceTax
        '
        resources.ApplyResources(Me.cmbInvoiceTax, "cmbInvoiceTax")
        Me.cmbInvoiceTax.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInvoiceTax.FormattingEnabled = True
        Me.cmbInvoiceTax.Name = "cmbInvoiceTax"
        '
        'Panel2
        '
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.cmbSuppliersNames)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.lblChangeValue)
        Me.Panel2.Controls.Add(Me.lblChange)
        Me.Panel2.Controls.Add(Me.lblBarcode)
        Me.Panel2.Controls.Add(Me.tbBarCode)
        Me.Panel2.Controls.Add(Me.nformationOFOrdersGV)
        Me.Panel2.Name = "Panel2"
        Me.TableLayoutPanel1.SetRowSpan(Me.Panel2, 2)
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'Button1
        '
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'cmbSuppliersNames
        '
        resources.ApplyResources(Me.cmbSuppliersNames, "cmbSuppliersNames")
        Me.cmbSuppliersNames.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbSuppliersNames.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbSuppliersNames.Name = "cmbSuppliersNames"
        '
        'Button2
        '
        resources.ApplyResources(Me.Button2, "Button2")
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Button2.Name = "Button2"
        Me.Button2.UseVisualStyleBackColor = False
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
        'lblBarcode
        '
        resources.ApplyResources(Me.lblBarcode, "lblBarcode")
        Me.lblBarcode.ForeColor = System.Drawing.Color.Black
        Me.lblBarcode.Name = "lblBarcode"
        '
        'tbBarCode
        '
        resources.ApplyResources(Me.tbBarCode, "tbBarCode")
        Me.tbBarCode.Name = "tbBarCode"
        '
        'nformationOFOrdersGV
        '
        resources.ApplyResources(Me.nformationOFOrdersGV, "nformationOFOrdersGV")
        Me.nformationOFOrdersGV.AllowUserToAddRows = False
        Me.nformationOFOrdersGV.AllowUserToDeleteRows = False
        Me.nformationOFOrdersGV.AllowUserToResizeColumns = False
        Me.nformationOFOrdersGV.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Red
        Me.nformationOFOrdersGV.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.nformationOFOrdersGV.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(29, Byte), Integer))
        Me.nformationOFOrdersGV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.nformationOFOrdersGV.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Red
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.nformationOFOrdersGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.nformationOFOrdersGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.nformationOFOrdersGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column3, Me.Column1, Me.Column2, Me.UnitPriceWithTDS, Me.Qty, Me.Column4, Me.ExpairyDate, Me.ItemSalePrice, Me.ItemTaxPer, Me.isFamilyCombo, Me.ComboQty, Me.IsReplaceP1P2, Me.P2, Me.G_IDGV, Me.ServicesVGV, Me.ServicesGV, Me.P_IDGV, Me.DiscountGV, Me.Price_TypeGV, Me.P_CostGV, Me.Unit_NoGV, Me.NumberOfPrintGV, Me.OldHoldNumberGV, Me.QtyInHoldGV, Me.index, Me.TaxValues, Me.TaxGV, Me.DiscountVGV, Me.Barcodee})
        Me.nformationOFOrdersGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.nformationOFOrdersGV.MultiSelect = False
        Me.nformationOFOrdersGV.Name = "nformationOFOrdersGV"
        Me.nformationOFOrdersGV.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.nformationOFOrdersGV.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.nformationOFOrdersGV.RowHeadersVisible = False
        Me.nformationOFOrdersGV.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToDisplayedHeaders
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.nformationOFOrdersGV.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.nformationOFOrdersGV.RowTemplate.Height = 35
        Me.nformationOFOrdersGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Column3
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.NullValue = "MassPOS.My.Resources.Resources.Tables"
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column3.FillWeight = 90.0!
        resources.ApplyResources(Me.Column3, "Column3")
        Me.Column3.Image = CType(resources.GetObject("Column3.Image"), System.Drawing.Image)
        Me.Column3.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Stretch
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Column1
        '
        Me.Column1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Column1.DataPropertyName = "ItemName"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.Column1, "Column1")
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "SalePrice"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.Format = "N3"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle7
        resources.ApplyResources(Me.Column2, "Column2")
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'UnitPriceWithTDS
        '
        Me.UnitPriceWithTDS.DataPropertyName = "UnitPriceWithTDS"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.Format = "N3"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.UnitPriceWithTDS.DefaultCellStyle = DataGridViewCellStyle8
        resources.ApplyResources(Me.UnitPriceWithTDS, "UnitPriceWithTDS")
        Me.UnitPriceWithTDS.Name = "UnitPriceWithTDS"
        Me.UnitPriceWithTDS.ReadOnly = True
        Me.UnitPriceWithTDS.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Qty
        '
        Me.Qty.DataPropertyName = "Quantity"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.Qty.DefaultCellStyle = DataGridViewCellStyle9
        resources.ApplyResources(Me.Qty, "Qty")
        Me.Qty.Name = "Qty"
        Me.Qty.ReadOnly = True
        Me.Qty.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Qty.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column4
        '
        Me.Column4.DataPropertyName = "TotalPrice"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.Format = "N3"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle10
        resources.ApplyResources(Me.Column4, "Column4")
        Me.Column4.MaxInputLength = 7
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ExpairyDate
        '
        Me.ExpairyDate.DataPropertyName = "ExpairyDate"
        DataGridViewCellStyle11.Format = "d"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.ExpairyDate.DefaultCellStyle = DataGridViewCellStyle11
        resources.ApplyResources(Me.ExpairyDate, "ExpairyDate")
        Me.ExpairyDate.Name = "ExpairyDate"
        Me.ExpairyDate.ReadOnly = True
        '
        'ItemSalePrice
        '
        Me.ItemSalePrice.DataPropertyName = "ItemSalePrice"
        resources.ApplyResources(Me.ItemSalePrice, "ItemSalePrice")
        Me.ItemSalePrice.Name = "ItemSalePrice"
        Me.ItemSalePrice.ReadOnly = True
        '
        'ItemTaxPer
        '
        Me.ItemTaxPer.DataPropertyName = "ItemTaxPer"
        resources.ApplyResources(Me.ItemTaxPer, "ItemTaxPer")
        Me.ItemTaxPer.Name = "ItemTaxPer"
        Me.ItemTaxPer.ReadOnly = True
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
        Me.ComboQty.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'IsReplaceP1P2
        '
        Me.IsReplaceP1P2.DataPropertyName = "IsReplP1P2"
        resources.ApplyResources(Me.IsReplaceP1P2, "IsReplaceP1P2")
        Me.IsReplaceP1P2.Name = "IsReplaceP1P2"
        Me.IsReplaceP1P2.ReadOnly = True
        Me.IsReplaceP1P2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'P2
        '
        resources.ApplyResources(Me.P2, "P2")
        Me.P2.Name = "P2"
        Me.P2.ReadOnly = True
        '
        'G_IDGV
        '
        Me.G_IDGV.DataPropertyName = "G_ID"
        resources.ApplyResources(Me.G_IDGV, "G_IDGV")
        Me.G_IDGV.Name = "G_IDGV"
        Me.G_IDGV.ReadOnly = True
        Me.G_IDGV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ServicesVGV
        '
        Me.ServicesVGV.DataPropertyName = "ServicesV"
        resources.ApplyResources(Me.ServicesVGV, "ServicesVGV")
        Me.ServicesVGV.Name = "ServicesVGV"
        Me.ServicesVGV.ReadOnly = True
        Me.ServicesVGV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ServicesGV
        '
        Me.ServicesGV.DataPropertyName = "Services"
        resources.ApplyResources(Me.ServicesGV, "ServicesGV")
        Me.ServicesGV.Name = "ServicesGV"
        Me.ServicesGV.ReadOnly = True
        Me.ServicesGV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'P_IDGV
        '
        Me.P_IDGV.DataPropertyName = "P_ID"
        resources.ApplyResources(Me.P_IDGV, "P_IDGV")
        Me.P_IDGV.Name = "P_IDGV"
        Me.P_IDGV.ReadOnly = True
        Me.P_IDGV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DiscountGV
        '
        Me.DiscountGV.DataPropertyName = "Discount"
        resources.ApplyResources(Me.DiscountGV, "DiscountGV")
        Me.DiscountGV.Name = "DiscountGV"
        Me.DiscountGV.ReadOnly = True
        Me.DiscountGV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Price_TypeGV
        '
        Me.Price_TypeGV.DataPropertyName = "Price_Type"
        resources.ApplyResources(Me.Price_TypeGV, "Price_TypeGV")
        Me.Price_TypeGV.Name = "Price_TypeGV"
        Me.Price_TypeGV.ReadOnly = True
        Me.Price_TypeGV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'P_CostGV
        '
        Me.P_CostGV.DataPropertyName = "P_Cost"
        resources.ApplyResources(Me.P_CostGV, "P_CostGV")
        Me.P_CostGV.Name = "P_CostGV"
        Me.P_CostGV.ReadOnly = True
        Me.P_CostGV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Unit_NoGV
        '
        Me.Unit_NoGV.DataPropertyName = "Unit_No"
        resources.ApplyResources(Me.Unit_NoGV, "Unit_NoGV")
        Me.Unit_NoGV.Name = "Unit_NoGV"
        Me.Unit_NoGV.ReadOnly = True
        Me.Unit_NoGV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'NumberOfPrintGV
        '
        Me.NumberOfPrintGV.DataPropertyName = "NumberOfPrint"
        resources.ApplyResources(Me.NumberOfPrintGV, "NumberOfPrintGV")
        Me.NumberOfPrintGV.Name = "NumberOfPrintGV"
        Me.NumberOfPrintGV.ReadOnly = True
        Me.NumberOfPrintGV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'OldHoldNumberGV
        '
        Me.OldHoldNumberGV.DataPropertyName = "OldHoldNumber"
        resources.ApplyResources(Me.OldHoldNumberGV, "OldHoldNumberGV")
        Me.OldHoldNumberGV.Name = "OldHoldNumberGV"
        Me.OldHoldNumberGV.ReadOnly = True
        Me.OldHoldNumberGV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'QtyInHoldGV
        '
        Me.QtyInHoldGV.DataPropertyName = "QtyInHold"
        resources.ApplyResources(Me.QtyInHoldGV, "QtyInHoldGV")
        Me.QtyInHoldGV.Name = "QtyInHoldGV"
        Me.QtyInHoldGV.ReadOnly = True
        Me.QtyInHoldGV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'index
        '
        Me.index.DataPropertyName = "IndexRow"
        resources.ApplyResources(Me.index, "index")
        Me.index.Name = "index"
        Me.index.ReadOnly = True
        Me.index.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TaxValues
        '
        Me.TaxValues.DataPropertyName = "TaxV"
        resources.ApplyResources(Me.TaxValues, "TaxValues")
        Me.TaxValues.Name = "TaxValues"
        Me.TaxValues.ReadOnly = True
        Me.TaxValues.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TaxGV
        '
        Me.TaxGV.DataPropertyName = "Tax"
        resources.ApplyResources(Me.TaxGV, "TaxGV")
        Me.TaxGV.Name = "TaxGV"
        Me.TaxGV.ReadOnly = True
        Me.TaxGV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DiscountVGV
        '
        Me.DiscountVGV.DataPropertyName = "DiscountV"
        resources.ApplyResources(Me.DiscountVGV, "DiscountVGV")
        Me.DiscountVGV.Name = "DiscountVGV"
        Me.DiscountVGV.ReadOnly = True
        Me.DiscountVGV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Barcodee
        '
        Me.Barcodee.DataPropertyName = "Barcode"
        resources.ApplyResources(Me.Barcodee, "Barcodee")
        Me.Barcodee.Name = "Barcodee"
        Me.Barcodee.ReadOnly = True
        Me.Barcodee.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'groupItemPNL
        '
        resources.ApplyResources(Me.groupItemPNL, "groupItemPNL")
        Me.groupItemPNL.BackColor = System.Drawing.Color.White
        Me.groupItemPNL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.groupItemPNL.Name = "groupItemPNL"
        Me.TableLayoutPanel1.SetRowSpan(Me.groupItemPNL, 2)
        '
        'Button8
        '
        resources.ApplyResources(Me.Button8, "Button8")
        Me.Button8.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button8.ForeColor = System.Drawing.Color.White
        Me.Button8.Name = "Button8"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Panel6
        '
        resources.ApplyResources(Me.Panel6, "Panel6")
        Me.Panel6.BackColor = System.Drawing.Color.Black
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.btnService)
        Me.Panel6.Controls.Add(Me.lblTAXTOTAL)
        Me.Panel6.Controls.Add(Me.lblDISCUNTTOTAL)
        Me.Panel6.Controls.Add(Me.lblSERVICETOTAL)
        Me.Panel6.Controls.Add(Me.btnDiscount)
        Me.Panel6.Controls.Add(Me.lblSubTotal)
        Me.Panel6.Controls.Add(Me.TAXTOTAL)
        Me.Panel6.Controls.Add(Me.SUBTOTAL)
        Me.Panel6.Name = "Panel6"
        '
        'btnService
        '
        resources.ApplyResources(Me.btnService, "btnService")
        Me.btnService.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnService.ForeColor = System.Drawing.Color.Black
        Me.btnService.Name = "btnService"
        Me.btnService.UseVisualStyleBackColor = False
        '
        'lblTAXTOTAL
        '
        resources.ApplyResources(Me.lblTAXTOTAL, "lblTAXTOTAL")
        Me.lblTAXTOTAL.BackColor = System.Drawing.SystemColors.InfoText
        Me.lblTAXTOTAL.ForeColor = System.Drawing.Color.White
        Me.lblTAXTOTAL.Name = "lblTAXTOTAL"
        '
        'lblDISCUNTTOTAL
        '
        resources.ApplyResources(Me.lblDISCUNTTOTAL, "lblDISCUNTTOTAL")
        Me.lblDISCUNTTOTAL.BackColor = System.Drawing.SystemColors.InfoText
        Me.lblDISCUNTTOTAL.ForeColor = System.Drawing.Color.White
        Me.lblDISCUNTTOTAL.Name = "lblDISCUNTTOTAL"
        '
        'lblSERVICETOTAL
        '
        resources.ApplyResources(Me.lblSERVICETOTAL, "lblSERVICETOTAL")
        Me.lblSERVICETOTAL.BackColor = System.Drawing.SystemColors.InfoText
        Me.lblSERVICETOTAL.ForeColor = System.Drawing.Color.White
        Me.lblSERVICETOTAL.Name = "lblSERVICETOTAL"
        '
        'btnDiscount
        '
        resources.ApplyResources(Me.btnDiscount, "btnDiscount")
        Me.btnDiscount.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnDiscount.ForeColor = System.Drawing.Color.Black
        Me.btnDiscount.Name = "btnDiscount"
        Me.btnDiscount.UseVisualStyleBackColor = False
        '
        'lblSubTotal
        '
        resources.ApplyResources(Me.lblSubTotal, "lblSubTotal")
        Me.lblSubTotal.BackColor = System.Drawing.SystemColors.InfoText
        Me.lblSubTotal.ForeColor = System.Drawing.Color.White
        Me.lblSubTotal.Name = "lblSubTotal"
        '
        'TAXTOTAL
        '
        resources.ApplyResources(Me.TAXTOTAL, "TAXTOTAL")
        Me.TAXTOTAL.BackColor = System.Drawing.SystemColors.InfoText
        Me.TAXTOTAL.ForeColor = System.Drawing.Color.White
        Me.TAXTOTAL.Name = "TAXTOTAL"
        '
        'SUBTOTAL
        '
        resources.ApplyResources(Me.SUBTOTAL, "SUBTOTAL")
        Me.SUBTOTAL.BackColor = System.Drawing.SystemColors.InfoText
        Me.SUBTOTAL.ForeColor = System.Drawing.Color.White
        Me.SUBTOTAL.Name = "SUBTOTAL"
        '
        'Barcode
        '
        Me.Barcode.AllowDBNull = False
        Me.Barcode.ColumnName = "Barcode"
        '
        'ItemName
        '
        Me.ItemName.AllowDBNull = False
        Me.ItemName.Caption = "اسم المادة"
        Me.ItemName.ColumnName = "ItemName"
        '
        'pnlTotal
        '
        resources.ApplyResources(Me.pnlTotal, "pnlTotal")
        Me.pnlTotal.AllowDrop = True
        Me.pnlTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlTotal.Controls.Add(Me.btnCloseAuto)
        Me.pnlTotal.Controls.Add(Me.btnTotal)
        Me.pnlTotal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pnlTotal.Name = "pnlTotal"
        '
        'btnCloseAuto
        '
        resources.ApplyResources(Me.btnCloseAuto, "btnCloseAuto")
        Me.btnCloseAuto.BackColor = System.Drawing.Color.Black
        Me.btnCloseAuto.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.btnCloseAuto.Name = "btnCloseAuto"
        Me.btnCloseAuto.Tag = "Flavors"
        Me.btnCloseAuto.UseVisualStyleBackColor = False
        '
        'btnTotal
        '
        resources.ApplyResources(Me.btnTotal, "btnTotal")
        Me.btnTotal.BackColor = System.Drawing.SystemColors.InfoText
        Me.btnTotal.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.btnTotal.Name = "btnTotal"
        Me.btnTotal.UseVisualStyleBackColor = False
        '
        'btnFlavors
        '
        resources.ApplyResources(Me.btnFlavors, "btnFlavors")
        Me.btnFlavors.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnFlavors.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnFlavors.Name = "btnFlavors"
        Me.btnFlavors.Tag = "Flavors"
        Me.btnFlavors.UseVisualStyleBackColor = False
        '
        'btnHold
        '
        resources.ApplyResources(Me.btnHold, "btnHold")
        Me.btnHold.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnHold.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnHold.Name = "btnHold"
        Me.btnHold.Tag = "Hold Table"
        Me.btnHold.UseVisualStyleBackColor = False
        '
        'dtsAllTable
        '
        Me.dtsAllTable.DataSetName = "NewDataSet"
        Me.dtsAllTable.Tables.AddRange(New System.Data.DataTable() {Me.dtSaleItems})
        '
        'dtSaleItems
        '
        Me.dtSaleItems.Columns.AddRange(New System.Data.DataColumn() {Me.ItemName, Me.Barcode, Me.IndexRow, Me.DataColumn1, Me.DiscountV, Me.TaxV, Me.ServicesV, Me.Services, Me.Discount, Me.P_ID, Me.G_ID, Me.Price_Type, Me.Unit_No, Me.P_Cost, Me.NumberOfPrint, Me.OldHoldNumber, Me.QtyInHold, Me.DataColumn2, Me.DataColumn3, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7, Me.DataColumn8, Me.IsReplP1P2, Me.DataColumn9, Me.DataColumn10, Me.DataColumn11})
        Me.dtSaleItems.Constraints.AddRange(New System.Data.Constraint() {New System.Data.UniqueConstraint("Constraint1", New String() {"ItemName", "Barcode", "Price_Type"}, True)})
        Me.dtSaleItems.PrimaryKey = New System.Data.DataColumn() {Me.ItemName, Me.Barcode, Me.Price_Type}
        Me.dtSaleItems.TableName = "SaleItems"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "Tax"
        Me.DataColumn1.DataType = GetType(Double)
        '
        'DiscountV
        '
        Me.DiscountV.ColumnName = "DiscountV"
        Me.DiscountV.DataType = GetType(Double)
        '
        'TaxV
        '
        Me.TaxV.Caption = "TaxV"
        Me.TaxV.ColumnName = "TaxV"
        Me.TaxV.DataType = GetType(Double)
        '
        'ServicesV
        '
        Me.ServicesV.ColumnName = "ServicesV"
        Me.ServicesV.DataType = GetType(Double)
        '
        'Services
        '
        Me.Services.ColumnName = "Services"
        '
        'Discount
        '
        Me.Discount.Caption = "Discount"
        Me.Discount.ColumnName = "Discount"
        '
        'P_ID
        '
        Me.P_ID.ColumnName = "P_ID"
        '
        'G_ID
        '
        Me.G_ID.Caption = "G_ID"
        Me.G_ID.ColumnName = "G_ID"
        '
        'Price_Type
        '
        Me.Price_Type.AllowDBNull = False
        Me.Price_Type.Caption = "Price_Type"
        Me.Price_Type.ColumnName = "Price_Type"
        Me.Price_Type.DataType = GetType(Integer)
        '
        'Unit_No
        '
        Me.Unit_No.Caption = "Unit_No"
        Me.Unit_No.ColumnName = "Unit_No"
        Me.Unit_No.DataType = GetType(Integer)
        '
        'P_Cost
        '
        Me.P_Cost.Caption = "P_Cost"
        Me.P_Cost.ColumnName = "P_Cost"
        Me.P_Cost.DataType = GetType(Double)
        '
        'NumberOfPrint
        '
        Me.NumberOfPrint.Caption = "NumberOfPrint"
        Me.NumberOfPrint.ColumnName = "NumberOfPrint"
        Me.NumberOfPrint.DataType = GetType(Short)
        '
        'OldHoldNumber
        '
        Me.OldHoldNumber.Caption = "OldHoldNumber"
        Me.OldHoldNumber.ColumnName = "OldHoldNumber"
        Me.OldHoldNumber.DataType = GetType(Integer)
        '
        'QtyInHold
        '
        Me.QtyInHold.Caption = "QtyInHold"
        Me.QtyInHold.ColumnName = "QtyInHold"
        Me.QtyInHold.DataType = GetType(Double)
        '
        'DataColumn2
        '
        Me.DataColumn2.Caption = "ComboQty"
        Me.DataColumn2.ColumnName = "ComboQty"
        Me.DataColumn2.DataType = GetType(Double)
        '
        'DataColumn3
        '
        Me.DataColumn3.Caption = "isFamilyCombo"
        Me.DataColumn3.ColumnName = "isFamilyCombo"
        Me.DataColumn3.DataType = GetType(Boolean)
        '
        'DataColumn5
        '
        Me.DataColumn5.Caption = "SalePrice"
        Me.DataColumn5.ColumnName = "SalePrice"
        Me.DataColumn5.DataType = GetType(Double)
        '
        'DataColumn6
        '
        Me.DataColumn6.Caption = "UnitPriceWithTDS"
        Me.DataColumn6.ColumnName = "UnitPriceWithTDS"
        Me.DataColumn6.DataType = GetType(Double)
        '
        'DataColumn7
        '
        Me.DataColumn7.Caption = "Quantity"
        Me.DataColumn7.ColumnName = "Quantity"
        Me.DataColumn7.DataType = GetType(Double)
        '
        'DataColumn8
        '
        Me.DataColumn8.Caption = "TotalPrice"
        Me.DataColumn8.ColumnName = "TotalPrice"
        Me.DataColumn8.DataType = GetType(Double)
        '
        'IsReplP1P2
        '
        Me.IsReplP1P2.AllowDBNull = False
        Me.IsReplP1P2.ColumnName = "IsReplP1P2"
        Me.IsReplP1P2.DataType = GetType(Boolean)
        Me.IsReplP1P2.DefaultValue = False
        '
        'DataColumn9
        '
        Me.DataColumn9.ColumnName = "ItemSalePrice"
        '
        'DataColumn10
        '
        Me.DataColumn10.ColumnName = "ItemTaxPer"
        '
        'DataColumn11
        '
        Me.DataColumn11.ColumnName = "ExpairyDate"
        Me.DataColumn11.DefaultValue = ""
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Black
        Me.TableLayoutPanel1.Controls.Add(Me.groupItemPNL, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.pnlTotal, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.LogoPanel, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel5, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.itemOfGroupPNL, 0, 2)
        Me.TableLayoutPanel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'Panel3
        '
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Controls.Add(Me.Panel6)
        Me.Panel3.Name = "Panel3"
        '
        'Panel5
        '
        resources.ApplyResources(Me.Panel5, "Panel5")
        Me.Panel5.BackColor = System.Drawing.Color.Transparent
        Me.Panel5.Controls.Add(Me.lblTime)
        Me.Panel5.Controls.Add(Me.lblDay)
        Me.Panel5.Controls.Add(Me.FlowLayoutPanel1)
        Me.Panel5.Controls.Add(Me.lblDayName)
        Me.Panel5.Controls.Add(Me.Button8)
        Me.Panel5.Name = "Panel5"
        '
        'FlowLayoutPanel1
        '
        resources.ApplyResources(Me.FlowLayoutPanel1, "FlowLayoutPanel1")
        Me.FlowLayoutPanel1.Controls.Add(Me.chkCostWithOutTax)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnFlavors)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnPrintLastInvoice)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnHold)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnSearchAboutItemByName)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnOpenCash)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnReceiptVouchers)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnAlart)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        '
        'chkCostWithOutTax
        '
        resources.ApplyResources(Me.chkCostWithOutTax, "chkCostWithOutTax")
        Me.chkCostWithOutTax.BackColor = System.Drawing.Color.Transparent
        Me.chkCostWithOutTax.Checked = True
        Me.chkCostWithOutTax.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCostWithOutTax.ForeColor = System.Drawing.Color.White
        Me.chkCostWithOutTax.Name = "chkCostWithOutTax"
        Me.chkCostWithOutTax.UseVisualStyleBackColor = False
        '
        'btnPrintLastInvoice
        '
        resources.ApplyResources(Me.btnPrintLastInvoice, "btnPrintLastInvoice")
        Me.btnPrintLastInvoice.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnPrintLastInvoice.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnPrintLastInvoice.Name = "btnPrintLastInvoice"
        Me.btnPrintLastInvoice.Tag = "Print Last Invoice"
        Me.btnPrintLastInvoice.UseVisualStyleBackColor = False
        '
        'btnSearchAboutItemByName
        '
        resources.ApplyResources(Me.btnSearchAboutItemByName, "btnSearchAboutItemByName")
        Me.btnSearchAboutItemByName.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnSearchAboutItemByName.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnSearchAboutItemByName.Name = "btnSearchAboutItemByName"
        Me.btnSearchAboutItemByName.Tag = "Search"
        Me.btnSearchAboutItemByName.UseVisualStyleBackColor = False
        '
        'btnOpenCash
        '
        resources.ApplyResources(Me.btnOpenCash, "btnOpenCash")
        Me.btnOpenCash.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnOpenCash.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnOpenCash.Name = "btnOpenCash"
        Me.btnOpenCash.Tag = "Open Cash Drawer"
        Me.btnOpenCash.UseVisualStyleBackColor = False
        '
        'btnReceiptVouchers
        '
        resources.ApplyResources(Me.btnReceiptVouchers, "btnReceiptVouchers")
        Me.btnReceiptVouchers.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnReceiptVouchers.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnReceiptVouchers.Name = "btnReceiptVouchers"
        Me.btnReceiptVouchers.Tag = "Receipt Vouchers"
        Me.btnReceiptVouchers.UseVisualStyleBackColor = False
        '
        'btnAlart
        '
        resources.ApplyResources(Me.btnAlart, "btnAlart")
        Me.btnAlart.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnAlart.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnAlart.Name = "btnAlart"
        Me.btnAlart.Tag = "Warning "
        Me.btnAlart.UseVisualStyleBackColor = False
        '
        'itemOfGroupPNL
        '
        resources.ApplyResources(Me.itemOfGroupPNL, "itemOfGroupPNL")
        Me.itemOfGroupPNL.BackColor = System.Drawing.Color.White
        Me.itemOfGroupPNL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.itemOfGroupPNL.Name = "itemOfGroupPNL"
        Me.TableLayoutPanel1.SetRowSpan(Me.itemOfGroupPNL, 2)
        '
        'timerDate
        '
        Me.timerDate.Enabled = True
        Me.timerDate.Interval = 60000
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
        'Quantity
        '
        Me.Quantity.AllowDBNull = False
        Me.Quantity.Caption = "الكمية المطلوبة"
        Me.Quantity.ColumnName = "Quantity"
        Me.Quantity.DataType = GetType(Double)
        '
        'SalePrice
        '
        Me.SalePrice.AllowDBNull = False
        Me.SalePrice.Caption = "السعر"
        Me.SalePrice.ColumnName = "SalePrice"
        Me.SalePrice.DataType = GetType(Double)
        '
        'frmPurchase
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPurchase"
        Me.LogoPanel.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nformationOFOrdersGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.pnlTotal.ResumeLayout(False)
        CType(Me.dtsAllTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtSaleItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
