Partial Class frm_salesreportmaker
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_salesreportmaker))
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewTextBoxColumn15.DataPropertyName = "Sell_Price"
        resources.ApplyResources(DataGridViewTextBoxColumn15, "DataGridViewTextBoxColumn15")
        DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        DataGridViewTextBoxColumn15.ReadOnly = True
        DataGridViewTextBoxColumn17.DataPropertyName = "Unit_Price"
        resources.ApplyResources(DataGridViewTextBoxColumn17, "DataGridViewTextBoxColumn17")
        DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        DataGridViewTextBoxColumn17.ReadOnly = True
        DataGridViewTextBoxColumn18.DataPropertyName = "Tax_Per"
        resources.ApplyResources(DataGridViewTextBoxColumn18, "DataGridViewTextBoxColumn18")
        DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        DataGridViewTextBoxColumn18.ReadOnly = True
        DataGridViewTextBoxColumn19.DataPropertyName = "Service_Per"
        DataGridViewCellStyle40.Format = "N2"
        DataGridViewCellStyle40.NullValue = Nothing
        DataGridViewTextBoxColumn19.DefaultCellStyle = DataGridViewCellStyle40
        resources.ApplyResources(DataGridViewTextBoxColumn19, "DataGridViewTextBoxColumn19")
        DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        DataGridViewTextBoxColumn19.ReadOnly = True
        DataGridViewTextBoxColumn20.DataPropertyName = "TotalPrice"
        DataGridViewCellStyle41.Format = "N2"
        DataGridViewCellStyle41.NullValue = Nothing
        DataGridViewTextBoxColumn20.DefaultCellStyle = DataGridViewCellStyle41
        resources.ApplyResources(DataGridViewTextBoxColumn20, "DataGridViewTextBoxColumn20")
        DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        DataGridViewTextBoxColumn20.ReadOnly = True
        DataGridViewTextBoxColumn21.DataPropertyName = "Item_Barcode"
        resources.ApplyResources(DataGridViewTextBoxColumn21, "DataGridViewTextBoxColumn21")
        DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        DataGridViewTextBoxColumn21.ReadOnly = True
        Column6.DataPropertyName = "Item_Cost"
        resources.ApplyResources(Column6, "Column6")
        Column6.Name = "Column6"
        Column6.ReadOnly = True
        serial1.DataPropertyName = "serial"
        resources.ApplyResources(serial1, "serial1")
        serial1.Name = "serial1"
        serial1.ReadOnly = True
        Column1.DataPropertyName = "Sub_Cat_ID"
        resources.ApplyResources(Column1, "Column1")
        Column1.Name = "Column1"
        Column1.ReadOnly = True
        Column2.DataPropertyName = "IndexRow"
        resources.ApplyResources(Column2, "Column2")
        Column2.Name = "Column2"
        Column2.ReadOnly = True
        Column3.DataPropertyName = "User_ID"
        resources.ApplyResources(Column3, "Column3")
        Column3.Name = "Column3"
        Column3.ReadOnly = True
        resources.ApplyResources(gvMasterStaffMeals, "gvMasterStaffMeals")
        gvMasterStaffMeals.AllowUserToAddRows = False
        gvMasterStaffMeals.AllowUserToDeleteRows = False
        gvMasterStaffMeals.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        gvMasterStaffMeals.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        gvMasterStaffMeals.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        gvMasterStaffMeals.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Col_MealsMasterNo, Col_MealsEmp, userid, Col_MealsRegDate, Col_MealsTime, Col_MealsCashier, Us})
        Me.ErrorProviderTime.SetError(gvMasterStaffMeals, resources.GetString("gvMasterStaffMeals.Error"))
        Me.ErrorProviderTime.SetIconAlignment(gvMasterStaffMeals, CType(resources.GetObject("gvMasterStaffMeals.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(gvMasterStaffMeals, CType(resources.GetObject("gvMasterStaffMeals.IconPadding"), Integer))
        gvMasterStaffMeals.Name = "gvMasterStaffMeals"
        gvMasterStaffMeals.ReadOnly = True
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle42.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle42.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle42.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle42.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle42.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle42.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        gvMasterStaffMeals.RowHeadersDefaultCellStyle = DataGridViewCellStyle42
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        gvMasterStaffMeals.RowsDefaultCellStyle = DataGridViewCellStyle43
        gvMasterStaffMeals.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Col_MealsMasterNo.DataPropertyName = "Master_No"
        resources.ApplyResources(Col_MealsMasterNo, "Col_MealsMasterNo")
        Col_MealsMasterNo.Name = "Col_MealsMasterNo"
        Col_MealsMasterNo.ReadOnly = True
        Col_MealsEmp.DataPropertyName = "User_Full_Name"
        resources.ApplyResources(Col_MealsEmp, "Col_MealsEmp")
        Col_MealsEmp.Name = "Col_MealsEmp"
        Col_MealsEmp.ReadOnly = True
        userid.DataPropertyName = "UserID"
        resources.ApplyResources(userid, "userid")
        userid.Name = "userid"
        userid.ReadOnly = True
        Col_MealsRegDate.DataPropertyName = "Sell_Date"
        resources.ApplyResources(Col_MealsRegDate, "Col_MealsRegDate")
        Col_MealsRegDate.Name = "Col_MealsRegDate"
        Col_MealsRegDate.ReadOnly = True
        Col_MealsTime.DataPropertyName = "Sell_Time"
        resources.ApplyResources(Col_MealsTime, "Col_MealsTime")
        Col_MealsTime.Name = "Col_MealsTime"
        Col_MealsTime.ReadOnly = True
        Col_MealsCashier.DataPropertyName = "User_Login_Name"
        resources.ApplyResources(Col_MealsCashier, "Col_MealsCashier")
        Col_MealsCashier.Name = "Col_MealsCashier"
        Col_MealsCashier.ReadOnly = True
        Us.DataPropertyName = "sd"
        resources.ApplyResources(Us, "Us")
        Us.Name = "Us"
        Us.ReadOnly = True
        resources.ApplyResources(cmdPointStaffMeals, "cmdPointStaffMeals")
        cmdPointStaffMeals.DisplayMember = "1"
        Me.ErrorProviderTime.SetError(cmdPointStaffMeals, resources.GetString("cmdPointStaffMeals.Error"))
        cmdPointStaffMeals.FormattingEnabled = True
        Me.ErrorProviderTime.SetIconAlignment(cmdPointStaffMeals, CType(resources.GetObject("cmdPointStaffMeals.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(cmdPointStaffMeals, CType(resources.GetObject("cmdPointStaffMeals.IconPadding"), Integer))
        cmdPointStaffMeals.Items.AddRange(New Object() {resources.GetString("cmdPointStaffMeals.Items"), resources.GetString("cmdPointStaffMeals.Items1"), resources.GetString("cmdPointStaffMeals.Items2"), resources.GetString("cmdPointStaffMeals.Items3"), resources.GetString("cmdPointStaffMeals.Items4"), resources.GetString("cmdPointStaffMeals.Items5"), resources.GetString("cmdPointStaffMeals.Items6"), resources.GetString("cmdPointStaffMeals.Items7"), resources.GetString("cmdPointStaffMeals.Items8")})
        cmdPointStaffMeals.Name = "cmdPointStaffMeals"
        cmdPointStaffMeals.ValueMember = "1"
        resources.ApplyResources(lbl_OutPointName, "lbl_OutPointName")
        Me.ErrorProviderTime.SetError(lbl_OutPointName, resources.GetString("lbl_OutPointName.Error"))
        Me.ErrorProviderTime.SetIconAlignment(lbl_OutPointName, CType(resources.GetObject("lbl_OutPointName.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(lbl_OutPointName, CType(resources.GetObject("lbl_OutPointName.IconPadding"), Integer))
        lbl_OutPointName.Name = "lbl_OutPointName"
        resources.ApplyResources(cmdUserStaffMeals, "cmdUserStaffMeals")
        Me.ErrorProviderTime.SetError(cmdUserStaffMeals, resources.GetString("cmdUserStaffMeals.Error"))
        cmdUserStaffMeals.FormattingEnabled = True
        Me.ErrorProviderTime.SetIconAlignment(cmdUserStaffMeals, CType(resources.GetObject("cmdUserStaffMeals.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(cmdUserStaffMeals, CType(resources.GetObject("cmdUserStaffMeals.IconPadding"), Integer))
        cmdUserStaffMeals.Name = "cmdUserStaffMeals"
        resources.ApplyResources(lbl_OutEmpName, "lbl_OutEmpName")
        Me.ErrorProviderTime.SetError(lbl_OutEmpName, resources.GetString("lbl_OutEmpName.Error"))
        Me.ErrorProviderTime.SetIconAlignment(lbl_OutEmpName, CType(resources.GetObject("lbl_OutEmpName.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(lbl_OutEmpName, CType(resources.GetObject("lbl_OutEmpName.IconPadding"), Integer))
        lbl_OutEmpName.Name = "lbl_OutEmpName"
        resources.ApplyResources(dtpEndStaffMeals, "dtpEndStaffMeals")
        Me.ErrorProviderTime.SetError(dtpEndStaffMeals, resources.GetString("dtpEndStaffMeals.Error"))
        dtpEndStaffMeals.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.ErrorProviderTime.SetIconAlignment(dtpEndStaffMeals, CType(resources.GetObject("dtpEndStaffMeals.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(dtpEndStaffMeals, CType(resources.GetObject("dtpEndStaffMeals.IconPadding"), Integer))
        dtpEndStaffMeals.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        dtpEndStaffMeals.MinDate = New Date(2012, 1, 1, 0, 0, 0, 0)
        dtpEndStaffMeals.Name = "dtpEndStaffMeals"
        resources.ApplyResources(lbl_OutEndDate, "lbl_OutEndDate")
        Me.ErrorProviderTime.SetError(lbl_OutEndDate, resources.GetString("lbl_OutEndDate.Error"))
        Me.ErrorProviderTime.SetIconAlignment(lbl_OutEndDate, CType(resources.GetObject("lbl_OutEndDate.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(lbl_OutEndDate, CType(resources.GetObject("lbl_OutEndDate.IconPadding"), Integer))
        lbl_OutEndDate.Name = "lbl_OutEndDate"
        resources.ApplyResources(lbl_OutStartDate, "lbl_OutStartDate")
        Me.ErrorProviderTime.SetError(lbl_OutStartDate, resources.GetString("lbl_OutStartDate.Error"))
        Me.ErrorProviderTime.SetIconAlignment(lbl_OutStartDate, CType(resources.GetObject("lbl_OutStartDate.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(lbl_OutStartDate, CType(resources.GetObject("lbl_OutStartDate.IconPadding"), Integer))
        lbl_OutStartDate.Name = "lbl_OutStartDate"
        resources.ApplyResources(TabP_RptEtlafAndParts, "TabP_RptEtlafAndParts")
        TabP_RptEtlafAndParts.BackColor = System.Drawing.SystemColors.ControlLightLight
        TabP_RptEtlafAndParts.Controls.Add(gvAllMasterInvoiceWS)
        TabP_RptEtlafAndParts.Controls.Add(lbl_EtlafOrderType)
        TabP_RptEtlafAndParts.Controls.Add(lbl_EtlafCasherName)
        TabP_RptEtlafAndParts.Controls.Add(cmdOrderTypeWS)
        TabP_RptEtlafAndParts.Controls.Add(btn_EtlafPrintReport)
        TabP_RptEtlafAndParts.Controls.Add(lblTotalCountItem)
        TabP_RptEtlafAndParts.Controls.Add(cmdTaxWS)
        TabP_RptEtlafAndParts.Controls.Add(lbl_EtlafTaxPer)
        TabP_RptEtlafAndParts.Controls.Add(lblTotalNumberOfItemWS)
        TabP_RptEtlafAndParts.Controls.Add(txtItemCodeWS)
        TabP_RptEtlafAndParts.Controls.Add(cmdCashierWS)
        TabP_RptEtlafAndParts.Controls.Add(lbl_EtlafItemName)
        TabP_RptEtlafAndParts.Controls.Add(lbl_InvNo)
        TabP_RptEtlafAndParts.Controls.Add(cmdPointsWS)
        TabP_RptEtlafAndParts.Controls.Add(lbl_EtlafpointName)
        TabP_RptEtlafAndParts.Controls.Add(lbl_EtlafCountItems)
        TabP_RptEtlafAndParts.Controls.Add(lbl_TotalSelectedInvoiceWS)
        TabP_RptEtlafAndParts.Controls.Add(lblTotalNumberOfInvoiceWS)
        TabP_RptEtlafAndParts.Controls.Add(lbl_TotalInvoiceNumberWS)
        TabP_RptEtlafAndParts.Controls.Add(gvSlaveInvoiceWS)
        TabP_RptEtlafAndParts.Controls.Add(CB_EtlafAllInvoiceWS)
        TabP_RptEtlafAndParts.Controls.Add(cmdProductWS)
        TabP_RptEtlafAndParts.Controls.Add(dtpEndDateWS)
        TabP_RptEtlafAndParts.Controls.Add(dtpStartDateWS)
        TabP_RptEtlafAndParts.Controls.Add(cmbGroupItemWS)
        TabP_RptEtlafAndParts.Controls.Add(CheckBox2)
        TabP_RptEtlafAndParts.Controls.Add(lbl_EtlafSalesCat)
        TabP_RptEtlafAndParts.Controls.Add(mtbEndTimeWS)
        TabP_RptEtlafAndParts.Controls.Add(mtbStartTimeWS)
        TabP_RptEtlafAndParts.Controls.Add(lbl_ToHour2)
        TabP_RptEtlafAndParts.Controls.Add(lbl_FromHour2)
        TabP_RptEtlafAndParts.Controls.Add(lbl_EtlafToDate)
        TabP_RptEtlafAndParts.Controls.Add(lbl_EtlafFromDate)
        TabP_RptEtlafAndParts.Controls.Add(tbInvoiceIDWS)
        TabP_RptEtlafAndParts.Name = "TabP_RptEtlafAndParts"
        resources.ApplyResources(gvAllMasterInvoiceWS, "gvAllMasterInvoiceWS")
        gvAllMasterInvoiceWS.AllowUserToAddRows = False
        gvAllMasterInvoiceWS.AllowUserToDeleteRows = False
        gvAllMasterInvoiceWS.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        gvAllMasterInvoiceWS.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        gvAllMasterInvoiceWS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        gvAllMasterInvoiceWS.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Col_MasterNo, Col_MasterWSType, Col_SellDateWS, Col_SellTimeWS, Col_Type, PointNameWS, Col_Cashier})
        Me.ErrorProviderTime.SetError(gvAllMasterInvoiceWS, resources.GetString("gvAllMasterInvoiceWS.Error"))
        Me.ErrorProviderTime.SetIconAlignment(gvAllMasterInvoiceWS, CType(resources.GetObject("gvAllMasterInvoiceWS.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(gvAllMasterInvoiceWS, CType(resources.GetObject("gvAllMasterInvoiceWS.IconPadding"), Integer))
        gvAllMasterInvoiceWS.Name = "gvAllMasterInvoiceWS"
        gvAllMasterInvoiceWS.ReadOnly = True
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle46.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle46.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle46.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle46.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle46.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle46.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        gvAllMasterInvoiceWS.RowHeadersDefaultCellStyle = DataGridViewCellStyle46
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        gvAllMasterInvoiceWS.RowsDefaultCellStyle = DataGridViewCellStyle47
        gvAllMasterInvoiceWS.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Col_MasterNo.DataPropertyName = "Master_No"
        resources.ApplyResources(Col_MasterNo, "Col_MasterNo")
        Col_MasterNo.Name = "Col_MasterNo"
        Col_MasterNo.ReadOnly = True
        Col_MasterWSType.DataPropertyName = "MasterWS_Type"
        resources.ApplyResources(Col_MasterWSType, "Col_MasterWSType")
        Col_MasterWSType.Name = "Col_MasterWSType"
        Col_MasterWSType.ReadOnly = True
        Col_SellDateWS.DataPropertyName = "Sell_Date"
        resources.ApplyResources(Col_SellDateWS, "Col_SellDateWS")
        Col_SellDateWS.Name = "Col_SellDateWS"
        Col_SellDateWS.ReadOnly = True
        Col_SellTimeWS.DataPropertyName = "Sell_Time"
        resources.ApplyResources(Col_SellTimeWS, "Col_SellTimeWS")
        Col_SellTimeWS.Name = "Col_SellTimeWS"
        Col_SellTimeWS.ReadOnly = True
        Col_Type.DataPropertyName = "Type"
        resources.ApplyResources(Col_Type, "Col_Type")
        Col_Type.Name = "Col_Type"
        Col_Type.ReadOnly = True
        PointNameWS.DataPropertyName = "Point Name"
        resources.ApplyResources(PointNameWS, "PointNameWS")
        PointNameWS.Name = "PointNameWS"
        PointNameWS.ReadOnly = True
        Col_Cashier.DataPropertyName = "Cashier"
        resources.ApplyResources(Col_Cashier, "Col_Cashier")
        Col_Cashier.Name = "Col_Cashier"
        Col_Cashier.ReadOnly = True
        resources.ApplyResources(lbl_EtlafOrderType, "lbl_EtlafOrderType")
        Me.ErrorProviderTime.SetError(lbl_EtlafOrderType, resources.GetString("lbl_EtlafOrderType.Error"))
        Me.ErrorProviderTime.SetIconAlignment(lbl_EtlafOrderType, CType(resources.GetObject("lbl_EtlafOrderType.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(lbl_EtlafOrderType, CType(resources.GetObject("lbl_EtlafOrderType.IconPadding"), Integer))
        lbl_EtlafOrderType.Name = "lbl_EtlafOrderType"
        resources.ApplyResources(lbl_EtlafCasherName, "lbl_EtlafCasherName")
        Me.ErrorProviderTime.SetError(lbl_EtlafCasherName, resources.GetString("lbl_EtlafCasherName.Error"))
        Me.ErrorProviderTime.SetIconAlignment(lbl_EtlafCasherName, CType(resources.GetObject("lbl_EtlafCasherName.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(lbl_EtlafCasherName, CType(resources.GetObject("lbl_EtlafCasherName.IconPadding"), Integer))
        lbl_EtlafCasherName.Name = "lbl_EtlafCasherName"
        resources.ApplyResources(cmdOrderTypeWS, "cmdOrderTypeWS")
        cmdOrderTypeWS.DisplayMember = "1"
        Me.ErrorProviderTime.SetError(cmdOrderTypeWS, resources.GetString("cmdOrderTypeWS.Error"))
        cmdOrderTypeWS.FormattingEnabled = True
        Me.ErrorProviderTime.SetIconAlignment(cmdOrderTypeWS, CType(resources.GetObject("cmdOrderTypeWS.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(cmdOrderTypeWS, CType(resources.GetObject("cmdOrderTypeWS.IconPadding"), Integer))
        cmdOrderTypeWS.Items.AddRange(New Object() {resources.GetString("cmdOrderTypeWS.Items"), resources.GetString("cmdOrderTypeWS.Items1")})
        cmdOrderTypeWS.Name = "cmdOrderTypeWS"
        cmdOrderTypeWS.ValueMember = "1"
        resources.ApplyResources(btn_EtlafPrintReport, "btn_EtlafPrintReport")
        Me.ErrorProviderTime.SetError(btn_EtlafPrintReport, resources.GetString("btn_EtlafPrintReport.Error"))
        Me.ErrorProviderTime.SetIconAlignment(btn_EtlafPrintReport, CType(resources.GetObject("btn_EtlafPrintReport.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(btn_EtlafPrintReport, CType(resources.GetObject("btn_EtlafPrintReport.IconPadding"), Integer))
        btn_EtlafPrintReport.Name = "btn_EtlafPrintReport"
        btn_EtlafPrintReport.UseVisualStyleBackColor = True
        resources.ApplyResources(lblTotalCountItem, "lblTotalCountItem")
        Me.ErrorProviderTime.SetError(lblTotalCountItem, resources.GetString("lblTotalCountItem.Error"))
        Me.ErrorProviderTime.SetIconAlignment(lblTotalCountItem, CType(resources.GetObject("lblTotalCountItem.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(lblTotalCountItem, CType(resources.GetObject("lblTotalCountItem.IconPadding"), Integer))
        lblTotalCountItem.Name = "lblTotalCountItem"
        resources.ApplyResources(cmdTaxWS, "cmdTaxWS")
        Me.ErrorProviderTime.SetError(cmdTaxWS, resources.GetString("cmdTaxWS.Error"))
        cmdTaxWS.FormattingEnabled = True
        Me.ErrorProviderTime.SetIconAlignment(cmdTaxWS, CType(resources.GetObject("cmdTaxWS.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(cmdTaxWS, CType(resources.GetObject("cmdTaxWS.IconPadding"), Integer))
        cmdTaxWS.Name = "cmdTaxWS"
        resources.ApplyResources(lbl_EtlafTaxPer, "lbl_EtlafTaxPer")
        Me.ErrorProviderTime.SetError(lbl_EtlafTaxPer, resources.GetString("lbl_EtlafTaxPer.Error"))
        Me.ErrorProviderTime.SetIconAlignment(lbl_EtlafTaxPer, CType(resources.GetObject("lbl_EtlafTaxPer.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(lbl_EtlafTaxPer, CType(resources.GetObject("lbl_EtlafTaxPer.IconPadding"), Integer))
        lbl_EtlafTaxPer.Name = "lbl_EtlafTaxPer"
        resources.ApplyResources(lblTotalNumberOfItemWS, "lblTotalNumberOfItemWS")
        Me.ErrorProviderTime.SetError(lblTotalNumberOfItemWS, resources.GetString("lblTotalNumberOfItemWS.Error"))
        Me.ErrorProviderTime.SetIconAlignment(lblTotalNumberOfItemWS, CType(resources.GetObject("lblTotalNumberOfItemWS.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(lblTotalNumberOfItemWS, CType(resources.GetObject("lblTotalNumberOfItemWS.IconPadding"), Integer))
        lblTotalNumberOfItemWS.Name = "lblTotalNumberOfItemWS"
        resources.ApplyResources(txtItemCodeWS, "txtItemCodeWS")
        txtItemCodeWS.BackColor = System.Drawing.Color.White
        txtItemCodeWS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ErrorProviderTime.SetError(txtItemCodeWS, resources.GetString("txtItemCodeWS.Error"))
        Me.ErrorProviderTime.SetIconAlignment(txtItemCodeWS, CType(resources.GetObject("txtItemCodeWS.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(txtItemCodeWS, CType(resources.GetObject("txtItemCodeWS.IconPadding"), Integer))
        txtItemCodeWS.Name = "txtItemCodeWS"
        resources.ApplyResources(cmdCashierWS, "cmdCashierWS")
        Me.ErrorProviderTime.SetError(cmdCashierWS, resources.GetString("cmdCashierWS.Error"))
        cmdCashierWS.FormattingEnabled = True
        Me.ErrorProviderTime.SetIconAlignment(cmdCashierWS, CType(resources.GetObject("cmdCashierWS.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(cmdCashierWS, CType(resources.GetObject("cmdCashierWS.IconPadding"), Integer))
        cmdCashierWS.Name = "cmdCashierWS"
        resources.ApplyResources(lbl_EtlafItemName, "lbl_EtlafItemName")
        Me.ErrorProviderTime.SetError(lbl_EtlafItemName, resources.GetString("lbl_EtlafItemName.Error"))
        Me.ErrorProviderTime.SetIconAlignment(lbl_EtlafItemName, CType(resources.GetObject("lbl_EtlafItemName.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(lbl_EtlafItemName, CType(resources.GetObject("lbl_EtlafItemName.IconPadding"), Integer))
        lbl_EtlafItemName.Name = "lbl_EtlafItemName"
        resources.ApplyResources(lbl_InvNo, "lbl_InvNo")
        Me.ErrorProviderTime.SetError(lbl_InvNo, resources.GetString("lbl_InvNo.Error"))
        Me.ErrorProviderTime.SetIconAlignment(lbl_InvNo, CType(resources.GetObject("lbl_InvNo.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(lbl_InvNo, CType(resources.GetObject("lbl_InvNo.IconPadding"), Integer))
        lbl_InvNo.Name = "lbl_InvNo"
        resources.ApplyResources(cmdPointsWS, "cmdPointsWS")
        cmdPointsWS.DisplayMember = "1"
        Me.ErrorProviderTime.SetError(cmdPointsWS, resources.GetString("cmdPointsWS.Error"))
        cmdPointsWS.FormattingEnabled = True
        Me.ErrorProviderTime.SetIconAlignment(cmdPointsWS, CType(resources.GetObject("cmdPointsWS.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(cmdPointsWS, CType(resources.GetObject("cmdPointsWS.IconPadding"), Integer))
        cmdPointsWS.Items.AddRange(New Object() {resources.GetString("cmdPointsWS.Items"), resources.GetString("cmdPointsWS.Items1"), resources.GetString("cmdPointsWS.Items2"), resources.GetString("cmdPointsWS.Items3"), resources.GetString("cmdPointsWS.Items4"), resources.GetString("cmdPointsWS.Items5"), resources.GetString("cmdPointsWS.Items6"), resources.GetString("cmdPointsWS.Items7"), resources.GetString("cmdPointsWS.Items8")})
        cmdPointsWS.Name = "cmdPointsWS"
        cmdPointsWS.ValueMember = "1"
        resources.ApplyResources(lbl_EtlafpointName, "lbl_EtlafpointName")
        Me.ErrorProviderTime.SetError(lbl_EtlafpointName, resources.GetString("lbl_EtlafpointName.Error"))
        Me.ErrorProviderTime.SetIconAlignment(lbl_EtlafpointName, CType(resources.GetObject("lbl_EtlafpointName.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(lbl_EtlafpointName, CType(resources.GetObject("lbl_EtlafpointName.IconPadding"), Integer))
        lbl_EtlafpointName.Name = "lbl_EtlafpointName"
        resources.ApplyResources(lbl_EtlafCountItems, "lbl_EtlafCountItems")
        Me.ErrorProviderTime.SetError(lbl_EtlafCountItems, resources.GetString("lbl_EtlafCountItems.Error"))
        Me.ErrorProviderTime.SetIconAlignment(lbl_EtlafCountItems, CType(resources.GetObject("lbl_EtlafCountItems.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(lbl_EtlafCountItems, CType(resources.GetObject("lbl_EtlafCountItems.IconPadding"), Integer))
        lbl_EtlafCountItems.Name = "lbl_EtlafCountItems"
        resources.ApplyResources(lbl_TotalSelectedInvoiceWS, "lbl_TotalSelectedInvoiceWS")
        Me.ErrorProviderTime.SetError(lbl_TotalSelectedInvoiceWS, resources.GetString("lbl_TotalSelectedInvoiceWS.Error"))
        Me.ErrorProviderTime.SetIconAlignment(lbl_TotalSelectedInvoiceWS, CType(resources.GetObject("lbl_TotalSelectedInvoiceWS.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(lbl_TotalSelectedInvoiceWS, CType(resources.GetObject("lbl_TotalSelectedInvoiceWS.IconPadding"), Integer))
        lbl_TotalSelectedInvoiceWS.Name = "lbl_TotalSelectedInvoiceWS"
        resources.ApplyResources(lblTotalNumberOfInvoiceWS, "lblTotalNumberOfInvoiceWS")
        Me.ErrorProviderTime.SetError(lblTotalNumberOfInvoiceWS, resources.GetString("lblTotalNumberOfInvoiceWS.Error"))
        Me.ErrorProviderTime.SetIconAlignment(lblTotalNumberOfInvoiceWS, CType(resources.GetObject("lblTotalNumberOfInvoiceWS.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(lblTotalNumberOfInvoiceWS, CType(resources.GetObject("lblTotalNumberOfInvoiceWS.IconPadding"), Integer))
        lblTotalNumberOfInvoiceWS.Name = "lblTotalNumberOfInvoiceWS"
        resources.ApplyResources(lbl_TotalInvoiceNumberWS, "lbl_TotalInvoiceNumberWS")
        Me.ErrorProviderTime.SetError(lbl_TotalInvoiceNumberWS, resources.GetString("lbl_TotalInvoiceNumberWS.Error"))
        Me.ErrorProviderTime.SetIconAlignment(lbl_TotalInvoiceNumberWS, CType(resources.GetObject("lbl_TotalInvoiceNumberWS.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(lbl_TotalInvoiceNumberWS, CType(resources.GetObject("lbl_TotalInvoiceNumberWS.IconPadding"), Integer))
        lbl_TotalInvoiceNumberWS.Name = "lbl_TotalInvoiceNumberWS"
        resources.ApplyResources(gvSlaveInvoiceWS, "gvSlaveInvoiceWS")
        gvSlaveInvoiceWS.AllowUserToAddRows = False
        gvSlaveInvoiceWS.AllowUserToDeleteRows = False
        gvSlaveInvoiceWS.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        gvSlaveInvoiceWS.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        gvSlaveInvoiceWS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        gvSlaveInvoiceWS.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Col_SellPtoductsDescWS, Master_NoWS, Col_QtyWS, Discount_PerWS, Col_TaxPerWS, Item_CostWS, Col_SellPriceWS, Col_SellTotalPriceWS})
        Me.ErrorProviderTime.SetError(gvSlaveInvoiceWS, resources.GetString("gvSlaveInvoiceWS.Error"))
        Me.ErrorProviderTime.SetIconAlignment(gvSlaveInvoiceWS, CType(resources.GetObject("gvSlaveInvoiceWS.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(gvSlaveInvoiceWS, CType(resources.GetObject("gvSlaveInvoiceWS.IconPadding"), Integer))
        gvSlaveInvoiceWS.Name = "gvSlaveInvoiceWS"
        gvSlaveInvoiceWS.ReadOnly = True
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle44.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle44.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle44.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle44.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle44.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle44.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        gvSlaveInvoiceWS.RowHeadersDefaultCellStyle = DataGridViewCellStyle44
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        gvSlaveInvoiceWS.RowsDefaultCellStyle = DataGridViewCellStyle45
        gvSlaveInvoiceWS.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Col_SellPtoductsDescWS.DataPropertyName = "Ptoducts_Desc"
        resources.ApplyResources(Col_SellPtoductsDescWS, "Col_SellPtoductsDescWS")
        Col_SellPtoductsDescWS.Name = "Col_SellPtoductsDescWS"
        Col_SellPtoductsDescWS.ReadOnly = True
        Master_NoWS.DataPropertyName = "Master_No"
        resources.ApplyResources(Master_NoWS, "Master_NoWS")
        Master_NoWS.Name = "Master_NoWS"
        Master_NoWS.ReadOnly = True
        Col_QtyWS.DataPropertyName = "Qty"
        resources.ApplyResources(Col_QtyWS, "Col_QtyWS")
        Col_QtyWS.Name = "Col_QtyWS"
        Col_QtyWS.ReadOnly = True
        Discount_PerWS.DataPropertyName = "Discount_Per"
        resources.ApplyResources(Discount_PerWS, "Discount_PerWS")
        Discount_PerWS.Name = "Discount_PerWS"
        Discount_PerWS.ReadOnly = True
        Col_TaxPerWS.DataPropertyName = "Tax_Per"
        resources.ApplyResources(Col_TaxPerWS, "Col_TaxPerWS")
        Col_TaxPerWS.Name = "Col_TaxPerWS"
        Col_TaxPerWS.ReadOnly = True
        Item_CostWS.DataPropertyName = "Item_Cost"
        resources.ApplyResources(Item_CostWS, "Item_CostWS")
        Item_CostWS.Name = "Item_CostWS"
        Item_CostWS.ReadOnly = True
        Col_SellPriceWS.DataPropertyName = "Sell_Price"
        DataGridViewCellStyle48.Format = "N2"
        DataGridViewCellStyle48.NullValue = Nothing
        Col_SellPriceWS.DefaultCellStyle = DataGridViewCellStyle48
        resources.ApplyResources(Col_SellPriceWS, "Col_SellPriceWS")
        Col_SellPriceWS.Name = "Col_SellPriceWS"
        Col_SellPriceWS.ReadOnly = True
        Col_SellTotalPriceWS.DataPropertyName = "TotalPrice"
        DataGridViewCellStyle27.Format = "N2"
        DataGridViewCellStyle27.NullValue = Nothing
        Col_SellTotalPriceWS.DefaultCellStyle = DataGridViewCellStyle27
        resources.ApplyResources(Col_SellTotalPriceWS, "Col_SellTotalPriceWS")
        Col_SellTotalPriceWS.Name = "Col_SellTotalPriceWS"
        Col_SellTotalPriceWS.ReadOnly = True
        resources.ApplyResources(CB_EtlafAllInvoiceWS, "CB_EtlafAllInvoiceWS")
        Me.ErrorProviderTime.SetError(CB_EtlafAllInvoiceWS, resources.GetString("CB_EtlafAllInvoiceWS.Error"))
        Me.ErrorProviderTime.SetIconAlignment(CB_EtlafAllInvoiceWS, CType(resources.GetObject("CB_EtlafAllInvoiceWS.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(CB_EtlafAllInvoiceWS, CType(resources.GetObject("CB_EtlafAllInvoiceWS.IconPadding"), Integer))
        CB_EtlafAllInvoiceWS.Name = "CB_EtlafAllInvoiceWS"
        CB_EtlafAllInvoiceWS.UseVisualStyleBackColor = True
        resources.ApplyResources(cmdProductWS, "cmdProductWS")
        Me.ErrorProviderTime.SetError(cmdProductWS, resources.GetString("cmdProductWS.Error"))
        cmdProductWS.FormattingEnabled = True
        Me.ErrorProviderTime.SetIconAlignment(cmdProductWS, CType(resources.GetObject("cmdProductWS.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(cmdProductWS, CType(resources.GetObject("cmdProductWS.IconPadding"), Integer))
        cmdProductWS.Name = "cmdProductWS"
        resources.ApplyResources(dtpEndDateWS, "dtpEndDateWS")
        Me.ErrorProviderTime.SetError(dtpEndDateWS, resources.GetString("dtpEndDateWS.Error"))
        dtpEndDateWS.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.ErrorProviderTime.SetIconAlignment(dtpEndDateWS, CType(resources.GetObject("dtpEndDateWS.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(dtpEndDateWS, CType(resources.GetObject("dtpEndDateWS.IconPadding"), Integer))
        dtpEndDateWS.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        dtpEndDateWS.MinDate = New Date(2012, 1, 1, 0, 0, 0, 0)
        dtpEndDateWS.Name = "dtpEndDateWS"
        resources.ApplyResources(dtpStartDateWS, "dtpStartDateWS")
        Me.ErrorProviderTime.SetError(dtpStartDateWS, resources.GetString("dtpStartDateWS.Error"))
        dtpStartDateWS.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.ErrorProviderTime.SetIconAlignment(dtpStartDateWS, CType(resources.GetObject("dtpStartDateWS.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(dtpStartDateWS, CType(resources.GetObject("dtpStartDateWS.IconPadding"), Integer))
        dtpStartDateWS.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        dtpStartDateWS.MinDate = New Date(2012, 1, 1, 0, 0, 0, 0)
        dtpStartDateWS.Name = "dtpStartDateWS"
        resources.ApplyResources(cmbGroupItemWS, "cmbGroupItemWS")
        cmbGroupItemWS.AllowDrop = True
        cmbGroupItemWS.BackColor = System.Drawing.SystemColors.ControlLightLight
        cmbGroupItemWS.DisplayMember = """kkkkkkkkk"""
        Me.ErrorProviderTime.SetError(cmbGroupItemWS, resources.GetString("cmbGroupItemWS.Error"))
        cmbGroupItemWS.FormattingEnabled = True
        Me.ErrorProviderTime.SetIconAlignment(cmbGroupItemWS, CType(resources.GetObject("cmbGroupItemWS.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(cmbGroupItemWS, CType(resources.GetObject("cmbGroupItemWS.IconPadding"), Integer))
        cmbGroupItemWS.Name = "cmbGroupItemWS"
        resources.ApplyResources(CheckBox2, "CheckBox2")
        CheckBox2.Checked = True
        CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ErrorProviderTime.SetError(CheckBox2, resources.GetString("CheckBox2.Error"))
        Me.ErrorProviderTime.SetIconAlignment(CheckBox2, CType(resources.GetObject("CheckBox2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(CheckBox2, CType(resources.GetObject("CheckBox2.IconPadding"), Integer))
        CheckBox2.Name = "CheckBox2"
        CheckBox2.UseVisualStyleBackColor = True
        resources.ApplyResources(lbl_EtlafSalesCat, "lbl_EtlafSalesCat")
        Me.ErrorProviderTime.SetError(lbl_EtlafSalesCat, resources.GetString("lbl_EtlafSalesCat.Error"))
        Me.ErrorProviderTime.SetIconAlignment(lbl_EtlafSalesCat, CType(resources.GetObject("lbl_EtlafSalesCat.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(lbl_EtlafSalesCat, CType(resources.GetObject("lbl_EtlafSalesCat.IconPadding"), Integer))
        lbl_EtlafSalesCat.Name = "lbl_EtlafSalesCat"
        resources.ApplyResources(mtbEndTimeWS, "mtbEndTimeWS")
        Me.ErrorProviderTime.SetError(mtbEndTimeWS, resources.GetString("mtbEndTimeWS.Error"))
        Me.ErrorProviderTime.SetIconAlignment(mtbEndTimeWS, CType(resources.GetObject("mtbEndTimeWS.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(mtbEndTimeWS, CType(resources.GetObject("mtbEndTimeWS.IconPadding"), Integer))
        mtbEndTimeWS.Name = "mtbEndTimeWS"
        mtbEndTimeWS.ValidatingType = GetType(Date)
        resources.ApplyResources(mtbStartTimeWS, "mtbStartTimeWS")
        Me.ErrorProviderTime.SetError(mtbStartTimeWS, resources.GetString("mtbStartTimeWS.Error"))
        Me.ErrorProviderTime.SetIconAlignment(mtbStartTimeWS, CType(resources.GetObject("mtbStartTimeWS.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(mtbStartTimeWS, CType(resources.GetObject("mtbStartTimeWS.IconPadding"), Integer))
        mtbStartTimeWS.Name = "mtbStartTimeWS"
        mtbStartTimeWS.ValidatingType = GetType(Date)
        resources.ApplyResources(lbl_ToHour2, "lbl_ToHour2")
        Me.ErrorProviderTime.SetError(lbl_ToHour2, resources.GetString("lbl_ToHour2.Error"))
        Me.ErrorProviderTime.SetIconAlignment(lbl_ToHour2, CType(resources.GetObject("lbl_ToHour2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(lbl_ToHour2, CType(resources.GetObject("lbl_ToHour2.IconPadding"), Integer))
        lbl_ToHour2.Name = "lbl_ToHour2"
        resources.ApplyResources(lbl_EtlafToDate, "lbl_EtlafToDate")
        Me.ErrorProviderTime.SetError(lbl_EtlafToDate, resources.GetString("lbl_EtlafToDate.Error"))
        Me.ErrorProviderTime.SetIconAlignment(lbl_EtlafToDate, CType(resources.GetObject("lbl_EtlafToDate.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(lbl_EtlafToDate, CType(resources.GetObject("lbl_EtlafToDate.IconPadding"), Integer))
        lbl_EtlafToDate.Name = "lbl_EtlafToDate"
        resources.ApplyResources(lbl_EtlafFromDate, "lbl_EtlafFromDate")
        Me.ErrorProviderTime.SetError(lbl_EtlafFromDate, resources.GetString("lbl_EtlafFromDate.Error"))
        Me.ErrorProviderTime.SetIconAlignment(lbl_EtlafFromDate, CType(resources.GetObject("lbl_EtlafFromDate.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(lbl_EtlafFromDate, CType(resources.GetObject("lbl_EtlafFromDate.IconPadding"), Integer))
        lbl_EtlafFromDate.Name = "lbl_EtlafFromDate"
        resources.ApplyResources(tbInvoiceIDWS, "tbInvoiceIDWS")
        tbInvoiceIDWS.BackColor = System.Drawing.Color.White
        tbInvoiceIDWS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ErrorProviderTime.SetError(tbInvoiceIDWS, resources.GetString("tbInvoiceIDWS.Error"))
        Me.ErrorProviderTime.SetIconAlignment(tbInvoiceIDWS, CType(resources.GetObject("tbInvoiceIDWS.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(tbInvoiceIDWS, CType(resources.GetObject("tbInvoiceIDWS.IconPadding"), Integer))
        tbInvoiceIDWS.Name = "tbInvoiceIDWS"
        resources.ApplyResources(TabControl1, "TabControl1")
        TabControl1.Controls.Add(TabP_SalesRep)
        TabControl1.Controls.Add(TabP_RptEtlafAndParts)
        TabControl1.Controls.Add(TabP_StaffMeals)
        TabControl1.Controls.Add(TabP_ReturnItems)
        TabControl1.Controls.Add(TabP_OldItems)
        TabControl1.Controls.Add(TabP_RptSalesForSuppliers)
        TabControl1.Controls.Add(TabP_DeleteItems)
        TabControl1.Controls.Add(TabP_SerialsNo)
        TabControl1.Controls.Add(TabP_Jard)
        TabControl1.Controls.Add(TabP_SalesStatistics)
        TabControl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorProviderTime.SetError(TabControl1, resources.GetString("TabControl1.Error"))
        Me.ErrorProviderTime.SetIconAlignment(TabControl1, CType(resources.GetObject("TabControl1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(TabControl1, CType(resources.GetObject("TabControl1.IconPadding"), Integer))
        TabControl1.Name = "TabControl1"
        TabControl1.SelectedIndex = 0
        TabControl1.Tag = "Staff expenses"
        resources.ApplyResources(TabP_SalesRep, "TabP_SalesRep")
        TabP_SalesRep.BackColor = System.Drawing.SystemColors.ButtonHighlight
        TabP_SalesRep.Controls.Add(CB_InvPrintCustomizedA4)
        TabP_SalesRep.Controls.Add(CB_A4Sal)
        TabP_SalesRep.Controls.Add(btn_TaxTransfer)
        TabP_SalesRep.Controls.Add(CB_Bypass)
        TabP_SalesRep.Controls.Add(btn_BatchNoSearch)
        TabP_SalesRep.Controls.Add(PicSign)
        TabP_SalesRep.Controls.Add(btn_Black)
        TabP_SalesRep.Controls.Add(btn_Refresh)
        TabP_SalesRep.Controls.Add(ChkSalesGroup)
        TabP_SalesRep.Controls.Add(txtTotalProfitSelectedInvoice)
        TabP_SalesRep.Controls.Add(lbl_Profit)
        TabP_SalesRep.Controls.Add(lbl_CatSales1)
        TabP_SalesRep.Controls.Add(btn_KeyBoard1)
        TabP_SalesRep.Controls.Add(Button1)
        TabP_SalesRep.Controls.Add(btn_GroupSalesNew)
        TabP_SalesRep.Controls.Add(btn_totalsalesNew)
        TabP_SalesRep.Controls.Add(btn_taxOld)
        TabP_SalesRep.Controls.Add(btn_DailyReportToSalesProducts2)
        TabP_SalesRep.Controls.Add(lblVisitorsNo)
        TabP_SalesRep.Controls.Add(lblAvgConPerson)
        TabP_SalesRep.Controls.Add(lbl_VisitorsNo)
        TabP_SalesRep.Controls.Add(lbl_AvgConPerson)
        TabP_SalesRep.Controls.Add(lbl_Branch)
        TabP_SalesRep.Controls.Add(lbl_ReceiptsCheck)
        TabP_SalesRep.Controls.Add(lbl_ReceptNotCash)
        TabP_SalesRep.Controls.Add(lbl_StoreName)
        TabP_SalesRep.Controls.Add(Cmb_StoreQty)
        TabP_SalesRep.Controls.Add(GroupBox1)
        TabP_SalesRep.Controls.Add(ProgBar_WFP)
        TabP_SalesRep.Controls.Add(btn_Mofawadiah)
        TabP_SalesRep.Controls.Add(cmbSuppliers)
        TabP_SalesRep.Controls.Add(btn_SalesCustomers)
        TabP_SalesRep.Controls.Add(cmbGroupItem)
        TabP_SalesRep.Controls.Add(lbl_PrintRptSales)
        TabP_SalesRep.Controls.Add(lbl_Supplier)
        TabP_SalesRep.Controls.Add(LbNumOfAllItem)
        TabP_SalesRep.Controls.Add(CB_Driver1)
        TabP_SalesRep.Controls.Add(lbl_CountItemAllSales)
        TabP_SalesRep.Controls.Add(btn_PrintSelectedInvoice1)
        TabP_SalesRep.Controls.Add(tbInvoiceID)
        TabP_SalesRep.Controls.Add(ProgressBar1)
        TabP_SalesRep.Controls.Add(lbl_Driver)
        TabP_SalesRep.Controls.Add(btn_PrintAllInv)
        TabP_SalesRep.Controls.Add(PnlSelectedItem)
        TabP_SalesRep.Controls.Add(btn_SalesByDate)
        TabP_SalesRep.Controls.Add(comboEmp)
        TabP_SalesRep.Controls.Add(btn_SalesByDay)
        TabP_SalesRep.Controls.Add(lbl_ToDate1)
        TabP_SalesRep.Controls.Add(lblReceipts)
        TabP_SalesRep.Controls.Add(lbl_CountItemInv)
        TabP_SalesRep.Controls.Add(lbl_CashInSondooq)
        TabP_SalesRep.Controls.Add(mtbEndDiscount)
        TabP_SalesRep.Controls.Add(lblGiftCard)
        TabP_SalesRep.Controls.Add(lbl_FromHour)
        TabP_SalesRep.Controls.Add(lbl_GiftCard)
        TabP_SalesRep.Controls.Add(lbl_ToHour)
        TabP_SalesRep.Controls.Add(lblPointValue)
        TabP_SalesRep.Controls.Add(mtbStartTime)
        TabP_SalesRep.Controls.Add(lbl_PointValue)
        TabP_SalesRep.Controls.Add(lbl_Salesman)
        TabP_SalesRep.Controls.Add(lbl_StartBegin)
        TabP_SalesRep.Controls.Add(mtbEndTime)
        TabP_SalesRep.Controls.Add(lblBeginValue)
        TabP_SalesRep.Controls.Add(CombEmply)
        TabP_SalesRep.Controls.Add(lblGiftTotalValue)
        TabP_SalesRep.Controls.Add(Label17)
        TabP_SalesRep.Controls.Add(lbl_SalesGift)
        TabP_SalesRep.Controls.Add(btn_SalesDetails)
        TabP_SalesRep.Controls.Add(lblDeleveryCost)
        TabP_SalesRep.Controls.Add(lbl_OutFromCash)
        TabP_SalesRep.Controls.Add(lbl_DeleveryCost)
        TabP_SalesRep.Controls.Add(lbl_ToNo)
        TabP_SalesRep.Controls.Add(lblDeleveryValue)
        TabP_SalesRep.Controls.Add(CB_AllItems)
        TabP_SalesRep.Controls.Add(lbl_DelevaryValue)
    End Sub

End Class
