Partial Class frm_salesreportmaker
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_salesreportmaker))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ErrorProviderTime.SetError(Me.lbl_GiftCard, resources.GetString("lbl_GiftCard.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_GiftCard, CType(resources.GetObject("lbl_GiftCard.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_GiftCard, CType(resources.GetObject("lbl_GiftCard.IconPadding"), Integer))
        Me.lbl_GiftCard.Name = "lbl_GiftCard"
        resources.ApplyResources(Me.lbl_ToHour, "lbl_ToHour")
        Me.ErrorProviderTime.SetError(Me.lbl_ToHour, resources.GetString("lbl_ToHour.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_ToHour, CType(resources.GetObject("lbl_ToHour.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_ToHour, CType(resources.GetObject("lbl_ToHour.IconPadding"), Integer))
        Me.lbl_ToHour.Name = "lbl_ToHour"
        resources.ApplyResources(Me.lblPointValue, "lblPointValue")
        Me.ErrorProviderTime.SetError(Me.lblPointValue, resources.GetString("lblPointValue.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblPointValue, CType(resources.GetObject("lblPointValue.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblPointValue, CType(resources.GetObject("lblPointValue.IconPadding"), Integer))
        Me.lblPointValue.Name = "lblPointValue"
        resources.ApplyResources(Me.mtbStartTime, "mtbStartTime")
        Me.mtbStartTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorProviderTime.SetError(Me.mtbStartTime, resources.GetString("mtbStartTime.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.mtbStartTime, CType(resources.GetObject("mtbStartTime.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.mtbStartTime, CType(resources.GetObject("mtbStartTime.IconPadding"), Integer))
        Me.mtbStartTime.Name = "mtbStartTime"
        Me.mtbStartTime.ValidatingType = GetType(Date)
        resources.ApplyResources(Me.lbl_PointValue, "lbl_PointValue")
        Me.ErrorProviderTime.SetError(Me.lbl_PointValue, resources.GetString("lbl_PointValue.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_PointValue, CType(resources.GetObject("lbl_PointValue.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_PointValue, CType(resources.GetObject("lbl_PointValue.IconPadding"), Integer))
        Me.lbl_PointValue.Name = "lbl_PointValue"
        resources.ApplyResources(Me.lbl_Salesman, "lbl_Salesman")
        Me.ErrorProviderTime.SetError(Me.lbl_Salesman, resources.GetString("lbl_Salesman.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_Salesman, CType(resources.GetObject("lbl_Salesman.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_Salesman, CType(resources.GetObject("lbl_Salesman.IconPadding"), Integer))
        Me.lbl_Salesman.Name = "lbl_Salesman"
        resources.ApplyResources(Me.lbl_StartBegin, "lbl_StartBegin")
        Me.ErrorProviderTime.SetError(Me.lbl_StartBegin, resources.GetString("lbl_StartBegin.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_StartBegin, CType(resources.GetObject("lbl_StartBegin.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_StartBegin, CType(resources.GetObject("lbl_StartBegin.IconPadding"), Integer))
        Me.lbl_StartBegin.Name = "lbl_StartBegin"
        resources.ApplyResources(Me.mtbEndTime, "mtbEndTime")
        Me.mtbEndTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorProviderTime.SetError(Me.mtbEndTime, resources.GetString("mtbEndTime.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.mtbEndTime, CType(resources.GetObject("mtbEndTime.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.mtbEndTime, CType(resources.GetObject("mtbEndTime.IconPadding"), Integer))
        Me.mtbEndTime.Name = "mtbEndTime"
        Me.mtbEndTime.ValidatingType = GetType(Date)
        resources.ApplyResources(Me.lblBeginValue, "lblBeginValue")
        Me.ErrorProviderTime.SetError(Me.lblBeginValue, resources.GetString("lblBeginValue.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblBeginValue, CType(resources.GetObject("lblBeginValue.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblBeginValue, CType(resources.GetObject("lblBeginValue.IconPadding"), Integer))
        Me.lblBeginValue.Name = "lblBeginValue"
        resources.ApplyResources(Me.CombEmply, "CombEmply")
        Me.CombEmply.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorProviderTime.SetError(Me.CombEmply, resources.GetString("CombEmply.Error"))
        Me.CombEmply.FormattingEnabled = True
        Me.ErrorProviderTime.SetIconAlignment(Me.CombEmply, CType(resources.GetObject("CombEmply.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.CombEmply, CType(resources.GetObject("CombEmply.IconPadding"), Integer))
        Me.CombEmply.Name = "CombEmply"
        resources.ApplyResources(Me.lblGiftTotalValue, "lblGiftTotalValue")
        Me.ErrorProviderTime.SetError(Me.lblGiftTotalValue, resources.GetString("lblGiftTotalValue.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblGiftTotalValue, CType(resources.GetObject("lblGiftTotalValue.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblGiftTotalValue, CType(resources.GetObject("lblGiftTotalValue.IconPadding"), Integer))
        Me.lblGiftTotalValue.Name = "lblGiftTotalValue"
        resources.ApplyResources(Me.Label17, "Label17")
        Me.ErrorProviderTime.SetError(Me.Label17, resources.GetString("Label17.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label17, CType(resources.GetObject("Label17.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label17, CType(resources.GetObject("Label17.IconPadding"), Integer))
        Me.Label17.Name = "Label17"
        resources.ApplyResources(Me.lbl_SalesGift, "lbl_SalesGift")
        Me.ErrorProviderTime.SetError(Me.lbl_SalesGift, resources.GetString("lbl_SalesGift.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_SalesGift, CType(resources.GetObject("lbl_SalesGift.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_SalesGift, CType(resources.GetObject("lbl_SalesGift.IconPadding"), Integer))
        Me.lbl_SalesGift.Name = "lbl_SalesGift"
        resources.ApplyResources(Me.btn_SalesDetails, "btn_SalesDetails")
        Me.btn_SalesDetails.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorProviderTime.SetError(Me.btn_SalesDetails, resources.GetString("btn_SalesDetails.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btn_SalesDetails, CType(resources.GetObject("btn_SalesDetails.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btn_SalesDetails, CType(resources.GetObject("btn_SalesDetails.IconPadding"), Integer))
        Me.btn_SalesDetails.Name = "btn_SalesDetails"
        Me.btn_SalesDetails.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.lblDeleveryCost, "lblDeleveryCost")
        Me.ErrorProviderTime.SetError(Me.lblDeleveryCost, resources.GetString("lblDeleveryCost.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblDeleveryCost, CType(resources.GetObject("lblDeleveryCost.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblDeleveryCost, CType(resources.GetObject("lblDeleveryCost.IconPadding"), Integer))
        Me.lblDeleveryCost.Name = "lblDeleveryCost"
        resources.ApplyResources(Me.lbl_OutFromCash, "lbl_OutFromCash")
        Me.ErrorProviderTime.SetError(Me.lbl_OutFromCash, resources.GetString("lbl_OutFromCash.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_OutFromCash, CType(resources.GetObject("lbl_OutFromCash.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_OutFromCash, CType(resources.GetObject("lbl_OutFromCash.IconPadding"), Integer))
        Me.lbl_OutFromCash.Name = "lbl_OutFromCash"
        resources.ApplyResources(Me.lbl_DeleveryCost, "lbl_DeleveryCost")
        Me.ErrorProviderTime.SetError(Me.lbl_DeleveryCost, resources.GetString("lbl_DeleveryCost.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_DeleveryCost, CType(resources.GetObject("lbl_DeleveryCost.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_DeleveryCost, CType(resources.GetObject("lbl_DeleveryCost.IconPadding"), Integer))
        Me.lbl_DeleveryCost.Name = "lbl_DeleveryCost"
        resources.ApplyResources(Me.lbl_ToNo, "lbl_ToNo")
        Me.lbl_ToNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorProviderTime.SetError(Me.lbl_ToNo, resources.GetString("lbl_ToNo.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_ToNo, CType(resources.GetObject("lbl_ToNo.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_ToNo, CType(resources.GetObject("lbl_ToNo.IconPadding"), Integer))
        Me.lbl_ToNo.Name = "lbl_ToNo"
        resources.ApplyResources(Me.lblDeleveryValue, "lblDeleveryValue")
        Me.ErrorProviderTime.SetError(Me.lblDeleveryValue, resources.GetString("lblDeleveryValue.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblDeleveryValue, CType(resources.GetObject("lblDeleveryValue.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblDeleveryValue, CType(resources.GetObject("lblDeleveryValue.IconPadding"), Integer))
        Me.lblDeleveryValue.Name = "lblDeleveryValue"
        resources.ApplyResources(Me.CB_AllItems, "CB_AllItems")
        Me.CB_AllItems.Checked = True
        Me.CB_AllItems.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_AllItems.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorProviderTime.SetError(Me.CB_AllItems, resources.GetString("CB_AllItems.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.CB_AllItems, CType(resources.GetObject("CB_AllItems.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.CB_AllItems, CType(resources.GetObject("CB_AllItems.IconPadding"), Integer))
        Me.CB_AllItems.Name = "CB_AllItems"
        Me.CB_AllItems.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.lbl_DelevaryValue, "lbl_DelevaryValue")
        Me.ErrorProviderTime.SetError(Me.lbl_DelevaryValue, resources.GetString("lbl_DelevaryValue.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_DelevaryValue, CType(resources.GetObject("lbl_DelevaryValue.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_DelevaryValue, CType(resources.GetObject("lbl_DelevaryValue.IconPadding"), Integer))
        Me.lbl_DelevaryValue.Name = "lbl_DelevaryValue"
        resources.ApplyResources(Me.lbl_FromNo, "lbl_FromNo")
        Me.lbl_FromNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorProviderTime.SetError(Me.lbl_FromNo, resources.GetString("lbl_FromNo.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_FromNo, CType(resources.GetObject("lbl_FromNo.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_FromNo, CType(resources.GetObject("lbl_FromNo.IconPadding"), Integer))
        Me.lbl_FromNo.Name = "lbl_FromNo"
        resources.ApplyResources(Me.lblCashTotal, "lblCashTotal")
        Me.ErrorProviderTime.SetError(Me.lblCashTotal, resources.GetString("lblCashTotal.Error"))
        Me.lblCashTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblCashTotal, CType(resources.GetObject("lblCashTotal.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblCashTotal, CType(resources.GetObject("lblCashTotal.IconPadding"), Integer))
        Me.lblCashTotal.Name = "lblCashTotal"
        resources.ApplyResources(Me.lbl_StartDiscount, "lbl_StartDiscount")
        Me.ErrorProviderTime.SetError(Me.lbl_StartDiscount, resources.GetString("lbl_StartDiscount.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_StartDiscount, CType(resources.GetObject("lbl_StartDiscount.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_StartDiscount, CType(resources.GetObject("lbl_StartDiscount.IconPadding"), Integer))
        Me.lbl_StartDiscount.Name = "lbl_StartDiscount"
        resources.ApplyResources(Me.lbl_TotalCash, "lbl_TotalCash")
        Me.ErrorProviderTime.SetError(Me.lbl_TotalCash, resources.GetString("lbl_TotalCash.Error"))
        Me.lbl_TotalCash.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_TotalCash, CType(resources.GetObject("lbl_TotalCash.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_TotalCash, CType(resources.GetObject("lbl_TotalCash.IconPadding"), Integer))
        Me.lbl_TotalCash.Name = "lbl_TotalCash"
        resources.ApplyResources(Me.tbInvoiceID2, "tbInvoiceID2")
        Me.tbInvoiceID2.BackColor = System.Drawing.Color.White
        Me.tbInvoiceID2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbInvoiceID2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorProviderTime.SetError(Me.tbInvoiceID2, resources.GetString("tbInvoiceID2.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.tbInvoiceID2, CType(resources.GetObject("tbInvoiceID2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.tbInvoiceID2, CType(resources.GetObject("tbInvoiceID2.IconPadding"), Integer))
        Me.tbInvoiceID2.Name = "tbInvoiceID2"
        resources.ApplyResources(Me.lblExpenses, "lblExpenses")
        Me.ErrorProviderTime.SetError(Me.lblExpenses, resources.GetString("lblExpenses.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblExpenses, CType(resources.GetObject("lblExpenses.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblExpenses, CType(resources.GetObject("lblExpenses.IconPadding"), Integer))
        Me.lblExpenses.Name = "lblExpenses"
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Controls.Add(Me.txt_CustomerName)
        Me.GroupBox3.Controls.Add(Me.cmbCustomerGroups)
        Me.GroupBox3.Controls.Add(Me.lbl_SubCatCust)
        Me.GroupBox3.Controls.Add(Me.cmdPaymentType)
        Me.GroupBox3.Controls.Add(Me.lbl_CustPaymentType)
        Me.GroupBox3.Controls.Add(Me.cmdCustomers)
        Me.GroupBox3.Controls.Add(Me.lbl_CustName)
        Me.ErrorProviderTime.SetError(Me.GroupBox3, resources.GetString("GroupBox3.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.GroupBox3, CType(resources.GetObject("GroupBox3.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.GroupBox3, CType(resources.GetObject("GroupBox3.IconPadding"), Integer))
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        resources.ApplyResources(Me.txt_CustomerName, "txt_CustomerName")
        Me.ErrorProviderTime.SetError(Me.txt_CustomerName, resources.GetString("txt_CustomerName.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.txt_CustomerName, CType(resources.GetObject("txt_CustomerName.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.txt_CustomerName, CType(resources.GetObject("txt_CustomerName.IconPadding"), Integer))
        Me.txt_CustomerName.Name = "txt_CustomerName"
        resources.ApplyResources(Me.cmbCustomerGroups, "cmbCustomerGroups")
        Me.cmbCustomerGroups.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorProviderTime.SetError(Me.cmbCustomerGroups, resources.GetString("cmbCustomerGroups.Error"))
        Me.cmbCustomerGroups.FormattingEnabled = True
        Me.ErrorProviderTime.SetIconAlignment(Me.cmbCustomerGroups, CType(resources.GetObject("cmbCustomerGroups.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.cmbCustomerGroups, CType(resources.GetObject("cmbCustomerGroups.IconPadding"), Integer))
        Me.cmbCustomerGroups.Name = "cmbCustomerGroups"
        resources.ApplyResources(Me.lbl_SubCatCust, "lbl_SubCatCust")
        Me.ErrorProviderTime.SetError(Me.lbl_SubCatCust, resources.GetString("lbl_SubCatCust.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_SubCatCust, CType(resources.GetObject("lbl_SubCatCust.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_SubCatCust, CType(resources.GetObject("lbl_SubCatCust.IconPadding"), Integer))
        Me.lbl_SubCatCust.Name = "lbl_SubCatCust"
        resources.ApplyResources(Me.cmdPaymentType, "cmdPaymentType")
        Me.cmdPaymentType.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorProviderTime.SetError(Me.cmdPaymentType, resources.GetString("cmdPaymentType.Error"))
        Me.cmdPaymentType.FormattingEnabled = True
        Me.ErrorProviderTime.SetIconAlignment(Me.cmdPaymentType, CType(resources.GetObject("cmdPaymentType.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.cmdPaymentType, CType(resources.GetObject("cmdPaymentType.IconPadding"), Integer))
        Me.cmdPaymentType.Name = "cmdPaymentType"
        resources.ApplyResources(Me.lbl_CustPaymentType, "lbl_CustPaymentType")
        Me.ErrorProviderTime.SetError(Me.lbl_CustPaymentType, resources.GetString("lbl_CustPaymentType.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_CustPaymentType, CType(resources.GetObject("lbl_CustPaymentType.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_CustPaymentType, CType(resources.GetObject("lbl_CustPaymentType.IconPadding"), Integer))
        Me.lbl_CustPaymentType.Name = "lbl_CustPaymentType"
        resources.ApplyResources(Me.cmdCustomers, "cmdCustomers")
        Me.cmdCustomers.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorProviderTime.SetError(Me.cmdCustomers, resources.GetString("cmdCustomers.Error"))
        Me.cmdCustomers.FormattingEnabled = True
        Me.ErrorProviderTime.SetIconAlignment(Me.cmdCustomers, CType(resources.GetObject("cmdCustomers.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.cmdCustomers, CType(resources.GetObject("cmdCustomers.IconPadding"), Integer))
        Me.cmdCustomers.Name = "cmdCustomers"
        resources.ApplyResources(Me.lbl_CustName, "lbl_CustName")
        Me.ErrorProviderTime.SetError(Me.lbl_CustName, resources.GetString("lbl_CustName.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_CustName, CType(resources.GetObject("lbl_CustName.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_CustName, CType(resources.GetObject("lbl_CustName.IconPadding"), Integer))
        Me.lbl_CustName.Name = "lbl_CustName"
        resources.ApplyResources(Me.dtpEndDate, "dtpEndDate")
        Me.dtpEndDate.Checked = False
        Me.dtpEndDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorProviderTime.SetError(Me.dtpEndDate, resources.GetString("dtpEndDate.Error"))
        Me.dtpEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.ErrorProviderTime.SetIconAlignment(Me.dtpEndDate, CType(resources.GetObject("dtpEndDate.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.dtpEndDate, CType(resources.GetObject("dtpEndDate.IconPadding"), Integer))
        Me.dtpEndDate.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        Me.dtpEndDate.MinDate = New Date(2012, 1, 1, 0, 0, 0, 0)
        Me.dtpEndDate.Name = "dtpEndDate"
        resources.ApplyResources(Me.btn_LessLimitOfRequest, "btn_LessLimitOfRequest")
        Me.ErrorProviderTime.SetError(Me.btn_LessLimitOfRequest, resources.GetString("btn_LessLimitOfRequest.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btn_LessLimitOfRequest, CType(resources.GetObject("btn_LessLimitOfRequest.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btn_LessLimitOfRequest, CType(resources.GetObject("btn_LessLimitOfRequest.IconPadding"), Integer))
        Me.btn_LessLimitOfRequest.Name = "btn_LessLimitOfRequest"
        Me.btn_LessLimitOfRequest.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.lbl_ItemName, "lbl_ItemName")
        Me.ErrorProviderTime.SetError(Me.lbl_ItemName, resources.GetString("lbl_ItemName.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_ItemName, CType(resources.GetObject("lbl_ItemName.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_ItemName, CType(resources.GetObject("lbl_ItemName.IconPadding"), Integer))
        Me.lbl_ItemName.Name = "lbl_ItemName"
        resources.ApplyResources(Me.btn_SalesProductbygroup, "btn_SalesProductbygroup")
        Me.ErrorProviderTime.SetError(Me.btn_SalesProductbygroup, resources.GetString("btn_SalesProductbygroup.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btn_SalesProductbygroup, CType(resources.GetObject("btn_SalesProductbygroup.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btn_SalesProductbygroup, CType(resources.GetObject("btn_SalesProductbygroup.IconPadding"), Integer))
        Me.btn_SalesProductbygroup.Name = "btn_SalesProductbygroup"
        Me.btn_SalesProductbygroup.UseVisualStyleBackColor = True
        Me.btn_ZalveRexReport = New System.Windows.Forms.Button()
        resources.ApplyResources(Me.btn_ZalveRexReport, "btn_ZalveRexReport")
        Me.ErrorProviderTime.SetError(Me.btn_ZalveRexReport, resources.GetString("btn_ZalveRexReport.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btn_ZalveRexReport, CType(resources.GetObject("btn_ZalveRexReport.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btn_ZalveRexReport, CType(resources.GetObject("btn_ZalveRexReport.IconPadding"), Integer))
        Me.btn_ZalveRexReport.Name = "btn_ZalveRexReport"
        Me.btn_ZalveRexReport.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.txtItemCode, "txtItemCode")
        Me.txtItemCode.BackColor = System.Drawing.Color.White
        Me.txtItemCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtItemCode.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorProviderTime.SetError(Me.txtItemCode, resources.GetString("txtItemCode.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.txtItemCode, CType(resources.GetObject("txtItemCode.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.txtItemCode, CType(resources.GetObject("txtItemCode.IconPadding"), Integer))
        Me.txtItemCode.Name = "txtItemCode"
        resources.ApplyResources(Me.lblTotalReturnValue, "lblTotalReturnValue")
        Me.ErrorProviderTime.SetError(Me.lblTotalReturnValue, resources.GetString("lblTotalReturnValue.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblTotalReturnValue, CType(resources.GetObject("lblTotalReturnValue.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblTotalReturnValue, CType(resources.GetObject("lblTotalReturnValue.IconPadding"), Integer))
        Me.lblTotalReturnValue.Name = "lblTotalReturnValue"
        resources.ApplyResources(Me.cmdProduct, "cmdProduct")
        Me.cmdProduct.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorProviderTime.SetError(Me.cmdProduct, resources.GetString("cmdProduct.Error"))
        Me.cmdProduct.FormattingEnabled = True
        Me.ErrorProviderTime.SetIconAlignment(Me.cmdProduct, CType(resources.GetObject("cmdProduct.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.cmdProduct, CType(resources.GetObject("cmdProduct.IconPadding"), Integer))
        Me.cmdProduct.Name = "cmdProduct"
        resources.ApplyResources(Me.lbl_ReturnValue, "lbl_ReturnValue")
        Me.ErrorProviderTime.SetError(Me.lbl_ReturnValue, resources.GetString("lbl_ReturnValue.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_ReturnValue, CType(resources.GetObject("lbl_ReturnValue.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_ReturnValue, CType(resources.GetObject("lbl_ReturnValue.IconPadding"), Integer))
        Me.lbl_ReturnValue.Name = "lbl_ReturnValue"
        resources.ApplyResources(Me.lbl_Barcode, "lbl_Barcode")
        Me.lbl_Barcode.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorProviderTime.SetError(Me.lbl_Barcode, resources.GetString("lbl_Barcode.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_Barcode, CType(resources.GetObject("lbl_Barcode.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_Barcode, CType(resources.GetObject("lbl_Barcode.IconPadding"), Integer))
        Me.lbl_Barcode.Name = "lbl_Barcode"
        resources.ApplyResources(Me.btn_ComprehensiveReport, "btn_ComprehensiveReport")
        Me.ErrorProviderTime.SetError(Me.btn_ComprehensiveReport, resources.GetString("btn_ComprehensiveReport.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btn_ComprehensiveReport, CType(resources.GetObject("btn_ComprehensiveReport.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btn_ComprehensiveReport, CType(resources.GetObject("btn_ComprehensiveReport.IconPadding"), Integer))
        Me.btn_ComprehensiveReport.Name = "btn_ComprehensiveReport"
        Me.btn_ComprehensiveReport.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.lbl_EndDiscount, "lbl_EndDiscount")
        Me.ErrorProviderTime.SetError(Me.lbl_EndDiscount, resources.GetString("lbl_EndDiscount.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_EndDiscount, CType(resources.GetObject("lbl_EndDiscount.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_EndDiscount, CType(resources.GetObject("lbl_EndDiscount.IconPadding"), Integer))
        Me.lbl_EndDiscount.Name = "lbl_EndDiscount"
        resources.ApplyResources(Me.lblTotalProfitValue, "lblTotalProfitValue")
        Me.ErrorProviderTime.SetError(Me.lblTotalProfitValue, resources.GetString("lblTotalProfitValue.Error"))
        Me.lblTotalProfitValue.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblTotalProfitValue, CType(resources.GetObject("lblTotalProfitValue.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblTotalProfitValue, CType(resources.GetObject("lblTotalProfitValue.IconPadding"), Integer))
        Me.lblTotalProfitValue.Name = "lblTotalProfitValue"
        resources.ApplyResources(Me.mtbStartDiscount, "mtbStartDiscount")
        Me.mtbStartDiscount.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorProviderTime.SetError(Me.mtbStartDiscount, resources.GetString("mtbStartDiscount.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.mtbStartDiscount, CType(resources.GetObject("mtbStartDiscount.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.mtbStartDiscount, CType(resources.GetObject("mtbStartDiscount.IconPadding"), Integer))
        Me.mtbStartDiscount.Name = "mtbStartDiscount"
        resources.ApplyResources(Me.lblTotalCostValue, "lblTotalCostValue")
        Me.ErrorProviderTime.SetError(Me.lblTotalCostValue, resources.GetString("lblTotalCostValue.Error"))
        Me.lblTotalCostValue.ForeColor = System.Drawing.Color.Red
        Me.ErrorProviderTime.SetIconAlignment(Me.lblTotalCostValue, CType(resources.GetObject("lblTotalCostValue.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblTotalCostValue, CType(resources.GetObject("lblTotalCostValue.IconPadding"), Integer))
        Me.lblTotalCostValue.Name = "lblTotalCostValue"
        resources.ApplyResources(Me.CB_AllInvoice, "CB_AllInvoice")
        Me.CB_AllInvoice.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorProviderTime.SetError(Me.CB_AllInvoice, resources.GetString("CB_AllInvoice.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.CB_AllInvoice, CType(resources.GetObject("CB_AllInvoice.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.CB_AllInvoice, CType(resources.GetObject("CB_AllInvoice.IconPadding"), Integer))
        Me.CB_AllInvoice.Name = "CB_AllInvoice"
        Me.CB_AllInvoice.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.lblPaymentValue, "lblPaymentValue")
        Me.ErrorProviderTime.SetError(Me.lblPaymentValue, resources.GetString("lblPaymentValue.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblPaymentValue, CType(resources.GetObject("lblPaymentValue.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblPaymentValue, CType(resources.GetObject("lblPaymentValue.IconPadding"), Integer))
        Me.lblPaymentValue.Name = "lblPaymentValue"
        resources.ApplyResources(Me.lblTotalNumberOfInvoice, "lblTotalNumberOfInvoice")
        Me.ErrorProviderTime.SetError(Me.lblTotalNumberOfInvoice, resources.GetString("lblTotalNumberOfInvoice.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblTotalNumberOfInvoice, CType(resources.GetObject("lblTotalNumberOfInvoice.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblTotalNumberOfInvoice, CType(resources.GetObject("lblTotalNumberOfInvoice.IconPadding"), Integer))
        Me.lblTotalNumberOfInvoice.Name = "lblTotalNumberOfInvoice"
        resources.ApplyResources(Me.lbl_TotalProfit, "lbl_TotalProfit")
        Me.ErrorProviderTime.SetError(Me.lbl_TotalProfit, resources.GetString("lbl_TotalProfit.Error"))
        Me.lbl_TotalProfit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_TotalProfit, CType(resources.GetObject("lbl_TotalProfit.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_TotalProfit, CType(resources.GetObject("lbl_TotalProfit.IconPadding"), Integer))
        Me.lbl_TotalProfit.Name = "lbl_TotalProfit"
        resources.ApplyResources(Me.CB_ByShift, "CB_ByShift")
        Me.CB_ByShift.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorProviderTime.SetError(Me.CB_ByShift, resources.GetString("CB_ByShift.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.CB_ByShift, CType(resources.GetObject("CB_ByShift.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.CB_ByShift, CType(resources.GetObject("CB_ByShift.IconPadding"), Integer))
        Me.CB_ByShift.Name = "CB_ByShift"
        Me.CB_ByShift.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.lbl_Payment, "lbl_Payment")
        Me.ErrorProviderTime.SetError(Me.lbl_Payment, resources.GetString("lbl_Payment.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_Payment, CType(resources.GetObject("lbl_Payment.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_Payment, CType(resources.GetObject("lbl_Payment.IconPadding"), Integer))
        Me.lbl_Payment.Name = "lbl_Payment"
        resources.ApplyResources(Me.Label18, "Label18")
        Me.ErrorProviderTime.SetError(Me.Label18, resources.GetString("Label18.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label18, CType(resources.GetObject("Label18.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label18, CType(resources.GetObject("Label18.IconPadding"), Integer))
        Me.Label18.Name = "Label18"
        resources.ApplyResources(Me.lbl_TotalCost1, "lbl_TotalCost1")
        Me.ErrorProviderTime.SetError(Me.lbl_TotalCost1, resources.GetString("lbl_TotalCost1.Error"))
        Me.lbl_TotalCost1.ForeColor = System.Drawing.Color.Red
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_TotalCost1, CType(resources.GetObject("lbl_TotalCost1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_TotalCost1, CType(resources.GetObject("lbl_TotalCost1.IconPadding"), Integer))
        Me.lbl_TotalCost1.Name = "lbl_TotalCost1"
        resources.ApplyResources(Me.btn_RelatedItem, "btn_RelatedItem")
        Me.ErrorProviderTime.SetError(Me.btn_RelatedItem, resources.GetString("btn_RelatedItem.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btn_RelatedItem, CType(resources.GetObject("btn_RelatedItem.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btn_RelatedItem, CType(resources.GetObject("btn_RelatedItem.IconPadding"), Integer))
        Me.btn_RelatedItem.Name = "btn_RelatedItem"
        Me.btn_RelatedItem.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.Label26, "Label26")
        Me.ErrorProviderTime.SetError(Me.Label26, resources.GetString("Label26.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label26, CType(resources.GetObject("Label26.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label26, CType(resources.GetObject("Label26.IconPadding"), Integer))
        Me.Label26.Name = "Label26"
        resources.ApplyResources(Me.lblTotalNumberOfItemOfInvoice, "lblTotalNumberOfItemOfInvoice")
        Me.ErrorProviderTime.SetError(Me.lblTotalNumberOfItemOfInvoice, resources.GetString("lblTotalNumberOfItemOfInvoice.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblTotalNumberOfItemOfInvoice, CType(resources.GetObject("lblTotalNumberOfItemOfInvoice.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblTotalNumberOfItemOfInvoice, CType(resources.GetObject("lblTotalNumberOfItemOfInvoice.IconPadding"), Integer))
        Me.lblTotalNumberOfItemOfInvoice.Name = "lblTotalNumberOfItemOfInvoice"
        resources.ApplyResources(Me.cmd_Branch, "cmd_Branch")
        Me.cmd_Branch.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorProviderTime.SetError(Me.cmd_Branch, resources.GetString("cmd_Branch.Error"))
        Me.cmd_Branch.FormattingEnabled = True
        Me.ErrorProviderTime.SetIconAlignment(Me.cmd_Branch, CType(resources.GetObject("cmd_Branch.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.cmd_Branch, CType(resources.GetObject("cmd_Branch.IconPadding"), Integer))
        Me.cmd_Branch.Name = "cmd_Branch"
        resources.ApplyResources(Me.cmdCashier, "cmdCashier")
        Me.cmdCashier.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmdCashier.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmdCashier.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.cmdCashier.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorProviderTime.SetError(Me.cmdCashier, resources.GetString("cmdCashier.Error"))
        Me.cmdCashier.FormattingEnabled = True
        Me.ErrorProviderTime.SetIconAlignment(Me.cmdCashier, CType(resources.GetObject("cmdCashier.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.cmdCashier, CType(resources.GetObject("cmdCashier.IconPadding"), Integer))
        Me.cmdCashier.Name = "cmdCashier"
        resources.ApplyResources(Me.lbl_TotalInvoiceNumber, "lbl_TotalInvoiceNumber")
        Me.ErrorProviderTime.SetError(Me.lbl_TotalInvoiceNumber, resources.GetString("lbl_TotalInvoiceNumber.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_TotalInvoiceNumber, CType(resources.GetObject("lbl_TotalInvoiceNumber.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_TotalInvoiceNumber, CType(resources.GetObject("lbl_TotalInvoiceNumber.IconPadding"), Integer))
        Me.lbl_TotalInvoiceNumber.Name = "lbl_TotalInvoiceNumber"
        resources.ApplyResources(Me.lbl_FromDate1, "lbl_FromDate1")
        Me.ErrorProviderTime.SetError(Me.lbl_FromDate1, resources.GetString("lbl_FromDate1.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_FromDate1, CType(resources.GetObject("lbl_FromDate1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_FromDate1, CType(resources.GetObject("lbl_FromDate1.IconPadding"), Integer))
        Me.lbl_FromDate1.Name = "lbl_FromDate1"
        resources.ApplyResources(Me.txtTotalPriceForSelectedInoice, "txtTotalPriceForSelectedInoice")
        Me.ErrorProviderTime.SetError(Me.txtTotalPriceForSelectedInoice, resources.GetString("txtTotalPriceForSelectedInoice.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.txtTotalPriceForSelectedInoice, CType(resources.GetObject("txtTotalPriceForSelectedInoice.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.txtTotalPriceForSelectedInoice, CType(resources.GetObject("txtTotalPriceForSelectedInoice.IconPadding"), Integer))
        Me.txtTotalPriceForSelectedInoice.Name = "txtTotalPriceForSelectedInoice"
        resources.ApplyResources(Me.lbl_Casher, "lbl_Casher")
        Me.ErrorProviderTime.SetError(Me.lbl_Casher, resources.GetString("lbl_Casher.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_Casher, CType(resources.GetObject("lbl_Casher.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_Casher, CType(resources.GetObject("lbl_Casher.IconPadding"), Integer))
        Me.lbl_Casher.Name = "lbl_Casher"
        resources.ApplyResources(Me.lbl_TotalSelectedInvoice, "lbl_TotalSelectedInvoice")
        Me.ErrorProviderTime.SetError(Me.lbl_TotalSelectedInvoice, resources.GetString("lbl_TotalSelectedInvoice.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_TotalSelectedInvoice, CType(resources.GetObject("lbl_TotalSelectedInvoice.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_TotalSelectedInvoice, CType(resources.GetObject("lbl_TotalSelectedInvoice.IconPadding"), Integer))
        Me.lbl_TotalSelectedInvoice.Name = "lbl_TotalSelectedInvoice"
        resources.ApplyResources(Me.dtpStartDate, "dtpStartDate")
        Me.dtpStartDate.Checked = False
        Me.dtpStartDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorProviderTime.SetError(Me.dtpStartDate, resources.GetString("dtpStartDate.Error"))
        Me.dtpStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.ErrorProviderTime.SetIconAlignment(Me.dtpStartDate, CType(resources.GetObject("dtpStartDate.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.dtpStartDate, CType(resources.GetObject("dtpStartDate.IconPadding"), Integer))
        Me.dtpStartDate.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        Me.dtpStartDate.MinDate = New Date(2012, 1, 1, 0, 0, 0, 0)
        Me.dtpStartDate.Name = "dtpStartDate"
        resources.ApplyResources(Me.txtTotalCost, "txtTotalCost")
        Me.ErrorProviderTime.SetError(Me.txtTotalCost, resources.GetString("txtTotalCost.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.txtTotalCost, CType(resources.GetObject("txtTotalCost.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.txtTotalCost, CType(resources.GetObject("txtTotalCost.IconPadding"), Integer))
        Me.txtTotalCost.Name = "txtTotalCost"
        resources.ApplyResources(Me.lbl_InvoiceValue, "lbl_InvoiceValue")
        Me.ErrorProviderTime.SetError(Me.lbl_InvoiceValue, resources.GetString("lbl_InvoiceValue.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_InvoiceValue, CType(resources.GetObject("lbl_InvoiceValue.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_InvoiceValue, CType(resources.GetObject("lbl_InvoiceValue.IconPadding"), Integer))
        Me.lbl_InvoiceValue.Name = "lbl_InvoiceValue"
        resources.ApplyResources(Me.gvAllMasterInvoice, "gvAllMasterInvoice")
        Me.gvAllMasterInvoice.AllowUserToAddRows = False
        Me.gvAllMasterInvoice.AllowUserToDeleteRows = False
        Me.gvAllMasterInvoice.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.gvAllMasterInvoice.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvAllMasterInvoice.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_SellInvNo, Me.Col_SellDate, Me.Col_SellTime, Me.Col_SellCasheir, Me.Col_SellCust, Me.Col_SellInvValue, Me.DataGridViewTextBoxColumn1, Me.payment_type_No, Me.CardType, Me.Spoint_No, Me.IPAddress, Me.DBName, Me.Col_QR, Me.Col_CustPaymentType})
        Me.gvAllMasterInvoice.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorProviderTime.SetError(Me.gvAllMasterInvoice, resources.GetString("gvAllMasterInvoice.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.gvAllMasterInvoice, CType(resources.GetObject("gvAllMasterInvoice.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.gvAllMasterInvoice, CType(resources.GetObject("gvAllMasterInvoice.IconPadding"), Integer))
        Me.gvAllMasterInvoice.Name = "gvAllMasterInvoice"
        Me.gvAllMasterInvoice.ReadOnly = True
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvAllMasterInvoice.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.gvAllMasterInvoice.RowHeadersVisible = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.gvAllMasterInvoice.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.gvAllMasterInvoice.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Col_SellInvNo.DataPropertyName = "Invoice_No"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Col_SellInvNo.DefaultCellStyle = DataGridViewCellStyle3
        resources.ApplyResources(Me.Col_SellInvNo, "Col_SellInvNo")
        Me.Col_SellInvNo.Name = "Col_SellInvNo"
        Me.Col_SellInvNo.ReadOnly = True
        Me.Col_SellDate.DataPropertyName = "Sell_Date"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Col_SellDate.DefaultCellStyle = DataGridViewCellStyle4
        resources.ApplyResources(Me.Col_SellDate, "Col_SellDate")
        Me.Col_SellDate.Name = "Col_SellDate"
        Me.Col_SellDate.ReadOnly = True
        Me.Col_SellTime.DataPropertyName = "Sell_Time"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Col_SellTime.DefaultCellStyle = DataGridViewCellStyle5
        resources.ApplyResources(Me.Col_SellTime, "Col_SellTime")
        Me.Col_SellTime.Name = "Col_SellTime"
        Me.Col_SellTime.ReadOnly = True
        Me.Col_SellTime.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Col_SellCasheir.DataPropertyName = "User_Full_Name"
        resources.ApplyResources(Me.Col_SellCasheir, "Col_SellCasheir")
        Me.Col_SellCasheir.Name = "Col_SellCasheir"
        Me.Col_SellCasheir.ReadOnly = True
        Me.Col_SellCust.DataPropertyName = "Cust_Name"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Col_SellCust.DefaultCellStyle = DataGridViewCellStyle6
    End Sub

End Class
