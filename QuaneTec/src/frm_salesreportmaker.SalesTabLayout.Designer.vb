Partial Class frm_salesreportmaker
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_salesreportmaker))
        Me.TabP_SalesRep.Controls.Add(Me.lbl_FromNo)
        Me.TabP_SalesRep.Controls.Add(Me.lblCashTotal)
        Me.TabP_SalesRep.Controls.Add(Me.lbl_StartDiscount)
        Me.TabP_SalesRep.Controls.Add(Me.lbl_TotalCash)
        Me.TabP_SalesRep.Controls.Add(Me.tbInvoiceID2)
        Me.TabP_SalesRep.Controls.Add(Me.lblExpenses)
        Me.TabP_SalesRep.Controls.Add(Me.GroupBox3)
        Me.TabP_SalesRep.Controls.Add(Me.dtpEndDate)
        Me.TabP_SalesRep.Controls.Add(Me.btn_LessLimitOfRequest)
        Me.TabP_SalesRep.Controls.Add(Me.lbl_ItemName)
        Me.TabP_SalesRep.Controls.Add(Me.btn_SalesProductbygroup)
        Me.TabP_SalesRep.Controls.Add(Me.btn_AuntiAnnesReport)
        Me.TabP_SalesRep.Controls.Add(Me.txtItemCode)
        Me.TabP_SalesRep.Controls.Add(Me.lblTotalReturnValue)
        Me.TabP_SalesRep.Controls.Add(Me.cmdProduct)
        Me.TabP_SalesRep.Controls.Add(Me.lbl_ReturnValue)
        Me.TabP_SalesRep.Controls.Add(Me.lbl_Barcode)
        Me.TabP_SalesRep.Controls.Add(Me.btn_ComprehensiveReport)
        Me.TabP_SalesRep.Controls.Add(Me.lbl_EndDiscount)
        Me.TabP_SalesRep.Controls.Add(Me.lblTotalProfitValue)
        Me.TabP_SalesRep.Controls.Add(Me.mtbStartDiscount)
        Me.TabP_SalesRep.Controls.Add(Me.lblTotalCostValue)
        Me.TabP_SalesRep.Controls.Add(Me.CB_AllInvoice)
        Me.TabP_SalesRep.Controls.Add(Me.lblPaymentValue)
        Me.TabP_SalesRep.Controls.Add(Me.lblTotalNumberOfInvoice)
        Me.TabP_SalesRep.Controls.Add(Me.lbl_TotalProfit)
        Me.TabP_SalesRep.Controls.Add(Me.CB_ByShift)
        Me.TabP_SalesRep.Controls.Add(Me.lbl_Payment)
        Me.TabP_SalesRep.Controls.Add(Me.Label18)
        Me.TabP_SalesRep.Controls.Add(Me.lbl_TotalCost1)
        Me.TabP_SalesRep.Controls.Add(Me.btn_RelatedItem)
        Me.TabP_SalesRep.Controls.Add(Me.Label26)
        Me.TabP_SalesRep.Controls.Add(Me.lblTotalNumberOfItemOfInvoice)
        Me.TabP_SalesRep.Controls.Add(Me.cmd_Branch)
        Me.TabP_SalesRep.Controls.Add(Me.cmdCashier)
        Me.TabP_SalesRep.Controls.Add(Me.lbl_TotalInvoiceNumber)
        Me.TabP_SalesRep.Controls.Add(Me.lbl_FromDate1)
        Me.TabP_SalesRep.Controls.Add(Me.txtTotalPriceForSelectedInoice)
        Me.TabP_SalesRep.Controls.Add(Me.lbl_Casher)
        Me.TabP_SalesRep.Controls.Add(Me.lbl_TotalSelectedInvoice)
        Me.TabP_SalesRep.Controls.Add(Me.dtpStartDate)
        Me.TabP_SalesRep.Controls.Add(Me.txtTotalCost)
        Me.TabP_SalesRep.Controls.Add(Me.lbl_InvoiceValue)
        Me.TabP_SalesRep.Controls.Add(Me.gvAllMasterInvoice)
        Me.TabP_SalesRep.Controls.Add(Me.txtSumOfTotalPrice)
        Me.TabP_SalesRep.Controls.Add(Me.gvSlaveInvoice)
        Me.TabP_SalesRep.Controls.Add(Me.btn_SalesTaxReports)
        Me.TabP_SalesRep.Controls.Add(Me.Button2)
        Me.TabP_SalesRep.Controls.Add(Me.Label15)
        Me.TabP_SalesRep.Controls.Add(Me.lblValueDiff)
        Me.TabP_SalesRep.Controls.Add(Me.tbTotalDiscount)
        Me.TabP_SalesRep.Controls.Add(Me.btn_DailyReportTotalSalesByUsers)
        Me.TabP_SalesRep.Controls.Add(Me.Label13)
        Me.TabP_SalesRep.Controls.Add(Me.btn_DailyReportToSalesProducts)
        Me.TabP_SalesRep.Controls.Add(Me.tbTotalProfits)
        Me.TabP_SalesRep.Controls.Add(Me.TextBox1)
        Me.TabP_SalesRep.Controls.Add(Me.Label14)
        Me.TabP_SalesRep.Controls.Add(Me.Label11)
        Me.TabP_SalesRep.Controls.Add(Me.TextBox4)
        Me.TabP_SalesRep.Controls.Add(Me.TextBox6)
        Me.TabP_SalesRep.Controls.Add(Me.btn_UpdateMasterIvoice)
        Me.TabP_SalesRep.Name = "TabP_SalesRep"
        '
        'CB_InvPrintCustomizedA4
        '
        resources.ApplyResources(Me.CB_InvPrintCustomizedA4, "CB_InvPrintCustomizedA4")
        Me.CB_InvPrintCustomizedA4.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorProviderTime.SetError(Me.CB_InvPrintCustomizedA4, resources.GetString("CB_InvPrintCustomizedA4.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.CB_InvPrintCustomizedA4, CType(resources.GetObject("CB_InvPrintCustomizedA4.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.CB_InvPrintCustomizedA4, CType(resources.GetObject("CB_InvPrintCustomizedA4.IconPadding"), Integer))
        Me.CB_InvPrintCustomizedA4.Name = "CB_InvPrintCustomizedA4"
        Me.CB_InvPrintCustomizedA4.UseVisualStyleBackColor = True
        '
        'CB_A4Sal
        '
        resources.ApplyResources(Me.CB_A4Sal, "CB_A4Sal")
        Me.CB_A4Sal.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorProviderTime.SetError(Me.CB_A4Sal, resources.GetString("CB_A4Sal.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.CB_A4Sal, CType(resources.GetObject("CB_A4Sal.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.CB_A4Sal, CType(resources.GetObject("CB_A4Sal.IconPadding"), Integer))
        Me.CB_A4Sal.Name = "CB_A4Sal"
        Me.CB_A4Sal.UseVisualStyleBackColor = True
        '
        'btn_TaxTransfer
        '
        resources.ApplyResources(Me.btn_TaxTransfer, "btn_TaxTransfer")
        Me.ErrorProviderTime.SetError(Me.btn_TaxTransfer, resources.GetString("btn_TaxTransfer.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btn_TaxTransfer, CType(resources.GetObject("btn_TaxTransfer.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btn_TaxTransfer, CType(resources.GetObject("btn_TaxTransfer.IconPadding"), Integer))
        Me.btn_TaxTransfer.Name = "btn_TaxTransfer"
        Me.btn_TaxTransfer.UseVisualStyleBackColor = True
        '
        'CB_Bypass
        '
        resources.ApplyResources(Me.CB_Bypass, "CB_Bypass")
        Me.CB_Bypass.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorProviderTime.SetError(Me.CB_Bypass, resources.GetString("CB_Bypass.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.CB_Bypass, CType(resources.GetObject("CB_Bypass.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.CB_Bypass, CType(resources.GetObject("CB_Bypass.IconPadding"), Integer))
        Me.CB_Bypass.Name = "CB_Bypass"
        Me.CB_Bypass.UseVisualStyleBackColor = True
        '
        'btn_BatchNoSearch
        '
        resources.ApplyResources(Me.btn_BatchNoSearch, "btn_BatchNoSearch")
        Me.ErrorProviderTime.SetError(Me.btn_BatchNoSearch, resources.GetString("btn_BatchNoSearch.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btn_BatchNoSearch, CType(resources.GetObject("btn_BatchNoSearch.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btn_BatchNoSearch, CType(resources.GetObject("btn_BatchNoSearch.IconPadding"), Integer))
        Me.btn_BatchNoSearch.Name = "btn_BatchNoSearch"
        Me.btn_BatchNoSearch.UseVisualStyleBackColor = True
        '
        'PicSign
        '
        resources.ApplyResources(Me.PicSign, "PicSign")
        Me.ErrorProviderTime.SetError(Me.PicSign, resources.GetString("PicSign.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.PicSign, CType(resources.GetObject("PicSign.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.PicSign, CType(resources.GetObject("PicSign.IconPadding"), Integer))
        Me.PicSign.Name = "PicSign"
        Me.PicSign.TabStop = False
        '
        'btn_Black
        '
        resources.ApplyResources(Me.btn_Black, "btn_Black")
        Me.ErrorProviderTime.SetError(Me.btn_Black, resources.GetString("btn_Black.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btn_Black, CType(resources.GetObject("btn_Black.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btn_Black, CType(resources.GetObject("btn_Black.IconPadding"), Integer))
        Me.btn_Black.Name = "btn_Black"
        Me.btn_Black.UseVisualStyleBackColor = True
        '
        'btn_Refresh
        '
        resources.ApplyResources(Me.btn_Refresh, "btn_Refresh")
        Me.ErrorProviderTime.SetError(Me.btn_Refresh, resources.GetString("btn_Refresh.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btn_Refresh, CType(resources.GetObject("btn_Refresh.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btn_Refresh, CType(resources.GetObject("btn_Refresh.IconPadding"), Integer))
        Me.btn_Refresh.Name = "btn_Refresh"
        Me.btn_Refresh.UseVisualStyleBackColor = True
        '
        'ChkSalesGroup
        '
        resources.ApplyResources(Me.ChkSalesGroup, "ChkSalesGroup")
        Me.ChkSalesGroup.Checked = True
        Me.ChkSalesGroup.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ErrorProviderTime.SetError(Me.ChkSalesGroup, resources.GetString("ChkSalesGroup.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.ChkSalesGroup, CType(resources.GetObject("ChkSalesGroup.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.ChkSalesGroup, CType(resources.GetObject("ChkSalesGroup.IconPadding"), Integer))
        Me.ChkSalesGroup.Name = "ChkSalesGroup"
        Me.ChkSalesGroup.UseVisualStyleBackColor = True
        '
        'txtTotalProfitSelectedInvoice
        '
        resources.ApplyResources(Me.txtTotalProfitSelectedInvoice, "txtTotalProfitSelectedInvoice")
        Me.ErrorProviderTime.SetError(Me.txtTotalProfitSelectedInvoice, resources.GetString("txtTotalProfitSelectedInvoice.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.txtTotalProfitSelectedInvoice, CType(resources.GetObject("txtTotalProfitSelectedInvoice.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.txtTotalProfitSelectedInvoice, CType(resources.GetObject("txtTotalProfitSelectedInvoice.IconPadding"), Integer))
        Me.txtTotalProfitSelectedInvoice.Name = "txtTotalProfitSelectedInvoice"
        '
        'lbl_Profit
        '
        resources.ApplyResources(Me.lbl_Profit, "lbl_Profit")
        Me.ErrorProviderTime.SetError(Me.lbl_Profit, resources.GetString("lbl_Profit.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_Profit, CType(resources.GetObject("lbl_Profit.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_Profit, CType(resources.GetObject("lbl_Profit.IconPadding"), Integer))
        Me.lbl_Profit.Name = "lbl_Profit"
        '
        'lbl_CatSales1
        '
        resources.ApplyResources(Me.lbl_CatSales1, "lbl_CatSales1")
        Me.ErrorProviderTime.SetError(Me.lbl_CatSales1, resources.GetString("lbl_CatSales1.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_CatSales1, CType(resources.GetObject("lbl_CatSales1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_CatSales1, CType(resources.GetObject("lbl_CatSales1.IconPadding"), Integer))
        Me.lbl_CatSales1.Name = "lbl_CatSales1"
        '
        'btn_KeyBoard1
        '
        resources.ApplyResources(Me.btn_KeyBoard1, "btn_KeyBoard1")
        Me.btn_KeyBoard1.BackColor = System.Drawing.Color.White
        Me.ErrorProviderTime.SetError(Me.btn_KeyBoard1, resources.GetString("btn_KeyBoard1.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btn_KeyBoard1, CType(resources.GetObject("btn_KeyBoard1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btn_KeyBoard1, CType(resources.GetObject("btn_KeyBoard1.IconPadding"), Integer))
        Me.btn_KeyBoard1.Name = "btn_KeyBoard1"
        Me.btn_KeyBoard1.UseVisualStyleBackColor = False
        '
        'Button1
        '
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ErrorProviderTime.SetError(Me.Button1, resources.GetString("Button1.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Button1, CType(resources.GetObject("Button1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Button1, CType(resources.GetObject("Button1.IconPadding"), Integer))
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'btn_GroupSalesNew
        '
        resources.ApplyResources(Me.btn_GroupSalesNew, "btn_GroupSalesNew")
        Me.ErrorProviderTime.SetError(Me.btn_GroupSalesNew, resources.GetString("btn_GroupSalesNew.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btn_GroupSalesNew, CType(resources.GetObject("btn_GroupSalesNew.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btn_GroupSalesNew, CType(resources.GetObject("btn_GroupSalesNew.IconPadding"), Integer))
        Me.btn_GroupSalesNew.Name = "btn_GroupSalesNew"
        Me.btn_GroupSalesNew.UseVisualStyleBackColor = False
        '
        'btn_totalsalesNew
        '
        resources.ApplyResources(Me.btn_totalsalesNew, "btn_totalsalesNew")
        Me.btn_totalsalesNew.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ErrorProviderTime.SetError(Me.btn_totalsalesNew, resources.GetString("btn_totalsalesNew.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btn_totalsalesNew, CType(resources.GetObject("btn_totalsalesNew.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btn_totalsalesNew, CType(resources.GetObject("btn_totalsalesNew.IconPadding"), Integer))
        Me.btn_totalsalesNew.Name = "btn_totalsalesNew"
        Me.btn_totalsalesNew.UseVisualStyleBackColor = False
        '
        'btn_taxOld
        '
        resources.ApplyResources(Me.btn_taxOld, "btn_taxOld")
        Me.btn_taxOld.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ErrorProviderTime.SetError(Me.btn_taxOld, resources.GetString("btn_taxOld.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btn_taxOld, CType(resources.GetObject("btn_taxOld.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btn_taxOld, CType(resources.GetObject("btn_taxOld.IconPadding"), Integer))
        Me.btn_taxOld.Name = "btn_taxOld"
        Me.btn_taxOld.UseVisualStyleBackColor = False
        '
        'btn_DailyReportToSalesProducts2
        '
        resources.ApplyResources(Me.btn_DailyReportToSalesProducts2, "btn_DailyReportToSalesProducts2")
        Me.ErrorProviderTime.SetError(Me.btn_DailyReportToSalesProducts2, resources.GetString("btn_DailyReportToSalesProducts2.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btn_DailyReportToSalesProducts2, CType(resources.GetObject("btn_DailyReportToSalesProducts2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btn_DailyReportToSalesProducts2, CType(resources.GetObject("btn_DailyReportToSalesProducts2.IconPadding"), Integer))
        Me.btn_DailyReportToSalesProducts2.Name = "btn_DailyReportToSalesProducts2"
        Me.btn_DailyReportToSalesProducts2.UseVisualStyleBackColor = True
        '
        'lblVisitorsNo
        '
        resources.ApplyResources(Me.lblVisitorsNo, "lblVisitorsNo")
        Me.ErrorProviderTime.SetError(Me.lblVisitorsNo, resources.GetString("lblVisitorsNo.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblVisitorsNo, CType(resources.GetObject("lblVisitorsNo.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblVisitorsNo, CType(resources.GetObject("lblVisitorsNo.IconPadding"), Integer))
        Me.lblVisitorsNo.Name = "lblVisitorsNo"
        '
        'lblAvgConPerson
        '
        resources.ApplyResources(Me.lblAvgConPerson, "lblAvgConPerson")
        Me.ErrorProviderTime.SetError(Me.lblAvgConPerson, resources.GetString("lblAvgConPerson.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblAvgConPerson, CType(resources.GetObject("lblAvgConPerson.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblAvgConPerson, CType(resources.GetObject("lblAvgConPerson.IconPadding"), Integer))
        Me.lblAvgConPerson.Name = "lblAvgConPerson"
        '
        'lbl_VisitorsNo
        '
        resources.ApplyResources(Me.lbl_VisitorsNo, "lbl_VisitorsNo")
        Me.ErrorProviderTime.SetError(Me.lbl_VisitorsNo, resources.GetString("lbl_VisitorsNo.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_VisitorsNo, CType(resources.GetObject("lbl_VisitorsNo.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_VisitorsNo, CType(resources.GetObject("lbl_VisitorsNo.IconPadding"), Integer))
        Me.lbl_VisitorsNo.Name = "lbl_VisitorsNo"
        '
        'lbl_AvgConPerson
        '
        resources.ApplyResources(Me.lbl_AvgConPerson, "lbl_AvgConPerson")
        Me.ErrorProviderTime.SetError(Me.lbl_AvgConPerson, resources.GetString("lbl_AvgConPerson.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_AvgConPerson, CType(resources.GetObject("lbl_AvgConPerson.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_AvgConPerson, CType(resources.GetObject("lbl_AvgConPerson.IconPadding"), Integer))
        Me.lbl_AvgConPerson.Name = "lbl_AvgConPerson"
        '
        'lbl_Branch
        '
        resources.ApplyResources(Me.lbl_Branch, "lbl_Branch")
        Me.ErrorProviderTime.SetError(Me.lbl_Branch, resources.GetString("lbl_Branch.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_Branch, CType(resources.GetObject("lbl_Branch.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_Branch, CType(resources.GetObject("lbl_Branch.IconPadding"), Integer))
        Me.lbl_Branch.Name = "lbl_Branch"
        '
        'lbl_ReceiptsCheck
        '
        resources.ApplyResources(Me.lbl_ReceiptsCheck, "lbl_ReceiptsCheck")
        Me.ErrorProviderTime.SetError(Me.lbl_ReceiptsCheck, resources.GetString("lbl_ReceiptsCheck.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_ReceiptsCheck, CType(resources.GetObject("lbl_ReceiptsCheck.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_ReceiptsCheck, CType(resources.GetObject("lbl_ReceiptsCheck.IconPadding"), Integer))
        Me.lbl_ReceiptsCheck.Name = "lbl_ReceiptsCheck"
        '
        'lbl_ReceptNotCash
        '
        resources.ApplyResources(Me.lbl_ReceptNotCash, "lbl_ReceptNotCash")
        Me.ErrorProviderTime.SetError(Me.lbl_ReceptNotCash, resources.GetString("lbl_ReceptNotCash.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_ReceptNotCash, CType(resources.GetObject("lbl_ReceptNotCash.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_ReceptNotCash, CType(resources.GetObject("lbl_ReceptNotCash.IconPadding"), Integer))
        Me.lbl_ReceptNotCash.Name = "lbl_ReceptNotCash"
        '
        'lbl_StoreName
        '
        resources.ApplyResources(Me.lbl_StoreName, "lbl_StoreName")
        Me.lbl_StoreName.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorProviderTime.SetError(Me.lbl_StoreName, resources.GetString("lbl_StoreName.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_StoreName, CType(resources.GetObject("lbl_StoreName.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_StoreName, CType(resources.GetObject("lbl_StoreName.IconPadding"), Integer))
        Me.lbl_StoreName.Name = "lbl_StoreName"
        '
        'Cmb_StoreQty
        '
        resources.ApplyResources(Me.Cmb_StoreQty, "Cmb_StoreQty")
        Me.Cmb_StoreQty.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Cmb_StoreQty.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ErrorProviderTime.SetError(Me.Cmb_StoreQty, resources.GetString("Cmb_StoreQty.Error"))
        Me.Cmb_StoreQty.FormattingEnabled = True
        Me.ErrorProviderTime.SetIconAlignment(Me.Cmb_StoreQty, CType(resources.GetObject("Cmb_StoreQty.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Cmb_StoreQty, CType(resources.GetObject("Cmb_StoreQty.IconPadding"), Integer))
        Me.Cmb_StoreQty.Name = "Cmb_StoreQty"
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.RB_FullSearch)
        Me.GroupBox1.Controls.Add(Me.RB_QuickSearch)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.ErrorProviderTime.SetError(Me.GroupBox1, resources.GetString("GroupBox1.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.GroupBox1, CType(resources.GetObject("GroupBox1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.GroupBox1, CType(resources.GetObject("GroupBox1.IconPadding"), Integer))
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'RB_FullSearch
        '
        resources.ApplyResources(Me.RB_FullSearch, "RB_FullSearch")
        Me.RB_FullSearch.Checked = True
        Me.RB_FullSearch.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorProviderTime.SetError(Me.RB_FullSearch, resources.GetString("RB_FullSearch.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.RB_FullSearch, CType(resources.GetObject("RB_FullSearch.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.RB_FullSearch, CType(resources.GetObject("RB_FullSearch.IconPadding"), Integer))
        Me.RB_FullSearch.Name = "RB_FullSearch"
        Me.RB_FullSearch.TabStop = True
        Me.RB_FullSearch.Tag = "Date And Cashier And User"
        Me.RB_FullSearch.UseVisualStyleBackColor = True
        '
        'RB_QuickSearch
        '
        resources.ApplyResources(Me.RB_QuickSearch, "RB_QuickSearch")
        Me.RB_QuickSearch.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorProviderTime.SetError(Me.RB_QuickSearch, resources.GetString("RB_QuickSearch.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.RB_QuickSearch, CType(resources.GetObject("RB_QuickSearch.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.RB_QuickSearch, CType(resources.GetObject("RB_QuickSearch.IconPadding"), Integer))
        Me.RB_QuickSearch.Name = "RB_QuickSearch"
        Me.RB_QuickSearch.Tag = "With out product Con."
        Me.RB_QuickSearch.UseVisualStyleBackColor = True
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.ErrorProviderTime.SetError(Me.Label25, resources.GetString("Label25.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label25, CType(resources.GetObject("Label25.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label25, CType(resources.GetObject("Label25.IconPadding"), Integer))
        Me.Label25.Name = "Label25"
        '
        'ProgBar_WFP
        '
        resources.ApplyResources(Me.ProgBar_WFP, "ProgBar_WFP")
        Me.ProgBar_WFP.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ErrorProviderTime.SetError(Me.ProgBar_WFP, resources.GetString("ProgBar_WFP.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.ProgBar_WFP, CType(resources.GetObject("ProgBar_WFP.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.ProgBar_WFP, CType(resources.GetObject("ProgBar_WFP.IconPadding"), Integer))
        Me.ProgBar_WFP.Name = "ProgBar_WFP"
        '
        'btn_Mofawadiah
        '
        resources.ApplyResources(Me.btn_Mofawadiah, "btn_Mofawadiah")
        Me.btn_Mofawadiah.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ErrorProviderTime.SetError(Me.btn_Mofawadiah, resources.GetString("btn_Mofawadiah.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btn_Mofawadiah, CType(resources.GetObject("btn_Mofawadiah.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btn_Mofawadiah, CType(resources.GetObject("btn_Mofawadiah.IconPadding"), Integer))
        Me.btn_Mofawadiah.Name = "btn_Mofawadiah"
        Me.btn_Mofawadiah.UseVisualStyleBackColor = False
        '
        'cmbSuppliers
        '
        resources.ApplyResources(Me.cmbSuppliers, "cmbSuppliers")
        Me.cmbSuppliers.AllowDrop = True
        Me.cmbSuppliers.BackColor = System.Drawing.Color.White
        Me.cmbSuppliers.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbSuppliers.DisplayMember = """kkkkkkkkk"""
        Me.ErrorProviderTime.SetError(Me.cmbSuppliers, resources.GetString("cmbSuppliers.Error"))
        Me.cmbSuppliers.FormattingEnabled = True
        Me.ErrorProviderTime.SetIconAlignment(Me.cmbSuppliers, CType(resources.GetObject("cmbSuppliers.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.cmbSuppliers, CType(resources.GetObject("cmbSuppliers.IconPadding"), Integer))
        Me.cmbSuppliers.Name = "cmbSuppliers"
        '
        'btn_SalesCustomers
        '
        resources.ApplyResources(Me.btn_SalesCustomers, "btn_SalesCustomers")
        Me.ErrorProviderTime.SetError(Me.btn_SalesCustomers, resources.GetString("btn_SalesCustomers.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btn_SalesCustomers, CType(resources.GetObject("btn_SalesCustomers.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btn_SalesCustomers, CType(resources.GetObject("btn_SalesCustomers.IconPadding"), Integer))
        Me.btn_SalesCustomers.Name = "btn_SalesCustomers"
        Me.btn_SalesCustomers.UseVisualStyleBackColor = True
        '
        'cmbGroupItem
        '
        resources.ApplyResources(Me.cmbGroupItem, "cmbGroupItem")
        Me.cmbGroupItem.AllowDrop = True
        Me.cmbGroupItem.BackColor = System.Drawing.Color.White
        Me.cmbGroupItem.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbGroupItem.DisplayMember = """kkkkkkkkk"""
        Me.ErrorProviderTime.SetError(Me.cmbGroupItem, resources.GetString("cmbGroupItem.Error"))
        Me.cmbGroupItem.FormattingEnabled = True
        Me.ErrorProviderTime.SetIconAlignment(Me.cmbGroupItem, CType(resources.GetObject("cmbGroupItem.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.cmbGroupItem, CType(resources.GetObject("cmbGroupItem.IconPadding"), Integer))
        Me.cmbGroupItem.Name = "cmbGroupItem"
        '
        'lbl_PrintRptSales
        '
        resources.ApplyResources(Me.lbl_PrintRptSales, "lbl_PrintRptSales")
        Me.ErrorProviderTime.SetError(Me.lbl_PrintRptSales, resources.GetString("lbl_PrintRptSales.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_PrintRptSales, CType(resources.GetObject("lbl_PrintRptSales.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_PrintRptSales, CType(resources.GetObject("lbl_PrintRptSales.IconPadding"), Integer))
        Me.lbl_PrintRptSales.Name = "lbl_PrintRptSales"
        Me.lbl_PrintRptSales.UseVisualStyleBackColor = True
        '
        'lbl_Supplier
        '
        resources.ApplyResources(Me.lbl_Supplier, "lbl_Supplier")
        Me.lbl_Supplier.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorProviderTime.SetError(Me.lbl_Supplier, resources.GetString("lbl_Supplier.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_Supplier, CType(resources.GetObject("lbl_Supplier.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_Supplier, CType(resources.GetObject("lbl_Supplier.IconPadding"), Integer))
        Me.lbl_Supplier.Name = "lbl_Supplier"
        '
        'LbNumOfAllItem
        '
        resources.ApplyResources(Me.LbNumOfAllItem, "LbNumOfAllItem")
        Me.ErrorProviderTime.SetError(Me.LbNumOfAllItem, resources.GetString("LbNumOfAllItem.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.LbNumOfAllItem, CType(resources.GetObject("LbNumOfAllItem.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.LbNumOfAllItem, CType(resources.GetObject("LbNumOfAllItem.IconPadding"), Integer))
        Me.LbNumOfAllItem.Name = "LbNumOfAllItem"
        '
        'CB_Driver1
        '
        resources.ApplyResources(Me.CB_Driver1, "CB_Driver1")
        Me.CB_Driver1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorProviderTime.SetError(Me.CB_Driver1, resources.GetString("CB_Driver1.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.CB_Driver1, CType(resources.GetObject("CB_Driver1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.CB_Driver1, CType(resources.GetObject("CB_Driver1.IconPadding"), Integer))
        Me.CB_Driver1.Name = "CB_Driver1"
        Me.CB_Driver1.UseVisualStyleBackColor = True
        '
        'lbl_CountItemAllSales
        '
        resources.ApplyResources(Me.lbl_CountItemAllSales, "lbl_CountItemAllSales")
        Me.ErrorProviderTime.SetError(Me.lbl_CountItemAllSales, resources.GetString("lbl_CountItemAllSales.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_CountItemAllSales, CType(resources.GetObject("lbl_CountItemAllSales.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_CountItemAllSales, CType(resources.GetObject("lbl_CountItemAllSales.IconPadding"), Integer))
        Me.lbl_CountItemAllSales.Name = "lbl_CountItemAllSales"
        '
        'btn_PrintSelectedInvoice1
        '
        resources.ApplyResources(Me.btn_PrintSelectedInvoice1, "btn_PrintSelectedInvoice1")
        Me.ErrorProviderTime.SetError(Me.btn_PrintSelectedInvoice1, resources.GetString("btn_PrintSelectedInvoice1.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btn_PrintSelectedInvoice1, CType(resources.GetObject("btn_PrintSelectedInvoice1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btn_PrintSelectedInvoice1, CType(resources.GetObject("btn_PrintSelectedInvoice1.IconPadding"), Integer))
        Me.btn_PrintSelectedInvoice1.Name = "btn_PrintSelectedInvoice1"
        Me.btn_PrintSelectedInvoice1.UseVisualStyleBackColor = True
        '
        'tbInvoiceID
        '
        resources.ApplyResources(Me.tbInvoiceID, "tbInvoiceID")
        Me.tbInvoiceID.BackColor = System.Drawing.Color.White
        Me.tbInvoiceID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbInvoiceID.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorProviderTime.SetError(Me.tbInvoiceID, resources.GetString("tbInvoiceID.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.tbInvoiceID, CType(resources.GetObject("tbInvoiceID.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.tbInvoiceID, CType(resources.GetObject("tbInvoiceID.IconPadding"), Integer))
        Me.tbInvoiceID.Name = "tbInvoiceID"
        '
        'ProgressBar1
        '
        resources.ApplyResources(Me.ProgressBar1, "ProgressBar1")
        Me.ProgressBar1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ErrorProviderTime.SetError(Me.ProgressBar1, resources.GetString("ProgressBar1.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.ProgressBar1, CType(resources.GetObject("ProgressBar1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.ProgressBar1, CType(resources.GetObject("ProgressBar1.IconPadding"), Integer))
        Me.ProgressBar1.Name = "ProgressBar1"
        '
        'lbl_Driver
        '
        resources.ApplyResources(Me.lbl_Driver, "lbl_Driver")
        Me.ErrorProviderTime.SetError(Me.lbl_Driver, resources.GetString("lbl_Driver.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_Driver, CType(resources.GetObject("lbl_Driver.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_Driver, CType(resources.GetObject("lbl_Driver.IconPadding"), Integer))
        Me.lbl_Driver.Name = "lbl_Driver"
        '
        'btn_PrintAllInv
        '
        resources.ApplyResources(Me.btn_PrintAllInv, "btn_PrintAllInv")
        Me.ErrorProviderTime.SetError(Me.btn_PrintAllInv, resources.GetString("btn_PrintAllInv.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btn_PrintAllInv, CType(resources.GetObject("btn_PrintAllInv.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btn_PrintAllInv, CType(resources.GetObject("btn_PrintAllInv.IconPadding"), Integer))
        Me.btn_PrintAllInv.Name = "btn_PrintAllInv"
        Me.btn_PrintAllInv.UseVisualStyleBackColor = True
        '
        'PnlSelectedItem
        '
        resources.ApplyResources(Me.PnlSelectedItem, "PnlSelectedItem")
        Me.PnlSelectedItem.Controls.Add(Me.lbl_DiscountTax)
        Me.PnlSelectedItem.Controls.Add(Me.lbl_OrderType)
        Me.PnlSelectedItem.Controls.Add(Me.lbl_PointName)
        Me.PnlSelectedItem.Controls.Add(Me.Panel3)
        Me.ErrorProviderTime.SetError(Me.PnlSelectedItem, resources.GetString("PnlSelectedItem.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.PnlSelectedItem, CType(resources.GetObject("PnlSelectedItem.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.PnlSelectedItem, CType(resources.GetObject("PnlSelectedItem.IconPadding"), Integer))
        Me.PnlSelectedItem.Name = "PnlSelectedItem"
        '
        'lbl_DiscountTax
        '
        resources.ApplyResources(Me.lbl_DiscountTax, "lbl_DiscountTax")
        Me.lbl_DiscountTax.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorProviderTime.SetError(Me.lbl_DiscountTax, resources.GetString("lbl_DiscountTax.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_DiscountTax, CType(resources.GetObject("lbl_DiscountTax.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_DiscountTax, CType(resources.GetObject("lbl_DiscountTax.IconPadding"), Integer))
        Me.lbl_DiscountTax.Name = "lbl_DiscountTax"
        '
        'lbl_OrderType
        '
        resources.ApplyResources(Me.lbl_OrderType, "lbl_OrderType")
        Me.ErrorProviderTime.SetError(Me.lbl_OrderType, resources.GetString("lbl_OrderType.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_OrderType, CType(resources.GetObject("lbl_OrderType.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_OrderType, CType(resources.GetObject("lbl_OrderType.IconPadding"), Integer))
        Me.lbl_OrderType.Name = "lbl_OrderType"
        '
        'lbl_PointName
        '
        resources.ApplyResources(Me.lbl_PointName, "lbl_PointName")
        Me.ErrorProviderTime.SetError(Me.lbl_PointName, resources.GetString("lbl_PointName.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_PointName, CType(resources.GetObject("lbl_PointName.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_PointName, CType(resources.GetObject("lbl_PointName.IconPadding"), Integer))
        Me.lbl_PointName.Name = "lbl_PointName"
        '
        'Panel3
        '
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Controls.Add(Me.cmdOrderType)
        Me.Panel3.Controls.Add(Me.cmdPoints)
        Me.Panel3.Controls.Add(Me.cmdTax)
        Me.Panel3.Controls.Add(Me.RadioButton1)
        Me.Panel3.Controls.Add(Me.RadioButton2)
        Me.Panel3.Controls.Add(Me.RBsales)
        Me.ErrorProviderTime.SetError(Me.Panel3, resources.GetString("Panel3.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Panel3, CType(resources.GetObject("Panel3.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Panel3, CType(resources.GetObject("Panel3.IconPadding"), Integer))
        Me.Panel3.Name = "Panel3"
        '
        'cmdOrderType
        '
        resources.ApplyResources(Me.cmdOrderType, "cmdOrderType")
        Me.cmdOrderType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOrderType.DisplayMember = "1"
        Me.ErrorProviderTime.SetError(Me.cmdOrderType, resources.GetString("cmdOrderType.Error"))
        Me.cmdOrderType.FormattingEnabled = True
        Me.ErrorProviderTime.SetIconAlignment(Me.cmdOrderType, CType(resources.GetObject("cmdOrderType.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.cmdOrderType, CType(resources.GetObject("cmdOrderType.IconPadding"), Integer))
        Me.cmdOrderType.Items.AddRange(New Object() {resources.GetString("cmdOrderType.Items"), resources.GetString("cmdOrderType.Items1"), resources.GetString("cmdOrderType.Items2"), resources.GetString("cmdOrderType.Items3"), resources.GetString("cmdOrderType.Items4"), resources.GetString("cmdOrderType.Items5"), resources.GetString("cmdOrderType.Items6"), resources.GetString("cmdOrderType.Items7"), resources.GetString("cmdOrderType.Items8")})
        Me.cmdOrderType.Name = "cmdOrderType"
        Me.cmdOrderType.ValueMember = "1"
        '
        'cmdPoints
        '
        resources.ApplyResources(Me.cmdPoints, "cmdPoints")
        Me.cmdPoints.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPoints.DisplayMember = "1"
        Me.ErrorProviderTime.SetError(Me.cmdPoints, resources.GetString("cmdPoints.Error"))
        Me.cmdPoints.FormattingEnabled = True
        Me.ErrorProviderTime.SetIconAlignment(Me.cmdPoints, CType(resources.GetObject("cmdPoints.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.cmdPoints, CType(resources.GetObject("cmdPoints.IconPadding"), Integer))
        Me.cmdPoints.Items.AddRange(New Object() {resources.GetString("cmdPoints.Items"), resources.GetString("cmdPoints.Items1"), resources.GetString("cmdPoints.Items2"), resources.GetString("cmdPoints.Items3"), resources.GetString("cmdPoints.Items4"), resources.GetString("cmdPoints.Items5"), resources.GetString("cmdPoints.Items6"), resources.GetString("cmdPoints.Items7"), resources.GetString("cmdPoints.Items8")})
        Me.cmdPoints.Name = "cmdPoints"
        Me.cmdPoints.ValueMember = "1"
        '
        'cmdTax
        '
        resources.ApplyResources(Me.cmdTax, "cmdTax")
        Me.cmdTax.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorProviderTime.SetError(Me.cmdTax, resources.GetString("cmdTax.Error"))
        Me.cmdTax.FormattingEnabled = True
        Me.ErrorProviderTime.SetIconAlignment(Me.cmdTax, CType(resources.GetObject("cmdTax.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.cmdTax, CType(resources.GetObject("cmdTax.IconPadding"), Integer))
        Me.cmdTax.Name = "cmdTax"
        '
        'RadioButton1
        '
        resources.ApplyResources(Me.RadioButton1, "RadioButton1")
        Me.ErrorProviderTime.SetError(Me.RadioButton1, resources.GetString("RadioButton1.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.RadioButton1, CType(resources.GetObject("RadioButton1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.RadioButton1, CType(resources.GetObject("RadioButton1.IconPadding"), Integer))
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        resources.ApplyResources(Me.RadioButton2, "RadioButton2")
        Me.ErrorProviderTime.SetError(Me.RadioButton2, resources.GetString("RadioButton2.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.RadioButton2, CType(resources.GetObject("RadioButton2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.RadioButton2, CType(resources.GetObject("RadioButton2.IconPadding"), Integer))
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RBsales
        '
        resources.ApplyResources(Me.RBsales, "RBsales")
        Me.RBsales.Checked = True
        Me.ErrorProviderTime.SetError(Me.RBsales, resources.GetString("RBsales.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.RBsales, CType(resources.GetObject("RBsales.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.RBsales, CType(resources.GetObject("RBsales.IconPadding"), Integer))
        Me.RBsales.Name = "RBsales"
        Me.RBsales.TabStop = True
        Me.RBsales.UseVisualStyleBackColor = True
        '
        'btn_SalesByDate
        '
        resources.ApplyResources(Me.btn_SalesByDate, "btn_SalesByDate")
        Me.ErrorProviderTime.SetError(Me.btn_SalesByDate, resources.GetString("btn_SalesByDate.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btn_SalesByDate, CType(resources.GetObject("btn_SalesByDate.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btn_SalesByDate, CType(resources.GetObject("btn_SalesByDate.IconPadding"), Integer))
        Me.btn_SalesByDate.Name = "btn_SalesByDate"
        Me.btn_SalesByDate.UseVisualStyleBackColor = True
        '
        'comboEmp
        '
        resources.ApplyResources(Me.comboEmp, "comboEmp")
        Me.comboEmp.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorProviderTime.SetError(Me.comboEmp, resources.GetString("comboEmp.Error"))
        Me.comboEmp.FormattingEnabled = True
        Me.ErrorProviderTime.SetIconAlignment(Me.comboEmp, CType(resources.GetObject("comboEmp.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.comboEmp, CType(resources.GetObject("comboEmp.IconPadding"), Integer))
        Me.comboEmp.Name = "comboEmp"
        '
        'btn_SalesByDay
        '
        resources.ApplyResources(Me.btn_SalesByDay, "btn_SalesByDay")
        Me.ErrorProviderTime.SetError(Me.btn_SalesByDay, resources.GetString("btn_SalesByDay.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btn_SalesByDay, CType(resources.GetObject("btn_SalesByDay.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btn_SalesByDay, CType(resources.GetObject("btn_SalesByDay.IconPadding"), Integer))
        Me.btn_SalesByDay.Name = "btn_SalesByDay"
        Me.btn_SalesByDay.UseVisualStyleBackColor = True
        '
        'lbl_ToDate1
        '
        resources.ApplyResources(Me.lbl_ToDate1, "lbl_ToDate1")
        Me.ErrorProviderTime.SetError(Me.lbl_ToDate1, resources.GetString("lbl_ToDate1.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_ToDate1, CType(resources.GetObject("lbl_ToDate1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_ToDate1, CType(resources.GetObject("lbl_ToDate1.IconPadding"), Integer))
        Me.lbl_ToDate1.Name = "lbl_ToDate1"
        '
        'lblReceipts
        '
        resources.ApplyResources(Me.lblReceipts, "lblReceipts")
        Me.ErrorProviderTime.SetError(Me.lblReceipts, resources.GetString("lblReceipts.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblReceipts, CType(resources.GetObject("lblReceipts.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblReceipts, CType(resources.GetObject("lblReceipts.IconPadding"), Integer))
        Me.lblReceipts.Name = "lblReceipts"
        '
        'lbl_CountItemInv
        '
        resources.ApplyResources(Me.lbl_CountItemInv, "lbl_CountItemInv")
        Me.lbl_CountItemInv.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorProviderTime.SetError(Me.lbl_CountItemInv, resources.GetString("lbl_CountItemInv.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_CountItemInv, CType(resources.GetObject("lbl_CountItemInv.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_CountItemInv, CType(resources.GetObject("lbl_CountItemInv.IconPadding"), Integer))
        Me.lbl_CountItemInv.Name = "lbl_CountItemInv"
        '
        'lbl_CashInSondooq
        '
        resources.ApplyResources(Me.lbl_CashInSondooq, "lbl_CashInSondooq")
        Me.ErrorProviderTime.SetError(Me.lbl_CashInSondooq, resources.GetString("lbl_CashInSondooq.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_CashInSondooq, CType(resources.GetObject("lbl_CashInSondooq.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_CashInSondooq, CType(resources.GetObject("lbl_CashInSondooq.IconPadding"), Integer))
        Me.lbl_CashInSondooq.Name = "lbl_CashInSondooq"
        '
        'mtbEndDiscount
        '
        resources.ApplyResources(Me.mtbEndDiscount, "mtbEndDiscount")
        Me.mtbEndDiscount.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorProviderTime.SetError(Me.mtbEndDiscount, resources.GetString("mtbEndDiscount.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.mtbEndDiscount, CType(resources.GetObject("mtbEndDiscount.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.mtbEndDiscount, CType(resources.GetObject("mtbEndDiscount.IconPadding"), Integer))
        Me.mtbEndDiscount.Name = "mtbEndDiscount"
        '
        'lblGiftCard
        '
        resources.ApplyResources(Me.lblGiftCard, "lblGiftCard")
        Me.ErrorProviderTime.SetError(Me.lblGiftCard, resources.GetString("lblGiftCard.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblGiftCard, CType(resources.GetObject("lblGiftCard.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblGiftCard, CType(resources.GetObject("lblGiftCard.IconPadding"), Integer))
        Me.lblGiftCard.Name = "lblGiftCard"
        '
        'lbl_FromHour
        '
        resources.ApplyResources(Me.lbl_FromHour, "lbl_FromHour")
        Me.ErrorProviderTime.SetError(Me.lbl_FromHour, resources.GetString("lbl_FromHour.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_FromHour, CType(resources.GetObject("lbl_FromHour.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_FromHour, CType(resources.GetObject("lbl_FromHour.IconPadding"), Integer))
        Me.lbl_FromHour.Name = "lbl_FromHour"
        '
        'lbl_GiftCard
        '
        resources.ApplyResources(Me.lbl_GiftCard, "lbl_GiftCard")
    End Sub

End Class
