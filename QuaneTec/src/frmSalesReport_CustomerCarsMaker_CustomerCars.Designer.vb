Partial Class frmSalesReport_CustomerCarsMaker_CustomerCars
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSalesReport_CustomerCarsMaker_CustomerCars))
        Me.ErrorProviderTime = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.mtbEndDate = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cmbCustomerCars = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdPaymentType = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cmdCustomers = New System.Windows.Forms.ComboBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.LbNumOfAllItem = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbInvoiceID2 = New System.Windows.Forms.TextBox()
        Me.btnPrintSelectedInvoice = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnSalesByDate = New System.Windows.Forms.Button()
        Me.btnSalesByDay = New System.Windows.Forms.Button()
        Me.lblReceipts = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.lblGiftCard = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.chkByShift = New System.Windows.Forms.CheckBox()
        Me.lblPointValue = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.cmdCashier = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.lblBeginValue = New System.Windows.Forms.Label()
        Me.lblGiftTotalValue = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.lblDeleveryCost = New System.Windows.Forms.Label()
        Me.Lbl = New System.Windows.Forms.Label()
        Me.lblDeleveryValue = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.lblCashTotal = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.lblExpenses = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.btnLessLimitOfRequest = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbtFullSearch = New System.Windows.Forms.RadioButton()
        Me.rbtQuickSearch = New System.Windows.Forms.RadioButton()
        Me.btnSalesProductbygroup = New System.Windows.Forms.Button()
        Me.btnZalveRexReport = New System.Windows.Forms.Button()
        Me.lblTotalReturnValue = New System.Windows.Forms.Label()
        Me.lblReturnValue = New System.Windows.Forms.Label()
        Me.btnComprehensiveReport = New System.Windows.Forms.Button()
        Me.lblTotalProfitValue = New System.Windows.Forms.Label()
        Me.lblTotalCostValue = New System.Windows.Forms.Label()
        Me.lblPaymentValue = New System.Windows.Forms.Label()
        Me.dtpStartDate = New System.Windows.Forms.DateTimePicker()
        Me.lblTotalProfit = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblPayment = New System.Windows.Forms.Label()
        Me.lblTotalCost = New System.Windows.Forms.Label()
        Me.btnRelatedItem = New System.Windows.Forms.Button()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblTotalNumberOfItemOfInvoice = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtTotalPriceForSelectedInoice = New System.Windows.Forms.Label()
        Me.lblTotalSelectedInvoice = New System.Windows.Forms.Label()
        Me.txtTotalCost = New System.Windows.Forms.Label()
        Me.TotalCost = New System.Windows.Forms.Label()
        Me.lblTotalNumberOfInvoice = New System.Windows.Forms.Label()
        Me.lblTotalInvoiceNumber = New System.Windows.Forms.Label()
        Me.txtSumOfTotalPrice = New System.Windows.Forms.TextBox()
        Me.btnSalesTaxReports = New System.Windows.Forms.Button()
        Me.cbxAllInvoice = New System.Windows.Forms.CheckBox()
        Me.mtbStartDiscount = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdProduct = New System.Windows.Forms.ComboBox()
        Me.txtItemCode = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dtpEndDate = New System.Windows.Forms.DateTimePicker()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmbGroupItem = New System.Windows.Forms.ComboBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.tbTotalDiscount = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.tbTotalProfits = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.btnDailyReportToSalesProducts = New System.Windows.Forms.Button()
        Me.mtbEndTime = New System.Windows.Forms.MaskedTextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.mtbStartTime = New System.Windows.Forms.MaskedTextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.gvAllMasterInvoice = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.payment_type_No = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CardType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Spoint_No = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cnnCust_CarNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.mtbEndDiscount = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnDailyReportTotalSalesByUsers = New System.Windows.Forms.Button()
        Me.PnlSelectedItem = New System.Windows.Forms.Panel()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cmdOrderType = New System.Windows.Forms.ComboBox()
        Me.cmdTax = New System.Windows.Forms.ComboBox()
        Me.cmdPoints = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.gvSlaveInvoice = New System.Windows.Forms.DataGridView()
        Me.tbInvoiceID = New System.Windows.Forms.TextBox()
        Me.lblValueDiff = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.BRefresh = New System.Windows.Forms.Button()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.Invoice_No = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sell_Date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sell_Time = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.User_Full_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cust_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Paid_Value = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Item_Barcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ptoducts_Desc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Discount_Per = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tax_Per = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sell_Price = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Qty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IndexRow = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cust_Phone = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cust_Address = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Order_Type_No = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Print_copy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Comp_AName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Comp_EName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Comp_ShortName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Comp_Address = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Comp_Phone = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Comp_Fax = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Comp_Email = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Comp_Website = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Comp_Logo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Comp_UnderTax = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tax_Number = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Report_Header = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Report_Footer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Service_Percent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Price = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unit_EDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Service_Per = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unit_ADesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ADesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Total_Cost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.serial = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Profit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.ErrorProviderTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        Me.mtbEndDate.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.gvAllMasterInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlSelectedItem.SuspendLayout()
        CType(Me.gvSlaveInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ErrorProviderTime
        '
        Me.ErrorProviderTime.ContainerControl = Me
        resources.ApplyResources(Me.ErrorProviderTime, "ErrorProviderTime")
        '
        'TabPage1
        '
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Controls.Add(Me.Button4)
        Me.TabPage1.Controls.Add(Me.mtbEndDate)
        Me.ErrorProviderTime.SetError(Me.TabPage1, resources.GetString("TabPage1.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.TabPage1, CType(resources.GetObject("TabPage1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.TabPage1, CType(resources.GetObject("TabPage1.IconPadding"), Integer))
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Button4
        '
        resources.ApplyResources(Me.Button4, "Button4")
        Me.ErrorProviderTime.SetError(Me.Button4, resources.GetString("Button4.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Button4, CType(resources.GetObject("Button4.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Button4, CType(resources.GetObject("Button4.IconPadding"), Integer))
        Me.Button4.Name = "Button4"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'mtbEndDate
        '
        resources.ApplyResources(Me.mtbEndDate, "mtbEndDate")
        Me.mtbEndDate.BackColor = System.Drawing.SystemColors.Control
        Me.mtbEndDate.Controls.Add(Me.GroupBox3)
        Me.mtbEndDate.Controls.Add(Me.LbNumOfAllItem)
        Me.mtbEndDate.Controls.Add(Me.Label70)
        Me.mtbEndDate.Controls.Add(Me.Button3)
        Me.mtbEndDate.Controls.Add(Me.Label66)
        Me.mtbEndDate.Controls.Add(Me.Label1)
        Me.mtbEndDate.Controls.Add(Me.tbInvoiceID2)
        Me.mtbEndDate.Controls.Add(Me.btnPrintSelectedInvoice)
        Me.mtbEndDate.Controls.Add(Me.ProgressBar1)
        Me.mtbEndDate.Controls.Add(Me.Button2)
        Me.mtbEndDate.Controls.Add(Me.Button1)
        Me.mtbEndDate.Controls.Add(Me.btnSalesByDate)
        Me.mtbEndDate.Controls.Add(Me.btnSalesByDay)
        Me.mtbEndDate.Controls.Add(Me.lblReceipts)
        Me.mtbEndDate.Controls.Add(Me.Label68)
        Me.mtbEndDate.Controls.Add(Me.lblGiftCard)
        Me.mtbEndDate.Controls.Add(Me.Label67)
        Me.mtbEndDate.Controls.Add(Me.chkByShift)
        Me.mtbEndDate.Controls.Add(Me.lblPointValue)
        Me.mtbEndDate.Controls.Add(Me.Label63)
        Me.mtbEndDate.Controls.Add(Me.cmdCashier)
        Me.mtbEndDate.Controls.Add(Me.Label2)
        Me.mtbEndDate.Controls.Add(Me.Label65)
        Me.mtbEndDate.Controls.Add(Me.lblBeginValue)
        Me.mtbEndDate.Controls.Add(Me.lblGiftTotalValue)
        Me.mtbEndDate.Controls.Add(Me.Label64)
        Me.mtbEndDate.Controls.Add(Me.lblDeleveryCost)
        Me.mtbEndDate.Controls.Add(Me.Lbl)
        Me.mtbEndDate.Controls.Add(Me.lblDeleveryValue)
        Me.mtbEndDate.Controls.Add(Me.Label61)
        Me.mtbEndDate.Controls.Add(Me.lblCashTotal)
        Me.mtbEndDate.Controls.Add(Me.Label60)
        Me.mtbEndDate.Controls.Add(Me.lblExpenses)
        Me.mtbEndDate.Controls.Add(Me.Label54)
        Me.mtbEndDate.Controls.Add(Me.btnLessLimitOfRequest)
        Me.mtbEndDate.Controls.Add(Me.GroupBox1)
        Me.mtbEndDate.Controls.Add(Me.btnSalesProductbygroup)
        Me.mtbEndDate.Controls.Add(Me.btnZalveRexReport)
        Me.mtbEndDate.Controls.Add(Me.lblTotalReturnValue)
        Me.mtbEndDate.Controls.Add(Me.lblReturnValue)
        Me.mtbEndDate.Controls.Add(Me.btnComprehensiveReport)
        Me.mtbEndDate.Controls.Add(Me.lblTotalProfitValue)
        Me.mtbEndDate.Controls.Add(Me.lblTotalCostValue)
        Me.mtbEndDate.Controls.Add(Me.lblPaymentValue)
        Me.mtbEndDate.Controls.Add(Me.dtpStartDate)
        Me.mtbEndDate.Controls.Add(Me.lblTotalProfit)
        Me.mtbEndDate.Controls.Add(Me.Label7)
        Me.mtbEndDate.Controls.Add(Me.lblPayment)
        Me.mtbEndDate.Controls.Add(Me.lblTotalCost)
        Me.mtbEndDate.Controls.Add(Me.btnRelatedItem)
        Me.mtbEndDate.Controls.Add(Me.Label26)
        Me.mtbEndDate.Controls.Add(Me.Label25)
        Me.mtbEndDate.Controls.Add(Me.Label18)
        Me.mtbEndDate.Controls.Add(Me.lblTotalNumberOfItemOfInvoice)
        Me.mtbEndDate.Controls.Add(Me.Label22)
        Me.mtbEndDate.Controls.Add(Me.txtTotalPriceForSelectedInoice)
        Me.mtbEndDate.Controls.Add(Me.lblTotalSelectedInvoice)
        Me.mtbEndDate.Controls.Add(Me.txtTotalCost)
        Me.mtbEndDate.Controls.Add(Me.TotalCost)
        Me.mtbEndDate.Controls.Add(Me.lblTotalNumberOfInvoice)
        Me.mtbEndDate.Controls.Add(Me.lblTotalInvoiceNumber)
        Me.mtbEndDate.Controls.Add(Me.txtSumOfTotalPrice)
        Me.mtbEndDate.Controls.Add(Me.btnSalesTaxReports)
        Me.mtbEndDate.Controls.Add(Me.cbxAllInvoice)
        Me.mtbEndDate.Controls.Add(Me.mtbStartDiscount)
        Me.mtbEndDate.Controls.Add(Me.Label12)
        Me.mtbEndDate.Controls.Add(Me.Label4)
        Me.mtbEndDate.Controls.Add(Me.cmdProduct)
        Me.mtbEndDate.Controls.Add(Me.txtItemCode)
        Me.mtbEndDate.Controls.Add(Me.Label5)
        Me.mtbEndDate.Controls.Add(Me.dtpEndDate)
        Me.mtbEndDate.Controls.Add(Me.Label16)
        Me.mtbEndDate.Controls.Add(Me.cmbGroupItem)
        Me.mtbEndDate.Controls.Add(Me.CheckBox1)
        Me.mtbEndDate.Controls.Add(Me.Label9)
        Me.mtbEndDate.Controls.Add(Me.Label17)
        Me.mtbEndDate.Controls.Add(Me.Label15)
        Me.mtbEndDate.Controls.Add(Me.tbTotalDiscount)
        Me.mtbEndDate.Controls.Add(Me.Label13)
        Me.mtbEndDate.Controls.Add(Me.tbTotalProfits)
        Me.mtbEndDate.Controls.Add(Me.Label14)
        Me.mtbEndDate.Controls.Add(Me.TextBox4)
        Me.mtbEndDate.Controls.Add(Me.Label11)
        Me.mtbEndDate.Controls.Add(Me.TextBox1)
        Me.mtbEndDate.Controls.Add(Me.btnDailyReportToSalesProducts)
        Me.mtbEndDate.Controls.Add(Me.mtbEndTime)
        Me.mtbEndDate.Controls.Add(Me.Label28)
        Me.mtbEndDate.Controls.Add(Me.mtbStartTime)
        Me.mtbEndDate.Controls.Add(Me.Label27)
        Me.mtbEndDate.Controls.Add(Me.Label6)
        Me.mtbEndDate.Controls.Add(Me.Label10)
        Me.mtbEndDate.Controls.Add(Me.gvAllMasterInvoice)
        Me.mtbEndDate.Controls.Add(Me.mtbEndDiscount)
        Me.mtbEndDate.Controls.Add(Me.Label8)
        Me.mtbEndDate.Controls.Add(Me.btnDailyReportTotalSalesByUsers)
        Me.mtbEndDate.Controls.Add(Me.PnlSelectedItem)
        Me.mtbEndDate.Controls.Add(Me.gvSlaveInvoice)
        Me.mtbEndDate.Controls.Add(Me.tbInvoiceID)
        Me.mtbEndDate.Controls.Add(Me.lblValueDiff)
        Me.mtbEndDate.Controls.Add(Me.TextBox6)
        Me.ErrorProviderTime.SetError(Me.mtbEndDate, resources.GetString("mtbEndDate.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.mtbEndDate, CType(resources.GetObject("mtbEndDate.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.mtbEndDate, CType(resources.GetObject("mtbEndDate.IconPadding"), Integer))
        Me.mtbEndDate.Name = "mtbEndDate"
        Me.mtbEndDate.TabStop = False
        '
        'GroupBox3
        '
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Controls.Add(Me.cmbCustomerCars)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.cmdPaymentType)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.cmdCustomers)
        Me.GroupBox3.Controls.Add(Me.Label94)
        Me.ErrorProviderTime.SetError(Me.GroupBox3, resources.GetString("GroupBox3.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.GroupBox3, CType(resources.GetObject("GroupBox3.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.GroupBox3, CType(resources.GetObject("GroupBox3.IconPadding"), Integer))
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'cmbCustomerCars
        '
        resources.ApplyResources(Me.cmbCustomerCars, "cmbCustomerCars")
        Me.cmbCustomerCars.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ErrorProviderTime.SetError(Me.cmbCustomerCars, resources.GetString("cmbCustomerCars.Error"))
        Me.cmbCustomerCars.FormattingEnabled = True
        Me.ErrorProviderTime.SetIconAlignment(Me.cmbCustomerCars, CType(resources.GetObject("cmbCustomerCars.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.cmbCustomerCars, CType(resources.GetObject("cmbCustomerCars.IconPadding"), Integer))
        Me.cmbCustomerCars.Name = "cmbCustomerCars"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.ErrorProviderTime.SetError(Me.Label3, resources.GetString("Label3.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label3, CType(resources.GetObject("Label3.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label3, CType(resources.GetObject("Label3.IconPadding"), Integer))
        Me.Label3.Name = "Label3"
        '
        'cmdPaymentType
        '
        resources.ApplyResources(Me.cmdPaymentType, "cmdPaymentType")
        Me.cmdPaymentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ErrorProviderTime.SetError(Me.cmdPaymentType, resources.GetString("cmdPaymentType.Error"))
        Me.cmdPaymentType.FormattingEnabled = True
        Me.ErrorProviderTime.SetIconAlignment(Me.cmdPaymentType, CType(resources.GetObject("cmdPaymentType.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.cmdPaymentType, CType(resources.GetObject("cmdPaymentType.IconPadding"), Integer))
        Me.cmdPaymentType.Name = "cmdPaymentType"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.ErrorProviderTime.SetError(Me.Label19, resources.GetString("Label19.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label19, CType(resources.GetObject("Label19.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label19, CType(resources.GetObject("Label19.IconPadding"), Integer))
        Me.Label19.Name = "Label19"
        '
        'cmdCustomers
        '
        resources.ApplyResources(Me.cmdCustomers, "cmdCustomers")
        Me.cmdCustomers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ErrorProviderTime.SetError(Me.cmdCustomers, resources.GetString("cmdCustomers.Error"))
        Me.cmdCustomers.FormattingEnabled = True
        Me.ErrorProviderTime.SetIconAlignment(Me.cmdCustomers, CType(resources.GetObject("cmdCustomers.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.cmdCustomers, CType(resources.GetObject("cmdCustomers.IconPadding"), Integer))
        Me.cmdCustomers.Name = "cmdCustomers"
        '
        'Label94
        '
        resources.ApplyResources(Me.Label94, "Label94")
        Me.ErrorProviderTime.SetError(Me.Label94, resources.GetString("Label94.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label94, CType(resources.GetObject("Label94.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label94, CType(resources.GetObject("Label94.IconPadding"), Integer))
        Me.Label94.Name = "Label94"
        '
        'LbNumOfAllItem
        '
        resources.ApplyResources(Me.LbNumOfAllItem, "LbNumOfAllItem")
        Me.ErrorProviderTime.SetError(Me.LbNumOfAllItem, resources.GetString("LbNumOfAllItem.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.LbNumOfAllItem, CType(resources.GetObject("LbNumOfAllItem.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.LbNumOfAllItem, CType(resources.GetObject("LbNumOfAllItem.IconPadding"), Integer))
        Me.LbNumOfAllItem.Name = "LbNumOfAllItem"
        '
        'Label70
        '
        resources.ApplyResources(Me.Label70, "Label70")
        Me.ErrorProviderTime.SetError(Me.Label70, resources.GetString("Label70.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label70, CType(resources.GetObject("Label70.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label70, CType(resources.GetObject("Label70.IconPadding"), Integer))
        Me.Label70.Name = "Label70"
        '
        'Button3
        '
        resources.ApplyResources(Me.Button3, "Button3")
        Me.ErrorProviderTime.SetError(Me.Button3, resources.GetString("Button3.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Button3, CType(resources.GetObject("Button3.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Button3, CType(resources.GetObject("Button3.IconPadding"), Integer))
        Me.Button3.Name = "Button3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label66
        '
        resources.ApplyResources(Me.Label66, "Label66")
        Me.ErrorProviderTime.SetError(Me.Label66, resources.GetString("Label66.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label66, CType(resources.GetObject("Label66.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label66, CType(resources.GetObject("Label66.IconPadding"), Integer))
        Me.Label66.Name = "Label66"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.ErrorProviderTime.SetError(Me.Label1, resources.GetString("Label1.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label1, CType(resources.GetObject("Label1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label1, CType(resources.GetObject("Label1.IconPadding"), Integer))
        Me.Label1.Name = "Label1"
        '
        'tbInvoiceID2
        '
        resources.ApplyResources(Me.tbInvoiceID2, "tbInvoiceID2")
        Me.tbInvoiceID2.BackColor = System.Drawing.Color.White
        Me.tbInvoiceID2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ErrorProviderTime.SetError(Me.tbInvoiceID2, resources.GetString("tbInvoiceID2.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.tbInvoiceID2, CType(resources.GetObject("tbInvoiceID2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.tbInvoiceID2, CType(resources.GetObject("tbInvoiceID2.IconPadding"), Integer))
        Me.tbInvoiceID2.Name = "tbInvoiceID2"
        '
        'btnPrintSelectedInvoice
        '
        resources.ApplyResources(Me.btnPrintSelectedInvoice, "btnPrintSelectedInvoice")
        Me.ErrorProviderTime.SetError(Me.btnPrintSelectedInvoice, resources.GetString("btnPrintSelectedInvoice.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btnPrintSelectedInvoice, CType(resources.GetObject("btnPrintSelectedInvoice.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btnPrintSelectedInvoice, CType(resources.GetObject("btnPrintSelectedInvoice.IconPadding"), Integer))
        Me.btnPrintSelectedInvoice.Name = "btnPrintSelectedInvoice"
        Me.btnPrintSelectedInvoice.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        resources.ApplyResources(Me.ProgressBar1, "ProgressBar1")
        Me.ErrorProviderTime.SetError(Me.ProgressBar1, resources.GetString("ProgressBar1.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.ProgressBar1, CType(resources.GetObject("ProgressBar1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.ProgressBar1, CType(resources.GetObject("ProgressBar1.IconPadding"), Integer))
        Me.ProgressBar1.Name = "ProgressBar1"
        '
        'Button2
        '
        resources.ApplyResources(Me.Button2, "Button2")
        Me.ErrorProviderTime.SetError(Me.Button2, resources.GetString("Button2.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Button2, CType(resources.GetObject("Button2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Button2, CType(resources.GetObject("Button2.IconPadding"), Integer))
        Me.Button2.Name = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        resources.ApplyResources(Me.Button1, "Button1")
        Me.ErrorProviderTime.SetError(Me.Button1, resources.GetString("Button1.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Button1, CType(resources.GetObject("Button1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Button1, CType(resources.GetObject("Button1.IconPadding"), Integer))
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnSalesByDate
        '
        resources.ApplyResources(Me.btnSalesByDate, "btnSalesByDate")
        Me.ErrorProviderTime.SetError(Me.btnSalesByDate, resources.GetString("btnSalesByDate.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btnSalesByDate, CType(resources.GetObject("btnSalesByDate.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btnSalesByDate, CType(resources.GetObject("btnSalesByDate.IconPadding"), Integer))
        Me.btnSalesByDate.Name = "btnSalesByDate"
        Me.btnSalesByDate.UseVisualStyleBackColor = True
        '
        'btnSalesByDay
        '
        resources.ApplyResources(Me.btnSalesByDay, "btnSalesByDay")
        Me.ErrorProviderTime.SetError(Me.btnSalesByDay, resources.GetString("btnSalesByDay.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btnSalesByDay, CType(resources.GetObject("btnSalesByDay.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btnSalesByDay, CType(resources.GetObject("btnSalesByDay.IconPadding"), Integer))
        Me.btnSalesByDay.Name = "btnSalesByDay"
        Me.btnSalesByDay.UseVisualStyleBackColor = True
        '
        'lblReceipts
        '
        resources.ApplyResources(Me.lblReceipts, "lblReceipts")
        Me.ErrorProviderTime.SetError(Me.lblReceipts, resources.GetString("lblReceipts.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblReceipts, CType(resources.GetObject("lblReceipts.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblReceipts, CType(resources.GetObject("lblReceipts.IconPadding"), Integer))
        Me.lblReceipts.Name = "lblReceipts"
        '
        'Label68
        '
        resources.ApplyResources(Me.Label68, "Label68")
        Me.ErrorProviderTime.SetError(Me.Label68, resources.GetString("Label68.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label68, CType(resources.GetObject("Label68.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label68, CType(resources.GetObject("Label68.IconPadding"), Integer))
        Me.Label68.Name = "Label68"
        '
        'lblGiftCard
        '
        resources.ApplyResources(Me.lblGiftCard, "lblGiftCard")
        Me.ErrorProviderTime.SetError(Me.lblGiftCard, resources.GetString("lblGiftCard.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblGiftCard, CType(resources.GetObject("lblGiftCard.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblGiftCard, CType(resources.GetObject("lblGiftCard.IconPadding"), Integer))
        Me.lblGiftCard.Name = "lblGiftCard"
        '
        'Label67
        '
        resources.ApplyResources(Me.Label67, "Label67")
        Me.ErrorProviderTime.SetError(Me.Label67, resources.GetString("Label67.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label67, CType(resources.GetObject("Label67.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label67, CType(resources.GetObject("Label67.IconPadding"), Integer))
        Me.Label67.Name = "Label67"
        '
        'chkByShift
        '
        resources.ApplyResources(Me.chkByShift, "chkByShift")
        Me.ErrorProviderTime.SetError(Me.chkByShift, resources.GetString("chkByShift.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.chkByShift, CType(resources.GetObject("chkByShift.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.chkByShift, CType(resources.GetObject("chkByShift.IconPadding"), Integer))
        Me.chkByShift.Name = "chkByShift"
        Me.chkByShift.UseVisualStyleBackColor = True
        '
        'lblPointValue
        '
        resources.ApplyResources(Me.lblPointValue, "lblPointValue")
        Me.ErrorProviderTime.SetError(Me.lblPointValue, resources.GetString("lblPointValue.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblPointValue, CType(resources.GetObject("lblPointValue.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblPointValue, CType(resources.GetObject("lblPointValue.IconPadding"), Integer))
        Me.lblPointValue.Name = "lblPointValue"
        '
        'Label63
        '
        resources.ApplyResources(Me.Label63, "Label63")
        Me.ErrorProviderTime.SetError(Me.Label63, resources.GetString("Label63.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label63, CType(resources.GetObject("Label63.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label63, CType(resources.GetObject("Label63.IconPadding"), Integer))
        Me.Label63.Name = "Label63"
        '
        'cmdCashier
        '
        resources.ApplyResources(Me.cmdCashier, "cmdCashier")
        Me.cmdCashier.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ErrorProviderTime.SetError(Me.cmdCashier, resources.GetString("cmdCashier.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.cmdCashier, CType(resources.GetObject("cmdCashier.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.cmdCashier, CType(resources.GetObject("cmdCashier.IconPadding"), Integer))
        Me.cmdCashier.Name = "cmdCashier"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.ErrorProviderTime.SetError(Me.Label2, resources.GetString("Label2.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label2, CType(resources.GetObject("Label2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label2, CType(resources.GetObject("Label2.IconPadding"), Integer))
        Me.Label2.Name = "Label2"
        '
        'Label65
        '
        resources.ApplyResources(Me.Label65, "Label65")
        Me.ErrorProviderTime.SetError(Me.Label65, resources.GetString("Label65.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label65, CType(resources.GetObject("Label65.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label65, CType(resources.GetObject("Label65.IconPadding"), Integer))
        Me.Label65.Name = "Label65"
        '
        'lblBeginValue
        '
        resources.ApplyResources(Me.lblBeginValue, "lblBeginValue")
        Me.ErrorProviderTime.SetError(Me.lblBeginValue, resources.GetString("lblBeginValue.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblBeginValue, CType(resources.GetObject("lblBeginValue.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblBeginValue, CType(resources.GetObject("lblBeginValue.IconPadding"), Integer))
        Me.lblBeginValue.Name = "lblBeginValue"
        '
        'lblGiftTotalValue
        '
        resources.ApplyResources(Me.lblGiftTotalValue, "lblGiftTotalValue")
        Me.ErrorProviderTime.SetError(Me.lblGiftTotalValue, resources.GetString("lblGiftTotalValue.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblGiftTotalValue, CType(resources.GetObject("lblGiftTotalValue.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblGiftTotalValue, CType(resources.GetObject("lblGiftTotalValue.IconPadding"), Integer))
        Me.lblGiftTotalValue.Name = "lblGiftTotalValue"
        '
        'Label64
        '
        resources.ApplyResources(Me.Label64, "Label64")
        Me.ErrorProviderTime.SetError(Me.Label64, resources.GetString("Label64.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label64, CType(resources.GetObject("Label64.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label64, CType(resources.GetObject("Label64.IconPadding"), Integer))
        Me.Label64.Name = "Label64"
        '
        'lblDeleveryCost
        '
        resources.ApplyResources(Me.lblDeleveryCost, "lblDeleveryCost")
        Me.ErrorProviderTime.SetError(Me.lblDeleveryCost, resources.GetString("lblDeleveryCost.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblDeleveryCost, CType(resources.GetObject("lblDeleveryCost.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblDeleveryCost, CType(resources.GetObject("lblDeleveryCost.IconPadding"), Integer))
        Me.lblDeleveryCost.Name = "lblDeleveryCost"
        '
        'Lbl
        '
        resources.ApplyResources(Me.Lbl, "Lbl")
        Me.ErrorProviderTime.SetError(Me.Lbl, resources.GetString("Lbl.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Lbl, CType(resources.GetObject("Lbl.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Lbl, CType(resources.GetObject("Lbl.IconPadding"), Integer))
        Me.Lbl.Name = "Lbl"
        '
        'lblDeleveryValue
        '
        resources.ApplyResources(Me.lblDeleveryValue, "lblDeleveryValue")
        Me.ErrorProviderTime.SetError(Me.lblDeleveryValue, resources.GetString("lblDeleveryValue.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblDeleveryValue, CType(resources.GetObject("lblDeleveryValue.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblDeleveryValue, CType(resources.GetObject("lblDeleveryValue.IconPadding"), Integer))
        Me.lblDeleveryValue.Name = "lblDeleveryValue"
        '
        'Label61
        '
        resources.ApplyResources(Me.Label61, "Label61")
        Me.ErrorProviderTime.SetError(Me.Label61, resources.GetString("Label61.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label61, CType(resources.GetObject("Label61.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label61, CType(resources.GetObject("Label61.IconPadding"), Integer))
        Me.Label61.Name = "Label61"
        '
        'lblCashTotal
        '
        resources.ApplyResources(Me.lblCashTotal, "lblCashTotal")
        Me.ErrorProviderTime.SetError(Me.lblCashTotal, resources.GetString("lblCashTotal.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblCashTotal, CType(resources.GetObject("lblCashTotal.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblCashTotal, CType(resources.GetObject("lblCashTotal.IconPadding"), Integer))
        Me.lblCashTotal.Name = "lblCashTotal"
        '
        'Label60
        '
        resources.ApplyResources(Me.Label60, "Label60")
        Me.ErrorProviderTime.SetError(Me.Label60, resources.GetString("Label60.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label60, CType(resources.GetObject("Label60.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label60, CType(resources.GetObject("Label60.IconPadding"), Integer))
        Me.Label60.Name = "Label60"
        '
        'lblExpenses
        '
        resources.ApplyResources(Me.lblExpenses, "lblExpenses")
        Me.ErrorProviderTime.SetError(Me.lblExpenses, resources.GetString("lblExpenses.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblExpenses, CType(resources.GetObject("lblExpenses.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblExpenses, CType(resources.GetObject("lblExpenses.IconPadding"), Integer))
        Me.lblExpenses.Name = "lblExpenses"
        '
        'Label54
        '
        resources.ApplyResources(Me.Label54, "Label54")
        Me.ErrorProviderTime.SetError(Me.Label54, resources.GetString("Label54.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label54, CType(resources.GetObject("Label54.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label54, CType(resources.GetObject("Label54.IconPadding"), Integer))
        Me.Label54.Name = "Label54"
        '
        'btnLessLimitOfRequest
        '
        resources.ApplyResources(Me.btnLessLimitOfRequest, "btnLessLimitOfRequest")
        Me.ErrorProviderTime.SetError(Me.btnLessLimitOfRequest, resources.GetString("btnLessLimitOfRequest.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btnLessLimitOfRequest, CType(resources.GetObject("btnLessLimitOfRequest.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btnLessLimitOfRequest, CType(resources.GetObject("btnLessLimitOfRequest.IconPadding"), Integer))
        Me.btnLessLimitOfRequest.Name = "btnLessLimitOfRequest"
        Me.btnLessLimitOfRequest.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.rbtFullSearch)
        Me.GroupBox1.Controls.Add(Me.rbtQuickSearch)
        Me.ErrorProviderTime.SetError(Me.GroupBox1, resources.GetString("GroupBox1.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.GroupBox1, CType(resources.GetObject("GroupBox1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.GroupBox1, CType(resources.GetObject("GroupBox1.IconPadding"), Integer))
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'rbtFullSearch
        '
        resources.ApplyResources(Me.rbtFullSearch, "rbtFullSearch")
        Me.rbtFullSearch.Checked = True
        Me.ErrorProviderTime.SetError(Me.rbtFullSearch, resources.GetString("rbtFullSearch.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.rbtFullSearch, CType(resources.GetObject("rbtFullSearch.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.rbtFullSearch, CType(resources.GetObject("rbtFullSearch.IconPadding"), Integer))
        Me.rbtFullSearch.Name = "rbtFullSearch"
        Me.rbtFullSearch.TabStop = True
        Me.rbtFullSearch.Tag = "Date And Cashier And User"
        Me.rbtFullSearch.UseVisualStyleBackColor = True
        '
        'rbtQuickSearch
        '
        resources.ApplyResources(Me.rbtQuickSearch, "rbtQuickSearch")
        Me.ErrorProviderTime.SetError(Me.rbtQuickSearch, resources.GetString("rbtQuickSearch.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.rbtQuickSearch, CType(resources.GetObject("rbtQuickSearch.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.rbtQuickSearch, CType(resources.GetObject("rbtQuickSearch.IconPadding"), Integer))
        Me.rbtQuickSearch.Name = "rbtQuickSearch"
        Me.rbtQuickSearch.Tag = "With out product Con."
        Me.rbtQuickSearch.UseVisualStyleBackColor = True
        '
        'btnSalesProductbygroup
        '
        resources.ApplyResources(Me.btnSalesProductbygroup, "btnSalesProductbygroup")
        Me.ErrorProviderTime.SetError(Me.btnSalesProductbygroup, resources.GetString("btnSalesProductbygroup.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btnSalesProductbygroup, CType(resources.GetObject("btnSalesProductbygroup.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btnSalesProductbygroup, CType(resources.GetObject("btnSalesProductbygroup.IconPadding"), Integer))
        Me.btnSalesProductbygroup.Name = "btnSalesProductbygroup"
        Me.btnSalesProductbygroup.UseVisualStyleBackColor = True
        '
        'btnZalveRexReport
        '
        resources.ApplyResources(Me.btnZalveRexReport, "btnZalveRexReport")
        Me.ErrorProviderTime.SetError(Me.btnZalveRexReport, resources.GetString("btnZalveRexReport.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btnZalveRexReport, CType(resources.GetObject("btnZalveRexReport.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btnZalveRexReport, CType(resources.GetObject("btnZalveRexReport.IconPadding"), Integer))
        Me.btnZalveRexReport.Name = "btnZalveRexReport"
        Me.btnZalveRexReport.UseVisualStyleBackColor = True
        '
        'lblTotalReturnValue
        '
        resources.ApplyResources(Me.lblTotalReturnValue, "lblTotalReturnValue")
        Me.ErrorProviderTime.SetError(Me.lblTotalReturnValue, resources.GetString("lblTotalReturnValue.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblTotalReturnValue, CType(resources.GetObject("lblTotalReturnValue.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblTotalReturnValue, CType(resources.GetObject("lblTotalReturnValue.IconPadding"), Integer))
        Me.lblTotalReturnValue.Name = "lblTotalReturnValue"
        '
        'lblReturnValue
        '
        resources.ApplyResources(Me.lblReturnValue, "lblReturnValue")
        Me.ErrorProviderTime.SetError(Me.lblReturnValue, resources.GetString("lblReturnValue.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblReturnValue, CType(resources.GetObject("lblReturnValue.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblReturnValue, CType(resources.GetObject("lblReturnValue.IconPadding"), Integer))
        Me.lblReturnValue.Name = "lblReturnValue"
        '
        'btnComprehensiveReport
        '
        resources.ApplyResources(Me.btnComprehensiveReport, "btnComprehensiveReport")
        Me.ErrorProviderTime.SetError(Me.btnComprehensiveReport, resources.GetString("btnComprehensiveReport.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btnComprehensiveReport, CType(resources.GetObject("btnComprehensiveReport.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btnComprehensiveReport, CType(resources.GetObject("btnComprehensiveReport.IconPadding"), Integer))
        Me.btnComprehensiveReport.Name = "btnComprehensiveReport"
        Me.btnComprehensiveReport.UseVisualStyleBackColor = True
        '
        'lblTotalProfitValue
        '
        resources.ApplyResources(Me.lblTotalProfitValue, "lblTotalProfitValue")
        Me.ErrorProviderTime.SetError(Me.lblTotalProfitValue, resources.GetString("lblTotalProfitValue.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblTotalProfitValue, CType(resources.GetObject("lblTotalProfitValue.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblTotalProfitValue, CType(resources.GetObject("lblTotalProfitValue.IconPadding"), Integer))
        Me.lblTotalProfitValue.Name = "lblTotalProfitValue"
        '
        'lblTotalCostValue
        '
        resources.ApplyResources(Me.lblTotalCostValue, "lblTotalCostValue")
        Me.ErrorProviderTime.SetError(Me.lblTotalCostValue, resources.GetString("lblTotalCostValue.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblTotalCostValue, CType(resources.GetObject("lblTotalCostValue.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblTotalCostValue, CType(resources.GetObject("lblTotalCostValue.IconPadding"), Integer))
        Me.lblTotalCostValue.Name = "lblTotalCostValue"
        '
        'lblPaymentValue
        '
        resources.ApplyResources(Me.lblPaymentValue, "lblPaymentValue")
        Me.ErrorProviderTime.SetError(Me.lblPaymentValue, resources.GetString("lblPaymentValue.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblPaymentValue, CType(resources.GetObject("lblPaymentValue.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblPaymentValue, CType(resources.GetObject("lblPaymentValue.IconPadding"), Integer))
        Me.lblPaymentValue.Name = "lblPaymentValue"
        '
        'dtpStartDate
        '
        resources.ApplyResources(Me.dtpStartDate, "dtpStartDate")
        Me.dtpStartDate.Checked = False
        Me.ErrorProviderTime.SetError(Me.dtpStartDate, resources.GetString("dtpStartDate.Error"))
        Me.dtpStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.ErrorProviderTime.SetIconAlignment(Me.dtpStartDate, CType(resources.GetObject("dtpStartDate.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.dtpStartDate, CType(resources.GetObject("dtpStartDate.IconPadding"), Integer))
        Me.dtpStartDate.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        Me.dtpStartDate.MinDate = New Date(2012, 1, 1, 0, 0, 0, 0)
        Me.dtpStartDate.Name = "dtpStartDate"
        '
        'lblTotalProfit
        '
        resources.ApplyResources(Me.lblTotalProfit, "lblTotalProfit")
        Me.ErrorProviderTime.SetError(Me.lblTotalProfit, resources.GetString("lblTotalProfit.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblTotalProfit, CType(resources.GetObject("lblTotalProfit.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblTotalProfit, CType(resources.GetObject("lblTotalProfit.IconPadding"), Integer))
        Me.lblTotalProfit.Name = "lblTotalProfit"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.ErrorProviderTime.SetError(Me.Label7, resources.GetString("Label7.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label7, CType(resources.GetObject("Label7.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label7, CType(resources.GetObject("Label7.IconPadding"), Integer))
        Me.Label7.Name = "Label7"
        '
        'lblPayment
        '
        resources.ApplyResources(Me.lblPayment, "lblPayment")
        Me.ErrorProviderTime.SetError(Me.lblPayment, resources.GetString("lblPayment.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblPayment, CType(resources.GetObject("lblPayment.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblPayment, CType(resources.GetObject("lblPayment.IconPadding"), Integer))
        Me.lblPayment.Name = "lblPayment"
        '
        'lblTotalCost
        '
        resources.ApplyResources(Me.lblTotalCost, "lblTotalCost")
        Me.ErrorProviderTime.SetError(Me.lblTotalCost, resources.GetString("lblTotalCost.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblTotalCost, CType(resources.GetObject("lblTotalCost.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblTotalCost, CType(resources.GetObject("lblTotalCost.IconPadding"), Integer))
        Me.lblTotalCost.Name = "lblTotalCost"
        '
        'btnRelatedItem
        '
        resources.ApplyResources(Me.btnRelatedItem, "btnRelatedItem")
        Me.ErrorProviderTime.SetError(Me.btnRelatedItem, resources.GetString("btnRelatedItem.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btnRelatedItem, CType(resources.GetObject("btnRelatedItem.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btnRelatedItem, CType(resources.GetObject("btnRelatedItem.IconPadding"), Integer))
        Me.btnRelatedItem.Name = "btnRelatedItem"
        Me.btnRelatedItem.UseVisualStyleBackColor = False
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.ErrorProviderTime.SetError(Me.Label26, resources.GetString("Label26.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label26, CType(resources.GetObject("Label26.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label26, CType(resources.GetObject("Label26.IconPadding"), Integer))
        Me.Label26.Name = "Label26"
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.ErrorProviderTime.SetError(Me.Label25, resources.GetString("Label25.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label25, CType(resources.GetObject("Label25.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label25, CType(resources.GetObject("Label25.IconPadding"), Integer))
        Me.Label25.Name = "Label25"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.ErrorProviderTime.SetError(Me.Label18, resources.GetString("Label18.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label18, CType(resources.GetObject("Label18.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label18, CType(resources.GetObject("Label18.IconPadding"), Integer))
        Me.Label18.Name = "Label18"
        '
        'lblTotalNumberOfItemOfInvoice
        '
        resources.ApplyResources(Me.lblTotalNumberOfItemOfInvoice, "lblTotalNumberOfItemOfInvoice")
        Me.ErrorProviderTime.SetError(Me.lblTotalNumberOfItemOfInvoice, resources.GetString("lblTotalNumberOfItemOfInvoice.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblTotalNumberOfItemOfInvoice, CType(resources.GetObject("lblTotalNumberOfItemOfInvoice.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblTotalNumberOfItemOfInvoice, CType(resources.GetObject("lblTotalNumberOfItemOfInvoice.IconPadding"), Integer))
        Me.lblTotalNumberOfItemOfInvoice.Name = "lblTotalNumberOfItemOfInvoice"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.ErrorProviderTime.SetError(Me.Label22, resources.GetString("Label22.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label22, CType(resources.GetObject("Label22.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label22, CType(resources.GetObject("Label22.IconPadding"), Integer))
        Me.Label22.Name = "Label22"
        '
        'txtTotalPriceForSelectedInoice
        '
        resources.ApplyResources(Me.txtTotalPriceForSelectedInoice, "txtTotalPriceForSelectedInoice")
        Me.ErrorProviderTime.SetError(Me.txtTotalPriceForSelectedInoice, resources.GetString("txtTotalPriceForSelectedInoice.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.txtTotalPriceForSelectedInoice, CType(resources.GetObject("txtTotalPriceForSelectedInoice.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.txtTotalPriceForSelectedInoice, CType(resources.GetObject("txtTotalPriceForSelectedInoice.IconPadding"), Integer))
        Me.txtTotalPriceForSelectedInoice.Name = "txtTotalPriceForSelectedInoice"
        '
        'lblTotalSelectedInvoice
        '
        resources.ApplyResources(Me.lblTotalSelectedInvoice, "lblTotalSelectedInvoice")
        Me.ErrorProviderTime.SetError(Me.lblTotalSelectedInvoice, resources.GetString("lblTotalSelectedInvoice.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblTotalSelectedInvoice, CType(resources.GetObject("lblTotalSelectedInvoice.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblTotalSelectedInvoice, CType(resources.GetObject("lblTotalSelectedInvoice.IconPadding"), Integer))
        Me.lblTotalSelectedInvoice.Name = "lblTotalSelectedInvoice"
        '
        'txtTotalCost
        '
        resources.ApplyResources(Me.txtTotalCost, "txtTotalCost")
        Me.ErrorProviderTime.SetError(Me.txtTotalCost, resources.GetString("txtTotalCost.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.txtTotalCost, CType(resources.GetObject("txtTotalCost.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.txtTotalCost, CType(resources.GetObject("txtTotalCost.IconPadding"), Integer))
        Me.txtTotalCost.Name = "txtTotalCost"
        '
        'TotalCost
        '
        resources.ApplyResources(Me.TotalCost, "TotalCost")
        Me.ErrorProviderTime.SetError(Me.TotalCost, resources.GetString("TotalCost.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.TotalCost, CType(resources.GetObject("TotalCost.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.TotalCost, CType(resources.GetObject("TotalCost.IconPadding"), Integer))
        Me.TotalCost.Name = "TotalCost"
        '
        'lblTotalNumberOfInvoice
        '
        resources.ApplyResources(Me.lblTotalNumberOfInvoice, "lblTotalNumberOfInvoice")
        Me.ErrorProviderTime.SetError(Me.lblTotalNumberOfInvoice, resources.GetString("lblTotalNumberOfInvoice.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblTotalNumberOfInvoice, CType(resources.GetObject("lblTotalNumberOfInvoice.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblTotalNumberOfInvoice, CType(resources.GetObject("lblTotalNumberOfInvoice.IconPadding"), Integer))
        Me.lblTotalNumberOfInvoice.Name = "lblTotalNumberOfInvoice"
        '
        'lblTotalInvoiceNumber
        '
        resources.ApplyResources(Me.lblTotalInvoiceNumber, "lblTotalInvoiceNumber")
        Me.ErrorProviderTime.SetError(Me.lblTotalInvoiceNumber, resources.GetString("lblTotalInvoiceNumber.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblTotalInvoiceNumber, CType(resources.GetObject("lblTotalInvoiceNumber.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblTotalInvoiceNumber, CType(resources.GetObject("lblTotalInvoiceNumber.IconPadding"), Integer))
        Me.lblTotalInvoiceNumber.Name = "lblTotalInvoiceNumber"
        '
        'txtSumOfTotalPrice
        '
        resources.ApplyResources(Me.txtSumOfTotalPrice, "txtSumOfTotalPrice")
        Me.txtSumOfTotalPrice.BackColor = System.Drawing.Color.White
        Me.txtSumOfTotalPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ErrorProviderTime.SetError(Me.txtSumOfTotalPrice, resources.GetString("txtSumOfTotalPrice.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.txtSumOfTotalPrice, CType(resources.GetObject("txtSumOfTotalPrice.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.txtSumOfTotalPrice, CType(resources.GetObject("txtSumOfTotalPrice.IconPadding"), Integer))
        Me.txtSumOfTotalPrice.Name = "txtSumOfTotalPrice"
        Me.txtSumOfTotalPrice.ReadOnly = True
        '
        'btnSalesTaxReports
        '
        resources.ApplyResources(Me.btnSalesTaxReports, "btnSalesTaxReports")
        Me.ErrorProviderTime.SetError(Me.btnSalesTaxReports, resources.GetString("btnSalesTaxReports.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btnSalesTaxReports, CType(resources.GetObject("btnSalesTaxReports.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btnSalesTaxReports, CType(resources.GetObject("btnSalesTaxReports.IconPadding"), Integer))
        Me.btnSalesTaxReports.Name = "btnSalesTaxReports"
        Me.btnSalesTaxReports.UseVisualStyleBackColor = True
        '
        'cbxAllInvoice
        '
        resources.ApplyResources(Me.cbxAllInvoice, "cbxAllInvoice")
        Me.ErrorProviderTime.SetError(Me.cbxAllInvoice, resources.GetString("cbxAllInvoice.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.cbxAllInvoice, CType(resources.GetObject("cbxAllInvoice.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.cbxAllInvoice, CType(resources.GetObject("cbxAllInvoice.IconPadding"), Integer))
        Me.cbxAllInvoice.Name = "cbxAllInvoice"
        Me.cbxAllInvoice.UseVisualStyleBackColor = True
        '
        'mtbStartDiscount
        '
        resources.ApplyResources(Me.mtbStartDiscount, "mtbStartDiscount")
        Me.ErrorProviderTime.SetError(Me.mtbStartDiscount, resources.GetString("mtbStartDiscount.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.mtbStartDiscount, CType(resources.GetObject("mtbStartDiscount.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.mtbStartDiscount, CType(resources.GetObject("mtbStartDiscount.IconPadding"), Integer))
        Me.mtbStartDiscount.Name = "mtbStartDiscount"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.ErrorProviderTime.SetError(Me.Label12, resources.GetString("Label12.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label12, CType(resources.GetObject("Label12.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label12, CType(resources.GetObject("Label12.IconPadding"), Integer))
        Me.Label12.Name = "Label12"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.ErrorProviderTime.SetError(Me.Label4, resources.GetString("Label4.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label4, CType(resources.GetObject("Label4.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label4, CType(resources.GetObject("Label4.IconPadding"), Integer))
        Me.Label4.Name = "Label4"
        '
        'cmdProduct
        '
        resources.ApplyResources(Me.cmdProduct, "cmdProduct")
        Me.cmdProduct.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ErrorProviderTime.SetError(Me.cmdProduct, resources.GetString("cmdProduct.Error"))
        Me.cmdProduct.FormattingEnabled = True
        Me.ErrorProviderTime.SetIconAlignment(Me.cmdProduct, CType(resources.GetObject("cmdProduct.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.cmdProduct, CType(resources.GetObject("cmdProduct.IconPadding"), Integer))
        Me.cmdProduct.Name = "cmdProduct"
        '
        'txtItemCode
        '
        resources.ApplyResources(Me.txtItemCode, "txtItemCode")
        Me.txtItemCode.BackColor = System.Drawing.Color.White
        Me.txtItemCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ErrorProviderTime.SetError(Me.txtItemCode, resources.GetString("txtItemCode.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.txtItemCode, CType(resources.GetObject("txtItemCode.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.txtItemCode, CType(resources.GetObject("txtItemCode.IconPadding"), Integer))
        Me.txtItemCode.Name = "txtItemCode"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.ErrorProviderTime.SetError(Me.Label5, resources.GetString("Label5.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label5, CType(resources.GetObject("Label5.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label5, CType(resources.GetObject("Label5.IconPadding"), Integer))
        Me.Label5.Name = "Label5"
        '
        'dtpEndDate
        '
        resources.ApplyResources(Me.dtpEndDate, "dtpEndDate")
        Me.dtpEndDate.Checked = False
        Me.ErrorProviderTime.SetError(Me.dtpEndDate, resources.GetString("dtpEndDate.Error"))
        Me.dtpEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.ErrorProviderTime.SetIconAlignment(Me.dtpEndDate, CType(resources.GetObject("dtpEndDate.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.dtpEndDate, CType(resources.GetObject("dtpEndDate.IconPadding"), Integer))
        Me.dtpEndDate.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        Me.dtpEndDate.MinDate = New Date(2012, 1, 1, 0, 0, 0, 0)
        Me.dtpEndDate.Name = "dtpEndDate"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.ErrorProviderTime.SetError(Me.Label16, resources.GetString("Label16.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label16, CType(resources.GetObject("Label16.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label16, CType(resources.GetObject("Label16.IconPadding"), Integer))
        Me.Label16.Name = "Label16"
        '
        'cmbGroupItem
        '
        resources.ApplyResources(Me.cmbGroupItem, "cmbGroupItem")
        Me.cmbGroupItem.AllowDrop = True
        Me.cmbGroupItem.BackColor = System.Drawing.Color.White
        Me.cmbGroupItem.DisplayMember = """kkkkkkkkk"""
        Me.cmbGroupItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ErrorProviderTime.SetError(Me.cmbGroupItem, resources.GetString("cmbGroupItem.Error"))
        Me.cmbGroupItem.FormattingEnabled = True
        Me.ErrorProviderTime.SetIconAlignment(Me.cmbGroupItem, CType(resources.GetObject("cmbGroupItem.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.cmbGroupItem, CType(resources.GetObject("cmbGroupItem.IconPadding"), Integer))
        Me.cmbGroupItem.Name = "cmbGroupItem"
        '
        'CheckBox1
        '
        resources.ApplyResources(Me.CheckBox1, "CheckBox1")
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ErrorProviderTime.SetError(Me.CheckBox1, resources.GetString("CheckBox1.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.CheckBox1, CType(resources.GetObject("CheckBox1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.CheckBox1, CType(resources.GetObject("CheckBox1.IconPadding"), Integer))
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.ErrorProviderTime.SetError(Me.Label9, resources.GetString("Label9.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label9, CType(resources.GetObject("Label9.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label9, CType(resources.GetObject("Label9.IconPadding"), Integer))
        Me.Label9.Name = "Label9"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.ErrorProviderTime.SetError(Me.Label17, resources.GetString("Label17.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label17, CType(resources.GetObject("Label17.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label17, CType(resources.GetObject("Label17.IconPadding"), Integer))
        Me.Label17.Name = "Label17"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.ErrorProviderTime.SetError(Me.Label15, resources.GetString("Label15.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label15, CType(resources.GetObject("Label15.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label15, CType(resources.GetObject("Label15.IconPadding"), Integer))
        Me.Label15.Name = "Label15"
        '
        'tbTotalDiscount
        '
        resources.ApplyResources(Me.tbTotalDiscount, "tbTotalDiscount")
        Me.tbTotalDiscount.BackColor = System.Drawing.Color.White
        Me.tbTotalDiscount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ErrorProviderTime.SetError(Me.tbTotalDiscount, resources.GetString("tbTotalDiscount.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.tbTotalDiscount, CType(resources.GetObject("tbTotalDiscount.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.tbTotalDiscount, CType(resources.GetObject("tbTotalDiscount.IconPadding"), Integer))
        Me.tbTotalDiscount.Name = "tbTotalDiscount"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.ErrorProviderTime.SetError(Me.Label13, resources.GetString("Label13.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label13, CType(resources.GetObject("Label13.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label13, CType(resources.GetObject("Label13.IconPadding"), Integer))
        Me.Label13.Name = "Label13"
        '
        'tbTotalProfits
        '
        resources.ApplyResources(Me.tbTotalProfits, "tbTotalProfits")
        Me.tbTotalProfits.BackColor = System.Drawing.Color.White
        Me.tbTotalProfits.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ErrorProviderTime.SetError(Me.tbTotalProfits, resources.GetString("tbTotalProfits.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.tbTotalProfits, CType(resources.GetObject("tbTotalProfits.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.tbTotalProfits, CType(resources.GetObject("tbTotalProfits.IconPadding"), Integer))
        Me.tbTotalProfits.Name = "tbTotalProfits"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.ErrorProviderTime.SetError(Me.Label14, resources.GetString("Label14.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label14, CType(resources.GetObject("Label14.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label14, CType(resources.GetObject("Label14.IconPadding"), Integer))
        Me.Label14.Name = "Label14"
        '
        'TextBox4
        '
        resources.ApplyResources(Me.TextBox4, "TextBox4")
        Me.TextBox4.BackColor = System.Drawing.Color.White
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ErrorProviderTime.SetError(Me.TextBox4, resources.GetString("TextBox4.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.TextBox4, CType(resources.GetObject("TextBox4.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.TextBox4, CType(resources.GetObject("TextBox4.IconPadding"), Integer))
        Me.TextBox4.Name = "TextBox4"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.ErrorProviderTime.SetError(Me.Label11, resources.GetString("Label11.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label11, CType(resources.GetObject("Label11.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label11, CType(resources.GetObject("Label11.IconPadding"), Integer))
        Me.Label11.Name = "Label11"
        '
        'TextBox1
        '
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ErrorProviderTime.SetError(Me.TextBox1, resources.GetString("TextBox1.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.TextBox1, CType(resources.GetObject("TextBox1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.TextBox1, CType(resources.GetObject("TextBox1.IconPadding"), Integer))
        Me.TextBox1.Name = "TextBox1"
        '
        'btnDailyReportToSalesProducts
        '
        resources.ApplyResources(Me.btnDailyReportToSalesProducts, "btnDailyReportToSalesProducts")
        Me.ErrorProviderTime.SetError(Me.btnDailyReportToSalesProducts, resources.GetString("btnDailyReportToSalesProducts.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btnDailyReportToSalesProducts, CType(resources.GetObject("btnDailyReportToSalesProducts.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btnDailyReportToSalesProducts, CType(resources.GetObject("btnDailyReportToSalesProducts.IconPadding"), Integer))
        Me.btnDailyReportToSalesProducts.Name = "btnDailyReportToSalesProducts"
        Me.btnDailyReportToSalesProducts.UseVisualStyleBackColor = True
        '
        'mtbEndTime
        '
        resources.ApplyResources(Me.mtbEndTime, "mtbEndTime")
        Me.ErrorProviderTime.SetError(Me.mtbEndTime, resources.GetString("mtbEndTime.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.mtbEndTime, CType(resources.GetObject("mtbEndTime.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.mtbEndTime, CType(resources.GetObject("mtbEndTime.IconPadding"), Integer))
        Me.mtbEndTime.Name = "mtbEndTime"
        Me.mtbEndTime.ValidatingType = GetType(Date)
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.ErrorProviderTime.SetError(Me.Label28, resources.GetString("Label28.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label28, CType(resources.GetObject("Label28.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label28, CType(resources.GetObject("Label28.IconPadding"), Integer))
        Me.Label28.Name = "Label28"
        '
        'mtbStartTime
        '
        resources.ApplyResources(Me.mtbStartTime, "mtbStartTime")
        Me.ErrorProviderTime.SetError(Me.mtbStartTime, resources.GetString("mtbStartTime.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.mtbStartTime, CType(resources.GetObject("mtbStartTime.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.mtbStartTime, CType(resources.GetObject("mtbStartTime.IconPadding"), Integer))
        Me.mtbStartTime.Name = "mtbStartTime"
        Me.mtbStartTime.ValidatingType = GetType(Date)
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.ErrorProviderTime.SetError(Me.Label27, resources.GetString("Label27.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label27, CType(resources.GetObject("Label27.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label27, CType(resources.GetObject("Label27.IconPadding"), Integer))
        Me.Label27.Name = "Label27"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.ErrorProviderTime.SetError(Me.Label6, resources.GetString("Label6.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label6, CType(resources.GetObject("Label6.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label6, CType(resources.GetObject("Label6.IconPadding"), Integer))
        Me.Label6.Name = "Label6"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.ErrorProviderTime.SetError(Me.Label10, resources.GetString("Label10.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label10, CType(resources.GetObject("Label10.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label10, CType(resources.GetObject("Label10.IconPadding"), Integer))
        Me.Label10.Name = "Label10"
        '
        'gvAllMasterInvoice
        '
        resources.ApplyResources(Me.gvAllMasterInvoice, "gvAllMasterInvoice")
        Me.gvAllMasterInvoice.AllowUserToAddRows = False
        Me.gvAllMasterInvoice.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvAllMasterInvoice.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.gvAllMasterInvoice.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvAllMasterInvoice.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.payment_type_No, Me.CardType, Me.Spoint_No, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.Column5, Me.cnnCust_CarNumber})
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvAllMasterInvoice.DefaultCellStyle = DataGridViewCellStyle11
        Me.ErrorProviderTime.SetError(Me.gvAllMasterInvoice, resources.GetString("gvAllMasterInvoice.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.gvAllMasterInvoice, CType(resources.GetObject("gvAllMasterInvoice.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.gvAllMasterInvoice, CType(resources.GetObject("gvAllMasterInvoice.IconPadding"), Integer))
        Me.gvAllMasterInvoice.Name = "gvAllMasterInvoice"
        Me.gvAllMasterInvoice.ReadOnly = True
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvAllMasterInvoice.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.gvAllMasterInvoice.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.gvAllMasterInvoice.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle3
        resources.ApplyResources(Me.DataGridViewTextBoxColumn1, "DataGridViewTextBoxColumn1")
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'payment_type_No
        '
        Me.payment_type_No.DataPropertyName = "payment_type_No"
        resources.ApplyResources(Me.payment_type_No, "payment_type_No")
        Me.payment_type_No.Name = "payment_type_No"
        Me.payment_type_No.ReadOnly = True
        '
        'CardType
        '
        Me.CardType.DataPropertyName = "CardType"
        resources.ApplyResources(Me.CardType, "CardType")
        Me.CardType.Name = "CardType"
        Me.CardType.ReadOnly = True
        '
        'Spoint_No
        '
        Me.Spoint_No.DataPropertyName = "point_No"
        resources.ApplyResources(Me.Spoint_No, "Spoint_No")
        Me.Spoint_No.Name = "Spoint_No"
        Me.Spoint_No.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Sell_Date"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle4
        resources.ApplyResources(Me.DataGridViewTextBoxColumn2, "DataGridViewTextBoxColumn2")
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Sell_Time"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle5
        resources.ApplyResources(Me.DataGridViewTextBoxColumn3, "DataGridViewTextBoxColumn3")
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Invoice_No"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.DataGridViewTextBoxColumn4, "DataGridViewTextBoxColumn4")
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Paid_Value"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle7.Format = "N3"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle7
        resources.ApplyResources(Me.DataGridViewTextBoxColumn5, "DataGridViewTextBoxColumn5")
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "Cust_Name"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn6, "DataGridViewTextBoxColumn6")
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column5
        '
        Me.Column5.DataPropertyName = "User_Full_Name"
        resources.ApplyResources(Me.Column5, "Column5")
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'cnnCust_CarNumber
        '
        Me.cnnCust_CarNumber.DataPropertyName = "Cust_CarNumber"
        resources.ApplyResources(Me.cnnCust_CarNumber, "cnnCust_CarNumber")
        Me.cnnCust_CarNumber.Name = "cnnCust_CarNumber"
        Me.cnnCust_CarNumber.ReadOnly = True
        Me.cnnCust_CarNumber.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'mtbEndDiscount
        '
        resources.ApplyResources(Me.mtbEndDiscount, "mtbEndDiscount")
        Me.ErrorProviderTime.SetError(Me.mtbEndDiscount, resources.GetString("mtbEndDiscount.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.mtbEndDiscount, CType(resources.GetObject("mtbEndDiscount.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.mtbEndDiscount, CType(resources.GetObject("mtbEndDiscount.IconPadding"), Integer))
        Me.mtbEndDiscount.Name = "mtbEndDiscount"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.ErrorProviderTime.SetError(Me.Label8, resources.GetString("Label8.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label8, CType(resources.GetObject("Label8.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label8, CType(resources.GetObject("Label8.IconPadding"), Integer))
        Me.Label8.Name = "Label8"
        '
        'btnDailyReportTotalSalesByUsers
        '
        resources.ApplyResources(Me.btnDailyReportTotalSalesByUsers, "btnDailyReportTotalSalesByUsers")
        Me.ErrorProviderTime.SetError(Me.btnDailyReportTotalSalesByUsers, resources.GetString("btnDailyReportTotalSalesByUsers.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btnDailyReportTotalSalesByUsers, CType(resources.GetObject("btnDailyReportTotalSalesByUsers.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btnDailyReportTotalSalesByUsers, CType(resources.GetObject("btnDailyReportTotalSalesByUsers.IconPadding"), Integer))
        Me.btnDailyReportTotalSalesByUsers.Name = "btnDailyReportTotalSalesByUsers"
        Me.btnDailyReportTotalSalesByUsers.UseVisualStyleBackColor = True
        '
        'PnlSelectedItem
        '
        resources.ApplyResources(Me.PnlSelectedItem, "PnlSelectedItem")
        Me.PnlSelectedItem.Controls.Add(Me.Label24)
        Me.PnlSelectedItem.Controls.Add(Me.Label23)
        Me.PnlSelectedItem.Controls.Add(Me.cmdOrderType)
        Me.PnlSelectedItem.Controls.Add(Me.cmdTax)
        Me.PnlSelectedItem.Controls.Add(Me.cmdPoints)
        Me.PnlSelectedItem.Controls.Add(Me.Label20)
        Me.ErrorProviderTime.SetError(Me.PnlSelectedItem, resources.GetString("PnlSelectedItem.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.PnlSelectedItem, CType(resources.GetObject("PnlSelectedItem.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.PnlSelectedItem, CType(resources.GetObject("PnlSelectedItem.IconPadding"), Integer))
        Me.PnlSelectedItem.Name = "PnlSelectedItem"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.ErrorProviderTime.SetError(Me.Label24, resources.GetString("Label24.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label24, CType(resources.GetObject("Label24.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label24, CType(resources.GetObject("Label24.IconPadding"), Integer))
        Me.Label24.Name = "Label24"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.ErrorProviderTime.SetError(Me.Label23, resources.GetString("Label23.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label23, CType(resources.GetObject("Label23.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label23, CType(resources.GetObject("Label23.IconPadding"), Integer))
        Me.Label23.Name = "Label23"
        '
        'cmdOrderType
        '
        resources.ApplyResources(Me.cmdOrderType, "cmdOrderType")
        Me.cmdOrderType.DisplayMember = "1"
        Me.cmdOrderType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ErrorProviderTime.SetError(Me.cmdOrderType, resources.GetString("cmdOrderType.Error"))
        Me.cmdOrderType.FormattingEnabled = True
        Me.ErrorProviderTime.SetIconAlignment(Me.cmdOrderType, CType(resources.GetObject("cmdOrderType.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.cmdOrderType, CType(resources.GetObject("cmdOrderType.IconPadding"), Integer))
        Me.cmdOrderType.Items.AddRange(New Object() {resources.GetString("cmdOrderType.Items"), resources.GetString("cmdOrderType.Items1"), resources.GetString("cmdOrderType.Items2"), resources.GetString("cmdOrderType.Items3"), resources.GetString("cmdOrderType.Items4"), resources.GetString("cmdOrderType.Items5"), resources.GetString("cmdOrderType.Items6"), resources.GetString("cmdOrderType.Items7"), resources.GetString("cmdOrderType.Items8")})
        Me.cmdOrderType.Name = "cmdOrderType"
        Me.cmdOrderType.ValueMember = "1"
        '
        'cmdTax
        '
        resources.ApplyResources(Me.cmdTax, "cmdTax")
        Me.cmdTax.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ErrorProviderTime.SetError(Me.cmdTax, resources.GetString("cmdTax.Error"))
        Me.cmdTax.FormattingEnabled = True
        Me.ErrorProviderTime.SetIconAlignment(Me.cmdTax, CType(resources.GetObject("cmdTax.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.cmdTax, CType(resources.GetObject("cmdTax.IconPadding"), Integer))
        Me.cmdTax.Name = "cmdTax"
        '
        'cmdPoints
        '
        resources.ApplyResources(Me.cmdPoints, "cmdPoints")
        Me.cmdPoints.DisplayMember = "1"
        Me.cmdPoints.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ErrorProviderTime.SetError(Me.cmdPoints, resources.GetString("cmdPoints.Error"))
        Me.cmdPoints.FormattingEnabled = True
        Me.ErrorProviderTime.SetIconAlignment(Me.cmdPoints, CType(resources.GetObject("cmdPoints.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.cmdPoints, CType(resources.GetObject("cmdPoints.IconPadding"), Integer))
        Me.cmdPoints.Items.AddRange(New Object() {resources.GetString("cmdPoints.Items"), resources.GetString("cmdPoints.Items1"), resources.GetString("cmdPoints.Items2"), resources.GetString("cmdPoints.Items3"), resources.GetString("cmdPoints.Items4"), resources.GetString("cmdPoints.Items5"), resources.GetString("cmdPoints.Items6"), resources.GetString("cmdPoints.Items7"), resources.GetString("cmdPoints.Items8")})
        Me.cmdPoints.Name = "cmdPoints"
        Me.cmdPoints.ValueMember = "1"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.ErrorProviderTime.SetError(Me.Label20, resources.GetString("Label20.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label20, CType(resources.GetObject("Label20.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label20, CType(resources.GetObject("Label20.IconPadding"), Integer))
        Me.Label20.Name = "Label20"
        '
        'gvSlaveInvoice
        '
        resources.ApplyResources(Me.gvSlaveInvoice, "gvSlaveInvoice")
        Me.gvSlaveInvoice.AllowUserToAddRows = False
        Me.gvSlaveInvoice.AllowUserToDeleteRows = False
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvSlaveInvoice.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.gvSlaveInvoice.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvSlaveInvoice.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Invoice_No, Me.Sell_Date, Me.Sell_Time, Me.User_Full_Name, Me.Cust_Name, Me.Paid_Value, Me.Item_Barcode, Me.Ptoducts_Desc, Me.Cost, Me.Discount_Per, Me.Tax_Per, Me.Sell_Price, Me.Qty, Me.IndexRow, Me.Cust_Phone, Me.Cust_Address, Me.Order_Type_No, Me.Print_copy, Me.Comp_AName, Me.Comp_EName, Me.Comp_ShortName, Me.Comp_Address, Me.Comp_Phone, Me.Comp_Fax, Me.Comp_Email, Me.Comp_Website, Me.Comp_Logo, Me.Comp_UnderTax, Me.Tax_Number, Me.Report_Header, Me.Report_Footer, Me.Service_Percent, Me.Price, Me.Unit_EDesc, Me.Service_Per, Me.Unit_ADesc, Me.ADesc, Me.EDesc, Me.Total_Cost, Me.serial, Me.TotalPrice, Me.Profit})
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvSlaveInvoice.DefaultCellStyle = DataGridViewCellStyle9
        Me.ErrorProviderTime.SetError(Me.gvSlaveInvoice, resources.GetString("gvSlaveInvoice.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.gvSlaveInvoice, CType(resources.GetObject("gvSlaveInvoice.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.gvSlaveInvoice, CType(resources.GetObject("gvSlaveInvoice.IconPadding"), Integer))
        Me.gvSlaveInvoice.Name = "gvSlaveInvoice"
        Me.gvSlaveInvoice.ReadOnly = True
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvSlaveInvoice.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.gvSlaveInvoice.RowsDefaultCellStyle = DataGridViewCellStyle13
        Me.gvSlaveInvoice.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'tbInvoiceID
        '
        resources.ApplyResources(Me.tbInvoiceID, "tbInvoiceID")
        Me.tbInvoiceID.BackColor = System.Drawing.Color.White
        Me.tbInvoiceID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ErrorProviderTime.SetError(Me.tbInvoiceID, resources.GetString("tbInvoiceID.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.tbInvoiceID, CType(resources.GetObject("tbInvoiceID.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.tbInvoiceID, CType(resources.GetObject("tbInvoiceID.IconPadding"), Integer))
        Me.tbInvoiceID.Name = "tbInvoiceID"
        '
        'lblValueDiff
        '
        resources.ApplyResources(Me.lblValueDiff, "lblValueDiff")
        Me.ErrorProviderTime.SetError(Me.lblValueDiff, resources.GetString("lblValueDiff.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblValueDiff, CType(resources.GetObject("lblValueDiff.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblValueDiff, CType(resources.GetObject("lblValueDiff.IconPadding"), Integer))
        Me.lblValueDiff.Name = "lblValueDiff"
        '
        'TextBox6
        '
        resources.ApplyResources(Me.TextBox6, "TextBox6")
        Me.TextBox6.BackColor = System.Drawing.Color.White
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ErrorProviderTime.SetError(Me.TextBox6, resources.GetString("TextBox6.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.TextBox6, CType(resources.GetObject("TextBox6.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.TextBox6, CType(resources.GetObject("TextBox6.IconPadding"), Integer))
        Me.TextBox6.Name = "TextBox6"
        '
        'TabControl1
        '
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ErrorProviderTime.SetError(Me.TabControl1, resources.GetString("TabControl1.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.TabControl1, CType(resources.GetObject("TabControl1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.TabControl1, CType(resources.GetObject("TabControl1.IconPadding"), Integer))
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Tag = "Staff expenses"
        '
        'BRefresh
        '
        resources.ApplyResources(Me.BRefresh, "BRefresh")
        Me.ErrorProviderTime.SetError(Me.BRefresh, resources.GetString("BRefresh.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.BRefresh, CType(resources.GetObject("BRefresh.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.BRefresh, CType(resources.GetObject("BRefresh.IconPadding"), Integer))
        Me.BRefresh.Name = "BRefresh"
        Me.BRefresh.UseVisualStyleBackColor = True
        '
        'SaveFileDialog
        '
        resources.ApplyResources(Me.SaveFileDialog, "SaveFileDialog")
        '
        'Invoice_No
        '
        Me.Invoice_No.DataPropertyName = "Invoice_No"
        resources.ApplyResources(Me.Invoice_No, "Invoice_No")
        Me.Invoice_No.Name = "Invoice_No"
        Me.Invoice_No.ReadOnly = True
        Me.Invoice_No.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Invoice_No.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Sell_Date
        '
        Me.Sell_Date.DataPropertyName = "Sell_Date"
        resources.ApplyResources(Me.Sell_Date, "Sell_Date")
        Me.Sell_Date.Name = "Sell_Date"
        Me.Sell_Date.ReadOnly = True
        '
        'Sell_Time
        '
        Me.Sell_Time.DataPropertyName = "Sell_Time"
        resources.ApplyResources(Me.Sell_Time, "Sell_Time")
        Me.Sell_Time.Name = "Sell_Time"
        Me.Sell_Time.ReadOnly = True
        '
        'User_Full_Name
        '
        Me.User_Full_Name.DataPropertyName = "User_Full_Name"
        resources.ApplyResources(Me.User_Full_Name, "User_Full_Name")
        Me.User_Full_Name.Name = "User_Full_Name"
        Me.User_Full_Name.ReadOnly = True
        '
        'Cust_Name
        '
        Me.Cust_Name.DataPropertyName = "Cust_Name"
        resources.ApplyResources(Me.Cust_Name, "Cust_Name")
        Me.Cust_Name.Name = "Cust_Name"
        Me.Cust_Name.ReadOnly = True
        '
        'Paid_Value
        '
        Me.Paid_Value.DataPropertyName = "Paid_Value"
        resources.ApplyResources(Me.Paid_Value, "Paid_Value")
        Me.Paid_Value.Name = "Paid_Value"
        Me.Paid_Value.ReadOnly = True
        '
        'Item_Barcode
        '
        Me.Item_Barcode.DataPropertyName = "Item_Barcode"
        resources.ApplyResources(Me.Item_Barcode, "Item_Barcode")
        Me.Item_Barcode.Name = "Item_Barcode"
        Me.Item_Barcode.ReadOnly = True
        Me.Item_Barcode.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Ptoducts_Desc
        '
        Me.Ptoducts_Desc.DataPropertyName = "Ptoducts_Desc"
        resources.ApplyResources(Me.Ptoducts_Desc, "Ptoducts_Desc")
        Me.Ptoducts_Desc.Name = "Ptoducts_Desc"
        Me.Ptoducts_Desc.ReadOnly = True
        Me.Ptoducts_Desc.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Ptoducts_Desc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Cost
        '
        Me.Cost.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Cost.DataPropertyName = "Item_Cost"
        DataGridViewCellStyle14.Format = "N3"
        DataGridViewCellStyle14.NullValue = Nothing
        Me.Cost.DefaultCellStyle = DataGridViewCellStyle14
        resources.ApplyResources(Me.Cost, "Cost")
        Me.Cost.Name = "Cost"
        Me.Cost.ReadOnly = True
        Me.Cost.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Cost.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Discount_Per
        '
        Me.Discount_Per.DataPropertyName = "Discount_Per"
        DataGridViewCellStyle15.Format = "N3"
        DataGridViewCellStyle15.NullValue = Nothing
        Me.Discount_Per.DefaultCellStyle = DataGridViewCellStyle15
        resources.ApplyResources(Me.Discount_Per, "Discount_Per")
        Me.Discount_Per.Name = "Discount_Per"
        Me.Discount_Per.ReadOnly = True
        '
        'Tax_Per
        '
        Me.Tax_Per.DataPropertyName = "Tax_Per"
        resources.ApplyResources(Me.Tax_Per, "Tax_Per")
        Me.Tax_Per.Name = "Tax_Per"
        Me.Tax_Per.ReadOnly = True
        '
        'Sell_Price
        '
        Me.Sell_Price.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Sell_Price.DataPropertyName = "Price"
        DataGridViewCellStyle16.Format = "N3"
        DataGridViewCellStyle16.NullValue = Nothing
        Me.Sell_Price.DefaultCellStyle = DataGridViewCellStyle16
        resources.ApplyResources(Me.Sell_Price, "Sell_Price")
        Me.Sell_Price.Name = "Sell_Price"
        Me.Sell_Price.ReadOnly = True
        Me.Sell_Price.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Qty
        '
        Me.Qty.DataPropertyName = "Qty"
        resources.ApplyResources(Me.Qty, "Qty")
        Me.Qty.Name = "Qty"
        Me.Qty.ReadOnly = True
        Me.Qty.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Qty.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'IndexRow
        '
        Me.IndexRow.DataPropertyName = "IndexRow"
        resources.ApplyResources(Me.IndexRow, "IndexRow")
        Me.IndexRow.Name = "IndexRow"
        Me.IndexRow.ReadOnly = True
        Me.IndexRow.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.IndexRow.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Cust_Phone
        '
        Me.Cust_Phone.DataPropertyName = "Cust_Phone"
        resources.ApplyResources(Me.Cust_Phone, "Cust_Phone")
        Me.Cust_Phone.Name = "Cust_Phone"
        Me.Cust_Phone.ReadOnly = True
        '
        'Cust_Address
        '
        Me.Cust_Address.DataPropertyName = "Cust_Address"
        resources.ApplyResources(Me.Cust_Address, "Cust_Address")
        Me.Cust_Address.Name = "Cust_Address"
        Me.Cust_Address.ReadOnly = True
        '
        'Order_Type_No
        '
        Me.Order_Type_No.DataPropertyName = "Order_Type_No"
        resources.ApplyResources(Me.Order_Type_No, "Order_Type_No")
        Me.Order_Type_No.Name = "Order_Type_No"
        Me.Order_Type_No.ReadOnly = True
        '
        'Print_copy
        '
        Me.Print_copy.DataPropertyName = "Print_copy"
        resources.ApplyResources(Me.Print_copy, "Print_copy")
        Me.Print_copy.Name = "Print_copy"
        Me.Print_copy.ReadOnly = True
        '
        'Comp_AName
        '
        Me.Comp_AName.DataPropertyName = "Comp_AName"
        resources.ApplyResources(Me.Comp_AName, "Comp_AName")
        Me.Comp_AName.Name = "Comp_AName"
        Me.Comp_AName.ReadOnly = True
        '
        'Comp_EName
        '
        Me.Comp_EName.DataPropertyName = "Comp_EName"
        resources.ApplyResources(Me.Comp_EName, "Comp_EName")
        Me.Comp_EName.Name = "Comp_EName"
        Me.Comp_EName.ReadOnly = True
        '
        'Comp_ShortName
        '
        Me.Comp_ShortName.DataPropertyName = "Comp_ShortName"
        resources.ApplyResources(Me.Comp_ShortName, "Comp_ShortName")
        Me.Comp_ShortName.Name = "Comp_ShortName"
        Me.Comp_ShortName.ReadOnly = True
        '
        'Comp_Address
        '
        Me.Comp_Address.DataPropertyName = "Comp_Address"
        resources.ApplyResources(Me.Comp_Address, "Comp_Address")
        Me.Comp_Address.Name = "Comp_Address"
        Me.Comp_Address.ReadOnly = True
        '
        'Comp_Phone
        '
        Me.Comp_Phone.DataPropertyName = "Comp_Phone"
        resources.ApplyResources(Me.Comp_Phone, "Comp_Phone")
        Me.Comp_Phone.Name = "Comp_Phone"
        Me.Comp_Phone.ReadOnly = True
        '
        'Comp_Fax
        '
        Me.Comp_Fax.DataPropertyName = "Comp_Fax"
        resources.ApplyResources(Me.Comp_Fax, "Comp_Fax")
        Me.Comp_Fax.Name = "Comp_Fax"
        Me.Comp_Fax.ReadOnly = True
        '
        'Comp_Email
        '
        Me.Comp_Email.DataPropertyName = "Comp_Email"
        resources.ApplyResources(Me.Comp_Email, "Comp_Email")
        Me.Comp_Email.Name = "Comp_Email"
        Me.Comp_Email.ReadOnly = True
        '
        'Comp_Website
        '
        Me.Comp_Website.DataPropertyName = "Comp_Website"
        resources.ApplyResources(Me.Comp_Website, "Comp_Website")
        Me.Comp_Website.Name = "Comp_Website"
        Me.Comp_Website.ReadOnly = True
        '
        'Comp_Logo
        '
        Me.Comp_Logo.DataPropertyName = "Comp_Logo"
        resources.ApplyResources(Me.Comp_Logo, "Comp_Logo")
        Me.Comp_Logo.Name = "Comp_Logo"
        Me.Comp_Logo.ReadOnly = True
        '
        'Comp_UnderTax
        '
        Me.Comp_UnderTax.DataPropertyName = "Comp_UnderTax"
        resources.ApplyResources(Me.Comp_UnderTax, "Comp_UnderTax")
        Me.Comp_UnderTax.Name = "Comp_UnderTax"
        Me.Comp_UnderTax.ReadOnly = True
        '
        'Tax_Number
        '
        Me.Tax_Number.DataPropertyName = "Tax_Number"
        resources.ApplyResources(Me.Tax_Number, "Tax_Number")
        Me.Tax_Number.Name = "Tax_Number"
        Me.Tax_Number.ReadOnly = True
        '
        'Report_Header
        '
        Me.Report_Header.DataPropertyName = "Report_Header"
        resources.ApplyResources(Me.Report_Header, "Report_Header")
        Me.Report_Header.Name = "Report_Header"
        Me.Report_Header.ReadOnly = True
        '
        'Report_Footer
        '
        Me.Report_Footer.DataPropertyName = "Report_Footer"
        resources.ApplyResources(Me.Report_Footer, "Report_Footer")
        Me.Report_Footer.Name = "Report_Footer"
        Me.Report_Footer.ReadOnly = True
        '
        'Service_Percent
        '
        Me.Service_Percent.DataPropertyName = "Service_Percent"
        resources.ApplyResources(Me.Service_Percent, "Service_Percent")
        Me.Service_Percent.Name = "Service_Percent"
        Me.Service_Percent.ReadOnly = True
        '
        'Price
        '
        Me.Price.DataPropertyName = "Sell_Price"
        resources.ApplyResources(Me.Price, "Price")
        Me.Price.Name = "Price"
        Me.Price.ReadOnly = True
        '
        'Unit_EDesc
        '
        Me.Unit_EDesc.DataPropertyName = "Unit_EDesc"
        resources.ApplyResources(Me.Unit_EDesc, "Unit_EDesc")
        Me.Unit_EDesc.Name = "Unit_EDesc"
        Me.Unit_EDesc.ReadOnly = True
        '
        'Service_Per
        '
        Me.Service_Per.DataPropertyName = "Service_Per"
        resources.ApplyResources(Me.Service_Per, "Service_Per")
        Me.Service_Per.Name = "Service_Per"
        Me.Service_Per.ReadOnly = True
        '
        'Unit_ADesc
        '
        Me.Unit_ADesc.DataPropertyName = "Unit_ADesc"
        resources.ApplyResources(Me.Unit_ADesc, "Unit_ADesc")
        Me.Unit_ADesc.Name = "Unit_ADesc"
        Me.Unit_ADesc.ReadOnly = True
        '
        'ADesc
        '
        Me.ADesc.DataPropertyName = "ADesc"
        resources.ApplyResources(Me.ADesc, "ADesc")
        Me.ADesc.Name = "ADesc"
        Me.ADesc.ReadOnly = True
        '
        'EDesc
        '
        Me.EDesc.DataPropertyName = "EDesc"
        resources.ApplyResources(Me.EDesc, "EDesc")
        Me.EDesc.Name = "EDesc"
        Me.EDesc.ReadOnly = True
        '
        'Total_Cost
        '
        Me.Total_Cost.DataPropertyName = "TotalCost"
        DataGridViewCellStyle17.Format = "N3"
        DataGridViewCellStyle17.NullValue = Nothing
        Me.Total_Cost.DefaultCellStyle = DataGridViewCellStyle17
        resources.ApplyResources(Me.Total_Cost, "Total_Cost")
        Me.Total_Cost.Name = "Total_Cost"
        Me.Total_Cost.ReadOnly = True
        Me.Total_Cost.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Total_Cost.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'serial
        '
        Me.serial.DataPropertyName = "serial"
        resources.ApplyResources(Me.serial, "serial")
        Me.serial.Name = "serial"
        Me.serial.ReadOnly = True
        '
        'TotalPrice
        '
        Me.TotalPrice.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TotalPrice.DataPropertyName = "TotalPrice"
        DataGridViewCellStyle18.Format = "N3"
        DataGridViewCellStyle18.NullValue = Nothing
        Me.TotalPrice.DefaultCellStyle = DataGridViewCellStyle18
        resources.ApplyResources(Me.TotalPrice, "TotalPrice")
        Me.TotalPrice.Name = "TotalPrice"
        Me.TotalPrice.ReadOnly = True
        Me.TotalPrice.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TotalPrice.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Profit
        '
        Me.Profit.DataPropertyName = "Profit"
        DataGridViewCellStyle19.Format = "N3"
        DataGridViewCellStyle19.NullValue = Nothing
        Me.Profit.DefaultCellStyle = DataGridViewCellStyle19
        resources.ApplyResources(Me.Profit, "Profit")
        Me.Profit.Name = "Profit"
        Me.Profit.ReadOnly = True
        Me.Profit.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'frmSalesReport_CustomerCarsMaker_CustomerCars
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.BRefresh)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmSalesReport_CustomerCarsMaker_CustomerCars"
        CType(Me.ErrorProviderTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.mtbEndDate.ResumeLayout(False)
        Me.mtbEndDate.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.gvAllMasterInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlSelectedItem.ResumeLayout(False)
        Me.PnlSelectedItem.PerformLayout()
        CType(Me.gvSlaveInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents components As System.ComponentModel.Container
    Friend WithEvents ErrorProviderTime As System.Windows.Forms.ErrorProvider
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents mtbEndDate As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbCustomerCars As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents LbNumOfAllItem As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbInvoiceID2 As System.Windows.Forms.TextBox
    Friend WithEvents btnPrintSelectedInvoice As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnSalesByDate As System.Windows.Forms.Button
    Friend WithEvents btnSalesByDay As System.Windows.Forms.Button
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Lbl As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents btnLessLimitOfRequest As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtFullSearch As System.Windows.Forms.RadioButton
    Friend WithEvents rbtQuickSearch As System.Windows.Forms.RadioButton
    Friend WithEvents btnSalesProductbygroup As System.Windows.Forms.Button
    Friend WithEvents btnZalveRexReport As System.Windows.Forms.Button
    Friend WithEvents lblTotalReturnValue As System.Windows.Forms.Label
    Friend WithEvents lblReturnValue As System.Windows.Forms.Label
    Friend WithEvents btnComprehensiveReport As System.Windows.Forms.Button
    Friend WithEvents lblPaymentValue As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblPayment As System.Windows.Forms.Label
    Friend WithEvents btnRelatedItem As System.Windows.Forms.Button
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lblTotalNumberOfItemOfInvoice As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lblTotalSelectedInvoice As System.Windows.Forms.Label
    Friend WithEvents TotalCost As System.Windows.Forms.Label
    Friend WithEvents lblTotalNumberOfInvoice As System.Windows.Forms.Label
    Friend WithEvents lblTotalInvoiceNumber As System.Windows.Forms.Label
    Friend WithEvents txtSumOfTotalPrice As System.Windows.Forms.TextBox
    Friend WithEvents btnSalesTaxReports As System.Windows.Forms.Button
    Friend WithEvents cbxAllInvoice As System.Windows.Forms.CheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtItemCode As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents tbTotalDiscount As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents tbTotalProfits As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents btnDailyReportToSalesProducts As System.Windows.Forms.Button
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents payment_type_No As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CardType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Spoint_No As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnDailyReportTotalSalesByUsers As System.Windows.Forms.Button
    Friend WithEvents PnlSelectedItem As System.Windows.Forms.Panel
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents gvSlaveInvoice As System.Windows.Forms.DataGridView
    Friend WithEvents tbInvoiceID As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents BRefresh As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
End Class
