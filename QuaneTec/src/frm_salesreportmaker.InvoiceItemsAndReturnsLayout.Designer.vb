Partial Class frm_salesreportmaker
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_salesreportmaker))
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
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        resources.ApplyResources(Me.Col_SellCust, "Col_SellCust")
        Me.Col_SellCust.Name = "Col_SellCust"
        Me.Col_SellCust.ReadOnly = True
        Me.Col_SellCust.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Col_SellInvValue.DataPropertyName = "Paid_Value"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle1.Format = "N3"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.Col_SellInvValue.DefaultCellStyle = DataGridViewCellStyle1
        resources.ApplyResources(Me.Col_SellInvValue, "Col_SellInvValue")
        Me.Col_SellInvValue.Name = "Col_SellInvValue"
        Me.Col_SellInvValue.ReadOnly = True
        Me.Col_SellInvValue.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.DataGridViewTextBoxColumn1, "DataGridViewTextBoxColumn1")
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.payment_type_No.DataPropertyName = "payment_type_No"
        resources.ApplyResources(Me.payment_type_No, "payment_type_No")
        Me.payment_type_No.Name = "payment_type_No"
        Me.payment_type_No.ReadOnly = True
        Me.CardType.DataPropertyName = "CardType"
        resources.ApplyResources(Me.CardType, "CardType")
        Me.CardType.Name = "CardType"
        Me.CardType.ReadOnly = True
        Me.Spoint_No.DataPropertyName = "point_No"
        resources.ApplyResources(Me.Spoint_No, "Spoint_No")
        Me.Spoint_No.Name = "Spoint_No"
        Me.Spoint_No.ReadOnly = True
        Me.IPAddress.DataPropertyName = "IPAddress"
        resources.ApplyResources(Me.IPAddress, "IPAddress")
        Me.IPAddress.Name = "IPAddress"
        Me.IPAddress.ReadOnly = True
        Me.DBName.DataPropertyName = "DBName"
        resources.ApplyResources(Me.DBName, "DBName")
        Me.DBName.Name = "DBName"
        Me.DBName.ReadOnly = True
        Me.Col_QR.DataPropertyName = "QR_Code"
        resources.ApplyResources(Me.Col_QR, "Col_QR")
        Me.Col_QR.Name = "Col_QR"
        Me.Col_QR.ReadOnly = True
        Me.Col_CustPaymentType.DataPropertyName = "PaymentType"
        resources.ApplyResources(Me.Col_CustPaymentType, "Col_CustPaymentType")
        Me.Col_CustPaymentType.Name = "Col_CustPaymentType"
        Me.Col_CustPaymentType.ReadOnly = True
        resources.ApplyResources(Me.txtSumOfTotalPrice, "txtSumOfTotalPrice")
        Me.txtSumOfTotalPrice.BackColor = System.Drawing.Color.White
        Me.txtSumOfTotalPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ErrorProviderTime.SetError(Me.txtSumOfTotalPrice, resources.GetString("txtSumOfTotalPrice.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.txtSumOfTotalPrice, CType(resources.GetObject("txtSumOfTotalPrice.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.txtSumOfTotalPrice, CType(resources.GetObject("txtSumOfTotalPrice.IconPadding"), Integer))
        Me.txtSumOfTotalPrice.Name = "txtSumOfTotalPrice"
        Me.txtSumOfTotalPrice.ReadOnly = True
        resources.ApplyResources(Me.gvSlaveInvoice, "gvSlaveInvoice")
        Me.gvSlaveInvoice.AllowUserToAddRows = False
        Me.gvSlaveInvoice.AllowUserToDeleteRows = False
        Me.gvSlaveInvoice.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.gvSlaveInvoice.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvSlaveInvoice.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Invoice_No, Me.Sell_Date, Me.Sell_Time, Me.User_Full_Name, Me.Cust_Name, Me.Paid_Value, Me.Col_SellItemBarcode, Me.Col_SellPtoductsDesc, Me.Col_SellCost, Me.Col_SellDiscountPer, Me.Tax_Per, Me.Col_SellSellPrice, Me.Col_SellQty, Me.IndexRow, Me.Cust_Phone, Me.Cust_Address, Me.Order_Type_No, Me.Print_copy, Me.Comp_AName, Me.Comp_EName, Me.Comp_ShortName, Me.Comp_Address, Me.Comp_Phone, Me.Comp_Fax, Me.Comp_Email, Me.Comp_Website, Me.Comp_Logo, Me.Comp_UnderTax, Me.Tax_Number, Me.Report_Header, Me.Report_Footer, Me.Service_Percent, Me.Price, Me.Unit_EDesc, Me.Service_Per, Me.Unit_ADesc, Me.ADesc, Me.EDesc, Me.Total_Cost, Me.serial, Me.TotalPrice, Me.Col_Profit1})
        Me.gvSlaveInvoice.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorProviderTime.SetError(Me.gvSlaveInvoice, resources.GetString("gvSlaveInvoice.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.gvSlaveInvoice, CType(resources.GetObject("gvSlaveInvoice.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.gvSlaveInvoice, CType(resources.GetObject("gvSlaveInvoice.IconPadding"), Integer))
        Me.gvSlaveInvoice.Name = "gvSlaveInvoice"
        Me.gvSlaveInvoice.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvSlaveInvoice.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.gvSlaveInvoice.RowHeadersVisible = False
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.gvSlaveInvoice.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.gvSlaveInvoice.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Invoice_No.DataPropertyName = "Invoice_No"
        Me.Invoice_No.FillWeight = 120.0!
        resources.ApplyResources(Me.Invoice_No, "Invoice_No")
        Me.Invoice_No.Name = "Invoice_No"
        Me.Invoice_No.ReadOnly = True
        Me.Invoice_No.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Invoice_No.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Sell_Date.DataPropertyName = "Sell_Date"
        resources.ApplyResources(Me.Sell_Date, "Sell_Date")
        Me.Sell_Date.Name = "Sell_Date"
        Me.Sell_Date.ReadOnly = True
        Me.Sell_Time.DataPropertyName = "Sell_Time"
        resources.ApplyResources(Me.Sell_Time, "Sell_Time")
        Me.Sell_Time.Name = "Sell_Time"
        Me.Sell_Time.ReadOnly = True
        Me.User_Full_Name.DataPropertyName = "User_Full_Name"
        resources.ApplyResources(Me.User_Full_Name, "User_Full_Name")
        Me.User_Full_Name.Name = "User_Full_Name"
        Me.User_Full_Name.ReadOnly = True
        Me.Cust_Name.DataPropertyName = "Cust_Name"
        resources.ApplyResources(Me.Cust_Name, "Cust_Name")
        Me.Cust_Name.Name = "Cust_Name"
        Me.Cust_Name.ReadOnly = True
        Me.Paid_Value.DataPropertyName = "Paid_Value"
        resources.ApplyResources(Me.Paid_Value, "Paid_Value")
        Me.Paid_Value.Name = "Paid_Value"
        Me.Paid_Value.ReadOnly = True
        Me.Col_SellItemBarcode.DataPropertyName = "Item_Barcode"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Col_SellItemBarcode.DefaultCellStyle = DataGridViewCellStyle5
        Me.Col_SellItemBarcode.FillWeight = 73.93341!
        resources.ApplyResources(Me.Col_SellItemBarcode, "Col_SellItemBarcode")
        Me.Col_SellItemBarcode.Name = "Col_SellItemBarcode"
        Me.Col_SellItemBarcode.ReadOnly = True
        Me.Col_SellPtoductsDesc.DataPropertyName = "Ptoducts_Desc"
        Me.Col_SellPtoductsDesc.FillWeight = 86.97353!
        resources.ApplyResources(Me.Col_SellPtoductsDesc, "Col_SellPtoductsDesc")
        Me.Col_SellPtoductsDesc.Name = "Col_SellPtoductsDesc"
        Me.Col_SellPtoductsDesc.ReadOnly = True
        Me.Col_SellPtoductsDesc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Col_SellCost.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Col_SellCost.DataPropertyName = "Item_Cost"
        DataGridViewCellStyle6.Format = "N3"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.Col_SellCost.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.Col_SellCost, "Col_SellCost")
        Me.Col_SellCost.Name = "Col_SellCost"
        Me.Col_SellCost.ReadOnly = True
        Me.Col_SellCost.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Col_SellCost.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Col_SellDiscountPer.DataPropertyName = "Discount_Per"
        DataGridViewCellStyle7.Format = "N3"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.Col_SellDiscountPer.DefaultCellStyle = DataGridViewCellStyle7
        Me.Col_SellDiscountPer.FillWeight = 45.3044!
        resources.ApplyResources(Me.Col_SellDiscountPer, "Col_SellDiscountPer")
        Me.Col_SellDiscountPer.Name = "Col_SellDiscountPer"
        Me.Col_SellDiscountPer.ReadOnly = True
        Me.Tax_Per.DataPropertyName = "Tax_Per"
        resources.ApplyResources(Me.Tax_Per, "Tax_Per")
        Me.Tax_Per.Name = "Tax_Per"
        Me.Tax_Per.ReadOnly = True
        Me.Col_SellSellPrice.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Col_SellSellPrice.DataPropertyName = "Price"
        DataGridViewCellStyle8.Format = "N3"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.Col_SellSellPrice.DefaultCellStyle = DataGridViewCellStyle8
        resources.ApplyResources(Me.Col_SellSellPrice, "Col_SellSellPrice")
        Me.Col_SellSellPrice.Name = "Col_SellSellPrice"
        Me.Col_SellSellPrice.ReadOnly = True
        Me.Col_SellSellPrice.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Col_SellQty.DataPropertyName = "Qty"
        Me.Col_SellQty.FillWeight = 83.95358!
        resources.ApplyResources(Me.Col_SellQty, "Col_SellQty")
        Me.Col_SellQty.Name = "Col_SellQty"
        Me.Col_SellQty.ReadOnly = True
        Me.Col_SellQty.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Col_SellQty.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.IndexRow.DataPropertyName = "IndexRow"
        resources.ApplyResources(Me.IndexRow, "IndexRow")
        Me.IndexRow.Name = "IndexRow"
        Me.IndexRow.ReadOnly = True
        Me.IndexRow.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.IndexRow.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cust_Phone.DataPropertyName = "Cust_Phone"
        resources.ApplyResources(Me.Cust_Phone, "Cust_Phone")
        Me.Cust_Phone.Name = "Cust_Phone"
        Me.Cust_Phone.ReadOnly = True
        Me.Cust_Address.DataPropertyName = "Cust_Address"
        resources.ApplyResources(Me.Cust_Address, "Cust_Address")
        Me.Cust_Address.Name = "Cust_Address"
        Me.Cust_Address.ReadOnly = True
        Me.Order_Type_No.DataPropertyName = "Order_Type_No"
        resources.ApplyResources(Me.Order_Type_No, "Order_Type_No")
        Me.Order_Type_No.Name = "Order_Type_No"
        Me.Order_Type_No.ReadOnly = True
        Me.Print_copy.DataPropertyName = "Print_copy"
        resources.ApplyResources(Me.Print_copy, "Print_copy")
        Me.Print_copy.Name = "Print_copy"
        Me.Print_copy.ReadOnly = True
        Me.Comp_AName.DataPropertyName = "Comp_AName"
        resources.ApplyResources(Me.Comp_AName, "Comp_AName")
        Me.Comp_AName.Name = "Comp_AName"
        Me.Comp_AName.ReadOnly = True
        Me.Comp_EName.DataPropertyName = "Comp_EName"
        resources.ApplyResources(Me.Comp_EName, "Comp_EName")
        Me.Comp_EName.Name = "Comp_EName"
        Me.Comp_EName.ReadOnly = True
        Me.Comp_ShortName.DataPropertyName = "Comp_ShortName"
        resources.ApplyResources(Me.Comp_ShortName, "Comp_ShortName")
        Me.Comp_ShortName.Name = "Comp_ShortName"
        Me.Comp_ShortName.ReadOnly = True
        Me.Comp_Address.DataPropertyName = "Comp_Address"
        resources.ApplyResources(Me.Comp_Address, "Comp_Address")
        Me.Comp_Address.Name = "Comp_Address"
        Me.Comp_Address.ReadOnly = True
        Me.Comp_Phone.DataPropertyName = "Comp_Phone"
        resources.ApplyResources(Me.Comp_Phone, "Comp_Phone")
        Me.Comp_Phone.Name = "Comp_Phone"
        Me.Comp_Phone.ReadOnly = True
        Me.Comp_Fax.DataPropertyName = "Comp_Fax"
        resources.ApplyResources(Me.Comp_Fax, "Comp_Fax")
        Me.Comp_Fax.Name = "Comp_Fax"
        Me.Comp_Fax.ReadOnly = True
        Me.Comp_Email.DataPropertyName = "Comp_Email"
        resources.ApplyResources(Me.Comp_Email, "Comp_Email")
        Me.Comp_Email.Name = "Comp_Email"
        Me.Comp_Email.ReadOnly = True
        Me.Comp_Website.DataPropertyName = "Comp_Website"
        resources.ApplyResources(Me.Comp_Website, "Comp_Website")
        Me.Comp_Website.Name = "Comp_Website"
        Me.Comp_Website.ReadOnly = True
        Me.Comp_Logo.DataPropertyName = "Comp_Logo"
        resources.ApplyResources(Me.Comp_Logo, "Comp_Logo")
        Me.Comp_Logo.Name = "Comp_Logo"
        Me.Comp_Logo.ReadOnly = True
        Me.Comp_UnderTax.DataPropertyName = "Comp_UnderTax"
        resources.ApplyResources(Me.Comp_UnderTax, "Comp_UnderTax")
        Me.Comp_UnderTax.Name = "Comp_UnderTax"
        Me.Comp_UnderTax.ReadOnly = True
        Me.Tax_Number.DataPropertyName = "Tax_Number"
        resources.ApplyResources(Me.Tax_Number, "Tax_Number")
        Me.Tax_Number.Name = "Tax_Number"
        Me.Tax_Number.ReadOnly = True
        Me.Report_Header.DataPropertyName = "Report_Header"
        resources.ApplyResources(Me.Report_Header, "Report_Header")
        Me.Report_Header.Name = "Report_Header"
        Me.Report_Header.ReadOnly = True
        Me.Report_Footer.DataPropertyName = "Report_Footer"
        resources.ApplyResources(Me.Report_Footer, "Report_Footer")
        Me.Report_Footer.Name = "Report_Footer"
        Me.Report_Footer.ReadOnly = True
        Me.Service_Percent.DataPropertyName = "Service_Percent"
        resources.ApplyResources(Me.Service_Percent, "Service_Percent")
        Me.Service_Percent.Name = "Service_Percent"
        Me.Service_Percent.ReadOnly = True
        Me.Price.DataPropertyName = "Sell_Price"
        resources.ApplyResources(Me.Price, "Price")
        Me.Price.Name = "Price"
        Me.Price.ReadOnly = True
        Me.Unit_EDesc.DataPropertyName = "Unit_EDesc"
        resources.ApplyResources(Me.Unit_EDesc, "Unit_EDesc")
        Me.Unit_EDesc.Name = "Unit_EDesc"
        Me.Unit_EDesc.ReadOnly = True
        Me.Service_Per.DataPropertyName = "Service_Per"
        resources.ApplyResources(Me.Service_Per, "Service_Per")
        Me.Service_Per.Name = "Service_Per"
        Me.Service_Per.ReadOnly = True
        Me.Unit_ADesc.DataPropertyName = "Unit_ADesc"
        resources.ApplyResources(Me.Unit_ADesc, "Unit_ADesc")
        Me.Unit_ADesc.Name = "Unit_ADesc"
        Me.Unit_ADesc.ReadOnly = True
        Me.ADesc.DataPropertyName = "ADesc"
        resources.ApplyResources(Me.ADesc, "ADesc")
        Me.ADesc.Name = "ADesc"
        Me.ADesc.ReadOnly = True
        Me.EDesc.DataPropertyName = "EDesc"
        resources.ApplyResources(Me.EDesc, "EDesc")
        Me.EDesc.Name = "EDesc"
        Me.EDesc.ReadOnly = True
        Me.Total_Cost.DataPropertyName = "TotalCost"
        DataGridViewCellStyle9.Format = "N3"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.Total_Cost.DefaultCellStyle = DataGridViewCellStyle9
        resources.ApplyResources(Me.Total_Cost, "Total_Cost")
        Me.Total_Cost.Name = "Total_Cost"
        Me.Total_Cost.ReadOnly = True
        Me.Total_Cost.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Total_Cost.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.serial.DataPropertyName = "serial"
        resources.ApplyResources(Me.serial, "serial")
        Me.serial.Name = "serial"
        Me.serial.ReadOnly = True
        Me.TotalPrice.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TotalPrice.DataPropertyName = "TotalPrice"
        DataGridViewCellStyle10.Format = "N3"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.TotalPrice.DefaultCellStyle = DataGridViewCellStyle10
        resources.ApplyResources(Me.TotalPrice, "TotalPrice")
        Me.TotalPrice.Name = "TotalPrice"
        Me.TotalPrice.ReadOnly = True
        Me.TotalPrice.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TotalPrice.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Col_Profit1.DataPropertyName = "Profit"
        DataGridViewCellStyle11.Format = "N3"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.Col_Profit1.DefaultCellStyle = DataGridViewCellStyle11
        Me.Col_Profit1.FillWeight = 45.3044!
        resources.ApplyResources(Me.Col_Profit1, "Col_Profit1")
        Me.Col_Profit1.Name = "Col_Profit1"
        Me.Col_Profit1.ReadOnly = True
        Me.Col_Profit1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        resources.ApplyResources(Me.btn_SalesTaxReports, "btn_SalesTaxReports")
        Me.ErrorProviderTime.SetError(Me.btn_SalesTaxReports, resources.GetString("btn_SalesTaxReports.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btn_SalesTaxReports, CType(resources.GetObject("btn_SalesTaxReports.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btn_SalesTaxReports, CType(resources.GetObject("btn_SalesTaxReports.IconPadding"), Integer))
        Me.btn_SalesTaxReports.Name = "btn_SalesTaxReports"
        Me.btn_SalesTaxReports.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Button2, "Button2")
        Me.ErrorProviderTime.SetError(Me.Button2, resources.GetString("Button2.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Button2, CType(resources.GetObject("Button2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Button2, CType(resources.GetObject("Button2.IconPadding"), Integer))
        Me.Button2.Name = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Label15, "Label15")
        Me.ErrorProviderTime.SetError(Me.Label15, resources.GetString("Label15.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label15, CType(resources.GetObject("Label15.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label15, CType(resources.GetObject("Label15.IconPadding"), Integer))
        Me.Label15.Name = "Label15"
        resources.ApplyResources(Me.lblValueDiff, "lblValueDiff")
        Me.ErrorProviderTime.SetError(Me.lblValueDiff, resources.GetString("lblValueDiff.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblValueDiff, CType(resources.GetObject("lblValueDiff.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblValueDiff, CType(resources.GetObject("lblValueDiff.IconPadding"), Integer))
        Me.lblValueDiff.Name = "lblValueDiff"
        resources.ApplyResources(Me.tbTotalDiscount, "tbTotalDiscount")
        Me.tbTotalDiscount.BackColor = System.Drawing.Color.White
        Me.tbTotalDiscount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ErrorProviderTime.SetError(Me.tbTotalDiscount, resources.GetString("tbTotalDiscount.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.tbTotalDiscount, CType(resources.GetObject("tbTotalDiscount.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.tbTotalDiscount, CType(resources.GetObject("tbTotalDiscount.IconPadding"), Integer))
        Me.tbTotalDiscount.Name = "tbTotalDiscount"
        resources.ApplyResources(Me.btn_DailyReportTotalSalesByUsers, "btn_DailyReportTotalSalesByUsers")
        Me.ErrorProviderTime.SetError(Me.btn_DailyReportTotalSalesByUsers, resources.GetString("btn_DailyReportTotalSalesByUsers.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btn_DailyReportTotalSalesByUsers, CType(resources.GetObject("btn_DailyReportTotalSalesByUsers.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btn_DailyReportTotalSalesByUsers, CType(resources.GetObject("btn_DailyReportTotalSalesByUsers.IconPadding"), Integer))
        Me.btn_DailyReportTotalSalesByUsers.Name = "btn_DailyReportTotalSalesByUsers"
        Me.btn_DailyReportTotalSalesByUsers.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Label13, "Label13")
        Me.ErrorProviderTime.SetError(Me.Label13, resources.GetString("Label13.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label13, CType(resources.GetObject("Label13.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label13, CType(resources.GetObject("Label13.IconPadding"), Integer))
        Me.Label13.Name = "Label13"
        resources.ApplyResources(Me.btn_DailyReportToSalesProducts, "btn_DailyReportToSalesProducts")
        Me.ErrorProviderTime.SetError(Me.btn_DailyReportToSalesProducts, resources.GetString("btn_DailyReportToSalesProducts.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btn_DailyReportToSalesProducts, CType(resources.GetObject("btn_DailyReportToSalesProducts.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btn_DailyReportToSalesProducts, CType(resources.GetObject("btn_DailyReportToSalesProducts.IconPadding"), Integer))
        Me.btn_DailyReportToSalesProducts.Name = "btn_DailyReportToSalesProducts"
        Me.btn_DailyReportToSalesProducts.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.tbTotalProfits, "tbTotalProfits")
        Me.tbTotalProfits.BackColor = System.Drawing.Color.White
        Me.tbTotalProfits.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ErrorProviderTime.SetError(Me.tbTotalProfits, resources.GetString("tbTotalProfits.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.tbTotalProfits, CType(resources.GetObject("tbTotalProfits.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.tbTotalProfits, CType(resources.GetObject("tbTotalProfits.IconPadding"), Integer))
        Me.tbTotalProfits.Name = "tbTotalProfits"
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ErrorProviderTime.SetError(Me.TextBox1, resources.GetString("TextBox1.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.TextBox1, CType(resources.GetObject("TextBox1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.TextBox1, CType(resources.GetObject("TextBox1.IconPadding"), Integer))
        Me.TextBox1.Name = "TextBox1"
        resources.ApplyResources(Me.Label14, "Label14")
        Me.ErrorProviderTime.SetError(Me.Label14, resources.GetString("Label14.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label14, CType(resources.GetObject("Label14.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label14, CType(resources.GetObject("Label14.IconPadding"), Integer))
        Me.Label14.Name = "Label14"
        resources.ApplyResources(Me.Label11, "Label11")
        Me.ErrorProviderTime.SetError(Me.Label11, resources.GetString("Label11.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label11, CType(resources.GetObject("Label11.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label11, CType(resources.GetObject("Label11.IconPadding"), Integer))
        Me.Label11.Name = "Label11"
        resources.ApplyResources(Me.TextBox4, "TextBox4")
        Me.TextBox4.BackColor = System.Drawing.Color.White
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ErrorProviderTime.SetError(Me.TextBox4, resources.GetString("TextBox4.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.TextBox4, CType(resources.GetObject("TextBox4.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.TextBox4, CType(resources.GetObject("TextBox4.IconPadding"), Integer))
        Me.TextBox4.Name = "TextBox4"
        resources.ApplyResources(Me.TextBox6, "TextBox6")
        Me.TextBox6.BackColor = System.Drawing.Color.White
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ErrorProviderTime.SetError(Me.TextBox6, resources.GetString("TextBox6.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.TextBox6, CType(resources.GetObject("TextBox6.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.TextBox6, CType(resources.GetObject("TextBox6.IconPadding"), Integer))
        Me.TextBox6.Name = "TextBox6"
        resources.ApplyResources(Me.btn_UpdateMasterIvoice, "btn_UpdateMasterIvoice")
        Me.ErrorProviderTime.SetError(Me.btn_UpdateMasterIvoice, resources.GetString("btn_UpdateMasterIvoice.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btn_UpdateMasterIvoice, CType(resources.GetObject("btn_UpdateMasterIvoice.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btn_UpdateMasterIvoice, CType(resources.GetObject("btn_UpdateMasterIvoice.IconPadding"), Integer))
        Me.btn_UpdateMasterIvoice.Name = "btn_UpdateMasterIvoice"
        Me.btn_UpdateMasterIvoice.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.TabP_ReturnItems, "TabP_ReturnItems")
        Me.TabP_ReturnItems.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TabP_ReturnItems.Controls.Add(Me.GroupBox9)
        Me.TabP_ReturnItems.Controls.Add(Me.GroupBox7)
        Me.TabP_ReturnItems.Controls.Add(Me.GroupBox5)
        Me.TabP_ReturnItems.Controls.Add(Me.GroupBox6)
        Me.TabP_ReturnItems.Name = "TabP_ReturnItems"
        resources.ApplyResources(Me.GroupBox9, "GroupBox9")
        Me.GroupBox9.Controls.Add(Me.lblRetTotal)
        Me.GroupBox9.Controls.Add(Me.lbl_TotalRetern)
        Me.GroupBox9.Controls.Add(Me.btn_ReturnProduct)
        Me.GroupBox9.Controls.Add(Me.btn_ReturnTaxTransfer)
        Me.GroupBox9.Controls.Add(Me.lblTotalReturnProducts)
        Me.GroupBox9.Controls.Add(Me.lblItemsReturnProducts)
        Me.GroupBox9.Controls.Add(Me.lbl_ItemsCount)
        Me.GroupBox9.Controls.Add(Me.lblCategoriesReturnProducts)
        Me.GroupBox9.Controls.Add(Me.lbl_ProItemsCount)
        Me.GroupBox9.Controls.Add(Me.lbl_AllCount)
        Me.ErrorProviderTime.SetError(Me.GroupBox9, resources.GetString("GroupBox9.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.GroupBox9, CType(resources.GetObject("GroupBox9.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.GroupBox9, CType(resources.GetObject("GroupBox9.IconPadding"), Integer))
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.TabStop = False
        resources.ApplyResources(Me.lblRetTotal, "lblRetTotal")
        Me.ErrorProviderTime.SetError(Me.lblRetTotal, resources.GetString("lblRetTotal.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblRetTotal, CType(resources.GetObject("lblRetTotal.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblRetTotal, CType(resources.GetObject("lblRetTotal.IconPadding"), Integer))
        Me.lblRetTotal.Name = "lblRetTotal"
        resources.ApplyResources(Me.lbl_TotalRetern, "lbl_TotalRetern")
        Me.ErrorProviderTime.SetError(Me.lbl_TotalRetern, resources.GetString("lbl_TotalRetern.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_TotalRetern, CType(resources.GetObject("lbl_TotalRetern.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_TotalRetern, CType(resources.GetObject("lbl_TotalRetern.IconPadding"), Integer))
        Me.lbl_TotalRetern.Name = "lbl_TotalRetern"
        resources.ApplyResources(Me.btn_ReturnProduct, "btn_ReturnProduct")
        Me.ErrorProviderTime.SetError(Me.btn_ReturnProduct, resources.GetString("btn_ReturnProduct.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btn_ReturnProduct, CType(resources.GetObject("btn_ReturnProduct.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btn_ReturnProduct, CType(resources.GetObject("btn_ReturnProduct.IconPadding"), Integer))
        Me.btn_ReturnProduct.Name = "btn_ReturnProduct"
        Me.btn_ReturnProduct.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.btn_ReturnTaxTransfer, "btn_ReturnTaxTransfer")
        Me.ErrorProviderTime.SetError(Me.btn_ReturnTaxTransfer, resources.GetString("btn_ReturnTaxTransfer.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btn_ReturnTaxTransfer, CType(resources.GetObject("btn_ReturnTaxTransfer.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btn_ReturnTaxTransfer, CType(resources.GetObject("btn_ReturnTaxTransfer.IconPadding"), Integer))
        Me.btn_ReturnTaxTransfer.Name = "btn_ReturnTaxTransfer"
        Me.btn_ReturnTaxTransfer.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.lblTotalReturnProducts, "lblTotalReturnProducts")
        Me.ErrorProviderTime.SetError(Me.lblTotalReturnProducts, resources.GetString("lblTotalReturnProducts.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblTotalReturnProducts, CType(resources.GetObject("lblTotalReturnProducts.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblTotalReturnProducts, CType(resources.GetObject("lblTotalReturnProducts.IconPadding"), Integer))
        Me.lblTotalReturnProducts.Name = "lblTotalReturnProducts"
        resources.ApplyResources(Me.lblItemsReturnProducts, "lblItemsReturnProducts")
        Me.ErrorProviderTime.SetError(Me.lblItemsReturnProducts, resources.GetString("lblItemsReturnProducts.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblItemsReturnProducts, CType(resources.GetObject("lblItemsReturnProducts.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblItemsReturnProducts, CType(resources.GetObject("lblItemsReturnProducts.IconPadding"), Integer))
        Me.lblItemsReturnProducts.Name = "lblItemsReturnProducts"
        resources.ApplyResources(Me.lbl_ItemsCount, "lbl_ItemsCount")
        Me.ErrorProviderTime.SetError(Me.lbl_ItemsCount, resources.GetString("lbl_ItemsCount.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_ItemsCount, CType(resources.GetObject("lbl_ItemsCount.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_ItemsCount, CType(resources.GetObject("lbl_ItemsCount.IconPadding"), Integer))
        Me.lbl_ItemsCount.Name = "lbl_ItemsCount"
        resources.ApplyResources(Me.lblCategoriesReturnProducts, "lblCategoriesReturnProducts")
        Me.ErrorProviderTime.SetError(Me.lblCategoriesReturnProducts, resources.GetString("lblCategoriesReturnProducts.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblCategoriesReturnProducts, CType(resources.GetObject("lblCategoriesReturnProducts.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblCategoriesReturnProducts, CType(resources.GetObject("lblCategoriesReturnProducts.IconPadding"), Integer))
        Me.lblCategoriesReturnProducts.Name = "lblCategoriesReturnProducts"
        resources.ApplyResources(Me.lbl_ProItemsCount, "lbl_ProItemsCount")
        Me.ErrorProviderTime.SetError(Me.lbl_ProItemsCount, resources.GetString("lbl_ProItemsCount.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_ProItemsCount, CType(resources.GetObject("lbl_ProItemsCount.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_ProItemsCount, CType(resources.GetObject("lbl_ProItemsCount.IconPadding"), Integer))
        Me.lbl_ProItemsCount.Name = "lbl_ProItemsCount"
        Me.lbl_ProItemsCount.Tag = My.Resources.ArResources.QuickSearch
        resources.ApplyResources(Me.lbl_AllCount, "lbl_AllCount")
        Me.ErrorProviderTime.SetError(Me.lbl_AllCount, resources.GetString("lbl_AllCount.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_AllCount, CType(resources.GetObject("lbl_AllCount.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_AllCount, CType(resources.GetObject("lbl_AllCount.IconPadding"), Integer))
        Me.lbl_AllCount.Name = "lbl_AllCount"
        resources.ApplyResources(Me.GroupBox7, "GroupBox7")
        Me.GroupBox7.Controls.Add(Me.dtSlaveReturnProduct)
        Me.ErrorProviderTime.SetError(Me.GroupBox7, resources.GetString("GroupBox7.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.GroupBox7, CType(resources.GetObject("GroupBox7.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.GroupBox7, CType(resources.GetObject("GroupBox7.IconPadding"), Integer))
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.TabStop = False
        resources.ApplyResources(Me.dtSlaveReturnProduct, "dtSlaveReturnProduct")
        Me.dtSlaveReturnProduct.AllowUserToAddRows = False
        Me.dtSlaveReturnProduct.AllowUserToDeleteRows = False
        Me.dtSlaveReturnProduct.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dtSlaveReturnProduct.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dtSlaveReturnProduct.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtSlaveReturnProduct.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_Barcode, Me.Col_ItemName, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn28, Me.DataGridViewTextBoxColumn23, Me.Col_SellPrice, Me.Col_Qty, Me.DataGridViewTextBoxColumn31, Me.DataGridViewTextBoxColumn30, Me.DataGridViewTextBoxColumn25, Me.DataGridViewTextBoxColumn29, Me.DataGridViewTextBoxColumn24, Me.Col_DiscountPer, Me.Col_TotalPrice, Me.DataGridViewTextBoxColumn32, Me.IPAddress2, Me.DBName2})
        Me.ErrorProviderTime.SetError(Me.dtSlaveReturnProduct, resources.GetString("dtSlaveReturnProduct.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.dtSlaveReturnProduct, CType(resources.GetObject("dtSlaveReturnProduct.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.dtSlaveReturnProduct, CType(resources.GetObject("dtSlaveReturnProduct.IconPadding"), Integer))
        Me.dtSlaveReturnProduct.Name = "dtSlaveReturnProduct"
        Me.dtSlaveReturnProduct.ReadOnly = True
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtSlaveReturnProduct.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.dtSlaveReturnProduct.RowsDefaultCellStyle = DataGridViewCellStyle13
        Me.dtSlaveReturnProduct.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Col_Barcode.DataPropertyName = "Item_Barcode"
        resources.ApplyResources(Me.Col_Barcode, "Col_Barcode")
        Me.Col_Barcode.Name = "Col_Barcode"
        Me.Col_Barcode.ReadOnly = True
        Me.Col_ItemName.DataPropertyName = "Ptoducts_Desc"
        resources.ApplyResources(Me.Col_ItemName, "Col_ItemName")
        Me.Col_ItemName.Name = "Col_ItemName"
        Me.Col_ItemName.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "Slave_No"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn12, "DataGridViewTextBoxColumn12")
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn28.DataPropertyName = "Item_Cost"
        DataGridViewCellStyle14.Format = "N3"
        DataGridViewCellStyle14.NullValue = Nothing
        Me.DataGridViewTextBoxColumn28.DefaultCellStyle = DataGridViewCellStyle14
        resources.ApplyResources(Me.DataGridViewTextBoxColumn28, "DataGridViewTextBoxColumn28")
        Me.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        Me.DataGridViewTextBoxColumn28.ReadOnly = True
        Me.DataGridViewTextBoxColumn23.DataPropertyName = "Unit_Price"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn23, "DataGridViewTextBoxColumn23")
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.ReadOnly = True
        Me.Col_SellPrice.DataPropertyName = "Sell_Price"
        DataGridViewCellStyle15.Format = "N3"
        Me.Col_SellPrice.DefaultCellStyle = DataGridViewCellStyle15
        resources.ApplyResources(Me.Col_SellPrice, "Col_SellPrice")
        Me.Col_SellPrice.Name = "Col_SellPrice"
        Me.Col_SellPrice.ReadOnly = True
        Me.Col_Qty.DataPropertyName = "Qty"
        resources.ApplyResources(Me.Col_Qty, "Col_Qty")
        Me.Col_Qty.Name = "Col_Qty"
        Me.Col_Qty.ReadOnly = True
        Me.DataGridViewTextBoxColumn31.DataPropertyName = "IndexRow"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn31, "DataGridViewTextBoxColumn31")
        Me.DataGridViewTextBoxColumn31.Name = "DataGridViewTextBoxColumn31"
        Me.DataGridViewTextBoxColumn31.ReadOnly = True
        Me.DataGridViewTextBoxColumn30.DataPropertyName = "Sub_Cat_ID"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn30, "DataGridViewTextBoxColumn30")
        Me.DataGridViewTextBoxColumn30.Name = "DataGridViewTextBoxColumn30"
        Me.DataGridViewTextBoxColumn30.ReadOnly = True
        Me.DataGridViewTextBoxColumn25.DataPropertyName = "Service_Per"
        DataGridViewCellStyle16.Format = "N2"
        DataGridViewCellStyle16.NullValue = Nothing
        Me.DataGridViewTextBoxColumn25.DefaultCellStyle = DataGridViewCellStyle16
        resources.ApplyResources(Me.DataGridViewTextBoxColumn25, "DataGridViewTextBoxColumn25")
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.ReadOnly = True
        Me.DataGridViewTextBoxColumn29.DataPropertyName = "serial"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn29, "DataGridViewTextBoxColumn29")
        Me.DataGridViewTextBoxColumn29.Name = "DataGridViewTextBoxColumn29"
        Me.DataGridViewTextBoxColumn29.ReadOnly = True
        Me.DataGridViewTextBoxColumn24.DataPropertyName = "Tax_Per"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn24, "DataGridViewTextBoxColumn24")
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.ReadOnly = True
        Me.Col_DiscountPer.DataPropertyName = "Discount_Per"
        resources.ApplyResources(Me.Col_DiscountPer, "Col_DiscountPer")
        Me.Col_DiscountPer.Name = "Col_DiscountPer"
        Me.Col_DiscountPer.ReadOnly = True
        Me.Col_TotalPrice.DataPropertyName = "TotalPrice"
        DataGridViewCellStyle17.Format = "N3"
        DataGridViewCellStyle17.NullValue = Nothing
        Me.Col_TotalPrice.DefaultCellStyle = DataGridViewCellStyle17
        resources.ApplyResources(Me.Col_TotalPrice, "Col_TotalPrice")
        Me.Col_TotalPrice.Name = "Col_TotalPrice"
        Me.Col_TotalPrice.ReadOnly = True
        Me.DataGridViewTextBoxColumn32.DataPropertyName = "User_ID"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn32, "DataGridViewTextBoxColumn32")
        Me.DataGridViewTextBoxColumn32.Name = "DataGridViewTextBoxColumn32"
        Me.DataGridViewTextBoxColumn32.ReadOnly = True
        Me.IPAddress2.DataPropertyName = "IPAddress"
        resources.ApplyResources(Me.IPAddress2, "IPAddress2")
        Me.IPAddress2.Name = "IPAddress2"
        Me.IPAddress2.ReadOnly = True
        Me.DBName2.DataPropertyName = "DBName"
        resources.ApplyResources(Me.DBName2, "DBName2")
        Me.DBName2.Name = "DBName2"
        Me.DBName2.ReadOnly = True
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.Controls.Add(Me.dtMasterReturnProduct)
        Me.ErrorProviderTime.SetError(Me.GroupBox5, resources.GetString("GroupBox5.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.GroupBox5, CType(resources.GetObject("GroupBox5.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.GroupBox5, CType(resources.GetObject("GroupBox5.IconPadding"), Integer))
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        resources.ApplyResources(Me.dtMasterReturnProduct, "dtMasterReturnProduct")
        Me.dtMasterReturnProduct.AllowUserToAddRows = False
        Me.dtMasterReturnProduct.AllowUserToDeleteRows = False
        Me.dtMasterReturnProduct.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dtMasterReturnProduct.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dtMasterReturnProduct.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtMasterReturnProduct.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_InvNo, Me.point_No, Me.Col_ReturnNo, Me.Col_CustomerName, Me.Col_ReturnDate, Me.Col_ReturnTime, Me.Col_RetTotal, Me.Col_EmpName, Me.Col_PaymentType, Me.Col_QRCode})
        Me.ErrorProviderTime.SetError(Me.dtMasterReturnProduct, resources.GetString("dtMasterReturnProduct.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.dtMasterReturnProduct, CType(resources.GetObject("dtMasterReturnProduct.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.dtMasterReturnProduct, CType(resources.GetObject("dtMasterReturnProduct.IconPadding"), Integer))
        Me.dtMasterReturnProduct.Name = "dtMasterReturnProduct"
        Me.dtMasterReturnProduct.ReadOnly = True
        Me.dtMasterReturnProduct.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Col_InvNo.DataPropertyName = "InvoiceNo"
        resources.ApplyResources(Me.Col_InvNo, "Col_InvNo")
        Me.Col_InvNo.Name = "Col_InvNo"
        Me.Col_InvNo.ReadOnly = True
        Me.point_No.DataPropertyName = "point_No"
        resources.ApplyResources(Me.point_No, "point_No")
        Me.point_No.Name = "point_No"
        Me.point_No.ReadOnly = True
        Me.Col_ReturnNo.DataPropertyName = "Master_No"
        resources.ApplyResources(Me.Col_ReturnNo, "Col_ReturnNo")
        Me.Col_ReturnNo.Name = "Col_ReturnNo"
        Me.Col_ReturnNo.ReadOnly = True
        Me.Col_CustomerName.DataPropertyName = "CustomerName"
        resources.ApplyResources(Me.Col_CustomerName, "Col_CustomerName")
        Me.Col_CustomerName.Name = "Col_CustomerName"
        Me.Col_CustomerName.ReadOnly = True
        Me.Col_ReturnDate.DataPropertyName = "Return_Date"
        resources.ApplyResources(Me.Col_ReturnDate, "Col_ReturnDate")
        Me.Col_ReturnDate.Name = "Col_ReturnDate"
        Me.Col_ReturnDate.ReadOnly = True
        Me.Col_ReturnTime.DataPropertyName = "Return_Time"
        resources.ApplyResources(Me.Col_ReturnTime, "Col_ReturnTime")
        Me.Col_ReturnTime.Name = "Col_ReturnTime"
        Me.Col_ReturnTime.ReadOnly = True
        Me.Col_RetTotal.DataPropertyName = "TotalRetInv"
        DataGridViewCellStyle18.Format = "N3"
        Me.Col_RetTotal.DefaultCellStyle = DataGridViewCellStyle18
        resources.ApplyResources(Me.Col_RetTotal, "Col_RetTotal")
        Me.Col_RetTotal.Name = "Col_RetTotal"
        Me.Col_RetTotal.ReadOnly = True
        Me.Col_EmpName.DataPropertyName = "User_Full_Name"
        resources.ApplyResources(Me.Col_EmpName, "Col_EmpName")
        Me.Col_EmpName.Name = "Col_EmpName"
        Me.Col_EmpName.ReadOnly = True
        Me.Col_PaymentType.DataPropertyName = "PaymentType"
        resources.ApplyResources(Me.Col_PaymentType, "Col_PaymentType")
        Me.Col_PaymentType.Name = "Col_PaymentType"
        Me.Col_PaymentType.ReadOnly = True
        Me.Col_QRCode.DataPropertyName = "QR_Code"
        resources.ApplyResources(Me.Col_QRCode, "Col_QRCode")
        Me.Col_QRCode.Name = "Col_QRCode"
        Me.Col_QRCode.ReadOnly = True
        resources.ApplyResources(Me.GroupBox6, "GroupBox6")
        Me.GroupBox6.Controls.Add(Me.lbl_CustomerName)
        Me.GroupBox6.Controls.Add(Me.CombPointNameReturnProduct)
        Me.GroupBox6.Controls.Add(Me.cmdCustomers2)
        Me.GroupBox6.Controls.Add(Me.lbl_ReturnFromDate)
        Me.GroupBox6.Controls.Add(Me.lbl_PointName2)
        Me.GroupBox6.Controls.Add(Me.CMB_SupForRet)
        Me.GroupBox6.Controls.Add(Me.lbl_ToDate2)
        Me.GroupBox6.Controls.Add(Me.lbl_Suppliers2)
        Me.GroupBox6.Controls.Add(Me.DatEndDateReturnProduct)
        Me.GroupBox6.Controls.Add(Me.lbl_EmpName)
        Me.GroupBox6.Controls.Add(Me.cmdReturnProduct)
        Me.GroupBox6.Controls.Add(Me.CombCashierNameReturnProduct)
        Me.GroupBox6.Controls.Add(Me.lbl_ItemName2)
        Me.GroupBox6.Controls.Add(Me.lbl_FromHour3)
        Me.GroupBox6.Controls.Add(Me.cmbRetGroupItem)
        Me.GroupBox6.Controls.Add(Me.lbl_ToHour3)
        Me.GroupBox6.Controls.Add(Me.lbl_CatReturn)
        Me.GroupBox6.Controls.Add(Me.mtStartTimeReturnProduct)
        Me.GroupBox6.Controls.Add(Me.mtEndTimeReturnProduct)
        Me.GroupBox6.Controls.Add(Me.DatStartDateReturnProduct)
        Me.ErrorProviderTime.SetError(Me.GroupBox6, resources.GetString("GroupBox6.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.GroupBox6, CType(resources.GetObject("GroupBox6.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.GroupBox6, CType(resources.GetObject("GroupBox6.IconPadding"), Integer))
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.TabStop = False
        resources.ApplyResources(Me.lbl_CustomerName, "lbl_CustomerName")
        Me.ErrorProviderTime.SetError(Me.lbl_CustomerName, resources.GetString("lbl_CustomerName.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_CustomerName, CType(resources.GetObject("lbl_CustomerName.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_CustomerName, CType(resources.GetObject("lbl_CustomerName.IconPadding"), Integer))
        Me.lbl_CustomerName.Name = "lbl_CustomerName"
        resources.ApplyResources(Me.CombPointNameReturnProduct, "CombPointNameReturnProduct")
        Me.CombPointNameReturnProduct.DisplayMember = "1"
        Me.ErrorProviderTime.SetError(Me.CombPointNameReturnProduct, resources.GetString("CombPointNameReturnProduct.Error"))
        Me.CombPointNameReturnProduct.FormattingEnabled = True
        Me.ErrorProviderTime.SetIconAlignment(Me.CombPointNameReturnProduct, CType(resources.GetObject("CombPointNameReturnProduct.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.CombPointNameReturnProduct, CType(resources.GetObject("CombPointNameReturnProduct.IconPadding"), Integer))
    End Sub
End Class
