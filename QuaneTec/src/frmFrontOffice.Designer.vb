Partial Class frmFrontOffice
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Public Sub New()
        InitializeComponent()
    End Sub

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

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.nformationOFOrdersGV = New System.Windows.Forms.DataGridView()
        Me.NumberOfPrint = New System.Data.DataColumn()
        Me.OldHoldNumber = New System.Data.DataColumn()
        Me.QtyInHold = New System.Data.DataColumn()
        Me.btn_OpenCash = New System.Windows.Forms.Button()
        Me.btn_CloseAuto = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btn_Alart = New System.Windows.Forms.Button()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.groupItemPNL = New System.Windows.Forms.Panel()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.TotalPrice = New System.Data.DataColumn()
        Me.Quantity = New System.Data.DataColumn()
        Me.SalePrice = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me.DataColumn8 = New System.Data.DataColumn()
        Me.lblInvoiceNumber = New System.Windows.Forms.Label()
        Me.btn_PrintProfoma = New System.Windows.Forms.Button()
        Me.cmbTypePrice = New System.Windows.Forms.ComboBox()
        Me.btn_SplitTables = New System.Windows.Forms.Button()
        Me.DataColumn9 = New System.Data.DataColumn()
        Me.DataColumn10 = New System.Data.DataColumn()
        Me.lblP2 = New System.Windows.Forms.Label()
        Me.dtsAllTable = New System.Data.DataSet()
        Me.DataTable1 = New System.Data.DataTable()
        Me.DataColumn11 = New System.Data.DataColumn()
        Me.DataColumn12 = New System.Data.DataColumn()
        Me.DataColumn13 = New System.Data.DataColumn()
        Me.P_Current_Qnty = New System.Data.DataColumn()
        Me.DataColumn14 = New System.Data.DataColumn()
        Me.DataColumn15 = New System.Data.DataColumn()
        Me.DataColumn16 = New System.Data.DataColumn()
        Me.DataColumn17 = New System.Data.DataColumn()
        Me.DataColumn18 = New System.Data.DataColumn()
        Me.DataColumn19 = New System.Data.DataColumn()
        Me.DataColumn20 = New System.Data.DataColumn()
        Me.DataColumn21 = New System.Data.DataColumn()
        Me.DataColumn22 = New System.Data.DataColumn()
        Me.DataColumn23 = New System.Data.DataColumn()
        Me.DataColumn24 = New System.Data.DataColumn()
        Me.DataColumn25 = New System.Data.DataColumn()
        Me.DataColumn26 = New System.Data.DataColumn()
        Me.DataColumn27 = New System.Data.DataColumn()
        Me.DataColumn28 = New System.Data.DataColumn()
        Me.DataColumn29 = New System.Data.DataColumn()
        Me.DataColumn30 = New System.Data.DataColumn()
        Me.DataColumn31 = New System.Data.DataColumn()
        Me.DataColumn32 = New System.Data.DataColumn()
        Me.DataColumn33 = New System.Data.DataColumn()
        Me.DataColumn34 = New System.Data.DataColumn()
        Me.DataColumn35 = New System.Data.DataColumn()
        Me.DataColumn36 = New System.Data.DataColumn()
        Me.DataColumn37 = New System.Data.DataColumn()
        Me.btn_Two = New System.Windows.Forms.Button()
        Me.btn_Five = New System.Windows.Forms.Button()
        Me.btn_Zero = New System.Windows.Forms.Button()
        Me.btn_Four = New System.Windows.Forms.Button()
        Me.btn_One = New System.Windows.Forms.Button()
        Me.btn_Three = New System.Windows.Forms.Button()
        Me.btn_Eight = New System.Windows.Forms.Button()
        Me.btn_Nine = New System.Windows.Forms.Button()
        Me.btn_Siven = New System.Windows.Forms.Button()
        Me.btn_Six = New System.Windows.Forms.Button()
        Me.lbl_LastInvoiceValue = New System.Windows.Forms.Label()
        Me.btn_Quarter = New System.Windows.Forms.Button()
        Me.btn_HalfQuarter = New System.Windows.Forms.Button()
        Me.btn_Half = New System.Windows.Forms.Button()
        Me.IndexRow = New System.Data.DataColumn()
        Me.lblTime = New System.Windows.Forms.Label()
        Me.lblDay = New System.Windows.Forms.Label()
        Me.lblDayName = New System.Windows.Forms.Label()
        Me.LogoPanel = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblBarcode = New System.Windows.Forms.Label()
        Me.tbBarCode = New System.Windows.Forms.TextBox()
        Me.btn_DeleteAll = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.lblTAXTOTAL = New System.Windows.Forms.Label()
        Me.lblDISCUNTTOTAL = New System.Windows.Forms.Label()
        Me.lblSERVICETOTAL = New System.Windows.Forms.Label()
        Me.lblSubTotal = New System.Windows.Forms.Label()
        Me.lbl_TaxTotal = New System.Windows.Forms.Label()
        Me.lbl_SubTotal = New System.Windows.Forms.Label()
        Me.pnlTotal = New System.Windows.Forms.Panel()
        Me.mnsCash = New System.Windows.Forms.MenuStrip()
        Me.btn_Total = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lbl_Change = New System.Windows.Forms.Label()
        Me.lbl_ChangeValue = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.btn_Flavors = New System.Windows.Forms.Button()
        Me.btn_Hold = New System.Windows.Forms.Button()
        Me.itemOfGroupPNL = New System.Windows.Forms.Panel()
        Me.Barcode = New System.Data.DataColumn()
        Me.ItemName = New System.Data.DataColumn()
        Me.dtSaleItems = New System.Data.DataTable()
        Me.timerDate = New System.Windows.Forms.Timer(Me.components)
        Me.tmsPayment = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmsCash = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmsChange = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmsVisa = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmsCheque = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmsGift = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmsVisaCard = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmsMaster = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmsCredit = New System.Windows.Forms.ToolStripMenuItem()
        Me.btn_Services = New System.Windows.Forms.Button()
        Me.btn_Discount = New System.Windows.Forms.Button()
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
        Me.btn_SearchAboutItemByName = New System.Windows.Forms.Button()
        Me.P_Cost = New System.Data.DataColumn()
        Me.Btn_Customer = New System.Windows.Forms.Button()
        Me.btn_PrintLastInvoice = New System.Windows.Forms.Button()
        Me.cmbCashier = New System.Windows.Forms.ComboBox()
        Me.lblQtyInBuffer = New System.Windows.Forms.Label()
        Me.btn_Back = New System.Windows.Forms.Button()
        Me.btn_Settings = New System.Windows.Forms.Button()
        Me.lblCountOfItems = New System.Windows.Forms.Label()
        Me.lblNoOfItems = New System.Windows.Forms.Label()
        Me.lbl_PointCount = New System.Windows.Forms.Label()
        Me.lbl_ItemCount = New System.Windows.Forms.Label()
        Me.flag = New System.Windows.Forms.Label()
        Me.PhoneNO = New System.Windows.Forms.TextBox()
        Me.CallChBox = New System.Windows.Forms.CheckBox()
        Me.txtCuPhone = New System.Windows.Forms.TextBox()
        Me.TimerPhone = New System.Windows.Forms.Timer(Me.components)
        Me.CmbSelesMan = New System.Windows.Forms.ComboBox()
        Me.btn_Serial = New System.Windows.Forms.Button()
        Me.dsInformastionserial2 = New System.Data.DataSet()
        Me.DataTable2 = New System.Data.DataTable()
        Me.SerialNumberID = New System.Data.DataColumn()
        Me.ProdactID = New System.Data.DataColumn()
        Me.Tran = New System.Data.DataColumn()
        Me.cmdCustumerName = New System.Windows.Forms.ComboBox()
        Me.tbTraveledDistance = New System.Windows.Forms.TextBox()
        Me.lbl_TraveledDistance = New System.Windows.Forms.Label()
        Me.tbCurrentOdometer = New System.Windows.Forms.TextBox()
        Me.lbl_CurrentOdometer = New System.Windows.Forms.Label()
        Me.tbLastOdometer = New System.Windows.Forms.TextBox()
        Me.lbl_LastOdometer = New System.Windows.Forms.Label()
        Me.CB_SelectAll = New System.Windows.Forms.CheckBox()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.ddl_Tax = New System.Windows.Forms.ComboBox()
        Me.txt_Addresess = New System.Windows.Forms.TextBox()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Txt_PhoneNo = New System.Windows.Forms.TextBox()
        Me.cmbStore = New System.Windows.Forms.ComboBox()
        Me.ItemTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ScrollTimer = New System.Windows.Forms.Timer(Me.components)
        Me.DataColumn38 = New System.Data.DataColumn()
        Me.BackgroundWorkerTransfer = New System.ComponentModel.BackgroundWorker()
        Me.lbl_transServer = New System.Windows.Forms.Label()
        Me.BackgroundWorkerPrintigHold = New System.ComponentModel.BackgroundWorker()
        Me.lbl_ETB = New System.Windows.Forms.Label()
        Me.lbl_CountETB = New System.Windows.Forms.Label()
        Me.lbl_totalETB = New System.Windows.Forms.Label()
        Me.btn_HoldCallCenter = New System.Windows.Forms.Button()
        Me.rtbDisplay = New System.Windows.Forms.RichTextBox()
        Me.TxtScale = New System.Windows.Forms.TextBox()
        Me.DataColumn39 = New System.Data.DataColumn()
        Me.cmd_Branch = New System.Windows.Forms.ComboBox()
        Me.CB_BranchBB = New System.Windows.Forms.CheckBox()
        Me.btnLastCall = New System.Windows.Forms.Button()
        Me.BackgroundWorker_Customer = New System.ComponentModel.BackgroundWorker()
        Me.btn_KeyBoard1 = New System.Windows.Forms.Button()
        Me.Column3 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.IsReplP1P2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.OfferQty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OfferPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.P2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.isFamilyCombo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ComboQty = New System.Windows.Forms.DataGridViewTextBoxColumn()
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
        Me.Col_Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_UnitPriceWithTDS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Qty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.index = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TaxValues = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TaxGV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DiscountVGV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Barcodee = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_CurrentQntyItem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_EBT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.groupItemPNL.SuspendLayout()
        Me.pnlTotal.SuspendLayout()
        Me.LogoPanel.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.itemOfGroupPNL.SuspendLayout()
        Me.mnsCash.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nformationOFOrdersGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtsAllTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsInformastionserial2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtSaleItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 55.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 45.0!))
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 23.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 17.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 18.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.groupItemPNL, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.pnlTotal, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.LogoPanel, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel5, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.itemOfGroupPNL, 0, 2)
        Me.LogoPanel.Controls.Add(Me.cmbTypePrice)
        Me.LogoPanel.Controls.Add(Me.PictureBox1)
        Me.LogoPanel.Controls.Add(Me.cmbCashier)
        Me.LogoPanel.Controls.Add(Me.flag)
        Me.LogoPanel.Controls.Add(Me.PhoneNO)
        Me.LogoPanel.Controls.Add(Me.CallChBox)
        Me.LogoPanel.Controls.Add(Me.txtCuPhone)
        Me.LogoPanel.Controls.Add(Me.CmbSelesMan)
        Me.LogoPanel.Controls.Add(Me.cmdCustumerName)
        Me.LogoPanel.Controls.Add(Me.tbTraveledDistance)
        Me.LogoPanel.Controls.Add(Me.tbCurrentOdometer)
        Me.LogoPanel.Controls.Add(Me.tbLastOdometer)
        Me.LogoPanel.Controls.Add(Me.CB_SelectAll)
        Me.LogoPanel.Controls.Add(Me.ddl_Tax)
        Me.LogoPanel.Controls.Add(Me.txt_Addresess)
        Me.LogoPanel.Controls.Add(Me.Txt_PhoneNo)
        Me.LogoPanel.Controls.Add(Me.cmbStore)
        Me.LogoPanel.Controls.Add(Me.rtbDisplay)
        Me.LogoPanel.Controls.Add(Me.TxtScale)
        Me.LogoPanel.Controls.Add(Me.cmd_Branch)
        Me.LogoPanel.Controls.Add(Me.CB_BranchBB)
        Me.Panel2.Controls.Add(Me.nformationOFOrdersGV)
        Me.Panel2.Controls.Add(Me.tbBarCode)
        Me.Panel2.Controls.Add(Me.lblBarcode)
        Me.Panel3.Controls.Add(Me.Panel6)
        Me.Panel3.Controls.Add(Me.GroupBox1)
        Me.Panel6.Controls.Add(Me.btn_Services)
        Me.Panel6.Controls.Add(Me.lblTAXTOTAL)
        Me.Panel6.Controls.Add(Me.lblDISCUNTTOTAL)
        Me.Panel6.Controls.Add(Me.lblSERVICETOTAL)
        Me.Panel6.Controls.Add(Me.btn_Discount)
        Me.Panel6.Controls.Add(Me.lblSubTotal)
        Me.Panel6.Controls.Add(Me.lbl_TaxTotal)
        Me.Panel6.Controls.Add(Me.lbl_SubTotal)
        Me.Panel6.Controls.Add(Me.lbl_Change)
        Me.Panel6.Controls.Add(Me.lbl_ChangeValue)
        Me.Panel6.Controls.Add(Me.lblInvoiceNumber)
        Me.Panel6.Controls.Add(Me.lblP2)
        Me.Panel6.Controls.Add(Me.lbl_LastInvoiceValue)
        Me.Panel6.Controls.Add(Me.lblQtyInBuffer)
        Me.Panel6.Controls.Add(Me.lblCountOfItems)
        Me.Panel6.Controls.Add(Me.lblNoOfItems)
        Me.Panel6.Controls.Add(Me.lbl_PointCount)
        Me.Panel6.Controls.Add(Me.lbl_ItemCount)
        Me.Panel6.Controls.Add(Me.lbl_TraveledDistance)
        Me.Panel6.Controls.Add(Me.lbl_CurrentOdometer)
        Me.Panel6.Controls.Add(Me.lbl_LastOdometer)
        Me.Panel6.Controls.Add(Me.lbl_transServer)
        Me.Panel6.Controls.Add(Me.lbl_ETB)
        Me.Panel6.Controls.Add(Me.lbl_CountETB)
        Me.Panel6.Controls.Add(Me.lbl_totalETB)
        Me.pnlTotal.Controls.Add(Me.btn_Total)
        Me.pnlTotal.Controls.Add(Me.btn_CloseAuto)
        Me.pnlTotal.Controls.Add(Me.mnsCash)
        Me.Panel5.Controls.Add(Me.FlowLayoutPanel1)
        Me.Panel5.Controls.Add(Me.Button8)
        Me.Panel5.Controls.Add(Me.lblDayName)
        Me.Panel5.Controls.Add(Me.lblDay)
        Me.Panel5.Controls.Add(Me.lblTime)
        Me.FlowLayoutPanel1.Controls.Add(Me.btn_Flavors)
        Me.FlowLayoutPanel1.Controls.Add(Me.btn_PrintLastInvoice)
        Me.FlowLayoutPanel1.Controls.Add(Me.btn_Hold)
        Me.FlowLayoutPanel1.Controls.Add(Me.btn_SearchAboutItemByName)
        Me.FlowLayoutPanel1.Controls.Add(Me.btn_OpenCash)
        Me.FlowLayoutPanel1.Controls.Add(Me.btn_Alart)
        Me.FlowLayoutPanel1.Controls.Add(Me.btn_PrintProfoma)
        Me.FlowLayoutPanel1.Controls.Add(Me.btn_SplitTables)
        Me.FlowLayoutPanel1.Controls.Add(Me.Btn_Customer)
        Me.FlowLayoutPanel1.Controls.Add(Me.btn_Settings)
        Me.FlowLayoutPanel1.Controls.Add(Me.btn_Serial)
        Me.FlowLayoutPanel1.Controls.Add(Me.btn_HoldCallCenter)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnLastCall)
        Me.FlowLayoutPanel1.Controls.Add(Me.btn_KeyBoard1)
        Me.GroupBox1.Controls.Add(Me.btn_One)
        Me.GroupBox1.Controls.Add(Me.btn_Two)
        Me.GroupBox1.Controls.Add(Me.btn_Three)
        Me.GroupBox1.Controls.Add(Me.btn_Four)
        Me.GroupBox1.Controls.Add(Me.btn_Five)
        Me.GroupBox1.Controls.Add(Me.btn_Six)
        Me.GroupBox1.Controls.Add(Me.btn_Siven)
        Me.GroupBox1.Controls.Add(Me.btn_Eight)
        Me.GroupBox1.Controls.Add(Me.btn_Nine)
        Me.GroupBox1.Controls.Add(Me.btn_Zero)
        Me.GroupBox1.Controls.Add(Me.btn_Half)
        Me.GroupBox1.Controls.Add(Me.btn_Quarter)
        Me.GroupBox1.Controls.Add(Me.btn_HalfQuarter)
        Me.GroupBox1.Controls.Add(Me.btn_DeleteAll)
        Me.GroupBox1.Controls.Add(Me.btn_Back)
        Me.TableLayoutPanel1.SetRowSpan(Me.groupItemPNL, 2)
        Me.TableLayoutPanel1.SetRowSpan(Me.Panel2, 2)
        Me.TableLayoutPanel1.SetRowSpan(Me.itemOfGroupPNL, 2)
        Me.LogoPanel.AutoScroll = True
        Me.Panel6.AutoScroll = True
        Me.itemOfGroupPNL.AutoScroll = True
        Me.groupItemPNL.AutoScroll = True
        Me.GroupBox1.Width = 262
        Me.FlowLayoutPanel1.AutoScroll = True
        Me.mnsCash.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tmsPayment, Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4})
        Me.tmsPayment.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tmsCash, Me.tmsChange, Me.tmsVisa, Me.tmsCheque, Me.tmsGift, Me.tmsCredit})
        Me.tmsVisa.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tmsVisaCard, Me.tmsMaster})
        '
        'nformationOFOrdersGV
        '
        Me.nformationOFOrdersGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.nformationOFOrdersGV.Name = "nformationOFOrdersGV"
        Me.nformationOFOrdersGV.AllowUserToAddRows = False
        Me.nformationOFOrdersGV.AllowUserToDeleteRows = False
        Me.nformationOFOrdersGV.AllowUserToResizeColumns = False
        Me.nformationOFOrdersGV.AllowUserToResizeRows = False
        Me.nformationOFOrdersGV.AutoGenerateColumns = False
        Me.nformationOFOrdersGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.nformationOFOrdersGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column3, Me.Col_Column1, Me.Barcodee, Me.index, Me.TaxGV, Me.DiscountVGV, Me.TaxValues, Me.ServicesVGV, Me.ServicesGV, Me.DiscountGV, Me.P_IDGV, Me.G_IDGV, Me.Price_TypeGV, Me.Unit_NoGV, Me.P_CostGV, Me.NumberOfPrintGV, Me.OldHoldNumberGV, Me.QtyInHoldGV, Me.ComboQty, Me.isFamilyCombo, Me.Col_Column2, Me.Col_UnitPriceWithTDS, Me.Col_Qty, Me.Col_Column4, Me.OfferQty, Me.IsReplP1P2, Me.OfferPrice, Me.P2, Me.Col_EBT, Me.Col_CurrentQntyItem})
        Me.nformationOFOrdersGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.nformationOFOrdersGV.MultiSelect = False
        Me.nformationOFOrdersGV.ReadOnly = True
        Me.nformationOFOrdersGV.RowHeadersVisible = False
        Me.nformationOFOrdersGV.RowTemplate.Height = 35
        Me.nformationOFOrdersGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.nformationOFOrdersGV.DataSource = Me.DataTable1
        '
        'btn_OpenCash
        '
        Me.btn_OpenCash.Size = New System.Drawing.Size(90, 40)
        Me.btn_OpenCash.Text = "OpenCash"
        Me.btn_OpenCash.UseVisualStyleBackColor = True
        Me.btn_OpenCash.Name = "btn_OpenCash"
        '
        'btn_CloseAuto
        '
        Me.btn_CloseAuto.Dock = System.Windows.Forms.DockStyle.Right
        Me.btn_CloseAuto.Text = "CloseAuto"
        Me.btn_CloseAuto.UseVisualStyleBackColor = True
        Me.btn_CloseAuto.Name = "btn_CloseAuto"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(134, 4)
        Me.PictureBox1.Size = New System.Drawing.Size(125, 24)
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Name = "PictureBox1"
        '
        'btn_Alart
        '
        Me.btn_Alart.Size = New System.Drawing.Size(90, 40)
        Me.btn_Alart.Text = "Alart"
        Me.btn_Alart.UseVisualStyleBackColor = True
        Me.btn_Alart.Visible = False
        Me.btn_Alart.Name = "btn_Alart"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        '
        'groupItemPNL
        '
        Me.groupItemPNL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.groupItemPNL.Name = "groupItemPNL"
        '
        'lblInvoiceNumber
        '
        Me.lblInvoiceNumber.Location = New System.Drawing.Point(264, 60)
        Me.lblInvoiceNumber.Size = New System.Drawing.Size(125, 24)
        Me.lblInvoiceNumber.Text = "lblInvoiceNumber"
        Me.lblInvoiceNumber.Name = "lblInvoiceNumber"
        '
        'btn_PrintProfoma
        '
        Me.btn_PrintProfoma.Size = New System.Drawing.Size(90, 40)
        Me.btn_PrintProfoma.Text = "PrintProfoma"
        Me.btn_PrintProfoma.UseVisualStyleBackColor = True
        Me.btn_PrintProfoma.Name = "btn_PrintProfoma"
        '
        'cmbTypePrice
        '
        Me.cmbTypePrice.Location = New System.Drawing.Point(4, 4)
        Me.cmbTypePrice.Size = New System.Drawing.Size(125, 24)
        Me.cmbTypePrice.Name = "cmbTypePrice"
        '
        'btn_SplitTables
        '
        Me.btn_SplitTables.Size = New System.Drawing.Size(90, 40)
        Me.btn_SplitTables.Text = "SplitTables"
        Me.btn_SplitTables.UseVisualStyleBackColor = True
        Me.btn_SplitTables.Visible = False
        Me.btn_SplitTables.Name = "btn_SplitTables"
        '
        'lblP2
        '
        Me.lblP2.Location = New System.Drawing.Point(394, 60)
        Me.lblP2.Size = New System.Drawing.Size(125, 24)
        Me.lblP2.Text = "lblP2"
        Me.lblP2.Name = "lblP2"
        '
        'btn_Two
        '
        Me.btn_Two.Location = New System.Drawing.Point(56, 16)
        Me.btn_Two.Size = New System.Drawing.Size(48, 32)
        Me.btn_Two.Text = "Two"
        Me.btn_Two.UseVisualStyleBackColor = True
        Me.btn_Two.Name = "btn_Two"
        '
        'btn_Five
        '
        Me.btn_Five.Location = New System.Drawing.Point(206, 16)
        Me.btn_Five.Size = New System.Drawing.Size(48, 32)
        Me.btn_Five.Text = "Five"
        Me.btn_Five.UseVisualStyleBackColor = True
        Me.btn_Five.Name = "btn_Five"
        '
        'btn_Zero
        '
        Me.btn_Zero.Location = New System.Drawing.Point(206, 50)
        Me.btn_Zero.Size = New System.Drawing.Size(48, 32)
        Me.btn_Zero.Text = "Zero"
        Me.btn_Zero.UseVisualStyleBackColor = True
        Me.btn_Zero.Name = "btn_Zero"
        '
        'btn_Four
        '
        Me.btn_Four.Location = New System.Drawing.Point(156, 16)
        Me.btn_Four.Size = New System.Drawing.Size(48, 32)
        Me.btn_Four.Text = "Four"
        Me.btn_Four.UseVisualStyleBackColor = True
        Me.btn_Four.Name = "btn_Four"
        '
        'btn_One
        '
        Me.btn_One.Location = New System.Drawing.Point(6, 16)
        Me.btn_One.Size = New System.Drawing.Size(48, 32)
        Me.btn_One.Text = "One"
        Me.btn_One.UseVisualStyleBackColor = True
        Me.btn_One.Name = "btn_One"
        '
        'btn_Three
        '
        Me.btn_Three.Location = New System.Drawing.Point(106, 16)
        Me.btn_Three.Size = New System.Drawing.Size(48, 32)
        Me.btn_Three.Text = "Three"
        Me.btn_Three.UseVisualStyleBackColor = True
        Me.btn_Three.Name = "btn_Three"
        '
        'btn_Eight
        '
        Me.btn_Eight.Location = New System.Drawing.Point(106, 50)
        Me.btn_Eight.Size = New System.Drawing.Size(48, 32)
        Me.btn_Eight.Text = "Eight"
        Me.btn_Eight.UseVisualStyleBackColor = True
        Me.btn_Eight.Name = "btn_Eight"
        '
        'btn_Nine
        '
        Me.btn_Nine.Location = New System.Drawing.Point(156, 50)
        Me.btn_Nine.Size = New System.Drawing.Size(48, 32)
        Me.btn_Nine.Text = "Nine"
        Me.btn_Nine.UseVisualStyleBackColor = True
        Me.btn_Nine.Name = "btn_Nine"
        '
        'btn_Siven
        '
        Me.btn_Siven.Location = New System.Drawing.Point(56, 50)
        Me.btn_Siven.Size = New System.Drawing.Size(48, 32)
        Me.btn_Siven.Text = "Siven"
        Me.btn_Siven.UseVisualStyleBackColor = True
        Me.btn_Siven.Name = "btn_Siven"
        '
        'btn_Six
        '
        Me.btn_Six.Location = New System.Drawing.Point(6, 50)
        Me.btn_Six.Size = New System.Drawing.Size(48, 32)
        Me.btn_Six.Text = "Six"
        Me.btn_Six.UseVisualStyleBackColor = True
        Me.btn_Six.Name = "btn_Six"
        '
        'lbl_LastInvoiceValue
        '
        Me.lbl_LastInvoiceValue.Location = New System.Drawing.Point(4, 88)
        Me.lbl_LastInvoiceValue.Size = New System.Drawing.Size(125, 24)
        Me.lbl_LastInvoiceValue.Text = "LastInvoiceValue"
        Me.lbl_LastInvoiceValue.Name = "lbl_LastInvoiceValue"
        '
        'btn_Quarter
        '
        Me.btn_Quarter.Location = New System.Drawing.Point(56, 84)
        Me.btn_Quarter.Size = New System.Drawing.Size(48, 32)
        Me.btn_Quarter.Text = "Quarter"
        Me.btn_Quarter.UseVisualStyleBackColor = True
        Me.btn_Quarter.Name = "btn_Quarter"
        '
        'btn_HalfQuarter
        '
        Me.btn_HalfQuarter.Location = New System.Drawing.Point(106, 84)
        Me.btn_HalfQuarter.Size = New System.Drawing.Size(48, 32)
        Me.btn_HalfQuarter.Text = "HalfQuarter"
        Me.btn_HalfQuarter.UseVisualStyleBackColor = True
        Me.btn_HalfQuarter.Name = "btn_HalfQuarter"
        '
        'btn_Half
        '
        Me.btn_Half.Location = New System.Drawing.Point(6, 84)
        Me.btn_Half.Size = New System.Drawing.Size(48, 32)
        Me.btn_Half.Text = "Half"
        Me.btn_Half.UseVisualStyleBackColor = True
        Me.btn_Half.Name = "btn_Half"
        '
        'lblTime
        '
        Me.lblTime.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTime.Height = 20
        Me.lblTime.Text = "lblTime"
        Me.lblTime.Name = "lblTime"
        '
        'lblDay
        '
        Me.lblDay.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblDay.Height = 20
        Me.lblDay.Text = "lblDay"
        Me.lblDay.Name = "lblDay"
        '
        'lblDayName
        '
        Me.lblDayName.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblDayName.Height = 20
        Me.lblDayName.Text = "lblDayName"
        Me.lblDayName.Name = "lblDayName"
        '
        'LogoPanel
        '
        Me.LogoPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LogoPanel.Name = "LogoPanel"
        '
        'Panel2
        '
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Name = "Panel2"
        '
        'lblBarcode
        '
        Me.lblBarcode.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblBarcode.Height = 20
        Me.lblBarcode.Text = "lblBarcode"
        Me.lblBarcode.Name = "lblBarcode"
        '
        'tbBarCode
        '
        Me.tbBarCode.Dock = System.Windows.Forms.DockStyle.Top
        Me.tbBarCode.Name = "tbBarCode"
        '
        'btn_DeleteAll
        '
        Me.btn_DeleteAll.Location = New System.Drawing.Point(156, 84)
        Me.btn_DeleteAll.Size = New System.Drawing.Size(48, 32)
        Me.btn_DeleteAll.Text = "DeleteAll"
        Me.btn_DeleteAll.UseVisualStyleBackColor = True
        Me.btn_DeleteAll.Name = "btn_DeleteAll"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'Panel6
        '
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Name = "Panel6"
        '
        'lblTAXTOTAL
        '
        Me.lblTAXTOTAL.Location = New System.Drawing.Point(134, 4)
        Me.lblTAXTOTAL.Size = New System.Drawing.Size(125, 24)
        Me.lblTAXTOTAL.Text = "lblTAXTOTAL"
        Me.lblTAXTOTAL.Name = "lblTAXTOTAL"
        '
        'lblDISCUNTTOTAL
        '
        Me.lblDISCUNTTOTAL.Location = New System.Drawing.Point(264, 4)
        Me.lblDISCUNTTOTAL.Size = New System.Drawing.Size(125, 24)
        Me.lblDISCUNTTOTAL.Text = "lblDISCUNTTOTAL"
        Me.lblDISCUNTTOTAL.Name = "lblDISCUNTTOTAL"
        '
        'lblSERVICETOTAL
        '
        Me.lblSERVICETOTAL.Location = New System.Drawing.Point(394, 4)
        Me.lblSERVICETOTAL.Size = New System.Drawing.Size(125, 24)
        Me.lblSERVICETOTAL.Text = "lblSERVICETOTAL"
        Me.lblSERVICETOTAL.Name = "lblSERVICETOTAL"
        '
        'lblSubTotal
        '
        Me.lblSubTotal.Location = New System.Drawing.Point(134, 32)
        Me.lblSubTotal.Size = New System.Drawing.Size(125, 24)
        Me.lblSubTotal.Text = "lblSubTotal"
        Me.lblSubTotal.Name = "lblSubTotal"
        '
        'lbl_TaxTotal
        '
        Me.lbl_TaxTotal.Location = New System.Drawing.Point(264, 32)
        Me.lbl_TaxTotal.Size = New System.Drawing.Size(125, 24)
        Me.lbl_TaxTotal.Text = "TaxTotal"
        Me.lbl_TaxTotal.Name = "lbl_TaxTotal"
        '
        'lbl_SubTotal
        '
        Me.lbl_SubTotal.Location = New System.Drawing.Point(394, 32)
        Me.lbl_SubTotal.Size = New System.Drawing.Size(125, 24)
        Me.lbl_SubTotal.Text = "SubTotal"
        Me.lbl_SubTotal.Name = "lbl_SubTotal"
        '
        'pnlTotal
        '
        Me.pnlTotal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTotal.Name = "pnlTotal"
        '
        'mnsCash
        '
        Me.mnsCash.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.mnsCash.Name = "mnsCash"
        '
        'btn_Total
        '
        Me.btn_Total.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn_Total.Text = "Total"
        Me.btn_Total.UseVisualStyleBackColor = True
        Me.btn_Total.Name = "btn_Total"
        '
        'Panel3
        '
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Name = "Panel3"
        '
        'lbl_Change
        '
        Me.lbl_Change.Location = New System.Drawing.Point(4, 60)
        Me.lbl_Change.Size = New System.Drawing.Size(125, 24)
        Me.lbl_Change.Text = "Change"
        Me.lbl_Change.Name = "lbl_Change"
        '
        'lbl_ChangeValue
        '
        Me.lbl_ChangeValue.Location = New System.Drawing.Point(134, 60)
        Me.lbl_ChangeValue.Size = New System.Drawing.Size(125, 24)
        Me.lbl_ChangeValue.Text = "ChangeValue"
        Me.lbl_ChangeValue.Name = "lbl_ChangeValue"
        '
        'Panel5
        '
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Name = "Panel5"
        '
        'Button8
        '
        Me.Button8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button8.Text = "Button8"
        Me.Button8.UseVisualStyleBackColor = True
        Me.Button8.Name = "Button8"
        '
        'btn_Flavors
        '
        Me.btn_Flavors.Size = New System.Drawing.Size(90, 40)
        Me.btn_Flavors.Text = "Flavors"
        Me.btn_Flavors.UseVisualStyleBackColor = True
        Me.btn_Flavors.Name = "btn_Flavors"
        '
        'btn_Hold
        '
        Me.btn_Hold.Size = New System.Drawing.Size(90, 40)
        Me.btn_Hold.Text = "Hold"
        Me.btn_Hold.UseVisualStyleBackColor = True
        Me.btn_Hold.Name = "btn_Hold"
        '
        'itemOfGroupPNL
        '
        Me.itemOfGroupPNL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.itemOfGroupPNL.Name = "itemOfGroupPNL"
        '
        'timerDate
        '
        Me.timerDate.Enabled = True
        Me.timerDate.Interval = 60000
        '
        'tmsPayment
        '
        Me.tmsPayment.Text = "Cash"
        Me.tmsPayment.Name = "tmsPayment"
        '
        'tmsCash
        '
        Me.tmsCash.Text = "tmsCash"
        Me.tmsCash.Name = "tmsCash"
        '
        'tmsChange
        '
        Me.tmsChange.Text = "Cash"
        Me.tmsChange.Name = "tmsChange"
        '
        'tmsVisa
        '
        Me.tmsVisa.Text = "tmsVisa"
        Me.tmsVisa.Name = "tmsVisa"
        '
        'tmsCheque
        '
        Me.tmsCheque.Text = "tmsCheque"
        Me.tmsCheque.Name = "tmsCheque"
        '
        'tmsGift
        '
        Me.tmsGift.Text = "tmsGift"
        Me.tmsGift.Name = "tmsGift"
        '
        'tmsVisaCard
        '
        Me.tmsVisaCard.Text = "tmsVisaCard"
        Me.tmsVisaCard.Name = "tmsVisaCard"
        '
        'tmsMaster
        '
        Me.tmsMaster.Text = "tmsMaster"
        Me.tmsMaster.Name = "tmsMaster"
        '
        'tmsCredit
        '
        Me.tmsCredit.Text = "tmsCredit"
        Me.tmsCredit.Name = "tmsCredit"
        '
        'btn_Services
        '
        Me.btn_Services.Location = New System.Drawing.Point(4, 4)
        Me.btn_Services.Size = New System.Drawing.Size(125, 24)
        Me.btn_Services.Text = "Services"
        Me.btn_Services.UseVisualStyleBackColor = True
        Me.btn_Services.Name = "btn_Services"
        '
        'btn_Discount
        '
        Me.btn_Discount.Location = New System.Drawing.Point(4, 32)
        Me.btn_Discount.Size = New System.Drawing.Size(125, 24)
        Me.btn_Discount.Text = "Discount"
        Me.btn_Discount.UseVisualStyleBackColor = True
        Me.btn_Discount.Name = "btn_Discount"
        '
        'btn_SearchAboutItemByName
        '
        Me.btn_SearchAboutItemByName.Size = New System.Drawing.Size(90, 40)
        Me.btn_SearchAboutItemByName.Text = "SearchAboutItemByName"
        Me.btn_SearchAboutItemByName.UseVisualStyleBackColor = True
        Me.btn_SearchAboutItemByName.Name = "btn_SearchAboutItemByName"
        '
        'Btn_Customer
        '
        Me.Btn_Customer.Size = New System.Drawing.Size(90, 40)
        Me.Btn_Customer.Text = "Customer"
        Me.Btn_Customer.UseVisualStyleBackColor = True
        Me.Btn_Customer.Name = "Btn_Customer"
        '
        'btn_PrintLastInvoice
        '
        Me.btn_PrintLastInvoice.Size = New System.Drawing.Size(90, 40)
        Me.btn_PrintLastInvoice.Text = "PrintLastInvoice"
        Me.btn_PrintLastInvoice.UseVisualStyleBackColor = True
        Me.btn_PrintLastInvoice.Name = "btn_PrintLastInvoice"
        '
        'cmbCashier
        '
        Me.cmbCashier.Location = New System.Drawing.Point(264, 4)
        Me.cmbCashier.Size = New System.Drawing.Size(125, 24)
        Me.cmbCashier.Name = "cmbCashier"
        '
        'lblQtyInBuffer
        '
        Me.lblQtyInBuffer.Location = New System.Drawing.Point(134, 88)
        Me.lblQtyInBuffer.Size = New System.Drawing.Size(125, 24)
        Me.lblQtyInBuffer.Text = "lblQtyInBuffer"
        Me.lblQtyInBuffer.Name = "lblQtyInBuffer"
        '
        'btn_Back
        '
        Me.btn_Back.Location = New System.Drawing.Point(206, 84)
        Me.btn_Back.Size = New System.Drawing.Size(48, 32)
        Me.btn_Back.Text = "Back"
        Me.btn_Back.UseVisualStyleBackColor = True
        Me.btn_Back.Name = "btn_Back"
        '
        'btn_Settings
        '
        Me.btn_Settings.Size = New System.Drawing.Size(90, 40)
        Me.btn_Settings.Text = "Settings"
        Me.btn_Settings.UseVisualStyleBackColor = True
        Me.btn_Settings.Name = "btn_Settings"
        '
        'lblCountOfItems
        '
        Me.lblCountOfItems.Location = New System.Drawing.Point(264, 88)
        Me.lblCountOfItems.Size = New System.Drawing.Size(125, 24)
        Me.lblCountOfItems.Text = "lblCountOfItems"
        Me.lblCountOfItems.Name = "lblCountOfItems"
        '
        'lblNoOfItems
        '
        Me.lblNoOfItems.Location = New System.Drawing.Point(394, 88)
        Me.lblNoOfItems.Size = New System.Drawing.Size(125, 24)
        Me.lblNoOfItems.Text = "lblNoOfItems"
        Me.lblNoOfItems.Name = "lblNoOfItems"
        '
        'lbl_PointCount
        '
        Me.lbl_PointCount.Location = New System.Drawing.Point(4, 116)
        Me.lbl_PointCount.Size = New System.Drawing.Size(125, 24)
        Me.lbl_PointCount.Text = "PointCount"
        Me.lbl_PointCount.Name = "lbl_PointCount"
        '
        'lbl_ItemCount
        '
        Me.lbl_ItemCount.Location = New System.Drawing.Point(134, 116)
        Me.lbl_ItemCount.Size = New System.Drawing.Size(125, 24)
        Me.lbl_ItemCount.Text = "ItemCount"
        Me.lbl_ItemCount.Name = "lbl_ItemCount"
        '
        'flag
        '
        Me.flag.Location = New System.Drawing.Point(394, 4)
        Me.flag.Size = New System.Drawing.Size(125, 24)
        Me.flag.Text = "flag"
        Me.flag.Name = "flag"
        '
        'PhoneNO
        '
        Me.PhoneNO.Location = New System.Drawing.Point(4, 32)
        Me.PhoneNO.Size = New System.Drawing.Size(125, 24)
        Me.PhoneNO.Name = "PhoneNO"
        '
        'CallChBox
        '
        Me.CallChBox.Location = New System.Drawing.Point(134, 32)
        Me.CallChBox.Size = New System.Drawing.Size(125, 24)
        Me.CallChBox.Text = "CallChBox"
        Me.CallChBox.Name = "CallChBox"
        '
        'txtCuPhone
        '
        Me.txtCuPhone.Location = New System.Drawing.Point(264, 32)
        Me.txtCuPhone.Size = New System.Drawing.Size(125, 24)
        Me.txtCuPhone.Name = "txtCuPhone"
        '
        'TimerPhone
        '
        '
        'CmbSelesMan
        '
        Me.CmbSelesMan.Location = New System.Drawing.Point(394, 32)
        Me.CmbSelesMan.Size = New System.Drawing.Size(125, 24)
        Me.CmbSelesMan.Name = "CmbSelesMan"
        '
        'btn_Serial
        '
        Me.btn_Serial.Size = New System.Drawing.Size(90, 40)
        Me.btn_Serial.Text = "Serial"
        Me.btn_Serial.UseVisualStyleBackColor = True
        Me.btn_Serial.Name = "btn_Serial"
        '
        'cmdCustumerName
        '
        Me.cmdCustumerName.Location = New System.Drawing.Point(4, 60)
        Me.cmdCustumerName.Size = New System.Drawing.Size(125, 24)
        Me.cmdCustumerName.Name = "cmdCustumerName"
        '
        'tbTraveledDistance
        '
        Me.tbTraveledDistance.Location = New System.Drawing.Point(134, 60)
        Me.tbTraveledDistance.Size = New System.Drawing.Size(125, 24)
        Me.tbTraveledDistance.Name = "tbTraveledDistance"
        '
        'lbl_TraveledDistance
        '
        Me.lbl_TraveledDistance.Location = New System.Drawing.Point(264, 116)
        Me.lbl_TraveledDistance.Size = New System.Drawing.Size(125, 24)
        Me.lbl_TraveledDistance.Text = "TraveledDistance"
        Me.lbl_TraveledDistance.Name = "lbl_TraveledDistance"
        '
        'tbCurrentOdometer
        '
        Me.tbCurrentOdometer.Location = New System.Drawing.Point(264, 60)
        Me.tbCurrentOdometer.Size = New System.Drawing.Size(125, 24)
        Me.tbCurrentOdometer.Name = "tbCurrentOdometer"
        '
        'lbl_CurrentOdometer
        '
        Me.lbl_CurrentOdometer.Location = New System.Drawing.Point(394, 116)
        Me.lbl_CurrentOdometer.Size = New System.Drawing.Size(125, 24)
        Me.lbl_CurrentOdometer.Text = "CurrentOdometer"
        Me.lbl_CurrentOdometer.Name = "lbl_CurrentOdometer"
        '
        'tbLastOdometer
        '
        Me.tbLastOdometer.Location = New System.Drawing.Point(394, 60)
        Me.tbLastOdometer.Size = New System.Drawing.Size(125, 24)
        Me.tbLastOdometer.Name = "tbLastOdometer"
        '
        'lbl_LastOdometer
        '
        Me.lbl_LastOdometer.Location = New System.Drawing.Point(4, 144)
        Me.lbl_LastOdometer.Size = New System.Drawing.Size(125, 24)
        Me.lbl_LastOdometer.Text = "LastOdometer"
        Me.lbl_LastOdometer.Name = "lbl_LastOdometer"
        '
        'CB_SelectAll
        '
        Me.CB_SelectAll.Location = New System.Drawing.Point(4, 88)
        Me.CB_SelectAll.Size = New System.Drawing.Size(125, 24)
        Me.CB_SelectAll.Text = "SelectAll"
        Me.CB_SelectAll.Name = "CB_SelectAll"
        '
        'ddl_Tax
        '
        Me.ddl_Tax.Location = New System.Drawing.Point(134, 88)
        Me.ddl_Tax.Size = New System.Drawing.Size(125, 24)
        Me.ddl_Tax.Name = "ddl_Tax"
        '
        'txt_Addresess
        '
        Me.txt_Addresess.Location = New System.Drawing.Point(264, 88)
        Me.txt_Addresess.Size = New System.Drawing.Size(125, 24)
        Me.txt_Addresess.Name = "txt_Addresess"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Text = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Text = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Text = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Text = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        '
        'Txt_PhoneNo
        '
        Me.Txt_PhoneNo.Location = New System.Drawing.Point(394, 88)
        Me.Txt_PhoneNo.Size = New System.Drawing.Size(125, 24)
        Me.Txt_PhoneNo.Name = "Txt_PhoneNo"
        '
        'cmbStore
        '
        Me.cmbStore.Location = New System.Drawing.Point(4, 116)
        Me.cmbStore.Size = New System.Drawing.Size(125, 24)
        Me.cmbStore.Name = "cmbStore"
        '
        'ItemTimer
        '
        '
        'ScrollTimer
        '
        '
        'lbl_transServer
        '
        Me.lbl_transServer.Location = New System.Drawing.Point(134, 144)
        Me.lbl_transServer.Size = New System.Drawing.Size(125, 24)
        Me.lbl_transServer.Text = "transServer"
        Me.lbl_transServer.Name = "lbl_transServer"
        '
        'lbl_ETB
        '
        Me.lbl_ETB.Location = New System.Drawing.Point(264, 144)
        Me.lbl_ETB.Size = New System.Drawing.Size(125, 24)
        Me.lbl_ETB.Text = "ETB"
        Me.lbl_ETB.Name = "lbl_ETB"
        '
        'lbl_CountETB
        '
        Me.lbl_CountETB.Location = New System.Drawing.Point(394, 144)
        Me.lbl_CountETB.Size = New System.Drawing.Size(125, 24)
        Me.lbl_CountETB.Text = "CountETB"
        Me.lbl_CountETB.Name = "lbl_CountETB"
        '
        'lbl_totalETB
        '
        Me.lbl_totalETB.Location = New System.Drawing.Point(4, 172)
        Me.lbl_totalETB.Size = New System.Drawing.Size(125, 24)
        Me.lbl_totalETB.Text = "totalETB"
        Me.lbl_totalETB.Name = "lbl_totalETB"
        '
        'btn_HoldCallCenter
        '
        Me.btn_HoldCallCenter.Size = New System.Drawing.Size(90, 40)
        Me.btn_HoldCallCenter.Text = "HoldCallCenter"
        Me.btn_HoldCallCenter.UseVisualStyleBackColor = True
        Me.btn_HoldCallCenter.Name = "btn_HoldCallCenter"
        '
        'rtbDisplay
        '
        Me.rtbDisplay.Location = New System.Drawing.Point(134, 116)
        Me.rtbDisplay.Size = New System.Drawing.Size(125, 24)
        Me.rtbDisplay.Name = "rtbDisplay"
        '
        'TxtScale
        '
        Me.TxtScale.Location = New System.Drawing.Point(264, 116)
        Me.TxtScale.Size = New System.Drawing.Size(125, 24)
        Me.TxtScale.Name = "TxtScale"
        '
        'cmd_Branch
        '
        Me.cmd_Branch.Location = New System.Drawing.Point(394, 116)
        Me.cmd_Branch.Size = New System.Drawing.Size(125, 24)
        Me.cmd_Branch.Name = "cmd_Branch"
        '
        'CB_BranchBB
        '
        Me.CB_BranchBB.Location = New System.Drawing.Point(4, 144)
        Me.CB_BranchBB.Size = New System.Drawing.Size(125, 24)
        Me.CB_BranchBB.Text = "BranchBB"
        Me.CB_BranchBB.Name = "CB_BranchBB"
        '
        'btnLastCall
        '
        Me.btnLastCall.Size = New System.Drawing.Size(90, 40)
        Me.btnLastCall.Text = "btnLastCall"
        Me.btnLastCall.UseVisualStyleBackColor = True
        Me.btnLastCall.Name = "btnLastCall"
        '
        'btn_KeyBoard1
        '
        Me.btn_KeyBoard1.Size = New System.Drawing.Size(90, 40)
        Me.btn_KeyBoard1.Text = "KeyBoard1"
        Me.btn_KeyBoard1.UseVisualStyleBackColor = True
        Me.btn_KeyBoard1.Name = "btn_KeyBoard1"
        '
        'GroupBox1
        '
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Right
        Me.GroupBox1.Name = "GroupBox1"
        '
        'Column3
        '
        Me.Column3.HeaderText = ""
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        '
        'Col_Column1
        '
        Me.Col_Column1.DataPropertyName = "ItemName"
        Me.Col_Column1.HeaderText = "Item"
        Me.Col_Column1.Name = "Col_Column1"
        Me.Col_Column1.ReadOnly = True
        Me.Col_Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Col_Column2
        '
        Me.Col_Column2.DataPropertyName = "SalePrice"
        Me.Col_Column2.HeaderText = "Price"
        Me.Col_Column2.Name = "Col_Column2"
        Me.Col_Column2.ReadOnly = True
        Me.Col_Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Col_UnitPriceWithTDS
        '
        Me.Col_UnitPriceWithTDS.DataPropertyName = "UnitPriceWithTDS"
        Me.Col_UnitPriceWithTDS.HeaderText = "Price"
        Me.Col_UnitPriceWithTDS.Name = "Col_UnitPriceWithTDS"
        Me.Col_UnitPriceWithTDS.ReadOnly = True
        Me.Col_UnitPriceWithTDS.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Col_UnitPriceWithTDS.Visible = False
        '
        'Col_Qty
        '
        Me.Col_Qty.DataPropertyName = "Quantity"
        Me.Col_Qty.HeaderText = "Qty"
        Me.Col_Qty.Name = "Col_Qty"
        Me.Col_Qty.ReadOnly = True
        Me.Col_Qty.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Col_Column4
        '
        Me.Col_Column4.DataPropertyName = "TotalPrice"
        Me.Col_Column4.HeaderText = "Total"
        Me.Col_Column4.Name = "Col_Column4"
        Me.Col_Column4.ReadOnly = True
        Me.Col_Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Col_CurrentQntyItem
        '
        Me.Col_CurrentQntyItem.DataPropertyName = "P_Current_Qnty"
        Me.Col_CurrentQntyItem.HeaderText = "CurrentQntyItem"
        Me.Col_CurrentQntyItem.Name = "Col_CurrentQntyItem"
        Me.Col_CurrentQntyItem.ReadOnly = True
        Me.Col_CurrentQntyItem.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Col_CurrentQntyItem.Visible = False
        '
        'Col_EBT
        '
        Me.Col_EBT.DataPropertyName = "EBT"
        Me.Col_EBT.HeaderText = "EBT"
        Me.Col_EBT.Name = "Col_EBT"
        Me.Col_EBT.ReadOnly = True
        Me.Col_EBT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Col_EBT.Visible = False
        '
        'IsReplP1P2
        '
        Me.IsReplP1P2.DataPropertyName = "IsReplP1P2"
        Me.IsReplP1P2.HeaderText = "IsReplP1P2"
        Me.IsReplP1P2.Name = "IsReplP1P2"
        Me.IsReplP1P2.ReadOnly = True
        Me.IsReplP1P2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.IsReplP1P2.Visible = False
        '
        'OfferQty
        '
        Me.OfferQty.DataPropertyName = "OfferQty"
        Me.OfferQty.HeaderText = "OfferQty"
        Me.OfferQty.Name = "OfferQty"
        Me.OfferQty.ReadOnly = True
        Me.OfferQty.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.OfferQty.Visible = False
        '
        'OfferPrice
        '
        Me.OfferPrice.DataPropertyName = "OfferPrice"
        Me.OfferPrice.HeaderText = "OfferPrice"
        Me.OfferPrice.Name = "OfferPrice"
        Me.OfferPrice.ReadOnly = True
        Me.OfferPrice.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.OfferPrice.Visible = False
        '
        'P2
        '
        Me.P2.DataPropertyName = "P2"
        Me.P2.HeaderText = "P2"
        Me.P2.Name = "P2"
        Me.P2.ReadOnly = True
        Me.P2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.P2.Visible = False
        '
        'isFamilyCombo
        '
        Me.isFamilyCombo.DataPropertyName = "isFamilyCombo"
        Me.isFamilyCombo.HeaderText = "isFamilyCombo"
        Me.isFamilyCombo.Name = "isFamilyCombo"
        Me.isFamilyCombo.ReadOnly = True
        Me.isFamilyCombo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.isFamilyCombo.Visible = False
        '
        'ComboQty
        '
        Me.ComboQty.DataPropertyName = "ComboQty"
        Me.ComboQty.HeaderText = "ComboQty"
        Me.ComboQty.Name = "ComboQty"
        Me.ComboQty.ReadOnly = True
        Me.ComboQty.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ComboQty.Visible = False
        '
        'G_IDGV
        '
        Me.G_IDGV.DataPropertyName = "G_ID"
        Me.G_IDGV.HeaderText = "IDGV"
        Me.G_IDGV.Name = "G_IDGV"
        Me.G_IDGV.ReadOnly = True
        Me.G_IDGV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.G_IDGV.Visible = False
        '
        'ServicesVGV
        '
        Me.ServicesVGV.DataPropertyName = "ServicesV"
        Me.ServicesVGV.HeaderText = "ServicesVGV"
        Me.ServicesVGV.Name = "ServicesVGV"
        Me.ServicesVGV.ReadOnly = True
        Me.ServicesVGV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ServicesVGV.Visible = False
        '
        'ServicesGV
        '
        Me.ServicesGV.DataPropertyName = "Services"
        Me.ServicesGV.HeaderText = "ServicesGV"
        Me.ServicesGV.Name = "ServicesGV"
        Me.ServicesGV.ReadOnly = True
        Me.ServicesGV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ServicesGV.Visible = False
        '
        'P_IDGV
        '
        Me.P_IDGV.DataPropertyName = "P_ID"
        Me.P_IDGV.HeaderText = "IDGV"
        Me.P_IDGV.Name = "P_IDGV"
        Me.P_IDGV.ReadOnly = True
        Me.P_IDGV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.P_IDGV.Visible = False
        '
        'DiscountGV
        '
        Me.DiscountGV.DataPropertyName = "Discount"
        Me.DiscountGV.HeaderText = "DiscountGV"
        Me.DiscountGV.Name = "DiscountGV"
        Me.DiscountGV.ReadOnly = True
        Me.DiscountGV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DiscountGV.Visible = False
        '
        'Price_TypeGV
        '
        Me.Price_TypeGV.DataPropertyName = "Price_Type"
        Me.Price_TypeGV.HeaderText = "TypeGV"
        Me.Price_TypeGV.Name = "Price_TypeGV"
        Me.Price_TypeGV.ReadOnly = True
        Me.Price_TypeGV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Price_TypeGV.Visible = False
        '
        'P_CostGV
        '
        Me.P_CostGV.DataPropertyName = "P_Cost"
        Me.P_CostGV.HeaderText = "CostGV"
        Me.P_CostGV.Name = "P_CostGV"
        Me.P_CostGV.ReadOnly = True
        Me.P_CostGV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.P_CostGV.Visible = False
        '
        'Unit_NoGV
        '
        Me.Unit_NoGV.DataPropertyName = "Unit_No"
        Me.Unit_NoGV.HeaderText = "NoGV"
        Me.Unit_NoGV.Name = "Unit_NoGV"
        Me.Unit_NoGV.ReadOnly = True
        Me.Unit_NoGV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Unit_NoGV.Visible = False
        '
        'NumberOfPrintGV
        '
        Me.NumberOfPrintGV.DataPropertyName = "NumberOfPrint"
        Me.NumberOfPrintGV.HeaderText = "NumberOfPrintGV"
        Me.NumberOfPrintGV.Name = "NumberOfPrintGV"
        Me.NumberOfPrintGV.ReadOnly = True
        Me.NumberOfPrintGV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.NumberOfPrintGV.Visible = False
        '
        'OldHoldNumberGV
        '
        Me.OldHoldNumberGV.DataPropertyName = "OldHoldNumber"
        Me.OldHoldNumberGV.HeaderText = "OldHoldNumberGV"
        Me.OldHoldNumberGV.Name = "OldHoldNumberGV"
        Me.OldHoldNumberGV.ReadOnly = True
        Me.OldHoldNumberGV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.OldHoldNumberGV.Visible = False
        '
        'QtyInHoldGV
        '
        Me.QtyInHoldGV.DataPropertyName = "QtyInHold"
        Me.QtyInHoldGV.HeaderText = "QtyInHoldGV"
        Me.QtyInHoldGV.Name = "QtyInHoldGV"
        Me.QtyInHoldGV.ReadOnly = True
        Me.QtyInHoldGV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.QtyInHoldGV.Visible = False
        '
        'index
        '
        Me.index.DataPropertyName = "IndexRow"
        Me.index.HeaderText = "index"
        Me.index.Name = "index"
        Me.index.ReadOnly = True
        Me.index.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.index.Visible = False
        '
        'TaxValues
        '
        Me.TaxValues.DataPropertyName = "TaxV"
        Me.TaxValues.HeaderText = "TaxValues"
        Me.TaxValues.Name = "TaxValues"
        Me.TaxValues.ReadOnly = True
        Me.TaxValues.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TaxValues.Visible = False
        '
        'TaxGV
        '
        Me.TaxGV.DataPropertyName = "Tax"
        Me.TaxGV.HeaderText = "TaxGV"
        Me.TaxGV.Name = "TaxGV"
        Me.TaxGV.ReadOnly = True
        Me.TaxGV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TaxGV.Visible = False
        '
        'DiscountVGV
        '
        Me.DiscountVGV.DataPropertyName = "DiscountV"
        Me.DiscountVGV.HeaderText = "DiscountVGV"
        Me.DiscountVGV.Name = "DiscountVGV"
        Me.DiscountVGV.ReadOnly = True
        Me.DiscountVGV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DiscountVGV.Visible = False
        '
        'Barcodee
        '
        Me.Barcodee.DataPropertyName = "Barcode"
        Me.Barcodee.HeaderText = "Barcodee"
        Me.Barcodee.Name = "Barcodee"
        Me.Barcodee.ReadOnly = True
        Me.Barcodee.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Barcodee.Visible = False
        '
        'dtsAllTable
        '
        Me.dtsAllTable.DataSetName = "NewDataSet"
        Me.dtsAllTable.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.ItemName, Me.Barcode, Me.IndexRow, Me.DataColumn1, Me.DiscountV, Me.TaxV, Me.ServicesV, Me.Services, Me.Discount, Me.P_ID, Me.G_ID, Me.Price_Type, Me.Unit_No, Me.P_Cost, Me.NumberOfPrint, Me.OldHoldNumber, Me.QtyInHold, Me.DataColumn2, Me.DataColumn3, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7, Me.DataColumn8, Me.DataColumn9, Me.DataColumn10, Me.DataColumn11, Me.DataColumn12, Me.DataColumn13, Me.P_Current_Qnty})
        Me.DataTable1.TableName = "SaleItems"
        Me.dsInformastionserial2.DataSetName = "NewDataSet"
        Me.dsInformastionserial2.Tables.AddRange(New System.Data.DataTable() {Me.DataTable2})
        Me.DataTable2.Columns.AddRange(New System.Data.DataColumn() {Me.SerialNumberID, Me.ProdactID, Me.Tran})
        Me.DataTable2.TableName = "SerialNumbers"
        Me.dtSaleItems.TableName = "dtSaleItems"
        Me.ItemName.ColumnName = "ItemName"
        Me.Barcode.ColumnName = "Barcode"
        Me.IndexRow.ColumnName = "IndexRow"
        Me.IndexRow.DataType = GetType(Integer)
        Me.DataColumn1.ColumnName = "Tax"
        Me.DataColumn1.DataType = GetType(Double)
        Me.DiscountV.ColumnName = "DiscountV"
        Me.DiscountV.DataType = GetType(Double)
        Me.TaxV.ColumnName = "TaxV"
        Me.TaxV.DataType = GetType(Double)
        Me.ServicesV.ColumnName = "ServicesV"
        Me.ServicesV.DataType = GetType(Double)
        Me.Services.ColumnName = "Services"
        Me.Discount.ColumnName = "Discount"
        Me.P_ID.ColumnName = "P_ID"
        Me.G_ID.ColumnName = "G_ID"
        Me.Price_Type.ColumnName = "Price_Type"
        Me.Price_Type.DataType = GetType(Integer)
        Me.Unit_No.ColumnName = "Unit_No"
        Me.Unit_No.DataType = GetType(Integer)
        Me.P_Cost.ColumnName = "P_Cost"
        Me.P_Cost.DataType = GetType(Double)
        Me.NumberOfPrint.ColumnName = "NumberOfPrint"
        Me.NumberOfPrint.DataType = GetType(Short)
        Me.OldHoldNumber.ColumnName = "OldHoldNumber"
        Me.OldHoldNumber.DataType = GetType(Integer)
        Me.QtyInHold.ColumnName = "QtyInHold"
        Me.QtyInHold.DataType = GetType(Double)
        Me.DataColumn2.ColumnName = "ComboQty"
        Me.DataColumn2.DataType = GetType(Double)
        Me.DataColumn3.ColumnName = "isFamilyCombo"
        Me.DataColumn3.DataType = GetType(Boolean)
        Me.DataColumn5.ColumnName = "SalePrice"
        Me.DataColumn5.DataType = GetType(Double)
        Me.DataColumn6.ColumnName = "UnitPriceWithTDS"
        Me.DataColumn6.DataType = GetType(Double)
        Me.DataColumn7.ColumnName = "Quantity"
        Me.DataColumn7.DataType = GetType(Double)
        Me.DataColumn8.ColumnName = "TotalPrice"
        Me.DataColumn8.DataType = GetType(Double)
        Me.DataColumn9.ColumnName = "IsReplP1P2"
        Me.DataColumn9.DataType = GetType(Boolean)
        Me.DataColumn9.AllowDBNull = False
        Me.DataColumn9.DefaultValue = False
        Me.DataColumn10.ColumnName = "OfferQty"
        Me.DataColumn10.DataType = GetType(Double)
        Me.DataColumn11.ColumnName = "OfferPrice"
        Me.DataColumn11.DataType = GetType(Double)
        Me.DataColumn12.ColumnName = "P2"
        Me.DataColumn12.DataType = GetType(Double)
        Me.DataColumn13.ColumnName = "EBT"
        Me.DataColumn13.DataType = GetType(Boolean)
        Me.P_Current_Qnty.ColumnName = "P_Current_Qnty"
        Me.SerialNumberID.ColumnName = "SerialNumberID"
        Me.ProdactID.ColumnName = "ProdactID"
        Me.Tran.ColumnName = "Tran"
        Me.Tran.DataType = GetType(Boolean)
        Me.DataColumn4.ColumnName = "UnitPriceWithTDS"
        Me.TotalPrice.ColumnName = "TotalPrice"
        Me.TotalPrice.DataType = GetType(Double)
        Me.Quantity.ColumnName = "Quantity"
        Me.Quantity.DataType = GetType(Double)
        Me.SalePrice.ColumnName = "SalePrice"
        Me.SalePrice.DataType = GetType(Double)
        Me.DataColumn14.ColumnName = "DataColumn14"
        Me.DataColumn15.ColumnName = "DataColumn15"
        Me.DataColumn16.ColumnName = "DataColumn16"
        Me.DataColumn17.ColumnName = "DataColumn17"
        Me.DataColumn18.ColumnName = "DataColumn18"
        Me.DataColumn19.ColumnName = "DataColumn19"
        Me.DataColumn20.ColumnName = "DataColumn20"
        Me.DataColumn21.ColumnName = "DataColumn21"
        Me.DataColumn22.ColumnName = "DataColumn22"
        Me.DataColumn23.ColumnName = "DataColumn23"
        Me.DataColumn24.ColumnName = "DataColumn24"
        Me.DataColumn25.ColumnName = "DataColumn25"
        Me.DataColumn26.ColumnName = "DataColumn26"
        Me.DataColumn27.ColumnName = "DataColumn27"
        Me.DataColumn28.ColumnName = "DataColumn28"
        Me.DataColumn29.ColumnName = "DataColumn29"
        Me.DataColumn30.ColumnName = "DataColumn30"
        Me.DataColumn31.ColumnName = "DataColumn31"
        Me.DataColumn32.ColumnName = "DataColumn32"
        Me.DataColumn33.ColumnName = "DataColumn33"
        Me.DataColumn34.ColumnName = "DataColumn34"
        Me.DataColumn35.ColumnName = "DataColumn35"
        Me.DataColumn36.ColumnName = "DataColumn36"
        Me.DataColumn37.ColumnName = "DataColumn37"
        Me.DataColumn38.ColumnName = "DataColumn38"
        Me.DataColumn39.ColumnName = "DataColumn39"
        '
        'frmFrontOffice
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1024, 740)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.mnsCash
        Me.Name = "frmFrontOffice"
        Me.Text = "frmFrontOffice"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nformationOFOrdersGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtsAllTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsInformastionserial2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtSaleItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnsCash.ResumeLayout(False)
        Me.mnsCash.PerformLayout()
        Me.itemOfGroupPNL.ResumeLayout(False)
        Me.itemOfGroupPNL.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.LogoPanel.ResumeLayout(False)
        Me.LogoPanel.PerformLayout()
        Me.pnlTotal.ResumeLayout(False)
        Me.pnlTotal.PerformLayout()
        Me.groupItemPNL.ResumeLayout(False)
        Me.groupItemPNL.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents NumberOfPrint As System.Data.DataColumn
    Friend WithEvents OldHoldNumber As System.Data.DataColumn
    Friend WithEvents QtyInHold As System.Data.DataColumn
    Friend WithEvents btn_OpenCash As System.Windows.Forms.Button
    Friend WithEvents btn_CloseAuto As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btn_Alart As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Public WithEvents groupItemPNL As System.Windows.Forms.Panel
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents TotalPrice As System.Data.DataColumn
    Friend WithEvents Quantity As System.Data.DataColumn
    Friend WithEvents SalePrice As System.Data.DataColumn
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents DataColumn7 As System.Data.DataColumn
    Friend WithEvents DataColumn8 As System.Data.DataColumn
    Friend WithEvents lblInvoiceNumber As System.Windows.Forms.Label
    Friend WithEvents btn_PrintProfoma As System.Windows.Forms.Button
    Friend WithEvents cmbTypePrice As System.Windows.Forms.ComboBox
    Friend WithEvents btn_SplitTables As System.Windows.Forms.Button
    Friend WithEvents DataColumn9 As System.Data.DataColumn
    Friend WithEvents DataColumn10 As System.Data.DataColumn
    Friend WithEvents lblP2 As System.Windows.Forms.Label
    Friend WithEvents dtsAllTable As System.Data.DataSet
    Friend WithEvents DataTable1 As System.Data.DataTable
    Friend WithEvents DataColumn11 As System.Data.DataColumn
    Friend WithEvents DataColumn12 As System.Data.DataColumn
    Friend WithEvents DataColumn13 As System.Data.DataColumn
    Friend WithEvents P_Current_Qnty As System.Data.DataColumn
    Friend WithEvents DataColumn14 As System.Data.DataColumn
    Friend WithEvents DataColumn15 As System.Data.DataColumn
    Friend WithEvents DataColumn16 As System.Data.DataColumn
    Friend WithEvents DataColumn17 As System.Data.DataColumn
    Friend WithEvents DataColumn18 As System.Data.DataColumn
    Friend WithEvents DataColumn19 As System.Data.DataColumn
    Friend WithEvents DataColumn20 As System.Data.DataColumn
    Friend WithEvents DataColumn21 As System.Data.DataColumn
    Friend WithEvents DataColumn22 As System.Data.DataColumn
    Friend WithEvents DataColumn23 As System.Data.DataColumn
    Friend WithEvents DataColumn24 As System.Data.DataColumn
    Friend WithEvents DataColumn25 As System.Data.DataColumn
    Friend WithEvents DataColumn26 As System.Data.DataColumn
    Friend WithEvents DataColumn27 As System.Data.DataColumn
    Friend WithEvents DataColumn28 As System.Data.DataColumn
    Friend WithEvents DataColumn29 As System.Data.DataColumn
    Friend WithEvents DataColumn30 As System.Data.DataColumn
    Friend WithEvents DataColumn31 As System.Data.DataColumn
    Friend WithEvents DataColumn32 As System.Data.DataColumn
    Friend WithEvents DataColumn33 As System.Data.DataColumn
    Friend WithEvents DataColumn34 As System.Data.DataColumn
    Friend WithEvents DataColumn35 As System.Data.DataColumn
    Friend WithEvents DataColumn36 As System.Data.DataColumn
    Friend WithEvents DataColumn37 As System.Data.DataColumn
    Friend WithEvents btn_Two As System.Windows.Forms.Button
    Friend WithEvents btn_Five As System.Windows.Forms.Button
    Friend WithEvents btn_Zero As System.Windows.Forms.Button
    Friend WithEvents btn_Four As System.Windows.Forms.Button
    Friend WithEvents btn_One As System.Windows.Forms.Button
    Friend WithEvents btn_Three As System.Windows.Forms.Button
    Friend WithEvents btn_Eight As System.Windows.Forms.Button
    Friend WithEvents btn_Nine As System.Windows.Forms.Button
    Friend WithEvents btn_Siven As System.Windows.Forms.Button
    Friend WithEvents btn_Six As System.Windows.Forms.Button
    Friend WithEvents lbl_LastInvoiceValue As System.Windows.Forms.Label
    Friend WithEvents btn_Quarter As System.Windows.Forms.Button
    Friend WithEvents btn_HalfQuarter As System.Windows.Forms.Button
    Friend WithEvents btn_Half As System.Windows.Forms.Button
End Class
