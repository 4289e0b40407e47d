<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_salesreportmaker
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_salesreportmaker))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ComMain = New System.Windows.Forms.ComboBox()
        Me.lbl_FromHour2 = New System.Windows.Forms.Label()
        Me.TabP_StaffMeals = New System.Windows.Forms.TabPage()
        Me.lblCategoriesStaffMelas = New System.Windows.Forms.Label()
        Me.lblItemsStaffMeals = New System.Windows.Forms.Label()
        Me.lbl_OutCountItems = New System.Windows.Forms.Label()
        Me.lbl_OutCountItemsAll = New System.Windows.Forms.Label()
        Me.lblTotalStaffMeals = New System.Windows.Forms.Label()
        Me.lbl_OutCountAll = New System.Windows.Forms.Label()
        Me.dtpStartStaffMeals = New System.Windows.Forms.DateTimePicker()
        Me.btn_OutPrintReport = New System.Windows.Forms.Button()
        Me.gvSlaveStaffMeals = New System.Windows.Forms.DataGridView()
        Me.Col_MealsQty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_MealsDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.serial1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gvMasterStaffMeals = New System.Windows.Forms.DataGridView()
        Me.Col_MealsMasterNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_MealsEmp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.userid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_MealsRegDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_MealsTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_MealsCashier = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Us = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdPointStaffMeals = New System.Windows.Forms.ComboBox()
        Me.lbl_OutPointName = New System.Windows.Forms.Label()
        Me.cmdUserStaffMeals = New System.Windows.Forms.ComboBox()
        Me.lbl_OutEmpName = New System.Windows.Forms.Label()
        Me.dtpEndStaffMeals = New System.Windows.Forms.DateTimePicker()
        Me.lbl_OutEndDate = New System.Windows.Forms.Label()
        Me.lbl_OutStartDate = New System.Windows.Forms.Label()
        Me.TabP_RptEtlafAndParts = New System.Windows.Forms.TabPage()
        Me.gvAllMasterInvoiceWS = New System.Windows.Forms.DataGridView()
        Me.Col_MasterNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_MasterWSType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_SellDateWS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_SellTimeWS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Type = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PointNameWS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Cashier = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lbl_EtlafOrderType = New System.Windows.Forms.Label()
        Me.lbl_EtlafCasherName = New System.Windows.Forms.Label()
        Me.cmdOrderTypeWS = New System.Windows.Forms.ComboBox()
        Me.btn_EtlafPrintReport = New System.Windows.Forms.Button()
        Me.lblTotalCountItem = New System.Windows.Forms.Label()
        Me.cmdTaxWS = New System.Windows.Forms.ComboBox()
        Me.lbl_EtlafTaxPer = New System.Windows.Forms.Label()
        Me.lblTotalNumberOfItemWS = New System.Windows.Forms.Label()
        Me.txtItemCodeWS = New System.Windows.Forms.TextBox()
        Me.cmdCashierWS = New System.Windows.Forms.ComboBox()
        Me.lbl_EtlafItemName = New System.Windows.Forms.Label()
        Me.lbl_InvNo = New System.Windows.Forms.Label()
        Me.cmdPointsWS = New System.Windows.Forms.ComboBox()
        Me.lbl_EtlafpointName = New System.Windows.Forms.Label()
        Me.lbl_EtlafCountItems = New System.Windows.Forms.Label()
        Me.lbl_TotalSelectedInvoiceWS = New System.Windows.Forms.Label()
        Me.lblTotalNumberOfInvoiceWS = New System.Windows.Forms.Label()
        Me.lbl_TotalInvoiceNumberWS = New System.Windows.Forms.Label()
        Me.gvSlaveInvoiceWS = New System.Windows.Forms.DataGridView()
        Me.Col_SellPtoductsDescWS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Master_NoWS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_QtyWS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Discount_PerWS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_TaxPerWS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Item_CostWS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_SellPriceWS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_SellTotalPriceWS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CB_EtlafAllInvoiceWS = New System.Windows.Forms.CheckBox()
        Me.cmdProductWS = New System.Windows.Forms.ComboBox()
        Me.dtpEndDateWS = New System.Windows.Forms.DateTimePicker()
        Me.dtpStartDateWS = New System.Windows.Forms.DateTimePicker()
        Me.cmbGroupItemWS = New System.Windows.Forms.ComboBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.lbl_EtlafSalesCat = New System.Windows.Forms.Label()
        Me.mtbEndTimeWS = New System.Windows.Forms.MaskedTextBox()
        Me.mtbStartTimeWS = New System.Windows.Forms.MaskedTextBox()
        Me.lbl_ToHour2 = New System.Windows.Forms.Label()
        Me.lbl_EtlafToDate = New System.Windows.Forms.Label()
        Me.lbl_EtlafFromDate = New System.Windows.Forms.Label()
        Me.tbInvoiceIDWS = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabP_SalesRep = New System.Windows.Forms.TabPage()
        Me.CB_InvPrintCustomizedA4 = New System.Windows.Forms.CheckBox()
        Me.CB_A4Sal = New System.Windows.Forms.CheckBox()
        Me.btn_TaxTransfer = New System.Windows.Forms.Button()
        Me.CB_Bypass = New System.Windows.Forms.CheckBox()
        Me.btn_BatchNoSearch = New System.Windows.Forms.Button()
        Me.PicSign = New System.Windows.Forms.PictureBox()
        Me.btn_Black = New System.Windows.Forms.Button()
        Me.btn_Refresh = New System.Windows.Forms.Button()
        Me.ChkSalesGroup = New System.Windows.Forms.CheckBox()
        Me.txtTotalProfitSelectedInvoice = New System.Windows.Forms.Label()
        Me.lbl_Profit = New System.Windows.Forms.Label()
        Me.lbl_CatSales1 = New System.Windows.Forms.Label()
        Me.btn_KeyBoard1 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btn_GroupSalesNew = New System.Windows.Forms.Button()
        Me.btn_totalsalesNew = New System.Windows.Forms.Button()
        Me.btn_taxOld = New System.Windows.Forms.Button()
        Me.btn_DailyReportToSalesProducts2 = New System.Windows.Forms.Button()
        Me.lblVisitorsNo = New System.Windows.Forms.Label()
        Me.lblAvgConPerson = New System.Windows.Forms.Label()
        Me.lbl_VisitorsNo = New System.Windows.Forms.Label()
        Me.lbl_AvgConPerson = New System.Windows.Forms.Label()
        Me.lbl_Branch = New System.Windows.Forms.Label()
        Me.lbl_ReceiptsCheck = New System.Windows.Forms.Label()
        Me.lbl_ReceptNotCash = New System.Windows.Forms.Label()
        Me.lbl_StoreName = New System.Windows.Forms.Label()
        Me.Cmb_StoreQty = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RB_FullSearch = New System.Windows.Forms.RadioButton()
        Me.RB_QuickSearch = New System.Windows.Forms.RadioButton()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.ProgBar_WFP = New System.Windows.Forms.ProgressBar()
        Me.btn_Mofawadiah = New System.Windows.Forms.Button()
        Me.cmbSuppliers = New System.Windows.Forms.ComboBox()
        Me.btn_SalesCustomers = New System.Windows.Forms.Button()
        Me.cmbGroupItem = New System.Windows.Forms.ComboBox()
        Me.lbl_PrintRptSales = New System.Windows.Forms.Button()
        Me.lbl_Supplier = New System.Windows.Forms.Label()
        Me.LbNumOfAllItem = New System.Windows.Forms.Label()
        Me.CB_Driver1 = New System.Windows.Forms.CheckBox()
        Me.lbl_CountItemAllSales = New System.Windows.Forms.Label()
        Me.btn_PrintSelectedInvoice1 = New System.Windows.Forms.Button()
        Me.tbInvoiceID = New System.Windows.Forms.TextBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.lbl_Driver = New System.Windows.Forms.Label()
        Me.btn_PrintAllInv = New System.Windows.Forms.Button()
        Me.PnlSelectedItem = New System.Windows.Forms.Panel()
        Me.lbl_DiscountTax = New System.Windows.Forms.Label()
        Me.lbl_OrderType = New System.Windows.Forms.Label()
        Me.lbl_PointName = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.cmdOrderType = New System.Windows.Forms.ComboBox()
        Me.cmdPoints = New System.Windows.Forms.ComboBox()
        Me.cmdTax = New System.Windows.Forms.ComboBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RBsales = New System.Windows.Forms.RadioButton()
        Me.btn_SalesByDate = New System.Windows.Forms.Button()
        Me.comboEmp = New System.Windows.Forms.ComboBox()
        Me.btn_SalesByDay = New System.Windows.Forms.Button()
        Me.lbl_ToDate1 = New System.Windows.Forms.Label()
        Me.lblReceipts = New System.Windows.Forms.Label()
        Me.lbl_CountItemInv = New System.Windows.Forms.Label()
        Me.lbl_CashInSondooq = New System.Windows.Forms.Label()
        Me.mtbEndDiscount = New System.Windows.Forms.TextBox()
        Me.lblGiftCard = New System.Windows.Forms.Label()
        Me.lbl_FromHour = New System.Windows.Forms.Label()
        Me.lbl_GiftCard = New System.Windows.Forms.Label()
        Me.lbl_ToHour = New System.Windows.Forms.Label()
        Me.lblPointValue = New System.Windows.Forms.Label()
        Me.mtbStartTime = New System.Windows.Forms.MaskedTextBox()
        Me.lbl_PointValue = New System.Windows.Forms.Label()
        Me.lbl_Salesman = New System.Windows.Forms.Label()
        Me.lbl_StartBegin = New System.Windows.Forms.Label()
        Me.mtbEndTime = New System.Windows.Forms.MaskedTextBox()
        Me.lblBeginValue = New System.Windows.Forms.Label()
        Me.CombEmply = New System.Windows.Forms.ComboBox()
        Me.lblGiftTotalValue = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lbl_SalesGift = New System.Windows.Forms.Label()
        Me.btn_SalesDetails = New System.Windows.Forms.Button()
        Me.lblDeleveryCost = New System.Windows.Forms.Label()
        Me.lbl_OutFromCash = New System.Windows.Forms.Label()
        Me.lbl_DeleveryCost = New System.Windows.Forms.Label()
        Me.lbl_ToNo = New System.Windows.Forms.Label()
        Me.lblDeleveryValue = New System.Windows.Forms.Label()
        Me.CB_AllItems = New System.Windows.Forms.CheckBox()
        Me.lbl_DelevaryValue = New System.Windows.Forms.Label()
        Me.lbl_FromNo = New System.Windows.Forms.Label()
        Me.lblCashTotal = New System.Windows.Forms.Label()
        Me.lbl_StartDiscount = New System.Windows.Forms.Label()
        Me.lbl_TotalCash = New System.Windows.Forms.Label()
        Me.tbInvoiceID2 = New System.Windows.Forms.TextBox()
        Me.lblExpenses = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txt_CustomerName = New System.Windows.Forms.TextBox()
        Me.cmbCustomerGroups = New System.Windows.Forms.ComboBox()
        Me.lbl_SubCatCust = New System.Windows.Forms.Label()
        Me.cmdPaymentType = New System.Windows.Forms.ComboBox()
        Me.lbl_CustPaymentType = New System.Windows.Forms.Label()
        Me.cmdCustomers = New System.Windows.Forms.ComboBox()
        Me.lbl_CustName = New System.Windows.Forms.Label()
        Me.dtpEndDate = New System.Windows.Forms.DateTimePicker()
        Me.btn_LessLimitOfRequest = New System.Windows.Forms.Button()
        Me.lbl_ItemName = New System.Windows.Forms.Label()
        Me.btn_SalesProductbygroup = New System.Windows.Forms.Button()
        Me.btn_AuntiAnnesReport = New System.Windows.Forms.Button()
        Me.txtItemCode = New System.Windows.Forms.TextBox()
        Me.lblTotalReturnValue = New System.Windows.Forms.Label()
        Me.cmdProduct = New System.Windows.Forms.ComboBox()
        Me.lbl_ReturnValue = New System.Windows.Forms.Label()
        Me.lbl_Barcode = New System.Windows.Forms.Label()
        Me.btn_ComprehensiveReport = New System.Windows.Forms.Button()
        Me.lbl_EndDiscount = New System.Windows.Forms.Label()
        Me.lblTotalProfitValue = New System.Windows.Forms.Label()
        Me.mtbStartDiscount = New System.Windows.Forms.TextBox()
        Me.lblTotalCostValue = New System.Windows.Forms.Label()
        Me.CB_AllInvoice = New System.Windows.Forms.CheckBox()
        Me.lblPaymentValue = New System.Windows.Forms.Label()
        Me.lblTotalNumberOfInvoice = New System.Windows.Forms.Label()
        Me.lbl_TotalProfit = New System.Windows.Forms.Label()
        Me.CB_ByShift = New System.Windows.Forms.CheckBox()
        Me.lbl_Payment = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lbl_TotalCost1 = New System.Windows.Forms.Label()
        Me.btn_RelatedItem = New System.Windows.Forms.Button()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.lblTotalNumberOfItemOfInvoice = New System.Windows.Forms.Label()
        Me.cmd_Branch = New System.Windows.Forms.ComboBox()
        Me.cmdCashier = New System.Windows.Forms.ComboBox()
        Me.lbl_TotalInvoiceNumber = New System.Windows.Forms.Label()
        Me.lbl_FromDate1 = New System.Windows.Forms.Label()
        Me.txtTotalPriceForSelectedInoice = New System.Windows.Forms.Label()
        Me.lbl_Casher = New System.Windows.Forms.Label()
        Me.lbl_TotalSelectedInvoice = New System.Windows.Forms.Label()
        Me.dtpStartDate = New System.Windows.Forms.DateTimePicker()
        Me.txtTotalCost = New System.Windows.Forms.Label()
        Me.lbl_InvoiceValue = New System.Windows.Forms.Label()
        Me.gvAllMasterInvoice = New System.Windows.Forms.DataGridView()
        Me.Col_SellInvNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_SellDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_SellTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_SellCasheir = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_SellCust = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_SellInvValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.payment_type_No = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CardType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Spoint_No = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IPAddress = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DBName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_QR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_CustPaymentType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtSumOfTotalPrice = New System.Windows.Forms.TextBox()
        Me.gvSlaveInvoice = New System.Windows.Forms.DataGridView()
        Me.Invoice_No = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sell_Date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sell_Time = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.User_Full_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cust_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Paid_Value = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_SellItemBarcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_SellPtoductsDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_SellCost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_SellDiscountPer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tax_Per = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_SellSellPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_SellQty = New System.Windows.Forms.DataGridViewTextBoxColumn()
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
        Me.Col_Profit1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_SalesTaxReports = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblValueDiff = New System.Windows.Forms.Label()
        Me.tbTotalDiscount = New System.Windows.Forms.TextBox()
        Me.btn_DailyReportTotalSalesByUsers = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.btn_DailyReportToSalesProducts = New System.Windows.Forms.Button()
        Me.tbTotalProfits = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.btn_UpdateMasterIvoice = New System.Windows.Forms.Button()
        Me.TabP_ReturnItems = New System.Windows.Forms.TabPage()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.lblRetTotal = New System.Windows.Forms.Label()
        Me.lbl_TotalRetern = New System.Windows.Forms.Label()
        Me.btn_ReturnProduct = New System.Windows.Forms.Button()
        Me.btn_ReturnTaxTransfer = New System.Windows.Forms.Button()
        Me.lblTotalReturnProducts = New System.Windows.Forms.Label()
        Me.lblItemsReturnProducts = New System.Windows.Forms.Label()
        Me.lbl_ItemsCount = New System.Windows.Forms.Label()
        Me.lblCategoriesReturnProducts = New System.Windows.Forms.Label()
        Me.lbl_ProItemsCount = New System.Windows.Forms.Label()
        Me.lbl_AllCount = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.dtSlaveReturnProduct = New System.Windows.Forms.DataGridView()
        Me.Col_Barcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ItemName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_SellPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Qty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn31 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn30 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn29 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_DiscountPer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_TotalPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn32 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IPAddress2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DBName2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.dtMasterReturnProduct = New System.Windows.Forms.DataGridView()
        Me.Col_InvNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.point_No = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ReturnNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_CustomerName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ReturnDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ReturnTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_RetTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_EmpName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_PaymentType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_QRCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.lbl_CustomerName = New System.Windows.Forms.Label()
        Me.CombPointNameReturnProduct = New System.Windows.Forms.ComboBox()
        Me.cmdCustomers2 = New System.Windows.Forms.ComboBox()
        Me.lbl_ReturnFromDate = New System.Windows.Forms.Label()
        Me.lbl_PointName2 = New System.Windows.Forms.Label()
        Me.CMB_SupForRet = New System.Windows.Forms.ComboBox()
        Me.lbl_ToDate2 = New System.Windows.Forms.Label()
        Me.lbl_Suppliers2 = New System.Windows.Forms.Label()
        Me.DatEndDateReturnProduct = New System.Windows.Forms.DateTimePicker()
        Me.lbl_EmpName = New System.Windows.Forms.Label()
        Me.cmdReturnProduct = New System.Windows.Forms.ComboBox()
        Me.CombCashierNameReturnProduct = New System.Windows.Forms.ComboBox()
        Me.lbl_ItemName2 = New System.Windows.Forms.Label()
        Me.lbl_FromHour3 = New System.Windows.Forms.Label()
        Me.cmbRetGroupItem = New System.Windows.Forms.ComboBox()
        Me.lbl_ToHour3 = New System.Windows.Forms.Label()
        Me.lbl_CatReturn = New System.Windows.Forms.Label()
        Me.mtStartTimeReturnProduct = New System.Windows.Forms.MaskedTextBox()
        Me.mtEndTimeReturnProduct = New System.Windows.Forms.MaskedTextBox()
        Me.DatStartDateReturnProduct = New System.Windows.Forms.DateTimePicker()
        Me.TabP_OldItems = New System.Windows.Forms.TabPage()
        Me.cmbSupplier2 = New System.Windows.Forms.ComboBox()
        Me.lbl_OldSupplier = New System.Windows.Forms.Label()
        Me.gvProduct = New System.Windows.Forms.DataGridView()
        Me.Col_PBarcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_PADesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_PCurrentQnty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Quantity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtQuantity = New System.Windows.Forms.TextBox()
        Me.lbl_OldQty = New System.Windows.Forms.Label()
        Me.DateEnd1 = New System.Windows.Forms.DateTimePicker()
        Me.DateStart2 = New System.Windows.Forms.DateTimePicker()
        Me.lbl_OldFromDate = New System.Windows.Forms.Label()
        Me.lbl_OldToDate = New System.Windows.Forms.Label()
        Me.TabP_RptSalesForSuppliers = New System.Windows.Forms.TabPage()
        Me.ddl_SuplierSubCat = New System.Windows.Forms.ComboBox()
        Me.lbl_RepCategory = New System.Windows.Forms.Label()
        Me.btn_RepPrintAllSuppliers = New System.Windows.Forms.Button()
        Me.lbl_RepTotalInv = New System.Windows.Forms.Label()
        Me.lblTotoal2 = New System.Windows.Forms.Label()
        Me.btn_Refrsh = New System.Windows.Forms.Button()
        Me.lblValueCommission = New System.Windows.Forms.Label()
        Me.lblCommission = New System.Windows.Forms.Label()
        Me.lblTotoal = New System.Windows.Forms.Label()
        Me.lbl_RepCommitionValue = New System.Windows.Forms.Label()
        Me.lbl_RepCommitionPer = New System.Windows.Forms.Label()
        Me.lbl_RepTotalSales = New System.Windows.Forms.Label()
        Me.lbl_Salesman2 = New System.Windows.Forms.Label()
        Me.cmbSalesMan = New System.Windows.Forms.ComboBox()
        Me.GvMaster = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn33 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn34 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn35 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn36 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_SellDate11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_SellTime11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_InvoiceNo11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_PaidValue11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_CustName1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_UserFullName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GvSlave = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn43 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn44 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn45 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn46 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn47 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn48 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ItemBarcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_PtoductsDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ItemCost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_DiscountPer11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn53 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ItemPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_SuppQty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn56 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn57 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn58 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn59 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn60 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn61 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn62 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn63 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn64 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn65 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn66 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn67 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn68 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn69 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn70 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn71 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn72 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn73 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn74 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn75 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn76 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn77 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn78 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn79 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn80 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn81 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn82 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_SuppTotalPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Profit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lbl_RptSalesForSuppliers = New System.Windows.Forms.Label()
        Me.lbl_RepOrderType = New System.Windows.Forms.Label()
        Me.CmbOrderType = New System.Windows.Forms.ComboBox()
        Me.D1 = New System.Windows.Forms.DateTimePicker()
        Me.lbl_RepFromDate = New System.Windows.Forms.Label()
        Me.D2 = New System.Windows.Forms.DateTimePicker()
        Me.T2 = New System.Windows.Forms.MaskedTextBox()
        Me.T1 = New System.Windows.Forms.MaskedTextBox()
        Me.lbl_RepToHour = New System.Windows.Forms.Label()
        Me.lbl_RepFromHour = New System.Windows.Forms.Label()
        Me.lbl_RepToDate = New System.Windows.Forms.Label()
        Me.TabP_DeleteItems = New System.Windows.Forms.TabPage()
        Me.lbl_DelCasher = New System.Windows.Forms.Label()
        Me.ddlUser = New System.Windows.Forms.ComboBox()
        Me.btn_DelSerach = New System.Windows.Forms.Button()
        Me.lbl_DelFromDate = New System.Windows.Forms.Label()
        Me.lbl_DelToDate = New System.Windows.Forms.Label()
        Me.Dd1 = New System.Windows.Forms.DateTimePicker()
        Me.Dd2 = New System.Windows.Forms.DateTimePicker()
        Me.gvDelete = New System.Windows.Forms.DataGridView()
        Me.Col_UserAction = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_HoldNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_DeleteBarcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_TADesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_DateAction = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_DelOldQty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_NewQty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabP_SerialsNo = New System.Windows.Forms.TabPage()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.lblProdectName = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btn_SerialPrint2 = New System.Windows.Forms.Button()
        Me.lbl_SerialItemName = New System.Windows.Forms.Label()
        Me.txtProdactOne = New System.Windows.Forms.TextBox()
        Me.btn_OneProdect = New System.Windows.Forms.Button()
        Me.GB_TransNoSerial = New System.Windows.Forms.GroupBox()
        Me.btn_SerialPrint = New System.Windows.Forms.Button()
        Me.txtSerial = New System.Windows.Forms.TextBox()
        Me.lbl_RepSerialNo = New System.Windows.Forms.Label()
        Me.lbl_RepItem = New System.Windows.Forms.Label()
        Me.txtBarcod = New System.Windows.Forms.TextBox()
        Me.Btn_SerialOneOnly = New System.Windows.Forms.Button()
        Me.gvSerial = New System.Windows.Forms.DataGridView()
        Me.TabP_Jard = New System.Windows.Forms.TabPage()
        Me.GB_JardJardBranch = New System.Windows.Forms.GroupBox()
        Me.CmbStoreJard2 = New System.Windows.Forms.ComboBox()
        Me.btn_JardPrint3 = New System.Windows.Forms.Button()
        Me.lbl_JardBranch2 = New System.Windows.Forms.Label()
        Me.GB_JardStoreBetweenDate = New System.Windows.Forms.GroupBox()
        Me.JardD1 = New System.Windows.Forms.DateTimePicker()
        Me.lbl_JardFromDate = New System.Windows.Forms.Label()
        Me.JardD2 = New System.Windows.Forms.DateTimePicker()
        Me.lbl_JardToDate = New System.Windows.Forms.Label()
        Me.CmbStoreJard = New System.Windows.Forms.ComboBox()
        Me.Btn_JardPrint2 = New System.Windows.Forms.Button()
        Me.lbl_JardBranch1 = New System.Windows.Forms.Label()
        Me.GB_JardAllStore = New System.Windows.Forms.GroupBox()
        Me.CmbSub = New System.Windows.Forms.ComboBox()
        Me.lbl_JardCat = New System.Windows.Forms.Label()
        Me.Btn_JardPrint1 = New System.Windows.Forms.Button()
        Me.lbl_JardSubCat = New System.Windows.Forms.Label()
        Me.TabP_SalesStatistics = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Gv_SalesHorsPredicted = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Chart4 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Chart3 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.lbl_BarcodeProduct = New System.Windows.Forms.Label()
        Me.TxtProducts = New System.Windows.Forms.TextBox()
        Me.Btn_DayPreChart = New System.Windows.Forms.Button()
        Me.Btn_ImportByDay = New System.Windows.Forms.Button()
        Me.Btn_MonthPreChart = New System.Windows.Forms.Button()
        Me.Btn_ImportByDate = New System.Windows.Forms.Button()
        Me.Chart2 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Btn_DayChart = New System.Windows.Forms.Button()
        Me.btn_SalesAccordingDay = New System.Windows.Forms.Button()
        Me.Btn_MonthChart = New System.Windows.Forms.Button()
        Me.Btn_ExportByDate = New System.Windows.Forms.Button()
        Me.btn_SalesAccordingDate = New System.Windows.Forms.Button()
        Me.Btn_ExoprtSalesToExcel = New System.Windows.Forms.Button()
        Me.btn_SalesProducts = New System.Windows.Forms.Button()
        Me.Gv_SalesByDate = New System.Windows.Forms.DataGridView()
        Me.Col_transdate2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_SumQuantity3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_itemdescription23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Barcode2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_itemcode1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_unitprice2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Gv_Sales = New System.Windows.Forms.DataGridView()
        Me.Col_BarcodeSales = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_OutletID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_itemcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_SumQuantity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_itemDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_BranchId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Gv_SalesHors = New System.Windows.Forms.DataGridView()
        Me.Col_trans_date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Salehours = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_SumQuantityHours = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_descriptionSales = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_BarcodeSalesho = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_itemcodeh = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_unitprice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Btn_Search = New System.Windows.Forms.Button()
        Me.cmb_Company = New System.Windows.Forms.ComboBox()
        Me.lbl_CompAName = New System.Windows.Forms.Label()
        Me.lbl_ToDate3 = New System.Windows.Forms.Label()
        Me.DtpTo = New System.Windows.Forms.DateTimePicker()
        Me.lbl_FromDate2 = New System.Windows.Forms.Label()
        Me.DtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.ErrorProviderTime = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.TabP_StaffMeals.SuspendLayout()
        CType(Me.gvSlaveStaffMeals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvMasterStaffMeals, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabP_RptEtlafAndParts.SuspendLayout()
        CType(Me.gvAllMasterInvoiceWS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvSlaveInvoiceWS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabP_SalesRep.SuspendLayout()
        CType(Me.PicSign, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.PnlSelectedItem.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.gvAllMasterInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvSlaveInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabP_ReturnItems.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.dtSlaveReturnProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.dtMasterReturnProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.TabP_OldItems.SuspendLayout()
        CType(Me.gvProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabP_RptSalesForSuppliers.SuspendLayout()
        CType(Me.GvMaster, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GvSlave, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabP_DeleteItems.SuspendLayout()
        CType(Me.gvDelete, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabP_SerialsNo.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GB_TransNoSerial.SuspendLayout()
        CType(Me.gvSerial, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabP_Jard.SuspendLayout()
        Me.GB_JardJardBranch.SuspendLayout()
        Me.GB_JardStoreBetweenDate.SuspendLayout()
        Me.GB_JardAllStore.SuspendLayout()
        Me.TabP_SalesStatistics.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.Gv_SalesHorsPredicted, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Gv_SalesByDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Gv_Sales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Gv_SalesHors, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        CType(Me.ErrorProviderTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ComMain
        '
        resources.ApplyResources(Me.ComMain, "ComMain")
        Me.ComMain.AllowDrop = True
        Me.ComMain.BackColor = System.Drawing.Color.White
        Me.ComMain.DisplayMember = """kkkkkkkkk"""
        Me.ErrorProviderTime.SetError(Me.ComMain, resources.GetString("ComMain.Error"))
        Me.ComMain.FormattingEnabled = True
        Me.ErrorProviderTime.SetIconAlignment(Me.ComMain, CType(resources.GetObject("ComMain.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.ComMain, CType(resources.GetObject("ComMain.IconPadding"), Integer))
        Me.ComMain.Name = "ComMain"
        '
        'lbl_FromHour2
        '
        resources.ApplyResources(Me.lbl_FromHour2, "lbl_FromHour2")
        Me.ErrorProviderTime.SetError(Me.lbl_FromHour2, resources.GetString("lbl_FromHour2.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_FromHour2, CType(resources.GetObject("lbl_FromHour2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_FromHour2, CType(resources.GetObject("lbl_FromHour2.IconPadding"), Integer))
        Me.lbl_FromHour2.Name = "lbl_FromHour2"
        '
        'TabP_StaffMeals
        '
        resources.ApplyResources(Me.TabP_StaffMeals, "TabP_StaffMeals")
        Me.TabP_StaffMeals.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TabP_StaffMeals.Controls.Add(Me.lblCategoriesStaffMelas)
        Me.TabP_StaffMeals.Controls.Add(Me.lblItemsStaffMeals)
        Me.TabP_StaffMeals.Controls.Add(Me.lbl_OutCountItems)
        Me.TabP_StaffMeals.Controls.Add(Me.lbl_OutCountItemsAll)
        Me.TabP_StaffMeals.Controls.Add(Me.lblTotalStaffMeals)
        Me.TabP_StaffMeals.Controls.Add(Me.lbl_OutCountAll)
        Me.TabP_StaffMeals.Controls.Add(Me.dtpStartStaffMeals)
        Me.TabP_StaffMeals.Controls.Add(Me.btn_OutPrintReport)
        Me.TabP_StaffMeals.Controls.Add(Me.gvSlaveStaffMeals)
        Me.TabP_StaffMeals.Controls.Add(Me.gvMasterStaffMeals)
        Me.TabP_StaffMeals.Controls.Add(Me.cmdPointStaffMeals)
        Me.TabP_StaffMeals.Controls.Add(Me.lbl_OutPointName)
        Me.TabP_StaffMeals.Controls.Add(Me.cmdUserStaffMeals)
        Me.TabP_StaffMeals.Controls.Add(Me.lbl_OutEmpName)
        Me.TabP_StaffMeals.Controls.Add(Me.dtpEndStaffMeals)
        Me.TabP_StaffMeals.Controls.Add(Me.lbl_OutEndDate)
        Me.TabP_StaffMeals.Controls.Add(Me.lbl_OutStartDate)
        Me.TabP_StaffMeals.Name = "TabP_StaffMeals"
        '
        'lblCategoriesStaffMelas
        '
        resources.ApplyResources(Me.lblCategoriesStaffMelas, "lblCategoriesStaffMelas")
        Me.ErrorProviderTime.SetError(Me.lblCategoriesStaffMelas, resources.GetString("lblCategoriesStaffMelas.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblCategoriesStaffMelas, CType(resources.GetObject("lblCategoriesStaffMelas.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblCategoriesStaffMelas, CType(resources.GetObject("lblCategoriesStaffMelas.IconPadding"), Integer))
        Me.lblCategoriesStaffMelas.Name = "lblCategoriesStaffMelas"
        '
        'lblItemsStaffMeals
        '
        resources.ApplyResources(Me.lblItemsStaffMeals, "lblItemsStaffMeals")
        Me.ErrorProviderTime.SetError(Me.lblItemsStaffMeals, resources.GetString("lblItemsStaffMeals.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblItemsStaffMeals, CType(resources.GetObject("lblItemsStaffMeals.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblItemsStaffMeals, CType(resources.GetObject("lblItemsStaffMeals.IconPadding"), Integer))
        Me.lblItemsStaffMeals.Name = "lblItemsStaffMeals"
        '
        'lbl_OutCountItems
        '
        resources.ApplyResources(Me.lbl_OutCountItems, "lbl_OutCountItems")
        Me.ErrorProviderTime.SetError(Me.lbl_OutCountItems, resources.GetString("lbl_OutCountItems.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_OutCountItems, CType(resources.GetObject("lbl_OutCountItems.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_OutCountItems, CType(resources.GetObject("lbl_OutCountItems.IconPadding"), Integer))
        Me.lbl_OutCountItems.Name = "lbl_OutCountItems"
        '
        'lbl_OutCountItemsAll
        '
        resources.ApplyResources(Me.lbl_OutCountItemsAll, "lbl_OutCountItemsAll")
        Me.ErrorProviderTime.SetError(Me.lbl_OutCountItemsAll, resources.GetString("lbl_OutCountItemsAll.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_OutCountItemsAll, CType(resources.GetObject("lbl_OutCountItemsAll.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_OutCountItemsAll, CType(resources.GetObject("lbl_OutCountItemsAll.IconPadding"), Integer))
        Me.lbl_OutCountItemsAll.Name = "lbl_OutCountItemsAll"
        Me.lbl_OutCountItemsAll.Tag = My.Resources.ArResources.QuickSearch
        '
        'lblTotalStaffMeals
        '
        resources.ApplyResources(Me.lblTotalStaffMeals, "lblTotalStaffMeals")
        Me.ErrorProviderTime.SetError(Me.lblTotalStaffMeals, resources.GetString("lblTotalStaffMeals.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblTotalStaffMeals, CType(resources.GetObject("lblTotalStaffMeals.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblTotalStaffMeals, CType(resources.GetObject("lblTotalStaffMeals.IconPadding"), Integer))
        Me.lblTotalStaffMeals.Name = "lblTotalStaffMeals"
        '
        'lbl_OutCountAll
        '
        resources.ApplyResources(Me.lbl_OutCountAll, "lbl_OutCountAll")
        Me.ErrorProviderTime.SetError(Me.lbl_OutCountAll, resources.GetString("lbl_OutCountAll.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_OutCountAll, CType(resources.GetObject("lbl_OutCountAll.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_OutCountAll, CType(resources.GetObject("lbl_OutCountAll.IconPadding"), Integer))
        Me.lbl_OutCountAll.Name = "lbl_OutCountAll"
        '
        'dtpStartStaffMeals
        '
        resources.ApplyResources(Me.dtpStartStaffMeals, "dtpStartStaffMeals")
        Me.ErrorProviderTime.SetError(Me.dtpStartStaffMeals, resources.GetString("dtpStartStaffMeals.Error"))
        Me.dtpStartStaffMeals.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.ErrorProviderTime.SetIconAlignment(Me.dtpStartStaffMeals, CType(resources.GetObject("dtpStartStaffMeals.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.dtpStartStaffMeals, CType(resources.GetObject("dtpStartStaffMeals.IconPadding"), Integer))
        Me.dtpStartStaffMeals.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        Me.dtpStartStaffMeals.MinDate = New Date(2012, 1, 1, 0, 0, 0, 0)
        Me.dtpStartStaffMeals.Name = "dtpStartStaffMeals"
        '
        'btn_OutPrintReport
        '
        resources.ApplyResources(Me.btn_OutPrintReport, "btn_OutPrintReport")
        Me.ErrorProviderTime.SetError(Me.btn_OutPrintReport, resources.GetString("btn_OutPrintReport.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btn_OutPrintReport, CType(resources.GetObject("btn_OutPrintReport.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btn_OutPrintReport, CType(resources.GetObject("btn_OutPrintReport.IconPadding"), Integer))
        Me.btn_OutPrintReport.Name = "btn_OutPrintReport"
        Me.btn_OutPrintReport.UseVisualStyleBackColor = True
        '
        'gvSlaveStaffMeals
        '
        resources.ApplyResources(Me.gvSlaveStaffMeals, "gvSlaveStaffMeals")
        Me.gvSlaveStaffMeals.AllowUserToAddRows = False
        Me.gvSlaveStaffMeals.AllowUserToDeleteRows = False
        Me.gvSlaveStaffMeals.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gvSlaveStaffMeals.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.gvSlaveStaffMeals.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvSlaveStaffMeals.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_MealsQty, Me.Col_MealsDesc, Me.Column7, Me.Column4, Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn18, Me.DataGridViewTextBoxColumn19, Me.DataGridViewTextBoxColumn20, Me.DataGridViewTextBoxColumn21, Me.Column6, Me.serial1, Me.Column1, Me.Column2, Me.Column3})
        Me.ErrorProviderTime.SetError(Me.gvSlaveStaffMeals, resources.GetString("gvSlaveStaffMeals.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.gvSlaveStaffMeals, CType(resources.GetObject("gvSlaveStaffMeals.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.gvSlaveStaffMeals, CType(resources.GetObject("gvSlaveStaffMeals.IconPadding"), Integer))
        Me.gvSlaveStaffMeals.Name = "gvSlaveStaffMeals"
        Me.gvSlaveStaffMeals.ReadOnly = True
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvSlaveStaffMeals.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.gvSlaveStaffMeals.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.gvSlaveStaffMeals.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Col_MealsQty
        '
        Me.Col_MealsQty.DataPropertyName = "Qty"
        resources.ApplyResources(Me.Col_MealsQty, "Col_MealsQty")
        Me.Col_MealsQty.Name = "Col_MealsQty"
        Me.Col_MealsQty.ReadOnly = True
        '
        'Col_MealsDesc
        '
        Me.Col_MealsDesc.DataPropertyName = "Ptoducts_Desc"
        resources.ApplyResources(Me.Col_MealsDesc, "Col_MealsDesc")
        Me.Col_MealsDesc.Name = "Col_MealsDesc"
        Me.Col_MealsDesc.ReadOnly = True
        '
        'Column7
        '
        Me.Column7.DataPropertyName = "Discount_Per"
        resources.ApplyResources(Me.Column7, "Column7")
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        '
        'Column4
        '
        Me.Column4.DataPropertyName = "Master_No"
        resources.ApplyResources(Me.Column4, "Column4")
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
        InitializeComponentPart8()
    End Sub
    Friend WithEvents components As System.ComponentModel.Container
    Friend WithEvents ComMain As System.Windows.Forms.ComboBox
    Friend WithEvents Col_MealsQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_MealsDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents serial1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_MealsMasterNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_MealsEmp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents userid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_MealsRegDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_MealsTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_MealsCashier As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Us As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_MasterNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_MasterWSType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_SellDateWS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_SellTimeWS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Type As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PointNameWS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Cashier As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_SellPtoductsDescWS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Master_NoWS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_QtyWS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Discount_PerWS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_TaxPerWS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Item_CostWS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_SellPriceWS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_SellTotalPriceWS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabP_SalesRep As System.Windows.Forms.TabPage
    Friend WithEvents btn_TaxTransfer As System.Windows.Forms.Button
    Friend WithEvents CB_Bypass As System.Windows.Forms.CheckBox
    Friend WithEvents btn_BatchNoSearch As System.Windows.Forms.Button
    Friend WithEvents PicSign As System.Windows.Forms.PictureBox
    Friend WithEvents btn_Black As System.Windows.Forms.Button
    Friend WithEvents ChkSalesGroup As System.Windows.Forms.CheckBox
    Friend WithEvents txtTotalProfitSelectedInvoice As System.Windows.Forms.Label
    Friend WithEvents lbl_Profit As System.Windows.Forms.Label
    Friend WithEvents lbl_CatSales1 As System.Windows.Forms.Label
    Friend WithEvents btn_KeyBoard1 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btn_GroupSalesNew As System.Windows.Forms.Button
    Friend WithEvents btn_totalsalesNew As System.Windows.Forms.Button
    Friend WithEvents btn_taxOld As System.Windows.Forms.Button
    Friend WithEvents btn_DailyReportToSalesProducts2 As System.Windows.Forms.Button
    Friend WithEvents lbl_VisitorsNo As System.Windows.Forms.Label
    Friend WithEvents lbl_AvgConPerson As System.Windows.Forms.Label
    Friend WithEvents lbl_Branch As System.Windows.Forms.Label
    Friend WithEvents lbl_ReceptNotCash As System.Windows.Forms.Label
    Friend WithEvents lbl_StoreName As System.Windows.Forms.Label
    Friend WithEvents Cmb_StoreQty As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RB_FullSearch As System.Windows.Forms.RadioButton
    Friend WithEvents RB_QuickSearch As System.Windows.Forms.RadioButton
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents ProgBar_WFP As System.Windows.Forms.ProgressBar
    Friend WithEvents btn_Mofawadiah As System.Windows.Forms.Button
    Friend WithEvents btn_SalesCustomers As System.Windows.Forms.Button
    Friend WithEvents lbl_PrintRptSales As System.Windows.Forms.Button
    Friend WithEvents lbl_Supplier As System.Windows.Forms.Label
    Friend WithEvents CB_Driver1 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_CountItemAllSales As System.Windows.Forms.Label
    Friend WithEvents btn_PrintSelectedInvoice1 As System.Windows.Forms.Button
    Friend WithEvents lbl_Driver As System.Windows.Forms.Label
    Friend WithEvents btn_PrintAllInv As System.Windows.Forms.Button
    Friend WithEvents PnlSelectedItem As System.Windows.Forms.Panel
    Friend WithEvents lbl_DiscountTax As System.Windows.Forms.Label
    Friend WithEvents lbl_OrderType As System.Windows.Forms.Label
    Friend WithEvents lbl_PointName As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RBsales As System.Windows.Forms.RadioButton
    Friend WithEvents btn_SalesByDate As System.Windows.Forms.Button
    Friend WithEvents comboEmp As System.Windows.Forms.ComboBox
    Friend WithEvents btn_SalesByDay As System.Windows.Forms.Button
    Friend WithEvents lbl_ToDate1 As System.Windows.Forms.Label
    Friend WithEvents lbl_CountItemInv As System.Windows.Forms.Label
    Friend WithEvents lbl_CashInSondooq As System.Windows.Forms.Label
    Friend WithEvents lbl_FromHour As System.Windows.Forms.Label
    Friend WithEvents lbl_GiftCard As System.Windows.Forms.Label
    Friend WithEvents lbl_ToHour As System.Windows.Forms.Label
    Friend WithEvents lbl_PointValue As System.Windows.Forms.Label
    Friend WithEvents lbl_Salesman As System.Windows.Forms.Label
    Friend WithEvents lbl_StartBegin As System.Windows.Forms.Label
    Friend WithEvents CombEmply As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lbl_SalesGift As System.Windows.Forms.Label
    Friend WithEvents btn_SalesDetails As System.Windows.Forms.Button
    Friend WithEvents lbl_OutFromCash As System.Windows.Forms.Label
    Friend WithEvents lbl_DeleveryCost As System.Windows.Forms.Label
    Friend WithEvents lbl_ToNo As System.Windows.Forms.Label
    Friend WithEvents CB_AllItems As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_DelevaryValue As System.Windows.Forms.Label
    Friend WithEvents lbl_FromNo As System.Windows.Forms.Label
    Friend WithEvents lbl_StartDiscount As System.Windows.Forms.Label
    Friend WithEvents lbl_TotalCash As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_CustomerName As System.Windows.Forms.TextBox
    Friend WithEvents cmbCustomerGroups As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_SubCatCust As System.Windows.Forms.Label
    Friend WithEvents lbl_CustPaymentType As System.Windows.Forms.Label
    Friend WithEvents btn_LessLimitOfRequest As System.Windows.Forms.Button
    Friend WithEvents lbl_ItemName As System.Windows.Forms.Label
    Friend WithEvents btn_SalesProductbygroup As System.Windows.Forms.Button
    Friend WithEvents btn_AuntiAnnesReport As System.Windows.Forms.Button
    Friend WithEvents txtItemCode As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ReturnValue As System.Windows.Forms.Label
    Friend WithEvents lbl_Barcode As System.Windows.Forms.Label
    Friend WithEvents btn_ComprehensiveReport As System.Windows.Forms.Button
    Friend WithEvents lbl_EndDiscount As System.Windows.Forms.Label
    Friend WithEvents lblTotalNumberOfInvoice As System.Windows.Forms.Label
    Friend WithEvents lbl_TotalProfit As System.Windows.Forms.Label
    Friend WithEvents lbl_Payment As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lbl_TotalCost1 As System.Windows.Forms.Label
    Friend WithEvents btn_RelatedItem As System.Windows.Forms.Button
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents lbl_TotalInvoiceNumber As System.Windows.Forms.Label
    Friend WithEvents lbl_FromDate1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Casher As System.Windows.Forms.Label
    Friend WithEvents lbl_TotalSelectedInvoice As System.Windows.Forms.Label
    Friend WithEvents lbl_InvoiceValue As System.Windows.Forms.Label
    Friend WithEvents Col_SellDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_SellTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_SellCasheir As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_SellInvValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CardType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Spoint_No As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IPAddress As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_QR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_CustPaymentType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtSumOfTotalPrice As System.Windows.Forms.TextBox
    Friend WithEvents User_Full_Name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cust_Name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Paid_Value As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_SellItemBarcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_SellPtoductsDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_SellCost As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_SellDiscountPer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Tax_Per As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_SellSellPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_SellQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IndexRow As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cust_Phone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cust_Address As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Order_Type_No As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Print_copy As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Comp_AName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Comp_EName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Comp_ShortName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Comp_Address As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Comp_Phone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Comp_Fax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Comp_Email As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Comp_Website As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Comp_Logo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Comp_UnderTax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Tax_Number As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Report_Header As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Report_Footer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Service_Percent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Price As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unit_EDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Service_Per As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unit_ADesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Total_Cost As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents serial As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Profit1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btn_SalesTaxReports As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblValueDiff As System.Windows.Forms.Label
    Friend WithEvents tbTotalDiscount As System.Windows.Forms.TextBox
    Friend WithEvents btn_DailyReportTotalSalesByUsers As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents btn_DailyReportToSalesProducts As System.Windows.Forms.Button
    Friend WithEvents tbTotalProfits As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents btn_UpdateMasterIvoice As System.Windows.Forms.Button
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents btn_ReturnTaxTransfer As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Col_Barcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_ItemName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_SellPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Qty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_DiscountPer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_TotalPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IPAddress2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DBName2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Col_InvNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_ReturnNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_CustomerName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_ReturnDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_ReturnTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_RetTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_EmpName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_PaymentType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_CustomerName As System.Windows.Forms.Label
    Friend WithEvents cmdCustomers2 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_PointName2 As System.Windows.Forms.Label
    Friend WithEvents CMB_SupForRet As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Suppliers2 As System.Windows.Forms.Label
    Friend WithEvents cmbSupplier2 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_OldSupplier As System.Windows.Forms.Label
    Friend WithEvents Col_PBarcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_PADesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_PCurrentQnty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Quantity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ddl_SuplierSubCat As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_RepCategory As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn33 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn34 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn35 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn36 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_SellDate11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_SellTime11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_InvoiceNo11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_PaidValue11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_CustName1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_UserFullName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn43 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn44 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn45 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn46 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn47 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn48 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_ItemBarcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_PtoductsDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_ItemCost As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_DiscountPer11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn53 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_ItemPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_SuppQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn56 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn57 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn58 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn59 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn60 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn61 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn62 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn63 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn64 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn65 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn66 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn67 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn68 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn69 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn70 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn71 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn72 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn73 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn74 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn75 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn76 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn77 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn78 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn79 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn80 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn81 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn82 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_SuppTotalPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Profit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lbl_DelCasher As System.Windows.Forms.Label
    Friend WithEvents ddlUser As System.Windows.Forms.ComboBox
    Friend WithEvents btn_DelSerach As System.Windows.Forms.Button
    Friend WithEvents lbl_DelFromDate As System.Windows.Forms.Label
    Friend WithEvents lbl_DelToDate As System.Windows.Forms.Label
    Friend WithEvents Dd1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Dd2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Col_UserAction As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_HoldNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_DeleteBarcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_TADesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_DateAction As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_DelOldQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_NewQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabP_SerialsNo As System.Windows.Forms.TabPage
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents lblProdectName As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btn_SerialPrint2 As System.Windows.Forms.Button
    Friend WithEvents lbl_SerialItemName As System.Windows.Forms.Label
    Friend WithEvents txtProdactOne As System.Windows.Forms.TextBox
    Friend WithEvents btn_OneProdect As System.Windows.Forms.Button
    Friend WithEvents GB_TransNoSerial As System.Windows.Forms.GroupBox
    Friend WithEvents btn_SerialPrint As System.Windows.Forms.Button
    Friend WithEvents txtSerial As System.Windows.Forms.TextBox
    Friend WithEvents lbl_RepSerialNo As System.Windows.Forms.Label
    Friend WithEvents lbl_RepItem As System.Windows.Forms.Label
    Friend WithEvents txtBarcod As System.Windows.Forms.TextBox
    Friend WithEvents Btn_SerialOneOnly As System.Windows.Forms.Button
    Friend WithEvents gvSerial As System.Windows.Forms.DataGridView
    Friend WithEvents TabP_Jard As System.Windows.Forms.TabPage
    Friend WithEvents GB_JardJardBranch As System.Windows.Forms.GroupBox
    Friend WithEvents CmbStoreJard2 As System.Windows.Forms.ComboBox
    Friend WithEvents btn_JardPrint3 As System.Windows.Forms.Button
    Friend WithEvents lbl_JardBranch2 As System.Windows.Forms.Label
    Friend WithEvents GB_JardStoreBetweenDate As System.Windows.Forms.GroupBox
    Friend WithEvents JardD1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_JardFromDate As System.Windows.Forms.Label
    Friend WithEvents JardD2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_JardToDate As System.Windows.Forms.Label
    Friend WithEvents CmbStoreJard As System.Windows.Forms.ComboBox
    Friend WithEvents Btn_JardPrint2 As System.Windows.Forms.Button
    Friend WithEvents lbl_JardBranch1 As System.Windows.Forms.Label
    Friend WithEvents GB_JardAllStore As System.Windows.Forms.GroupBox
    Friend WithEvents CmbSub As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_JardCat As System.Windows.Forms.Label
    Friend WithEvents Btn_JardPrint1 As System.Windows.Forms.Button
    Friend WithEvents lbl_JardSubCat As System.Windows.Forms.Label
    Friend WithEvents TabP_SalesStatistics As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Gv_SalesHorsPredicted As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Chart4 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents Chart3 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents lbl_BarcodeProduct As System.Windows.Forms.Label
    Friend WithEvents TxtProducts As System.Windows.Forms.TextBox
    Friend WithEvents Btn_DayPreChart As System.Windows.Forms.Button
    Friend WithEvents Btn_ImportByDay As System.Windows.Forms.Button
    Friend WithEvents Btn_MonthPreChart As System.Windows.Forms.Button
    Friend WithEvents Btn_ImportByDate As System.Windows.Forms.Button
    Friend WithEvents Chart2 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents Btn_DayChart As System.Windows.Forms.Button
    Friend WithEvents btn_SalesAccordingDay As System.Windows.Forms.Button
    Friend WithEvents Btn_MonthChart As System.Windows.Forms.Button
    Friend WithEvents Btn_ExportByDate As System.Windows.Forms.Button
    Friend WithEvents btn_SalesAccordingDate As System.Windows.Forms.Button
    Friend WithEvents Btn_ExoprtSalesToExcel As System.Windows.Forms.Button
    Friend WithEvents btn_SalesProducts As System.Windows.Forms.Button
    Friend WithEvents Gv_SalesByDate As System.Windows.Forms.DataGridView
    Friend WithEvents Col_transdate2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_SumQuantity3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_itemdescription23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Barcode2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_itemcode1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_unitprice2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Gv_Sales As System.Windows.Forms.DataGridView
    Friend WithEvents Col_BarcodeSales As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_OutletID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_itemcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_SumQuantity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_itemDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_BranchId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Gv_SalesHors As System.Windows.Forms.DataGridView
    Friend WithEvents Col_trans_date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Salehours As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_SumQuantityHours As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_descriptionSales As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_BarcodeSalesho As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_itemcodeh As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_unitprice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Btn_Search As System.Windows.Forms.Button
    Friend WithEvents cmb_Company As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_CompAName As System.Windows.Forms.Label
    Friend WithEvents lbl_ToDate3 As System.Windows.Forms.Label
    Friend WithEvents DtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_FromDate2 As System.Windows.Forms.Label
    Friend WithEvents DtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btn_ZalveRexReport As System.Windows.Forms.Button
End Class
