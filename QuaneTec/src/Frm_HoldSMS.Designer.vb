<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_HoldSMS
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_HoldSMS))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Col_SellPtoductsDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_SellCost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.cmbCustomerGroups = New System.Windows.Forms.ComboBox()
        Me.lbl_SubCatCust = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cmdCustomers = New System.Windows.Forms.ComboBox()
        Me.Col_SellDiscountPer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_taxOld = New System.Windows.Forms.Button()
        Me.lbl_Branch = New System.Windows.Forms.Label()
        Me.CB_all = New System.Windows.Forms.CheckBox()
        Me.btn_PrintSelectedInvoice1 = New System.Windows.Forms.Button()
        Me.Col_SellItemBarcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_SellSellPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_SellQty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lbl_CustName = New System.Windows.Forms.Label()
        Me.Col_Profit1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lbl_Driver = New System.Windows.Forms.Label()
        Me.cmdCashier = New System.Windows.Forms.ComboBox()
        Me.lbl_ToDate1 = New System.Windows.Forms.Label()
        Me.lbl_FromHour = New System.Windows.Forms.Label()
        Me.lbl_ToHour = New System.Windows.Forms.Label()
        Me.lbl_Salesman = New System.Windows.Forms.Label()
        Me.TotalPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.mtbStartTime = New System.Windows.Forms.MaskedTextBox()
        Me.mtbEndTime = New System.Windows.Forms.MaskedTextBox()
        Me.cmdPoints = New System.Windows.Forms.ComboBox()
        Me.lbl_CatSales = New System.Windows.Forms.Label()
        Me.CB_AllItems = New System.Windows.Forms.CheckBox()
        Me.dtpEndDate = New System.Windows.Forms.DateTimePicker()
        Me.lbl_ItemName = New System.Windows.Forms.Label()
        Me.cmdProduct = New System.Windows.Forms.ComboBox()
        Me.CB_AllInvoice = New System.Windows.Forms.CheckBox()
        Me.btn_Refresh = New System.Windows.Forms.Button()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ErrorProviderTime = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Label26 = New System.Windows.Forms.Label()
        Me.lbl_CountItemInv = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabP_SalesRep = New System.Windows.Forms.TabPage()
        Me.lblTotalNumberOfItemOfInvoice = New System.Windows.Forms.Label()
        Me.cmd_Branch = New System.Windows.Forms.ComboBox()
        Me.lbl_FromDate1 = New System.Windows.Forms.Label()
        Me.dtpStartDate = New System.Windows.Forms.DateTimePicker()
        Me.txtTotalCost = New System.Windows.Forms.Label()
        Me.lbl_InvoiceValue = New System.Windows.Forms.Label()
        Me.gv_master = New System.Windows.Forms.DataGridView()
        Me.gv_Slave = New System.Windows.Forms.DataGridView()
        Me.btn_DailyReportToSalesProducts = New System.Windows.Forms.Button()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Col_Chk = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Col_Invoice_No = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_SellDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_SellTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_SellCasheir = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_SellCust = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_CustID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_SellInvValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Cust_Phone = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.ErrorProviderTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabP_SalesRep.SuspendLayout()
        CType(Me.gv_master, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gv_Slave, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        Me.SuspendLayout()
        '
        'Col_SellPtoductsDesc
        '
        Me.Col_SellPtoductsDesc.DataPropertyName = "Ptoducts_Desc"
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Col_SellPtoductsDesc.DefaultCellStyle = DataGridViewCellStyle1
        Me.Col_SellPtoductsDesc.FillWeight = 117.1103!
        resources.ApplyResources(Me.Col_SellPtoductsDesc, "Col_SellPtoductsDesc")
        Me.Col_SellPtoductsDesc.Name = "Col_SellPtoductsDesc"
        Me.Col_SellPtoductsDesc.ReadOnly = True
        Me.Col_SellPtoductsDesc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Col_SellCost
        '
        Me.Col_SellCost.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Col_SellCost.DataPropertyName = "Item_Cost"
        DataGridViewCellStyle2.Format = "N3"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.Col_SellCost.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.Col_SellCost, "Col_SellCost")
        Me.Col_SellCost.Name = "Col_SellCost"
        Me.Col_SellCost.ReadOnly = True
        Me.Col_SellCost.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Col_SellCost.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Button3
        '
        resources.ApplyResources(Me.Button3, "Button3")
        Me.Button3.Name = "Button3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        resources.ApplyResources(Me.Button2, "Button2")
        Me.Button2.Name = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'cmbCustomerGroups
        '
        Me.cmbCustomerGroups.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbCustomerGroups.FormattingEnabled = True
        resources.ApplyResources(Me.cmbCustomerGroups, "cmbCustomerGroups")
        Me.cmbCustomerGroups.Name = "cmbCustomerGroups"
        '
        'lbl_SubCatCust
        '
        resources.ApplyResources(Me.lbl_SubCatCust, "lbl_SubCatCust")
        Me.lbl_SubCatCust.Name = "lbl_SubCatCust"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'cmdCustomers
        '
        Me.cmdCustomers.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCustomers.FormattingEnabled = True
        resources.ApplyResources(Me.cmdCustomers, "cmdCustomers")
        Me.cmdCustomers.Name = "cmdCustomers"
        '
        'Col_SellDiscountPer
        '
        Me.Col_SellDiscountPer.DataPropertyName = "Discount_Per"
        DataGridViewCellStyle3.Format = "N3"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.Col_SellDiscountPer.DefaultCellStyle = DataGridViewCellStyle3
        Me.Col_SellDiscountPer.FillWeight = 34.27758!
        resources.ApplyResources(Me.Col_SellDiscountPer, "Col_SellDiscountPer")
        Me.Col_SellDiscountPer.Name = "Col_SellDiscountPer"
        Me.Col_SellDiscountPer.ReadOnly = True
        '
        'btn_taxOld
        '
        Me.btn_taxOld.BackColor = System.Drawing.SystemColors.ButtonHighlight
        resources.ApplyResources(Me.btn_taxOld, "btn_taxOld")
        Me.btn_taxOld.Name = "btn_taxOld"
        Me.btn_taxOld.UseVisualStyleBackColor = False
        '
        'lbl_Branch
        '
        resources.ApplyResources(Me.lbl_Branch, "lbl_Branch")
        Me.lbl_Branch.Name = "lbl_Branch"
        '
        'CB_all
        '
        Me.CB_all.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.CB_all, "CB_all")
        Me.CB_all.Name = "CB_all"
        Me.CB_all.UseVisualStyleBackColor = True
        '
        'btn_PrintSelectedInvoice1
        '
        resources.ApplyResources(Me.btn_PrintSelectedInvoice1, "btn_PrintSelectedInvoice1")
        Me.btn_PrintSelectedInvoice1.Name = "btn_PrintSelectedInvoice1"
        Me.btn_PrintSelectedInvoice1.UseVisualStyleBackColor = True
        '
        'Col_SellItemBarcode
        '
        Me.Col_SellItemBarcode.DataPropertyName = "Item_Barcode"
        Me.Col_SellItemBarcode.FillWeight = 60.0!
        resources.ApplyResources(Me.Col_SellItemBarcode, "Col_SellItemBarcode")
        Me.Col_SellItemBarcode.Name = "Col_SellItemBarcode"
        Me.Col_SellItemBarcode.ReadOnly = True
        '
        'Col_SellSellPrice
        '
        Me.Col_SellSellPrice.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Col_SellSellPrice.DataPropertyName = "Price"
        DataGridViewCellStyle4.Format = "N3"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.Col_SellSellPrice.DefaultCellStyle = DataGridViewCellStyle4
        resources.ApplyResources(Me.Col_SellSellPrice, "Col_SellSellPrice")
        Me.Col_SellSellPrice.Name = "Col_SellSellPrice"
        Me.Col_SellSellPrice.ReadOnly = True
        Me.Col_SellSellPrice.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Col_SellQty
        '
        Me.Col_SellQty.DataPropertyName = "Qty"
        Me.Col_SellQty.FillWeight = 34.27758!
        resources.ApplyResources(Me.Col_SellQty, "Col_SellQty")
        Me.Col_SellQty.Name = "Col_SellQty"
        Me.Col_SellQty.ReadOnly = True
        Me.Col_SellQty.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Col_SellQty.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'lbl_CustName
        '
        resources.ApplyResources(Me.lbl_CustName, "lbl_CustName")
        Me.lbl_CustName.Name = "lbl_CustName"
        '
        'Col_Profit1
        '
        Me.Col_Profit1.DataPropertyName = "Profit"
        DataGridViewCellStyle5.Format = "N3"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.Col_Profit1.DefaultCellStyle = DataGridViewCellStyle5
        Me.Col_Profit1.FillWeight = 34.27758!
        resources.ApplyResources(Me.Col_Profit1, "Col_Profit1")
        Me.Col_Profit1.Name = "Col_Profit1"
        Me.Col_Profit1.ReadOnly = True
        Me.Col_Profit1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'lbl_Driver
        '
        resources.ApplyResources(Me.lbl_Driver, "lbl_Driver")
        Me.lbl_Driver.Name = "lbl_Driver"
        '
        'cmdCashier
        '
        Me.cmdCashier.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCashier.FormattingEnabled = True
        resources.ApplyResources(Me.cmdCashier, "cmdCashier")
        Me.cmdCashier.Name = "cmdCashier"
        '
        'lbl_ToDate1
        '
        resources.ApplyResources(Me.lbl_ToDate1, "lbl_ToDate1")
        Me.lbl_ToDate1.Name = "lbl_ToDate1"
        '
        'lbl_FromHour
        '
        resources.ApplyResources(Me.lbl_FromHour, "lbl_FromHour")
        Me.lbl_FromHour.Name = "lbl_FromHour"
        '
        'lbl_ToHour
        '
        resources.ApplyResources(Me.lbl_ToHour, "lbl_ToHour")
        Me.lbl_ToHour.Name = "lbl_ToHour"
        '
        'lbl_Salesman
        '
        resources.ApplyResources(Me.lbl_Salesman, "lbl_Salesman")
        Me.lbl_Salesman.Name = "lbl_Salesman"
        '
        'TotalPrice
        '
        Me.TotalPrice.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TotalPrice.DataPropertyName = "TotalPrice"
        DataGridViewCellStyle19.Format = "N3"
        DataGridViewCellStyle19.NullValue = Nothing
        Me.TotalPrice.DefaultCellStyle = DataGridViewCellStyle19
        resources.ApplyResources(Me.TotalPrice, "TotalPrice")
        Me.TotalPrice.Name = "TotalPrice"
        Me.TotalPrice.ReadOnly = True
        Me.TotalPrice.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TotalPrice.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'mtbStartTime
        '
        Me.mtbStartTime.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.mtbStartTime, "mtbStartTime")
        Me.mtbStartTime.Name = "mtbStartTime"
        Me.mtbStartTime.ValidatingType = GetType(Date)
        '
        'mtbEndTime
        '
        Me.mtbEndTime.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.mtbEndTime, "mtbEndTime")
        Me.mtbEndTime.Name = "mtbEndTime"
        Me.mtbEndTime.ValidatingType = GetType(Date)
        '
        'cmdPoints
        '
        Me.cmdPoints.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPoints.FormattingEnabled = True
        resources.ApplyResources(Me.cmdPoints, "cmdPoints")
        Me.cmdPoints.Name = "cmdPoints"
        '
        'lbl_CatSales
        '
        resources.ApplyResources(Me.lbl_CatSales, "lbl_CatSales")
        Me.lbl_CatSales.Name = "lbl_CatSales"
        '
        'CB_AllItems
        '
        resources.ApplyResources(Me.CB_AllItems, "CB_AllItems")
        Me.CB_AllItems.Checked = True
        Me.CB_AllItems.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_AllItems.Cursor = System.Windows.Forms.Cursors.Default
        Me.CB_AllItems.Name = "CB_AllItems"
        Me.CB_AllItems.UseVisualStyleBackColor = True
        '
        'dtpEndDate
        '
        Me.dtpEndDate.Checked = False
        Me.dtpEndDate.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.dtpEndDate, "dtpEndDate")
        Me.dtpEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpEndDate.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        Me.dtpEndDate.MinDate = New Date(2012, 1, 1, 0, 0, 0, 0)
        Me.dtpEndDate.Name = "dtpEndDate"
        '
        'lbl_ItemName
        '
        resources.ApplyResources(Me.lbl_ItemName, "lbl_ItemName")
        Me.lbl_ItemName.Name = "lbl_ItemName"
        '
        'cmdProduct
        '
        Me.cmdProduct.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdProduct.FormattingEnabled = True
        resources.ApplyResources(Me.cmdProduct, "cmdProduct")
        Me.cmdProduct.Name = "cmdProduct"
        '
        'CB_AllInvoice
        '
        resources.ApplyResources(Me.CB_AllInvoice, "CB_AllInvoice")
        Me.CB_AllInvoice.Cursor = System.Windows.Forms.Cursors.Default
        Me.CB_AllInvoice.Name = "CB_AllInvoice"
        Me.CB_AllInvoice.UseVisualStyleBackColor = True
        '
        'btn_Refresh
        '
        resources.ApplyResources(Me.btn_Refresh, "btn_Refresh")
        Me.btn_Refresh.Name = "btn_Refresh"
        Me.btn_Refresh.UseVisualStyleBackColor = True
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'ErrorProviderTime
        '
        Me.ErrorProviderTime.ContainerControl = Me
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        '
        'lbl_CountItemInv
        '
        resources.ApplyResources(Me.lbl_CountItemInv, "lbl_CountItemInv")
        Me.lbl_CountItemInv.Name = "lbl_CountItemInv"
        '
        'TabControl1
        '
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Controls.Add(Me.TabP_SalesRep)
        Me.TabControl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Tag = "Staff expenses"
        '
        'TabP_SalesRep
        '
        Me.TabP_SalesRep.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TabP_SalesRep.Controls.Add(Me.Button3)
        Me.TabP_SalesRep.Controls.Add(Me.Button2)
        Me.TabP_SalesRep.Controls.Add(Me.cmbCustomerGroups)
        Me.TabP_SalesRep.Controls.Add(Me.lbl_SubCatCust)
        Me.TabP_SalesRep.Controls.Add(Me.Button1)
        Me.TabP_SalesRep.Controls.Add(Me.cmdCustomers)
        Me.TabP_SalesRep.Controls.Add(Me.btn_taxOld)
        Me.TabP_SalesRep.Controls.Add(Me.lbl_CustName)
        Me.TabP_SalesRep.Controls.Add(Me.lbl_Branch)
        Me.TabP_SalesRep.Controls.Add(Me.CB_all)
        Me.TabP_SalesRep.Controls.Add(Me.btn_PrintSelectedInvoice1)
        Me.TabP_SalesRep.Controls.Add(Me.lbl_Driver)
        Me.TabP_SalesRep.Controls.Add(Me.cmdCashier)
        Me.TabP_SalesRep.Controls.Add(Me.lbl_ToDate1)
        Me.TabP_SalesRep.Controls.Add(Me.lbl_FromHour)
        Me.TabP_SalesRep.Controls.Add(Me.lbl_ToHour)
        Me.TabP_SalesRep.Controls.Add(Me.mtbStartTime)
        Me.TabP_SalesRep.Controls.Add(Me.lbl_Salesman)
        Me.TabP_SalesRep.Controls.Add(Me.mtbEndTime)
        Me.TabP_SalesRep.Controls.Add(Me.cmdPoints)
        Me.TabP_SalesRep.Controls.Add(Me.lbl_CatSales)
        Me.TabP_SalesRep.Controls.Add(Me.CB_AllItems)
        Me.TabP_SalesRep.Controls.Add(Me.dtpEndDate)
        Me.TabP_SalesRep.Controls.Add(Me.lbl_ItemName)
        Me.TabP_SalesRep.Controls.Add(Me.cmdProduct)
        Me.TabP_SalesRep.Controls.Add(Me.CB_AllInvoice)
        Me.TabP_SalesRep.Controls.Add(Me.Label18)
        Me.TabP_SalesRep.Controls.Add(Me.Label26)
        Me.TabP_SalesRep.Controls.Add(Me.lblTotalNumberOfItemOfInvoice)
        Me.TabP_SalesRep.Controls.Add(Me.cmd_Branch)
        Me.TabP_SalesRep.Controls.Add(Me.lbl_CountItemInv)
        Me.TabP_SalesRep.Controls.Add(Me.lbl_FromDate1)
        Me.TabP_SalesRep.Controls.Add(Me.dtpStartDate)
        Me.TabP_SalesRep.Controls.Add(Me.txtTotalCost)
        Me.TabP_SalesRep.Controls.Add(Me.lbl_InvoiceValue)
        Me.TabP_SalesRep.Controls.Add(Me.gv_master)
        Me.TabP_SalesRep.Controls.Add(Me.gv_Slave)
        Me.TabP_SalesRep.Controls.Add(Me.btn_DailyReportToSalesProducts)
        resources.ApplyResources(Me.TabP_SalesRep, "TabP_SalesRep")
        Me.TabP_SalesRep.Name = "TabP_SalesRep"
        '
        'lblTotalNumberOfItemOfInvoice
        '
        resources.ApplyResources(Me.lblTotalNumberOfItemOfInvoice, "lblTotalNumberOfItemOfInvoice")
        Me.lblTotalNumberOfItemOfInvoice.Name = "lblTotalNumberOfItemOfInvoice"
        '
        'cmd_Branch
        '
        Me.cmd_Branch.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_Branch.FormattingEnabled = True
        resources.ApplyResources(Me.cmd_Branch, "cmd_Branch")
        Me.cmd_Branch.Name = "cmd_Branch"
        '
        'lbl_FromDate1
        '
        resources.ApplyResources(Me.lbl_FromDate1, "lbl_FromDate1")
        Me.lbl_FromDate1.Name = "lbl_FromDate1"
        '
        'dtpStartDate
        '
        Me.dtpStartDate.Checked = False
        Me.dtpStartDate.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.dtpStartDate, "dtpStartDate")
        Me.dtpStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpStartDate.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        Me.dtpStartDate.MinDate = New Date(2012, 1, 1, 0, 0, 0, 0)
        Me.dtpStartDate.Name = "dtpStartDate"
        '
        'txtTotalCost
        '
        resources.ApplyResources(Me.txtTotalCost, "txtTotalCost")
        Me.txtTotalCost.Name = "txtTotalCost"
        '
        'lbl_InvoiceValue
        '
        resources.ApplyResources(Me.lbl_InvoiceValue, "lbl_InvoiceValue")
        Me.lbl_InvoiceValue.Name = "lbl_InvoiceValue"
        '
        'gv_master
        '
        Me.gv_master.AllowUserToAddRows = False
        Me.gv_master.AllowUserToDeleteRows = False
        Me.gv_master.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gv_master.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.gv_master.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gv_master.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_Chk, Me.Col_Invoice_No, Me.Col_SellDate, Me.Col_SellTime, Me.Col_SellCasheir, Me.Col_SellCust, Me.Col_CustID, Me.Col_SellInvValue, Me.Col_Cust_Phone})
        Me.gv_master.Cursor = System.Windows.Forms.Cursors.Default
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gv_master.DefaultCellStyle = DataGridViewCellStyle9
        resources.ApplyResources(Me.gv_master, "gv_master")
        Me.gv_master.Name = "gv_master"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gv_master.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.gv_master.RowHeadersVisible = False
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.gv_master.RowsDefaultCellStyle = DataGridViewCellStyle11
        Me.gv_master.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'gv_Slave
        '
        Me.gv_Slave.AllowUserToAddRows = False
        Me.gv_Slave.AllowUserToDeleteRows = False
        Me.gv_Slave.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gv_Slave.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gv_Slave.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.gv_Slave.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gv_Slave.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_SellItemBarcode, Me.Col_SellPtoductsDesc, Me.Col_SellCost, Me.Col_SellDiscountPer, Me.Col_SellSellPrice, Me.Col_SellQty, Me.TotalPrice, Me.Col_Profit1})
        Me.gv_Slave.Cursor = System.Windows.Forms.Cursors.Default
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gv_Slave.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.gv_Slave, "gv_Slave")
        Me.gv_Slave.Name = "gv_Slave"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gv_Slave.RowHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.gv_Slave.RowHeadersVisible = False
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.gv_Slave.RowsDefaultCellStyle = DataGridViewCellStyle14
        Me.gv_Slave.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'btn_DailyReportToSalesProducts
        '
        resources.ApplyResources(Me.btn_DailyReportToSalesProducts, "btn_DailyReportToSalesProducts")
        Me.btn_DailyReportToSalesProducts.Name = "btn_DailyReportToSalesProducts"
        Me.btn_DailyReportToSalesProducts.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.GroupBox8.Controls.Add(Me.btn_Refresh)
        Me.GroupBox8.Controls.Add(Me.TabControl1)
        resources.ApplyResources(Me.GroupBox8, "GroupBox8")
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.TabStop = False
        '
        'Col_Chk
        '
        Me.Col_Chk.DataPropertyName = "Chk"
        Me.Col_Chk.FalseValue = ""
        resources.ApplyResources(Me.Col_Chk, "Col_Chk")
        Me.Col_Chk.Name = "Col_Chk"
        '
        'Col_Invoice_No
        '
        Me.Col_Invoice_No.DataPropertyName = "Invoice_No"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Col_Invoice_No.DefaultCellStyle = DataGridViewCellStyle15
        resources.ApplyResources(Me.Col_Invoice_No, "Col_Invoice_No")
        Me.Col_Invoice_No.Name = "Col_Invoice_No"
        Me.Col_Invoice_No.ReadOnly = True
        '
        'Col_SellDate
        '
        Me.Col_SellDate.DataPropertyName = "Sell_Date"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Col_SellDate.DefaultCellStyle = DataGridViewCellStyle16
        resources.ApplyResources(Me.Col_SellDate, "Col_SellDate")
        Me.Col_SellDate.Name = "Col_SellDate"
        Me.Col_SellDate.ReadOnly = True
        '
        'Col_SellTime
        '
        Me.Col_SellTime.DataPropertyName = "Sell_Time"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Col_SellTime.DefaultCellStyle = DataGridViewCellStyle17
        resources.ApplyResources(Me.Col_SellTime, "Col_SellTime")
        Me.Col_SellTime.Name = "Col_SellTime"
        Me.Col_SellTime.ReadOnly = True
        Me.Col_SellTime.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'Col_SellCasheir
        '
        Me.Col_SellCasheir.DataPropertyName = "User_Full_Name"
        resources.ApplyResources(Me.Col_SellCasheir, "Col_SellCasheir")
        Me.Col_SellCasheir.Name = "Col_SellCasheir"
        Me.Col_SellCasheir.ReadOnly = True
        '
        'Col_SellCust
        '
        Me.Col_SellCust.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Col_SellCust.DataPropertyName = "Cust_Name"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Col_SellCust.DefaultCellStyle = DataGridViewCellStyle18
        resources.ApplyResources(Me.Col_SellCust, "Col_SellCust")
        Me.Col_SellCust.Name = "Col_SellCust"
        Me.Col_SellCust.ReadOnly = True
        Me.Col_SellCust.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Col_CustID
        '
        Me.Col_CustID.DataPropertyName = "CustID"
        resources.ApplyResources(Me.Col_CustID, "Col_CustID")
        Me.Col_CustID.Name = "Col_CustID"
        '
        'Col_SellInvValue
        '
        Me.Col_SellInvValue.DataPropertyName = "Paid_Value"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle7.Format = "N3"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.Col_SellInvValue.DefaultCellStyle = DataGridViewCellStyle7
        resources.ApplyResources(Me.Col_SellInvValue, "Col_SellInvValue")
        Me.Col_SellInvValue.Name = "Col_SellInvValue"
        Me.Col_SellInvValue.ReadOnly = True
        Me.Col_SellInvValue.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'Col_Cust_Phone
        '
        Me.Col_Cust_Phone.DataPropertyName = "Cust_Phone"
        resources.ApplyResources(Me.Col_Cust_Phone, "Col_Cust_Phone")
        Me.Col_Cust_Phone.Name = "Col_Cust_Phone"
        '
        'Frm_HoldSMS
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox8)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "Frm_HoldSMS"
        CType(Me.ErrorProviderTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabP_SalesRep.ResumeLayout(False)
        Me.TabP_SalesRep.PerformLayout()
        CType(Me.gv_master, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gv_Slave, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Col_SellPtoductsDesc As DataGridViewTextBoxColumn
    Friend WithEvents Col_SellCost As DataGridViewTextBoxColumn
    Friend WithEvents Button3 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents cmbCustomerGroups As ComboBox
    Friend WithEvents lbl_SubCatCust As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents cmdCustomers As ComboBox
    Friend WithEvents Col_SellDiscountPer As DataGridViewTextBoxColumn
    Friend WithEvents btn_taxOld As Button
    Friend WithEvents lbl_Branch As Label
    Friend WithEvents CB_all As CheckBox
    Friend WithEvents btn_PrintSelectedInvoice1 As Button
    Friend WithEvents Col_SellItemBarcode As DataGridViewTextBoxColumn
    Friend WithEvents Col_SellSellPrice As DataGridViewTextBoxColumn
    Friend WithEvents Col_SellQty As DataGridViewTextBoxColumn
    Friend WithEvents lbl_CustName As Label
    Friend WithEvents Col_Profit1 As DataGridViewTextBoxColumn
    Friend WithEvents lbl_Driver As Label
    Friend WithEvents cmdCashier As ComboBox
    Friend WithEvents lbl_ToDate1 As Label
    Friend WithEvents lbl_FromHour As Label
    Friend WithEvents lbl_ToHour As Label
    Friend WithEvents lbl_Salesman As Label
    Friend WithEvents TotalPrice As DataGridViewTextBoxColumn
    Friend WithEvents mtbStartTime As MaskedTextBox
    Friend WithEvents mtbEndTime As MaskedTextBox
    Friend WithEvents cmdPoints As ComboBox
    Friend WithEvents lbl_CatSales As Label
    Friend WithEvents CB_AllItems As CheckBox
    Friend WithEvents dtpEndDate As DateTimePicker
    Friend WithEvents lbl_ItemName As Label
    Friend WithEvents cmdProduct As ComboBox
    Friend WithEvents CB_AllInvoice As CheckBox
    Friend WithEvents btn_Refresh As Button
    Friend WithEvents SaveFileDialog As SaveFileDialog
    Friend WithEvents Label18 As Label
    Friend WithEvents ErrorProviderTime As ErrorProvider
    Friend WithEvents GroupBox8 As GroupBox
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabP_SalesRep As TabPage
    Friend WithEvents Label26 As Label
    Friend WithEvents lblTotalNumberOfItemOfInvoice As Label
    Friend WithEvents cmd_Branch As ComboBox
    Friend WithEvents lbl_CountItemInv As Label
    Friend WithEvents lbl_FromDate1 As Label
    Friend WithEvents dtpStartDate As DateTimePicker
    Friend WithEvents txtTotalCost As Label
    Friend WithEvents lbl_InvoiceValue As Label
    Friend WithEvents gv_master As DataGridView
    Friend WithEvents gv_Slave As DataGridView
    Friend WithEvents btn_DailyReportToSalesProducts As Button
    Friend WithEvents Col_Chk As DataGridViewCheckBoxColumn
    Friend WithEvents Col_Invoice_No As DataGridViewTextBoxColumn
    Friend WithEvents Col_SellDate As DataGridViewTextBoxColumn
    Friend WithEvents Col_SellTime As DataGridViewTextBoxColumn
    Friend WithEvents Col_SellCasheir As DataGridViewTextBoxColumn
    Friend WithEvents Col_SellCust As DataGridViewTextBoxColumn
    Friend WithEvents Col_CustID As DataGridViewTextBoxColumn
    Friend WithEvents Col_SellInvValue As DataGridViewTextBoxColumn
    Friend WithEvents Col_Cust_Phone As DataGridViewTextBoxColumn
End Class
