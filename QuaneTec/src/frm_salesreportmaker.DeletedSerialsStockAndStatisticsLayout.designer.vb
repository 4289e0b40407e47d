Partial Class frm_salesreportmaker
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_salesreportmaker))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DataGridViewTextBoxColumn67.Name = "DataGridViewTextBoxColumn67"
        Me.DataGridViewTextBoxColumn67.ReadOnly = True
        Me.DataGridViewTextBoxColumn68.DataPropertyName = "Comp_Website"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn68, "DataGridViewTextBoxColumn68")
        Me.DataGridViewTextBoxColumn68.Name = "DataGridViewTextBoxColumn68"
        Me.DataGridViewTextBoxColumn68.ReadOnly = True
        Me.DataGridViewTextBoxColumn69.DataPropertyName = "Comp_Logo"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn69, "DataGridViewTextBoxColumn69")
        Me.DataGridViewTextBoxColumn69.Name = "DataGridViewTextBoxColumn69"
        Me.DataGridViewTextBoxColumn69.ReadOnly = True
        Me.DataGridViewTextBoxColumn70.DataPropertyName = "Comp_UnderTax"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn70, "DataGridViewTextBoxColumn70")
        Me.DataGridViewTextBoxColumn70.Name = "DataGridViewTextBoxColumn70"
        Me.DataGridViewTextBoxColumn70.ReadOnly = True
        Me.DataGridViewTextBoxColumn71.DataPropertyName = "Tax_Number"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn71, "DataGridViewTextBoxColumn71")
        Me.DataGridViewTextBoxColumn71.Name = "DataGridViewTextBoxColumn71"
        Me.DataGridViewTextBoxColumn71.ReadOnly = True
        Me.DataGridViewTextBoxColumn72.DataPropertyName = "Report_Header"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn72, "DataGridViewTextBoxColumn72")
        Me.DataGridViewTextBoxColumn72.Name = "DataGridViewTextBoxColumn72"
        Me.DataGridViewTextBoxColumn72.ReadOnly = True
        Me.DataGridViewTextBoxColumn73.DataPropertyName = "Report_Footer"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn73, "DataGridViewTextBoxColumn73")
        Me.DataGridViewTextBoxColumn73.Name = "DataGridViewTextBoxColumn73"
        Me.DataGridViewTextBoxColumn73.ReadOnly = True
        Me.DataGridViewTextBoxColumn74.DataPropertyName = "Service_Percent"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn74, "DataGridViewTextBoxColumn74")
        Me.DataGridViewTextBoxColumn74.Name = "DataGridViewTextBoxColumn74"
        Me.DataGridViewTextBoxColumn74.ReadOnly = True
        Me.DataGridViewTextBoxColumn75.DataPropertyName = "Sell_Price"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn75, "DataGridViewTextBoxColumn75")
        Me.DataGridViewTextBoxColumn75.Name = "DataGridViewTextBoxColumn75"
        Me.DataGridViewTextBoxColumn75.ReadOnly = True
        Me.DataGridViewTextBoxColumn76.DataPropertyName = "Unit_EDesc"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn76, "DataGridViewTextBoxColumn76")
        Me.DataGridViewTextBoxColumn76.Name = "DataGridViewTextBoxColumn76"
        Me.DataGridViewTextBoxColumn76.ReadOnly = True
        Me.DataGridViewTextBoxColumn77.DataPropertyName = "Service_Per"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn77, "DataGridViewTextBoxColumn77")
        Me.DataGridViewTextBoxColumn77.Name = "DataGridViewTextBoxColumn77"
        Me.DataGridViewTextBoxColumn77.ReadOnly = True
        Me.DataGridViewTextBoxColumn78.DataPropertyName = "Unit_ADesc"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn78, "DataGridViewTextBoxColumn78")
        Me.DataGridViewTextBoxColumn78.Name = "DataGridViewTextBoxColumn78"
        Me.DataGridViewTextBoxColumn78.ReadOnly = True
        Me.DataGridViewTextBoxColumn79.DataPropertyName = "ADesc"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn79, "DataGridViewTextBoxColumn79")
        Me.DataGridViewTextBoxColumn79.Name = "DataGridViewTextBoxColumn79"
        Me.DataGridViewTextBoxColumn79.ReadOnly = True
        Me.DataGridViewTextBoxColumn80.DataPropertyName = "EDesc"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn80, "DataGridViewTextBoxColumn80")
        Me.DataGridViewTextBoxColumn80.Name = "DataGridViewTextBoxColumn80"
        Me.DataGridViewTextBoxColumn80.ReadOnly = True
        Me.DataGridViewTextBoxColumn81.DataPropertyName = "TotalCost"
        DataGridViewCellStyle1.Format = "N3"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.DataGridViewTextBoxColumn81.DefaultCellStyle = DataGridViewCellStyle1
        resources.ApplyResources(Me.DataGridViewTextBoxColumn81, "DataGridViewTextBoxColumn81")
        Me.DataGridViewTextBoxColumn81.Name = "DataGridViewTextBoxColumn81"
        Me.DataGridViewTextBoxColumn81.ReadOnly = True
        Me.DataGridViewTextBoxColumn81.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn81.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn82.DataPropertyName = "serial"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn82, "DataGridViewTextBoxColumn82")
        Me.DataGridViewTextBoxColumn82.Name = "DataGridViewTextBoxColumn82"
        Me.DataGridViewTextBoxColumn82.ReadOnly = True
        Me.Col_SuppTotalPrice.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Col_SuppTotalPrice.DataPropertyName = "TotalPrice"
        DataGridViewCellStyle2.Format = "N3"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.Col_SuppTotalPrice.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.Col_SuppTotalPrice, "Col_SuppTotalPrice")
        Me.Col_SuppTotalPrice.Name = "Col_SuppTotalPrice"
        Me.Col_SuppTotalPrice.ReadOnly = True
        Me.Col_SuppTotalPrice.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Col_SuppTotalPrice.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Col_Profit.DataPropertyName = "Profit"
        DataGridViewCellStyle3.Format = "N3"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.Col_Profit.DefaultCellStyle = DataGridViewCellStyle3
        Me.Col_Profit.FillWeight = 62.29372!
        resources.ApplyResources(Me.Col_Profit, "Col_Profit")
        Me.Col_Profit.Name = "Col_Profit"
        Me.Col_Profit.ReadOnly = True
        Me.Col_Profit.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        resources.ApplyResources(Me.lbl_RptSalesForSuppliers, "lbl_RptSalesForSuppliers")
        Me.ErrorProviderTime.SetError(Me.lbl_RptSalesForSuppliers, resources.GetString("lbl_RptSalesForSuppliers.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_RptSalesForSuppliers, CType(resources.GetObject("lbl_RptSalesForSuppliers.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_RptSalesForSuppliers, CType(resources.GetObject("lbl_RptSalesForSuppliers.IconPadding"), Integer))
        Me.lbl_RptSalesForSuppliers.Name = "lbl_RptSalesForSuppliers"
        resources.ApplyResources(Me.lbl_RepOrderType, "lbl_RepOrderType")
        Me.ErrorProviderTime.SetError(Me.lbl_RepOrderType, resources.GetString("lbl_RepOrderType.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_RepOrderType, CType(resources.GetObject("lbl_RepOrderType.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_RepOrderType, CType(resources.GetObject("lbl_RepOrderType.IconPadding"), Integer))
        Me.lbl_RepOrderType.Name = "lbl_RepOrderType"
        resources.ApplyResources(Me.CmbOrderType, "CmbOrderType")
        Me.CmbOrderType.DisplayMember = "1"
        Me.ErrorProviderTime.SetError(Me.CmbOrderType, resources.GetString("CmbOrderType.Error"))
        Me.CmbOrderType.FormattingEnabled = True
        Me.ErrorProviderTime.SetIconAlignment(Me.CmbOrderType, CType(resources.GetObject("CmbOrderType.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.CmbOrderType, CType(resources.GetObject("CmbOrderType.IconPadding"), Integer))
        Me.CmbOrderType.Items.AddRange(New Object() {resources.GetString("CmbOrderType.Items"), resources.GetString("CmbOrderType.Items1"), resources.GetString("CmbOrderType.Items2"), resources.GetString("CmbOrderType.Items3"), resources.GetString("CmbOrderType.Items4"), resources.GetString("CmbOrderType.Items5"), resources.GetString("CmbOrderType.Items6"), resources.GetString("CmbOrderType.Items7"), resources.GetString("CmbOrderType.Items8")})
        Me.CmbOrderType.Name = "CmbOrderType"
        Me.CmbOrderType.ValueMember = "1"
        resources.ApplyResources(Me.D1, "D1")
        Me.D1.Checked = False
        Me.ErrorProviderTime.SetError(Me.D1, resources.GetString("D1.Error"))
        Me.D1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.ErrorProviderTime.SetIconAlignment(Me.D1, CType(resources.GetObject("D1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.D1, CType(resources.GetObject("D1.IconPadding"), Integer))
        Me.D1.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        Me.D1.MinDate = New Date(2012, 1, 1, 0, 0, 0, 0)
        Me.D1.Name = "D1"
        resources.ApplyResources(Me.lbl_RepFromDate, "lbl_RepFromDate")
        Me.ErrorProviderTime.SetError(Me.lbl_RepFromDate, resources.GetString("lbl_RepFromDate.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_RepFromDate, CType(resources.GetObject("lbl_RepFromDate.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_RepFromDate, CType(resources.GetObject("lbl_RepFromDate.IconPadding"), Integer))
        Me.lbl_RepFromDate.Name = "lbl_RepFromDate"
        resources.ApplyResources(Me.D2, "D2")
        Me.D2.Checked = False
        Me.ErrorProviderTime.SetError(Me.D2, resources.GetString("D2.Error"))
        Me.D2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.ErrorProviderTime.SetIconAlignment(Me.D2, CType(resources.GetObject("D2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.D2, CType(resources.GetObject("D2.IconPadding"), Integer))
        Me.D2.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        Me.D2.MinDate = New Date(2012, 1, 1, 0, 0, 0, 0)
        Me.D2.Name = "D2"
        resources.ApplyResources(Me.T2, "T2")
        Me.ErrorProviderTime.SetError(Me.T2, resources.GetString("T2.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.T2, CType(resources.GetObject("T2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.T2, CType(resources.GetObject("T2.IconPadding"), Integer))
        Me.T2.Name = "T2"
        resources.ApplyResources(Me.T1, "T1")
        Me.ErrorProviderTime.SetError(Me.T1, resources.GetString("T1.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.T1, CType(resources.GetObject("T1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.T1, CType(resources.GetObject("T1.IconPadding"), Integer))
        Me.T1.Name = "T1"
        resources.ApplyResources(Me.lbl_RepToHour, "lbl_RepToHour")
        Me.ErrorProviderTime.SetError(Me.lbl_RepToHour, resources.GetString("lbl_RepToHour.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_RepToHour, CType(resources.GetObject("lbl_RepToHour.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_RepToHour, CType(resources.GetObject("lbl_RepToHour.IconPadding"), Integer))
        Me.lbl_RepToHour.Name = "lbl_RepToHour"
        resources.ApplyResources(Me.lbl_RepFromHour, "lbl_RepFromHour")
        Me.ErrorProviderTime.SetError(Me.lbl_RepFromHour, resources.GetString("lbl_RepFromHour.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_RepFromHour, CType(resources.GetObject("lbl_RepFromHour.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_RepFromHour, CType(resources.GetObject("lbl_RepFromHour.IconPadding"), Integer))
        Me.lbl_RepFromHour.Name = "lbl_RepFromHour"
        resources.ApplyResources(Me.lbl_RepToDate, "lbl_RepToDate")
        Me.ErrorProviderTime.SetError(Me.lbl_RepToDate, resources.GetString("lbl_RepToDate.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_RepToDate, CType(resources.GetObject("lbl_RepToDate.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_RepToDate, CType(resources.GetObject("lbl_RepToDate.IconPadding"), Integer))
        Me.lbl_RepToDate.Name = "lbl_RepToDate"
        resources.ApplyResources(Me.TabP_DeleteItems, "TabP_DeleteItems")
        Me.TabP_DeleteItems.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TabP_DeleteItems.Controls.Add(Me.lbl_DelCasher)
        Me.TabP_DeleteItems.Controls.Add(Me.ddlUser)
        Me.TabP_DeleteItems.Controls.Add(Me.btn_DelSerach)
        Me.TabP_DeleteItems.Controls.Add(Me.lbl_DelFromDate)
        Me.TabP_DeleteItems.Controls.Add(Me.lbl_DelToDate)
        Me.TabP_DeleteItems.Controls.Add(Me.Dd1)
        Me.TabP_DeleteItems.Controls.Add(Me.Dd2)
        Me.TabP_DeleteItems.Controls.Add(Me.gvDelete)
        Me.TabP_DeleteItems.Name = "TabP_DeleteItems"
        resources.ApplyResources(Me.lbl_DelCasher, "lbl_DelCasher")
        Me.ErrorProviderTime.SetError(Me.lbl_DelCasher, resources.GetString("lbl_DelCasher.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_DelCasher, CType(resources.GetObject("lbl_DelCasher.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_DelCasher, CType(resources.GetObject("lbl_DelCasher.IconPadding"), Integer))
        Me.lbl_DelCasher.Name = "lbl_DelCasher"
        resources.ApplyResources(Me.ddlUser, "ddlUser")
        Me.ErrorProviderTime.SetError(Me.ddlUser, resources.GetString("ddlUser.Error"))
        Me.ddlUser.FormattingEnabled = True
        Me.ErrorProviderTime.SetIconAlignment(Me.ddlUser, CType(resources.GetObject("ddlUser.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.ddlUser, CType(resources.GetObject("ddlUser.IconPadding"), Integer))
        Me.ddlUser.Name = "ddlUser"
        resources.ApplyResources(Me.btn_DelSerach, "btn_DelSerach")
        Me.ErrorProviderTime.SetError(Me.btn_DelSerach, resources.GetString("btn_DelSerach.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btn_DelSerach, CType(resources.GetObject("btn_DelSerach.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btn_DelSerach, CType(resources.GetObject("btn_DelSerach.IconPadding"), Integer))
        Me.btn_DelSerach.Name = "btn_DelSerach"
        Me.btn_DelSerach.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.lbl_DelFromDate, "lbl_DelFromDate")
        Me.ErrorProviderTime.SetError(Me.lbl_DelFromDate, resources.GetString("lbl_DelFromDate.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_DelFromDate, CType(resources.GetObject("lbl_DelFromDate.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_DelFromDate, CType(resources.GetObject("lbl_DelFromDate.IconPadding"), Integer))
        Me.lbl_DelFromDate.Name = "lbl_DelFromDate"
        resources.ApplyResources(Me.lbl_DelToDate, "lbl_DelToDate")
        Me.ErrorProviderTime.SetError(Me.lbl_DelToDate, resources.GetString("lbl_DelToDate.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_DelToDate, CType(resources.GetObject("lbl_DelToDate.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_DelToDate, CType(resources.GetObject("lbl_DelToDate.IconPadding"), Integer))
        Me.lbl_DelToDate.Name = "lbl_DelToDate"
        resources.ApplyResources(Me.Dd1, "Dd1")
        Me.Dd1.Checked = False
        Me.ErrorProviderTime.SetError(Me.Dd1, resources.GetString("Dd1.Error"))
        Me.Dd1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.ErrorProviderTime.SetIconAlignment(Me.Dd1, CType(resources.GetObject("Dd1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Dd1, CType(resources.GetObject("Dd1.IconPadding"), Integer))
        Me.Dd1.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        Me.Dd1.MinDate = New Date(2012, 1, 1, 0, 0, 0, 0)
        Me.Dd1.Name = "Dd1"
        resources.ApplyResources(Me.Dd2, "Dd2")
        Me.Dd2.Checked = False
        Me.ErrorProviderTime.SetError(Me.Dd2, resources.GetString("Dd2.Error"))
        Me.Dd2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.ErrorProviderTime.SetIconAlignment(Me.Dd2, CType(resources.GetObject("Dd2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Dd2, CType(resources.GetObject("Dd2.IconPadding"), Integer))
        Me.Dd2.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        Me.Dd2.MinDate = New Date(2012, 1, 1, 0, 0, 0, 0)
        Me.Dd2.Name = "Dd2"
        resources.ApplyResources(Me.gvDelete, "gvDelete")
        Me.gvDelete.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.gvDelete.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvDelete.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_UserAction, Me.Col_HoldNo, Me.Col_DeleteBarcode, Me.Col_TADesc, Me.Col_DateAction, Me.Col_DelOldQty, Me.Col_NewQty})
        Me.ErrorProviderTime.SetError(Me.gvDelete, resources.GetString("gvDelete.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.gvDelete, CType(resources.GetObject("gvDelete.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.gvDelete, CType(resources.GetObject("gvDelete.IconPadding"), Integer))
        Me.gvDelete.Name = "gvDelete"
        resources.ApplyResources(Me.Col_UserAction, "Col_UserAction")
        Me.Col_UserAction.Name = "Col_UserAction"
        resources.ApplyResources(Me.Col_HoldNo, "Col_HoldNo")
        Me.Col_HoldNo.Name = "Col_HoldNo"
        resources.ApplyResources(Me.Col_DeleteBarcode, "Col_DeleteBarcode")
        Me.Col_DeleteBarcode.Name = "Col_DeleteBarcode"
        resources.ApplyResources(Me.Col_TADesc, "Col_TADesc")
        Me.Col_TADesc.Name = "Col_TADesc"
        resources.ApplyResources(Me.Col_DateAction, "Col_DateAction")
        Me.Col_DateAction.Name = "Col_DateAction"
        resources.ApplyResources(Me.Col_DelOldQty, "Col_DelOldQty")
        Me.Col_DelOldQty.Name = "Col_DelOldQty"
        resources.ApplyResources(Me.Col_NewQty, "Col_NewQty")
        Me.Col_NewQty.Name = "Col_NewQty"
        resources.ApplyResources(Me.TabP_SerialsNo, "TabP_SerialsNo")
        Me.TabP_SerialsNo.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TabP_SerialsNo.Controls.Add(Me.Label89)
        Me.TabP_SerialsNo.Controls.Add(Me.lblProdectName)
        Me.TabP_SerialsNo.Controls.Add(Me.GroupBox4)
        Me.TabP_SerialsNo.Controls.Add(Me.GB_TransNoSerial)
        Me.TabP_SerialsNo.Controls.Add(Me.gvSerial)
        Me.TabP_SerialsNo.Name = "TabP_SerialsNo"
        resources.ApplyResources(Me.Label89, "Label89")
        Me.ErrorProviderTime.SetError(Me.Label89, resources.GetString("Label89.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label89, CType(resources.GetObject("Label89.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label89, CType(resources.GetObject("Label89.IconPadding"), Integer))
        Me.Label89.Name = "Label89"
        resources.ApplyResources(Me.lblProdectName, "lblProdectName")
        Me.ErrorProviderTime.SetError(Me.lblProdectName, resources.GetString("lblProdectName.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblProdectName, CType(resources.GetObject("lblProdectName.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblProdectName, CType(resources.GetObject("lblProdectName.IconPadding"), Integer))
        Me.lblProdectName.Name = "lblProdectName"
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Controls.Add(Me.btn_SerialPrint2)
        Me.GroupBox4.Controls.Add(Me.lbl_SerialItemName)
        Me.GroupBox4.Controls.Add(Me.txtProdactOne)
        Me.GroupBox4.Controls.Add(Me.btn_OneProdect)
        Me.ErrorProviderTime.SetError(Me.GroupBox4, resources.GetString("GroupBox4.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.GroupBox4, CType(resources.GetObject("GroupBox4.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.GroupBox4, CType(resources.GetObject("GroupBox4.IconPadding"), Integer))
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        resources.ApplyResources(Me.btn_SerialPrint2, "btn_SerialPrint2")
        Me.ErrorProviderTime.SetError(Me.btn_SerialPrint2, resources.GetString("btn_SerialPrint2.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btn_SerialPrint2, CType(resources.GetObject("btn_SerialPrint2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btn_SerialPrint2, CType(resources.GetObject("btn_SerialPrint2.IconPadding"), Integer))
        Me.btn_SerialPrint2.Name = "btn_SerialPrint2"
        Me.btn_SerialPrint2.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.lbl_SerialItemName, "lbl_SerialItemName")
        Me.ErrorProviderTime.SetError(Me.lbl_SerialItemName, resources.GetString("lbl_SerialItemName.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_SerialItemName, CType(resources.GetObject("lbl_SerialItemName.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_SerialItemName, CType(resources.GetObject("lbl_SerialItemName.IconPadding"), Integer))
        Me.lbl_SerialItemName.Name = "lbl_SerialItemName"
        resources.ApplyResources(Me.txtProdactOne, "txtProdactOne")
        Me.txtProdactOne.BackColor = System.Drawing.Color.White
        Me.txtProdactOne.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ErrorProviderTime.SetError(Me.txtProdactOne, resources.GetString("txtProdactOne.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.txtProdactOne, CType(resources.GetObject("txtProdactOne.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.txtProdactOne, CType(resources.GetObject("txtProdactOne.IconPadding"), Integer))
        Me.txtProdactOne.Name = "txtProdactOne"
        resources.ApplyResources(Me.btn_OneProdect, "btn_OneProdect")
        Me.ErrorProviderTime.SetError(Me.btn_OneProdect, resources.GetString("btn_OneProdect.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btn_OneProdect, CType(resources.GetObject("btn_OneProdect.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btn_OneProdect, CType(resources.GetObject("btn_OneProdect.IconPadding"), Integer))
        Me.btn_OneProdect.Name = "btn_OneProdect"
        Me.btn_OneProdect.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.GB_TransNoSerial, "GB_TransNoSerial")
        Me.GB_TransNoSerial.Controls.Add(Me.btn_SerialPrint)
        Me.GB_TransNoSerial.Controls.Add(Me.txtSerial)
        Me.GB_TransNoSerial.Controls.Add(Me.lbl_RepSerialNo)
        Me.GB_TransNoSerial.Controls.Add(Me.lbl_RepItem)
        Me.GB_TransNoSerial.Controls.Add(Me.txtBarcod)
        Me.GB_TransNoSerial.Controls.Add(Me.Btn_SerialOneOnly)
        Me.ErrorProviderTime.SetError(Me.GB_TransNoSerial, resources.GetString("GB_TransNoSerial.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.GB_TransNoSerial, CType(resources.GetObject("GB_TransNoSerial.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.GB_TransNoSerial, CType(resources.GetObject("GB_TransNoSerial.IconPadding"), Integer))
        Me.GB_TransNoSerial.Name = "GB_TransNoSerial"
        Me.GB_TransNoSerial.TabStop = False
        resources.ApplyResources(Me.btn_SerialPrint, "btn_SerialPrint")
        Me.ErrorProviderTime.SetError(Me.btn_SerialPrint, resources.GetString("btn_SerialPrint.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btn_SerialPrint, CType(resources.GetObject("btn_SerialPrint.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btn_SerialPrint, CType(resources.GetObject("btn_SerialPrint.IconPadding"), Integer))
        Me.btn_SerialPrint.Name = "btn_SerialPrint"
        Me.btn_SerialPrint.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.txtSerial, "txtSerial")
        Me.txtSerial.BackColor = System.Drawing.Color.White
        Me.txtSerial.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ErrorProviderTime.SetError(Me.txtSerial, resources.GetString("txtSerial.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.txtSerial, CType(resources.GetObject("txtSerial.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.txtSerial, CType(resources.GetObject("txtSerial.IconPadding"), Integer))
        Me.txtSerial.Name = "txtSerial"
        resources.ApplyResources(Me.lbl_RepSerialNo, "lbl_RepSerialNo")
        Me.ErrorProviderTime.SetError(Me.lbl_RepSerialNo, resources.GetString("lbl_RepSerialNo.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_RepSerialNo, CType(resources.GetObject("lbl_RepSerialNo.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_RepSerialNo, CType(resources.GetObject("lbl_RepSerialNo.IconPadding"), Integer))
        Me.lbl_RepSerialNo.Name = "lbl_RepSerialNo"
        resources.ApplyResources(Me.lbl_RepItem, "lbl_RepItem")
        Me.ErrorProviderTime.SetError(Me.lbl_RepItem, resources.GetString("lbl_RepItem.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_RepItem, CType(resources.GetObject("lbl_RepItem.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_RepItem, CType(resources.GetObject("lbl_RepItem.IconPadding"), Integer))
        Me.lbl_RepItem.Name = "lbl_RepItem"
        resources.ApplyResources(Me.txtBarcod, "txtBarcod")
        Me.txtBarcod.BackColor = System.Drawing.Color.White
        Me.txtBarcod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ErrorProviderTime.SetError(Me.txtBarcod, resources.GetString("txtBarcod.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.txtBarcod, CType(resources.GetObject("txtBarcod.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.txtBarcod, CType(resources.GetObject("txtBarcod.IconPadding"), Integer))
        Me.txtBarcod.Name = "txtBarcod"
        resources.ApplyResources(Me.Btn_SerialOneOnly, "Btn_SerialOneOnly")
        Me.ErrorProviderTime.SetError(Me.Btn_SerialOneOnly, resources.GetString("Btn_SerialOneOnly.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Btn_SerialOneOnly, CType(resources.GetObject("Btn_SerialOneOnly.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Btn_SerialOneOnly, CType(resources.GetObject("Btn_SerialOneOnly.IconPadding"), Integer))
        Me.Btn_SerialOneOnly.Name = "Btn_SerialOneOnly"
        Me.Btn_SerialOneOnly.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.gvSerial, "gvSerial")
        Me.gvSerial.AllowUserToAddRows = False
        Me.gvSerial.AllowUserToDeleteRows = False
        Me.gvSerial.AllowUserToResizeRows = False
        Me.gvSerial.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.gvSerial.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ErrorProviderTime.SetError(Me.gvSerial, resources.GetString("gvSerial.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.gvSerial, CType(resources.GetObject("gvSerial.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.gvSerial, CType(resources.GetObject("gvSerial.IconPadding"), Integer))
        Me.gvSerial.Name = "gvSerial"
        Me.gvSerial.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvSerial.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.gvSerial.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToDisplayedHeaders
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.gvSerial.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.gvSerial.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        resources.ApplyResources(Me.TabP_Jard, "TabP_Jard")
        Me.TabP_Jard.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TabP_Jard.Controls.Add(Me.GB_JardJardBranch)
        Me.TabP_Jard.Controls.Add(Me.GB_JardStoreBetweenDate)
        Me.TabP_Jard.Controls.Add(Me.GB_JardAllStore)
        Me.TabP_Jard.Name = "TabP_Jard"
        resources.ApplyResources(Me.GB_JardJardBranch, "GB_JardJardBranch")
        Me.GB_JardJardBranch.Controls.Add(Me.CmbStoreJard2)
        Me.GB_JardJardBranch.Controls.Add(Me.btn_JardPrint3)
        Me.GB_JardJardBranch.Controls.Add(Me.lbl_JardBranch2)
        Me.ErrorProviderTime.SetError(Me.GB_JardJardBranch, resources.GetString("GB_JardJardBranch.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.GB_JardJardBranch, CType(resources.GetObject("GB_JardJardBranch.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.GB_JardJardBranch, CType(resources.GetObject("GB_JardJardBranch.IconPadding"), Integer))
        Me.GB_JardJardBranch.Name = "GB_JardJardBranch"
        Me.GB_JardJardBranch.TabStop = False
        resources.ApplyResources(Me.CmbStoreJard2, "CmbStoreJard2")
        Me.CmbStoreJard2.AllowDrop = True
        Me.CmbStoreJard2.BackColor = System.Drawing.Color.White
        Me.CmbStoreJard2.DisplayMember = """kkkkkkkkk"""
        Me.ErrorProviderTime.SetError(Me.CmbStoreJard2, resources.GetString("CmbStoreJard2.Error"))
        Me.CmbStoreJard2.FormattingEnabled = True
        Me.ErrorProviderTime.SetIconAlignment(Me.CmbStoreJard2, CType(resources.GetObject("CmbStoreJard2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.CmbStoreJard2, CType(resources.GetObject("CmbStoreJard2.IconPadding"), Integer))
        Me.CmbStoreJard2.Name = "CmbStoreJard2"
        resources.ApplyResources(Me.btn_JardPrint3, "btn_JardPrint3")
        Me.ErrorProviderTime.SetError(Me.btn_JardPrint3, resources.GetString("btn_JardPrint3.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btn_JardPrint3, CType(resources.GetObject("btn_JardPrint3.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btn_JardPrint3, CType(resources.GetObject("btn_JardPrint3.IconPadding"), Integer))
        Me.btn_JardPrint3.Name = "btn_JardPrint3"
        Me.btn_JardPrint3.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.lbl_JardBranch2, "lbl_JardBranch2")
        Me.ErrorProviderTime.SetError(Me.lbl_JardBranch2, resources.GetString("lbl_JardBranch2.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_JardBranch2, CType(resources.GetObject("lbl_JardBranch2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_JardBranch2, CType(resources.GetObject("lbl_JardBranch2.IconPadding"), Integer))
        Me.lbl_JardBranch2.Name = "lbl_JardBranch2"
        resources.ApplyResources(Me.GB_JardStoreBetweenDate, "GB_JardStoreBetweenDate")
        Me.GB_JardStoreBetweenDate.Controls.Add(Me.JardD1)
        Me.GB_JardStoreBetweenDate.Controls.Add(Me.lbl_JardFromDate)
        Me.GB_JardStoreBetweenDate.Controls.Add(Me.JardD2)
        Me.GB_JardStoreBetweenDate.Controls.Add(Me.lbl_JardToDate)
        Me.GB_JardStoreBetweenDate.Controls.Add(Me.CmbStoreJard)
        Me.GB_JardStoreBetweenDate.Controls.Add(Me.Btn_JardPrint2)
        Me.GB_JardStoreBetweenDate.Controls.Add(Me.lbl_JardBranch1)
        Me.ErrorProviderTime.SetError(Me.GB_JardStoreBetweenDate, resources.GetString("GB_JardStoreBetweenDate.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.GB_JardStoreBetweenDate, CType(resources.GetObject("GB_JardStoreBetweenDate.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.GB_JardStoreBetweenDate, CType(resources.GetObject("GB_JardStoreBetweenDate.IconPadding"), Integer))
        Me.GB_JardStoreBetweenDate.Name = "GB_JardStoreBetweenDate"
        Me.GB_JardStoreBetweenDate.TabStop = False
        resources.ApplyResources(Me.JardD1, "JardD1")
        Me.JardD1.Checked = False
        Me.ErrorProviderTime.SetError(Me.JardD1, resources.GetString("JardD1.Error"))
        Me.JardD1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.ErrorProviderTime.SetIconAlignment(Me.JardD1, CType(resources.GetObject("JardD1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.JardD1, CType(resources.GetObject("JardD1.IconPadding"), Integer))
        Me.JardD1.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        Me.JardD1.MinDate = New Date(2012, 1, 1, 0, 0, 0, 0)
        Me.JardD1.Name = "JardD1"
        resources.ApplyResources(Me.lbl_JardFromDate, "lbl_JardFromDate")
        Me.ErrorProviderTime.SetError(Me.lbl_JardFromDate, resources.GetString("lbl_JardFromDate.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_JardFromDate, CType(resources.GetObject("lbl_JardFromDate.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_JardFromDate, CType(resources.GetObject("lbl_JardFromDate.IconPadding"), Integer))
        Me.lbl_JardFromDate.Name = "lbl_JardFromDate"
        resources.ApplyResources(Me.JardD2, "JardD2")
        Me.JardD2.Checked = False
        Me.ErrorProviderTime.SetError(Me.JardD2, resources.GetString("JardD2.Error"))
        Me.JardD2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.ErrorProviderTime.SetIconAlignment(Me.JardD2, CType(resources.GetObject("JardD2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.JardD2, CType(resources.GetObject("JardD2.IconPadding"), Integer))
        Me.JardD2.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        Me.JardD2.MinDate = New Date(2012, 1, 1, 0, 0, 0, 0)
        Me.JardD2.Name = "JardD2"
        resources.ApplyResources(Me.lbl_JardToDate, "lbl_JardToDate")
        Me.ErrorProviderTime.SetError(Me.lbl_JardToDate, resources.GetString("lbl_JardToDate.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_JardToDate, CType(resources.GetObject("lbl_JardToDate.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_JardToDate, CType(resources.GetObject("lbl_JardToDate.IconPadding"), Integer))
        Me.lbl_JardToDate.Name = "lbl_JardToDate"
        resources.ApplyResources(Me.CmbStoreJard, "CmbStoreJard")
        Me.CmbStoreJard.AllowDrop = True
        Me.CmbStoreJard.BackColor = System.Drawing.Color.White
        Me.CmbStoreJard.DisplayMember = """kkkkkkkkk"""
        Me.ErrorProviderTime.SetError(Me.CmbStoreJard, resources.GetString("CmbStoreJard.Error"))
        Me.CmbStoreJard.FormattingEnabled = True
        Me.ErrorProviderTime.SetIconAlignment(Me.CmbStoreJard, CType(resources.GetObject("CmbStoreJard.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.CmbStoreJard, CType(resources.GetObject("CmbStoreJard.IconPadding"), Integer))
        Me.CmbStoreJard.Name = "CmbStoreJard"
        resources.ApplyResources(Me.Btn_JardPrint2, "Btn_JardPrint2")
        Me.ErrorProviderTime.SetError(Me.Btn_JardPrint2, resources.GetString("Btn_JardPrint2.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Btn_JardPrint2, CType(resources.GetObject("Btn_JardPrint2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Btn_JardPrint2, CType(resources.GetObject("Btn_JardPrint2.IconPadding"), Integer))
        Me.Btn_JardPrint2.Name = "Btn_JardPrint2"
        Me.Btn_JardPrint2.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.lbl_JardBranch1, "lbl_JardBranch1")
        Me.ErrorProviderTime.SetError(Me.lbl_JardBranch1, resources.GetString("lbl_JardBranch1.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_JardBranch1, CType(resources.GetObject("lbl_JardBranch1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_JardBranch1, CType(resources.GetObject("lbl_JardBranch1.IconPadding"), Integer))
        Me.lbl_JardBranch1.Name = "lbl_JardBranch1"
        resources.ApplyResources(Me.GB_JardAllStore, "GB_JardAllStore")
        Me.GB_JardAllStore.Controls.Add(Me.CmbSub)
        Me.GB_JardAllStore.Controls.Add(Me.lbl_JardCat)
        Me.GB_JardAllStore.Controls.Add(Me.ComMain)
        Me.GB_JardAllStore.Controls.Add(Me.Btn_JardPrint1)
        Me.GB_JardAllStore.Controls.Add(Me.lbl_JardSubCat)
        Me.ErrorProviderTime.SetError(Me.GB_JardAllStore, resources.GetString("GB_JardAllStore.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.GB_JardAllStore, CType(resources.GetObject("GB_JardAllStore.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.GB_JardAllStore, CType(resources.GetObject("GB_JardAllStore.IconPadding"), Integer))
        Me.GB_JardAllStore.Name = "GB_JardAllStore"
        Me.GB_JardAllStore.TabStop = False
        resources.ApplyResources(Me.CmbSub, "CmbSub")
        Me.CmbSub.AllowDrop = True
        Me.CmbSub.BackColor = System.Drawing.Color.White
        Me.CmbSub.DisplayMember = """kkkkkkkkk"""
        Me.ErrorProviderTime.SetError(Me.CmbSub, resources.GetString("CmbSub.Error"))
        Me.CmbSub.FormattingEnabled = True
        Me.ErrorProviderTime.SetIconAlignment(Me.CmbSub, CType(resources.GetObject("CmbSub.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.CmbSub, CType(resources.GetObject("CmbSub.IconPadding"), Integer))
        Me.CmbSub.Name = "CmbSub"
        resources.ApplyResources(Me.lbl_JardCat, "lbl_JardCat")
        Me.ErrorProviderTime.SetError(Me.lbl_JardCat, resources.GetString("lbl_JardCat.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_JardCat, CType(resources.GetObject("lbl_JardCat.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_JardCat, CType(resources.GetObject("lbl_JardCat.IconPadding"), Integer))
        Me.lbl_JardCat.Name = "lbl_JardCat"
        resources.ApplyResources(Me.Btn_JardPrint1, "Btn_JardPrint1")
        Me.ErrorProviderTime.SetError(Me.Btn_JardPrint1, resources.GetString("Btn_JardPrint1.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Btn_JardPrint1, CType(resources.GetObject("Btn_JardPrint1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Btn_JardPrint1, CType(resources.GetObject("Btn_JardPrint1.IconPadding"), Integer))
        Me.Btn_JardPrint1.Name = "Btn_JardPrint1"
        Me.Btn_JardPrint1.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.lbl_JardSubCat, "lbl_JardSubCat")
        Me.ErrorProviderTime.SetError(Me.lbl_JardSubCat, resources.GetString("lbl_JardSubCat.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_JardSubCat, CType(resources.GetObject("lbl_JardSubCat.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_JardSubCat, CType(resources.GetObject("lbl_JardSubCat.IconPadding"), Integer))
        Me.lbl_JardSubCat.Name = "lbl_JardSubCat"
        resources.ApplyResources(Me.TabP_SalesStatistics, "TabP_SalesStatistics")
        Me.TabP_SalesStatistics.Controls.Add(Me.GroupBox2)
        Me.TabP_SalesStatistics.Name = "TabP_SalesStatistics"
        Me.TabP_SalesStatistics.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Controls.Add(Me.Gv_SalesHorsPredicted)
        Me.GroupBox2.Controls.Add(Me.Chart4)
        Me.GroupBox2.Controls.Add(Me.Chart3)
        Me.GroupBox2.Controls.Add(Me.lbl_BarcodeProduct)
        Me.GroupBox2.Controls.Add(Me.TxtProducts)
        Me.GroupBox2.Controls.Add(Me.Btn_DayPreChart)
        Me.GroupBox2.Controls.Add(Me.Btn_ImportByDay)
        Me.GroupBox2.Controls.Add(Me.Btn_MonthPreChart)
        Me.GroupBox2.Controls.Add(Me.Btn_ImportByDate)
        Me.GroupBox2.Controls.Add(Me.Chart2)
        Me.GroupBox2.Controls.Add(Me.Chart1)
        Me.GroupBox2.Controls.Add(Me.Btn_DayChart)
        Me.GroupBox2.Controls.Add(Me.btn_SalesAccordingDay)
        Me.GroupBox2.Controls.Add(Me.Btn_MonthChart)
        Me.GroupBox2.Controls.Add(Me.Btn_ExportByDate)
        Me.GroupBox2.Controls.Add(Me.btn_SalesAccordingDate)
        Me.GroupBox2.Controls.Add(Me.Btn_ExoprtSalesToExcel)
        Me.GroupBox2.Controls.Add(Me.btn_SalesProducts)
        Me.GroupBox2.Controls.Add(Me.Gv_SalesByDate)
        Me.GroupBox2.Controls.Add(Me.Gv_Sales)
        Me.GroupBox2.Controls.Add(Me.Gv_SalesHors)
        Me.GroupBox2.Controls.Add(Me.Btn_Search)
        Me.GroupBox2.Controls.Add(Me.cmb_Company)
        Me.GroupBox2.Controls.Add(Me.lbl_CompAName)
        Me.GroupBox2.Controls.Add(Me.lbl_ToDate3)
        Me.GroupBox2.Controls.Add(Me.DtpTo)
        Me.GroupBox2.Controls.Add(Me.lbl_FromDate2)
        Me.GroupBox2.Controls.Add(Me.DtpFrom)
        Me.ErrorProviderTime.SetError(Me.GroupBox2, resources.GetString("GroupBox2.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.GroupBox2, CType(resources.GetObject("GroupBox2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.GroupBox2, CType(resources.GetObject("GroupBox2.IconPadding"), Integer))
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        resources.ApplyResources(Me.Gv_SalesHorsPredicted, "Gv_SalesHorsPredicted")
        Me.Gv_SalesHorsPredicted.AllowUserToAddRows = False
        Me.Gv_SalesHorsPredicted.AllowUserToDeleteRows = False
        Me.Gv_SalesHorsPredicted.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Gv_SalesHorsPredicted.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Gv_SalesHorsPredicted.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7})
        Me.Gv_SalesHorsPredicted.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorProviderTime.SetError(Me.Gv_SalesHorsPredicted, resources.GetString("Gv_SalesHorsPredicted.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Gv_SalesHorsPredicted, CType(resources.GetObject("Gv_SalesHorsPredicted.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Gv_SalesHorsPredicted, CType(resources.GetObject("Gv_SalesHorsPredicted.IconPadding"), Integer))
        Me.Gv_SalesHorsPredicted.Name = "Gv_SalesHorsPredicted"
        Me.Gv_SalesHorsPredicted.ReadOnly = True
    End Sub

End Class
