Partial Class frm_salesreportmaker
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_salesreportmaker))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        CombPointNameReturnProduct.Items.AddRange(New Object() {resources.GetString("CombPointNameReturnProduct.Items"), resources.GetString("CombPointNameReturnProduct.Items1"), resources.GetString("CombPointNameReturnProduct.Items2"), resources.GetString("CombPointNameReturnProduct.Items3"), resources.GetString("CombPointNameReturnProduct.Items4"), resources.GetString("CombPointNameReturnProduct.Items5"), resources.GetString("CombPointNameReturnProduct.Items6"), resources.GetString("CombPointNameReturnProduct.Items7"), resources.GetString("CombPointNameReturnProduct.Items8")})
        CombPointNameReturnProduct.Name = "CombPointNameReturnProduct"
        CombPointNameReturnProduct.ValueMember = "1"
        'cmdCustomers2
        resources.ApplyResources(cmdCustomers2, "cmdCustomers2")
        cmdCustomers2.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cmdCustomers2.AutoCompleteSource = AutoCompleteSource.ListItems
        cmdCustomers2.Cursor = Cursors.Default
        ErrorProviderTime.SetError(cmdCustomers2, resources.GetString("cmdCustomers2.Error"))
        cmdCustomers2.FormattingEnabled = True
        ErrorProviderTime.SetIconAlignment(cmdCustomers2, CType(resources.GetObject("cmdCustomers2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        ErrorProviderTime.SetIconPadding(cmdCustomers2, CType(resources.GetObject("cmdCustomers2.IconPadding"), Integer))
        cmdCustomers2.Name = "cmdCustomers2"
        'lbl_ReturnFromDate
        resources.ApplyResources(lbl_ReturnFromDate, "lbl_ReturnFromDate")
        ErrorProviderTime.SetError(lbl_ReturnFromDate, resources.GetString("lbl_ReturnFromDate.Error"))
        ErrorProviderTime.SetIconAlignment(lbl_ReturnFromDate, CType(resources.GetObject("lbl_ReturnFromDate.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        ErrorProviderTime.SetIconPadding(lbl_ReturnFromDate, CType(resources.GetObject("lbl_ReturnFromDate.IconPadding"), Integer))
        lbl_ReturnFromDate.Name = "lbl_ReturnFromDate"
        'lbl_PointName2
        resources.ApplyResources(lbl_PointName2, "lbl_PointName2")
        ErrorProviderTime.SetError(lbl_PointName2, resources.GetString("lbl_PointName2.Error"))
        ErrorProviderTime.SetIconAlignment(lbl_PointName2, CType(resources.GetObject("lbl_PointName2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        ErrorProviderTime.SetIconPadding(lbl_PointName2, CType(resources.GetObject("lbl_PointName2.IconPadding"), Integer))
        lbl_PointName2.Name = "lbl_PointName2"
        'CMB_SupForRet
        resources.ApplyResources(CMB_SupForRet, "CMB_SupForRet")
        CMB_SupForRet.AllowDrop = True
        CMB_SupForRet.BackColor = System.Drawing.Color.White
        CMB_SupForRet.DisplayMember = """kkkkkkkkk"""
        ErrorProviderTime.SetError(CMB_SupForRet, resources.GetString("CMB_SupForRet.Error"))
        CMB_SupForRet.FormattingEnabled = True
        ErrorProviderTime.SetIconAlignment(CMB_SupForRet, CType(resources.GetObject("CMB_SupForRet.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        ErrorProviderTime.SetIconPadding(CMB_SupForRet, CType(resources.GetObject("CMB_SupForRet.IconPadding"), Integer))
        CMB_SupForRet.Name = "CMB_SupForRet"
        'lbl_ToDate2
        resources.ApplyResources(lbl_ToDate2, "lbl_ToDate2")
        ErrorProviderTime.SetError(lbl_ToDate2, resources.GetString("lbl_ToDate2.Error"))
        ErrorProviderTime.SetIconAlignment(lbl_ToDate2, CType(resources.GetObject("lbl_ToDate2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        ErrorProviderTime.SetIconPadding(lbl_ToDate2, CType(resources.GetObject("lbl_ToDate2.IconPadding"), Integer))
        lbl_ToDate2.Name = "lbl_ToDate2"
        'lbl_Suppliers2
        resources.ApplyResources(lbl_Suppliers2, "lbl_Suppliers2")
        ErrorProviderTime.SetError(lbl_Suppliers2, resources.GetString("lbl_Suppliers2.Error"))
        ErrorProviderTime.SetIconAlignment(lbl_Suppliers2, CType(resources.GetObject("lbl_Suppliers2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        ErrorProviderTime.SetIconPadding(lbl_Suppliers2, CType(resources.GetObject("lbl_Suppliers2.IconPadding"), Integer))
        lbl_Suppliers2.Name = "lbl_Suppliers2"
        'DatEndDateReturnProduct
        resources.ApplyResources(DatEndDateReturnProduct, "DatEndDateReturnProduct")
        ErrorProviderTime.SetError(DatEndDateReturnProduct, resources.GetString("DatEndDateReturnProduct.Error"))
        DatEndDateReturnProduct.Format = DateTimePickerFormat.[Short]
        ErrorProviderTime.SetIconAlignment(DatEndDateReturnProduct, CType(resources.GetObject("DatEndDateReturnProduct.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        ErrorProviderTime.SetIconPadding(DatEndDateReturnProduct, CType(resources.GetObject("DatEndDateReturnProduct.IconPadding"), Integer))
        DatEndDateReturnProduct.Name = "DatEndDateReturnProduct"
        'lbl_EmpName
        resources.ApplyResources(lbl_EmpName, "lbl_EmpName")
        ErrorProviderTime.SetError(lbl_EmpName, resources.GetString("lbl_EmpName.Error"))
        ErrorProviderTime.SetIconAlignment(lbl_EmpName, CType(resources.GetObject("lbl_EmpName.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        ErrorProviderTime.SetIconPadding(lbl_EmpName, CType(resources.GetObject("lbl_EmpName.IconPadding"), Integer))
        lbl_EmpName.Name = "lbl_EmpName"
        'cmdReturnProduct
        resources.ApplyResources(cmdReturnProduct, "cmdReturnProduct")
        ErrorProviderTime.SetError(cmdReturnProduct, resources.GetString("cmdReturnProduct.Error"))
        cmdReturnProduct.FormattingEnabled = True
        ErrorProviderTime.SetIconAlignment(cmdReturnProduct, CType(resources.GetObject("cmdReturnProduct.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        ErrorProviderTime.SetIconPadding(cmdReturnProduct, CType(resources.GetObject("cmdReturnProduct.IconPadding"), Integer))
        cmdReturnProduct.Name = "cmdReturnProduct"
        'CombCashierNameReturnProduct
        resources.ApplyResources(CombCashierNameReturnProduct, "CombCashierNameReturnProduct")
        ErrorProviderTime.SetError(CombCashierNameReturnProduct, resources.GetString("CombCashierNameReturnProduct.Error"))
        CombCashierNameReturnProduct.FormattingEnabled = True
        ErrorProviderTime.SetIconAlignment(CombCashierNameReturnProduct, CType(resources.GetObject("CombCashierNameReturnProduct.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        ErrorProviderTime.SetIconPadding(CombCashierNameReturnProduct, CType(resources.GetObject("CombCashierNameReturnProduct.IconPadding"), Integer))
        CombCashierNameReturnProduct.Name = "CombCashierNameReturnProduct"
        'lbl_ItemName2
        resources.ApplyResources(lbl_ItemName2, "lbl_ItemName2")
        ErrorProviderTime.SetError(lbl_ItemName2, resources.GetString("lbl_ItemName2.Error"))
        ErrorProviderTime.SetIconAlignment(lbl_ItemName2, CType(resources.GetObject("lbl_ItemName2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        ErrorProviderTime.SetIconPadding(lbl_ItemName2, CType(resources.GetObject("lbl_ItemName2.IconPadding"), Integer))
        lbl_ItemName2.Name = "lbl_ItemName2"
        'lbl_FromHour3
        resources.ApplyResources(lbl_FromHour3, "lbl_FromHour3")
        ErrorProviderTime.SetError(lbl_FromHour3, resources.GetString("lbl_FromHour3.Error"))
        ErrorProviderTime.SetIconAlignment(lbl_FromHour3, CType(resources.GetObject("lbl_FromHour3.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        ErrorProviderTime.SetIconPadding(lbl_FromHour3, CType(resources.GetObject("lbl_FromHour3.IconPadding"), Integer))
        lbl_FromHour3.Name = "lbl_FromHour3"
        'cmbRetGroupItem
        resources.ApplyResources(cmbRetGroupItem, "cmbRetGroupItem")
        cmbRetGroupItem.AllowDrop = True
        cmbRetGroupItem.BackColor = System.Drawing.Color.White
        cmbRetGroupItem.DisplayMember = """kkkkkkkkk"""
        ErrorProviderTime.SetError(cmbRetGroupItem, resources.GetString("cmbRetGroupItem.Error"))
        cmbRetGroupItem.FormattingEnabled = True
        ErrorProviderTime.SetIconAlignment(cmbRetGroupItem, CType(resources.GetObject("cmbRetGroupItem.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        ErrorProviderTime.SetIconPadding(cmbRetGroupItem, CType(resources.GetObject("cmbRetGroupItem.IconPadding"), Integer))
        cmbRetGroupItem.Name = "cmbRetGroupItem"
        'lbl_ToHour3
        resources.ApplyResources(lbl_ToHour3, "lbl_ToHour3")
        ErrorProviderTime.SetError(lbl_ToHour3, resources.GetString("lbl_ToHour3.Error"))
        ErrorProviderTime.SetIconAlignment(lbl_ToHour3, CType(resources.GetObject("lbl_ToHour3.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        ErrorProviderTime.SetIconPadding(lbl_ToHour3, CType(resources.GetObject("lbl_ToHour3.IconPadding"), Integer))
        lbl_ToHour3.Name = "lbl_ToHour3"
        'lbl_CatReturn
        resources.ApplyResources(lbl_CatReturn, "lbl_CatReturn")
        ErrorProviderTime.SetError(lbl_CatReturn, resources.GetString("lbl_CatReturn.Error"))
        ErrorProviderTime.SetIconAlignment(lbl_CatReturn, CType(resources.GetObject("lbl_CatReturn.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        ErrorProviderTime.SetIconPadding(lbl_CatReturn, CType(resources.GetObject("lbl_CatReturn.IconPadding"), Integer))
        lbl_CatReturn.Name = "lbl_CatReturn"
        'mtStartTimeReturnProduct
        resources.ApplyResources(mtStartTimeReturnProduct, "mtStartTimeReturnProduct")
        ErrorProviderTime.SetError(mtStartTimeReturnProduct, resources.GetString("mtStartTimeReturnProduct.Error"))
        ErrorProviderTime.SetIconAlignment(mtStartTimeReturnProduct, CType(resources.GetObject("mtStartTimeReturnProduct.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        ErrorProviderTime.SetIconPadding(mtStartTimeReturnProduct, CType(resources.GetObject("mtStartTimeReturnProduct.IconPadding"), Integer))
        mtStartTimeReturnProduct.Name = "mtStartTimeReturnProduct"
        'mtEndTimeReturnProduct
        resources.ApplyResources(mtEndTimeReturnProduct, "mtEndTimeReturnProduct")
        ErrorProviderTime.SetError(mtEndTimeReturnProduct, resources.GetString("mtEndTimeReturnProduct.Error"))
        ErrorProviderTime.SetIconAlignment(mtEndTimeReturnProduct, CType(resources.GetObject("mtEndTimeReturnProduct.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        ErrorProviderTime.SetIconPadding(mtEndTimeReturnProduct, CType(resources.GetObject("mtEndTimeReturnProduct.IconPadding"), Integer))
        mtEndTimeReturnProduct.Name = "mtEndTimeReturnProduct"
        'DatStartDateReturnProduct
        resources.ApplyResources(DatStartDateReturnProduct, "DatStartDateReturnProduct")
        ErrorProviderTime.SetError(DatStartDateReturnProduct, resources.GetString("DatStartDateReturnProduct.Error"))
        DatStartDateReturnProduct.Format = DateTimePickerFormat.[Short]
        ErrorProviderTime.SetIconAlignment(DatStartDateReturnProduct, CType(resources.GetObject("DatStartDateReturnProduct.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        ErrorProviderTime.SetIconPadding(DatStartDateReturnProduct, CType(resources.GetObject("DatStartDateReturnProduct.IconPadding"), Integer))
        DatStartDateReturnProduct.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        DatStartDateReturnProduct.MinDate = New Date(2012, 1, 1, 0, 0, 0, 0)
        DatStartDateReturnProduct.Name = "DatStartDateReturnProduct"
        'TabP_OldItems
        resources.ApplyResources(TabP_OldItems, "TabP_OldItems")
        TabP_OldItems.BackColor = System.Drawing.SystemColors.ButtonHighlight
        TabP_OldItems.Controls.Add(Me.cmbSupplier2)
        TabP_OldItems.Controls.Add(Me.lbl_OldSupplier)
        TabP_OldItems.Controls.Add(Me.gvProduct)
        TabP_OldItems.Controls.Add(Me.txtQuantity)
        TabP_OldItems.Controls.Add(Me.lbl_OldQty)
        TabP_OldItems.Controls.Add(Me.DateEnd1)
        TabP_OldItems.Controls.Add(Me.DateStart2)
        TabP_OldItems.Controls.Add(Me.lbl_OldFromDate)
        TabP_OldItems.Controls.Add(Me.lbl_OldToDate)
        TabP_OldItems.Name = "TabP_OldItems"
        'cmbSupplier2
        resources.ApplyResources(cmbSupplier2, "cmbSupplier2")
        cmbSupplier2.AllowDrop = True
        cmbSupplier2.BackColor = System.Drawing.Color.White
        cmbSupplier2.DisplayMember = """kkkkkkkkk"""
        ErrorProviderTime.SetError(cmbSupplier2, resources.GetString("cmbSupplier2.Error"))
        cmbSupplier2.FormattingEnabled = True
        ErrorProviderTime.SetIconAlignment(cmbSupplier2, CType(resources.GetObject("cmbSupplier2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        ErrorProviderTime.SetIconPadding(cmbSupplier2, CType(resources.GetObject("cmbSupplier2.IconPadding"), Integer))
        cmbSupplier2.Name = "cmbSupplier2"
        'lbl_OldSupplier
        resources.ApplyResources(lbl_OldSupplier, "lbl_OldSupplier")
        ErrorProviderTime.SetError(lbl_OldSupplier, resources.GetString("lbl_OldSupplier.Error"))
        ErrorProviderTime.SetIconAlignment(lbl_OldSupplier, CType(resources.GetObject("lbl_OldSupplier.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        ErrorProviderTime.SetIconPadding(lbl_OldSupplier, CType(resources.GetObject("lbl_OldSupplier.IconPadding"), Integer))
        lbl_OldSupplier.Name = "lbl_OldSupplier"
        'gvProduct
        resources.ApplyResources(gvProduct, "gvProduct")
        gvProduct.AllowUserToAddRows = False
        gvProduct.AllowUserToDeleteRows = False
        gvProduct.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        gvProduct.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        DataGridViewCellStyle1.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = DataGridViewTriState.[True]
        gvProduct.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        gvProduct.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        gvProduct.Columns.AddRange(New DataGridViewColumn() {Me.Col_PBarcode, Me.Col_PADesc, Me.Col_PCurrentQnty, Me.Col_Quantity})
        ErrorProviderTime.SetError(gvProduct, resources.GetString("gvProduct.Error"))
        ErrorProviderTime.SetIconAlignment(gvProduct, CType(resources.GetObject("gvProduct.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        ErrorProviderTime.SetIconPadding(gvProduct, CType(resources.GetObject("gvProduct.IconPadding"), Integer))
        gvProduct.Name = "gvProduct"
        gvProduct.ReadOnly = True
        gvProduct.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        'Col_PBarcode
        Me.Col_PBarcode.DataPropertyName = "P_Barcode"
        resources.ApplyResources(Me.Col_PBarcode, "Col_PBarcode")
        Me.Col_PBarcode.Name = "Col_PBarcode"
        Me.Col_PBarcode.ReadOnly = True
        'Col_PADesc
        Me.Col_PADesc.DataPropertyName = "P_ADesc"
        resources.ApplyResources(Me.Col_PADesc, "Col_PADesc")
        Me.Col_PADesc.Name = "Col_PADesc"
        Me.Col_PADesc.ReadOnly = True
        'Col_PCurrentQnty
        Me.Col_PCurrentQnty.DataPropertyName = "P_Current_Qnty"
        resources.ApplyResources(Me.Col_PCurrentQnty, "Col_PCurrentQnty")
        Me.Col_PCurrentQnty.Name = "Col_PCurrentQnty"
        Me.Col_PCurrentQnty.ReadOnly = True
        'Col_Quantity
        Me.Col_Quantity.DataPropertyName = "Quantity"
        resources.ApplyResources(Me.Col_Quantity, "Col_Quantity")
        Me.Col_Quantity.Name = "Col_Quantity"
        Me.Col_Quantity.ReadOnly = True
        'txtQuantity
        resources.ApplyResources(txtQuantity, "txtQuantity")
        ErrorProviderTime.SetError(txtQuantity, resources.GetString("txtQuantity.Error"))
        ErrorProviderTime.SetIconAlignment(txtQuantity, CType(resources.GetObject("txtQuantity.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        ErrorProviderTime.SetIconPadding(txtQuantity, CType(resources.GetObject("txtQuantity.IconPadding"), Integer))
        txtQuantity.Name = "txtQuantity"
        'lbl_OldQty
        resources.ApplyResources(lbl_OldQty, "lbl_OldQty")
        ErrorProviderTime.SetError(lbl_OldQty, resources.GetString("lbl_OldQty.Error"))
        ErrorProviderTime.SetIconAlignment(lbl_OldQty, CType(resources.GetObject("lbl_OldQty.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        ErrorProviderTime.SetIconPadding(lbl_OldQty, CType(resources.GetObject("lbl_OldQty.IconPadding"), Integer))
        lbl_OldQty.Name = "lbl_OldQty"
        'DateEnd1
        resources.ApplyResources(DateEnd1, "DateEnd1")
        ErrorProviderTime.SetError(DateEnd1, resources.GetString("DateEnd1.Error"))
        DateEnd1.Format = DateTimePickerFormat.[Short]
        ErrorProviderTime.SetIconAlignment(DateEnd1, CType(resources.GetObject("DateEnd1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        ErrorProviderTime.SetIconPadding(DateEnd1, CType(resources.GetObject("DateEnd1.IconPadding"), Integer))
        DateEnd1.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        DateEnd1.MinDate = New Date(2012, 1, 1, 0, 0, 0, 0)
        DateEnd1.Name = "DateEnd1"
        'DateStart2
        resources.ApplyResources(DateStart2, "DateStart2")
        ErrorProviderTime.SetError(DateStart2, resources.GetString("DateStart2.Error"))
        DateStart2.Format = DateTimePickerFormat.[Short]
        ErrorProviderTime.SetIconAlignment(DateStart2, CType(resources.GetObject("DateStart2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        ErrorProviderTime.SetIconPadding(DateStart2, CType(resources.GetObject("DateStart2.IconPadding"), Integer))
        DateStart2.Name = "DateStart2"
        'lbl_OldFromDate
        resources.ApplyResources(lbl_OldFromDate, "lbl_OldFromDate")
        ErrorProviderTime.SetError(lbl_OldFromDate, resources.GetString("lbl_OldFromDate.Error"))
        ErrorProviderTime.SetIconAlignment(lbl_OldFromDate, CType(resources.GetObject("lbl_OldFromDate.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        ErrorProviderTime.SetIconPadding(lbl_OldFromDate, CType(resources.GetObject("lbl_OldFromDate.IconPadding"), Integer))
        lbl_OldFromDate.Name = "lbl_OldFromDate"
        'lbl_OldToDate
        resources.ApplyResources(lbl_OldToDate, "lbl_OldToDate")
        ErrorProviderTime.SetError(lbl_OldToDate, resources.GetString("lbl_OldToDate.Error"))
        ErrorProviderTime.SetIconAlignment(lbl_OldToDate, CType(resources.GetObject("lbl_OldToDate.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        ErrorProviderTime.SetIconPadding(lbl_OldToDate, CType(resources.GetObject("lbl_OldToDate.IconPadding"), Integer))
        lbl_OldToDate.Name = "lbl_OldToDate"
        'TabP_RptSalesForSuppliers
        resources.ApplyResources(TabP_RptSalesForSuppliers, "TabP_RptSalesForSuppliers")
        TabP_RptSalesForSuppliers.BackColor = System.Drawing.SystemColors.ButtonHighlight
        TabP_RptSalesForSuppliers.Controls.Add(Me.ddl_SuplierSubCat)
        TabP_RptSalesForSuppliers.Controls.Add(Me.lbl_RepCategory)
        TabP_RptSalesForSuppliers.Controls.Add(Me.btn_RepPrintAllSuppliers)
        TabP_RptSalesForSuppliers.Controls.Add(Me.lbl_RepTotalInv)
        TabP_RptSalesForSuppliers.Controls.Add(Me.lblTotoal2)
        TabP_RptSalesForSuppliers.Controls.Add(Me.btn_Refrsh)
        TabP_RptSalesForSuppliers.Controls.Add(Me.lblValueCommission)
        TabP_RptSalesForSuppliers.Controls.Add(Me.lblCommission)
        TabP_RptSalesForSuppliers.Controls.Add(Me.lblTotoal)
        TabP_RptSalesForSuppliers.Controls.Add(Me.lbl_RepCommitionValue)
        TabP_RptSalesForSuppliers.Controls.Add(Me.lbl_RepCommitionPer)
        TabP_RptSalesForSuppliers.Controls.Add(Me.lbl_RepTotalSales)
        TabP_RptSalesForSuppliers.Controls.Add(Me.lbl_Salesman2)
        TabP_RptSalesForSuppliers.Controls.Add(Me.cmbSalesMan)
        TabP_RptSalesForSuppliers.Controls.Add(Me.GvMaster)
        TabP_RptSalesForSuppliers.Controls.Add(Me.GvSlave)
        TabP_RptSalesForSuppliers.Controls.Add(Me.lbl_RptSalesForSuppliers)
        TabP_RptSalesForSuppliers.Controls.Add(Me.lbl_RepOrderType)
        TabP_RptSalesForSuppliers.Controls.Add(Me.CmbOrderType)
        TabP_RptSalesForSuppliers.Controls.Add(Me.D1)
        TabP_RptSalesForSuppliers.Controls.Add(Me.lbl_RepFromDate)
        TabP_RptSalesForSuppliers.Controls.Add(Me.D2)
        TabP_RptSalesForSuppliers.Controls.Add(Me.T2)
        TabP_RptSalesForSuppliers.Controls.Add(Me.T1)
        TabP_RptSalesForSuppliers.Controls.Add(Me.lbl_RepToHour)
        TabP_RptSalesForSuppliers.Controls.Add(Me.lbl_RepFromHour)
        TabP_RptSalesForSuppliers.Controls.Add(Me.lbl_RepToDate)
        TabP_RptSalesForSuppliers.Name = "TabP_RptSalesForSuppliers"
        'ddl_SuplierSubCat
        resources.ApplyResources(ddl_SuplierSubCat, "ddl_SuplierSubCat")
        ddl_SuplierSubCat.AllowDrop = True
        ddl_SuplierSubCat.BackColor = System.Drawing.Color.White
        ddl_SuplierSubCat.Cursor = Cursors.Default
        ddl_SuplierSubCat.DisplayMember = """kkkkkkkkk"""
        ErrorProviderTime.SetError(ddl_SuplierSubCat, resources.GetString("ddl_SuplierSubCat.Error"))
        ddl_SuplierSubCat.FormattingEnabled = True
        ErrorProviderTime.SetIconAlignment(ddl_SuplierSubCat, CType(resources.GetObject("ddl_SuplierSubCat.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        ErrorProviderTime.SetIconPadding(ddl_SuplierSubCat, CType(resources.GetObject("ddl_SuplierSubCat.IconPadding"), Integer))
        ddl_SuplierSubCat.Name = "ddl_SuplierSubCat"
        'lbl_RepCategory
        resources.ApplyResources(lbl_RepCategory, "lbl_RepCategory")
        ErrorProviderTime.SetError(lbl_RepCategory, resources.GetString("lbl_RepCategory.Error"))
        ErrorProviderTime.SetIconAlignment(lbl_RepCategory, CType(resources.GetObject("lbl_RepCategory.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        ErrorProviderTime.SetIconPadding(lbl_RepCategory, CType(resources.GetObject("lbl_RepCategory.IconPadding"), Integer))
        lbl_RepCategory.Name = "lbl_RepCategory"
        'btn_RepPrintAllSuppliers
        resources.ApplyResources(btn_RepPrintAllSuppliers, "btn_RepPrintAllSuppliers")
        ErrorProviderTime.SetError(btn_RepPrintAllSuppliers, resources.GetString("btn_RepPrintAllSuppliers.Error"))
        ErrorProviderTime.SetIconAlignment(btn_RepPrintAllSuppliers, CType(resources.GetObject("btn_RepPrintAllSuppliers.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        ErrorProviderTime.SetIconPadding(btn_RepPrintAllSuppliers, CType(resources.GetObject("btn_RepPrintAllSuppliers.IconPadding"), Integer))
        btn_RepPrintAllSuppliers.Name = "btn_RepPrintAllSuppliers"
        btn_RepPrintAllSuppliers.UseVisualStyleBackColor = True
        'lbl_RepTotalInv
        resources.ApplyResources(lbl_RepTotalInv, "lbl_RepTotalInv")
        ErrorProviderTime.SetError(lbl_RepTotalInv, resources.GetString("lbl_RepTotalInv.Error"))
        ErrorProviderTime.SetIconAlignment(lbl_RepTotalInv, CType(resources.GetObject("lbl_RepTotalInv.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        ErrorProviderTime.SetIconPadding(lbl_RepTotalInv, CType(resources.GetObject("lbl_RepTotalInv.IconPadding"), Integer))
        lbl_RepTotalInv.Name = "lbl_RepTotalInv"
        'lblTotoal2
        resources.ApplyResources(lblTotoal2, "lblTotoal2")
        ErrorProviderTime.SetError(lblTotoal2, resources.GetString("lblTotoal2.Error"))
        ErrorProviderTime.SetIconAlignment(lblTotoal2, CType(resources.GetObject("lblTotoal2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        ErrorProviderTime.SetIconPadding(lblTotoal2, CType(resources.GetObject("lblTotoal2.IconPadding"), Integer))
        lblTotoal2.Name = "lblTotoal2"
        'btn_Refrsh
        resources.ApplyResources(btn_Refrsh, "btn_Refrsh")
        ErrorProviderTime.SetError(btn_Refrsh, resources.GetString("btn_Refrsh.Error"))
        ErrorProviderTime.SetIconAlignment(btn_Refrsh, CType(resources.GetObject("btn_Refrsh.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        ErrorProviderTime.SetIconPadding(btn_Refrsh, CType(resources.GetObject("btn_Refrsh.IconPadding"), Integer))
        btn_Refrsh.Name = "btn_Refrsh"
        btn_Refrsh.UseVisualStyleBackColor = True
        'lblValueCommission
        resources.ApplyResources(lblValueCommission, "lblValueCommission")
        ErrorProviderTime.SetError(lblValueCommission, resources.GetString("lblValueCommission.Error"))
        ErrorProviderTime.SetIconAlignment(lblValueCommission, CType(resources.GetObject("lblValueCommission.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        ErrorProviderTime.SetIconPadding(lblValueCommission, CType(resources.GetObject("lblValueCommission.IconPadding"), Integer))
        lblValueCommission.Name = "lblValueCommission"
        'lblCommission
        resources.ApplyResources(lblCommission, "lblCommission")
        ErrorProviderTime.SetError(lblCommission, resources.GetString("lblCommission.Error"))
        ErrorProviderTime.SetIconAlignment(lblCommission, CType(resources.GetObject("lblCommission.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        ErrorProviderTime.SetIconPadding(lblCommission, CType(resources.GetObject("lblCommission.IconPadding"), Integer))
        lblCommission.Name = "lblCommission"
        'lblTotoal
        resources.ApplyResources(lblTotoal, "lblTotoal")
        ErrorProviderTime.SetError(lblTotoal, resources.GetString("lblTotoal.Error"))
        ErrorProviderTime.SetIconAlignment(lblTotoal, CType(resources.GetObject("lblTotoal.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        ErrorProviderTime.SetIconPadding(lblTotoal, CType(resources.GetObject("lblTotoal.IconPadding"), Integer))
        lblTotoal.Name = "lblTotoal"
        'lbl_RepCommitionValue
        resources.ApplyResources(lbl_RepCommitionValue, "lbl_RepCommitionValue")
        ErrorProviderTime.SetError(lbl_RepCommitionValue, resources.GetString("lbl_RepCommitionValue.Error"))
        ErrorProviderTime.SetIconAlignment(lbl_RepCommitionValue, CType(resources.GetObject("lbl_RepCommitionValue.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        ErrorProviderTime.SetIconPadding(lbl_RepCommitionValue, CType(resources.GetObject("lbl_RepCommitionValue.IconPadding"), Integer))
        lbl_RepCommitionValue.Name = "lbl_RepCommitionValue"
        'lbl_RepCommitionPer
        resources.ApplyResources(lbl_RepCommitionPer, "lbl_RepCommitionPer")
        ErrorProviderTime.SetError(lbl_RepCommitionPer, resources.GetString("lbl_RepCommitionPer.Error"))
        ErrorProviderTime.SetIconAlignment(lbl_RepCommitionPer, CType(resources.GetObject("lbl_RepCommitionPer.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        ErrorProviderTime.SetIconPadding(lbl_RepCommitionPer, CType(resources.GetObject("lbl_RepCommitionPer.IconPadding"), Integer))
        lbl_RepCommitionPer.Name = "lbl_RepCommitionPer"
        'lbl_RepTotalSales
        resources.ApplyResources(lbl_RepTotalSales, "lbl_RepTotalSales")
        ErrorProviderTime.SetError(lbl_RepTotalSales, resources.GetString("lbl_RepTotalSales.Error"))
        ErrorProviderTime.SetIconAlignment(lbl_RepTotalSales, CType(resources.GetObject("lbl_RepTotalSales.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        ErrorProviderTime.SetIconPadding(lbl_RepTotalSales, CType(resources.GetObject("lbl_RepTotalSales.IconPadding"), Integer))
        lbl_RepTotalSales.Name = "lbl_RepTotalSales"
        'lbl_Salesman2
        resources.ApplyResources(lbl_Salesman2, "lbl_Salesman2")
        ErrorProviderTime.SetError(lbl_Salesman2, resources.GetString("lbl_Salesman2.Error"))
        ErrorProviderTime.SetIconAlignment(lbl_Salesman2, CType(resources.GetObject("lbl_Salesman2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        ErrorProviderTime.SetIconPadding(lbl_Salesman2, CType(resources.GetObject("lbl_Salesman2.IconPadding"), Integer))
        lbl_Salesman2.Name = "lbl_Salesman2"
        'cmbSalesMan
        resources.ApplyResources(cmbSalesMan, "cmbSalesMan")
        cmbSalesMan.DisplayMember = "1"
        ErrorProviderTime.SetError(cmbSalesMan, resources.GetString("cmbSalesMan.Error"))
        cmbSalesMan.FormattingEnabled = True
        ErrorProviderTime.SetIconAlignment(cmbSalesMan, CType(resources.GetObject("cmbSalesMan.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        ErrorProviderTime.SetIconPadding(cmbSalesMan, CType(resources.GetObject("cmbSalesMan.IconPadding"), Integer))
        cmbSalesMan.Items.AddRange(New Object() {resources.GetString("cmbSalesMan.Items"), resources.GetString("cmbSalesMan.Items1"), resources.GetString("cmbSalesMan.Items2"), resources.GetString("cmbSalesMan.Items3"), resources.GetString("cmbSalesMan.Items4"), resources.GetString("cmbSalesMan.Items5"), resources.GetString("cmbSalesMan.Items6"), resources.GetString("cmbSalesMan.Items7"), resources.GetString("cmbSalesMan.Items8")})
        cmbSalesMan.Name = "cmbSalesMan"
        cmbSalesMan.ValueMember = "1"
        'GvMaster
        resources.ApplyResources(GvMaster, "GvMaster")
        GvMaster.AllowUserToAddRows = False
        GvMaster.AllowUserToDeleteRows = False
        GvMaster.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        GvMaster.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        GvMaster.Columns.AddRange(New DataGridViewColumn() {Me.DataGridViewTextBoxColumn33, Me.DataGridViewTextBoxColumn34, Me.DataGridViewTextBoxColumn35, Me.DataGridViewTextBoxColumn36, Me.Col_SellDate11, Me.Col_SellTime11, Me.Col_InvoiceNo11, Me.Col_PaidValue11, Me.Col_CustName1, Me.Col_UserFullName})
        ErrorProviderTime.SetError(GvMaster, resources.GetString("GvMaster.Error"))
        ErrorProviderTime.SetIconAlignment(GvMaster, CType(resources.GetObject("GvMaster.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        ErrorProviderTime.SetIconPadding(GvMaster, CType(resources.GetObject("GvMaster.IconPadding"), Integer))
        GvMaster.Name = "GvMaster"
        GvMaster.ReadOnly = True
        DataGridViewCellStyle3.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = DataGridViewTriState.[True]
        GvMaster.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        DataGridViewCellStyle4.Alignment = DataGridViewContentAlignment.TopCenter
        GvMaster.RowsDefaultCellStyle = DataGridViewCellStyle4
        GvMaster.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        'DataGridViewTextBoxColumn33
        DataGridViewCellStyle5.Alignment = DataGridViewContentAlignment.TopCenter
        Me.DataGridViewTextBoxColumn33.DefaultCellStyle = DataGridViewCellStyle5
        resources.ApplyResources(Me.DataGridViewTextBoxColumn33, "DataGridViewTextBoxColumn33")
        Me.DataGridViewTextBoxColumn33.Name = "DataGridViewTextBoxColumn33"
        Me.DataGridViewTextBoxColumn33.ReadOnly = True
        'DataGridViewTextBoxColumn34
        Me.DataGridViewTextBoxColumn34.DataPropertyName = "payment_type_No"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn34, "DataGridViewTextBoxColumn34")
        Me.DataGridViewTextBoxColumn34.Name = "DataGridViewTextBoxColumn34"
        Me.DataGridViewTextBoxColumn34.ReadOnly = True
        'DataGridViewTextBoxColumn35
        Me.DataGridViewTextBoxColumn35.DataPropertyName = "CardType"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn35, "DataGridViewTextBoxColumn35")
        Me.DataGridViewTextBoxColumn35.Name = "DataGridViewTextBoxColumn35"
        Me.DataGridViewTextBoxColumn35.ReadOnly = True

        'DataGridViewTextBoxColumn36
        Me.DataGridViewTextBoxColumn36.DataPropertyName = "point_No"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn36, "DataGridViewTextBoxColumn36")
        Me.DataGridViewTextBoxColumn36.Name = "DataGridViewTextBoxColumn36"
        Me.DataGridViewTextBoxColumn36.ReadOnly = True
        'Col_SellDate11
        Me.Col_SellDate11.DataPropertyName = "Sell_Date"
        DataGridViewCellStyle6.Alignment = DataGridViewContentAlignment.TopCenter
        Me.Col_SellDate11.DefaultCellStyle = DataGridViewCellStyle6
        Me.Col_SellDate11.FillWeight = 111.3861!
        resources.ApplyResources(Me.Col_SellDate11, "Col_SellDate11")
        Me.Col_SellDate11.Name = "Col_SellDate11"
        Me.Col_SellDate11.ReadOnly = True
        'Col_SellTime11
        Me.Col_SellTime11.DataPropertyName = "Sell_Time"
        DataGridViewCellStyle7.Alignment = DataGridViewContentAlignment.TopCenter
        Me.Col_SellTime11.DefaultCellStyle = DataGridViewCellStyle7
        Me.Col_SellTime11.FillWeight = 101.641!
        resources.ApplyResources(Me.Col_SellTime11, "Col_SellTime11")
        Me.Col_SellTime11.Name = "Col_SellTime11"
        Me.Col_SellTime11.ReadOnly = True
        Me.Col_SellTime11.Resizable = DataGridViewTriState.[True]
        'Col_InvoiceNo11
        Me.Col_InvoiceNo11.DataPropertyName = "Invoice_No"
        DataGridViewCellStyle8.Alignment = DataGridViewContentAlignment.TopCenter
        Me.Col_InvoiceNo11.DefaultCellStyle = DataGridViewCellStyle8
        Me.Col_InvoiceNo11.FillWeight = 79.36502!
        resources.ApplyResources(Me.Col_InvoiceNo11, "Col_InvoiceNo11")
        Me.Col_InvoiceNo11.Name = "Col_InvoiceNo11"
        Me.Col_InvoiceNo11.ReadOnly = True
        'Col_PaidValue11
        Me.Col_PaidValue11.DataPropertyName = "Paid_Value"
        DataGridViewCellStyle9.Alignment = DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle9.Format = "N3"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.Col_PaidValue11.DefaultCellStyle = DataGridViewCellStyle9
        Me.Col_PaidValue11.FillWeight = 74.45628!
        resources.ApplyResources(Me.Col_PaidValue11, "Col_PaidValue11")
        Me.Col_PaidValue11.Name = "Col_PaidValue11"
        Me.Col_PaidValue11.ReadOnly = True
        Me.Col_PaidValue11.Resizable = DataGridViewTriState.[True]
        'Col_CustName1
        Me.Col_CustName1.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Me.Col_CustName1.DataPropertyName = "Cust_Name"
        Me.Col_CustName1.FillWeight = 126.8869!
        resources.ApplyResources(Me.Col_CustName1, "Col_CustName1")
        Me.Col_CustName1.Name = "Col_CustName1"
        Me.Col_CustName1.ReadOnly = True
        Me.Col_CustName1.Resizable = DataGridViewTriState.[False]
        'Col_UserFullName
        Me.Col_UserFullName.DataPropertyName = "User_Full_Name"
        Me.Col_UserFullName.FillWeight = 106.2647!
        resources.ApplyResources(Me.Col_UserFullName, "Col_UserFullName")
        Me.Col_UserFullName.Name = "Col_UserFullName"
        Me.Col_UserFullName.ReadOnly = True
        'GvSlave
        resources.ApplyResources(GvSlave, "GvSlave")
        GvSlave.AllowUserToAddRows = False
        GvSlave.AllowUserToDeleteRows = False
        GvSlave.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        GvSlave.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        GvSlave.Columns.AddRange(New DataGridViewColumn() {Me.DataGridViewTextBoxColumn43, Me.DataGridViewTextBoxColumn44, Me.DataGridViewTextBoxColumn45, Me.DataGridViewTextBoxColumn46, Me.DataGridViewTextBoxColumn47, Me.DataGridViewTextBoxColumn48, Me.Col_ItemBarcode, Me.Col_PtoductsDesc, Me.Col_ItemCost, Me.Col_DiscountPer11, Me.DataGridViewTextBoxColumn53, Me.Col_ItemPrice, Me.Col_SuppQty, Me.DataGridViewTextBoxColumn56, Me.DataGridViewTextBoxColumn57, Me.DataGridViewTextBoxColumn58, Me.DataGridViewTextBoxColumn59, Me.DataGridViewTextBoxColumn60, Me.DataGridViewTextBoxColumn61, Me.DataGridViewTextBoxColumn62, Me.DataGridViewTextBoxColumn63, Me.DataGridViewTextBoxColumn64, Me.DataGridViewTextBoxColumn65, Me.DataGridViewTextBoxColumn66, Me.DataGridViewTextBoxColumn67, Me.DataGridViewTextBoxColumn68, Me.DataGridViewTextBoxColumn69, Me.DataGridViewTextBoxColumn70, Me.DataGridViewTextBoxColumn71, Me.DataGridViewTextBoxColumn72, Me.DataGridViewTextBoxColumn73, Me.DataGridViewTextBoxColumn74, Me.DataGridViewTextBoxColumn75, Me.DataGridViewTextBoxColumn76, Me.DataGridViewTextBoxColumn77, Me.DataGridViewTextBoxColumn78, Me.DataGridViewTextBoxColumn79, Me.DataGridViewTextBoxColumn80, Me.DataGridViewTextBoxColumn81, Me.DataGridViewTextBoxColumn82, Me.Col_SuppTotalPrice, Me.Col_Profit})
        ErrorProviderTime.SetError(GvSlave, resources.GetString("GvSlave.Error"))
        ErrorProviderTime.SetIconAlignment(GvSlave, CType(resources.GetObject("GvSlave.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        ErrorProviderTime.SetIconPadding(GvSlave, CType(resources.GetObject("GvSlave.IconPadding"), Integer))
        GvSlave.Name = "GvSlave"
        GvSlave.ReadOnly = True
        DataGridViewCellStyle10.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = DataGridViewTriState.[True]
        GvSlave.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        DataGridViewCellStyle11.Alignment = DataGridViewContentAlignment.TopCenter
        GvSlave.RowsDefaultCellStyle = DataGridViewCellStyle11
        GvSlave.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        'DataGridViewTextBoxColumn43
        Me.DataGridViewTextBoxColumn43.DataPropertyName = "Invoice_No"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn43, "DataGridViewTextBoxColumn43")
        Me.DataGridViewTextBoxColumn43.Name = "DataGridViewTextBoxColumn43"
        Me.DataGridViewTextBoxColumn43.ReadOnly = True
        Me.DataGridViewTextBoxColumn43.Resizable = DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn43.SortMode = DataGridViewColumnSortMode.NotSortable
        'DataGridViewTextBoxColumn44
        Me.DataGridViewTextBoxColumn44.DataPropertyName = "Sell_Date"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn44, "DataGridViewTextBoxColumn44")
        Me.DataGridViewTextBoxColumn44.Name = "DataGridViewTextBoxColumn44"
        Me.DataGridViewTextBoxColumn44.ReadOnly = True
        'DataGridViewTextBoxColumn45
        Me.DataGridViewTextBoxColumn45.DataPropertyName = "Sell_Time"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn45, "DataGridViewTextBoxColumn45")
        Me.DataGridViewTextBoxColumn45.Name = "DataGridViewTextBoxColumn45"
        Me.DataGridViewTextBoxColumn45.ReadOnly = True
        'DataGridViewTextBoxColumn46
        Me.DataGridViewTextBoxColumn46.DataPropertyName = "User_Full_Name"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn46, "DataGridViewTextBoxColumn46")
        Me.DataGridViewTextBoxColumn46.Name = "DataGridViewTextBoxColumn46"
        Me.DataGridViewTextBoxColumn46.ReadOnly = True
        'DataGridViewTextBoxColumn47
        Me.DataGridViewTextBoxColumn47.DataPropertyName = "Cust_Name"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn47, "DataGridViewTextBoxColumn47")
        Me.DataGridViewTextBoxColumn47.Name = "DataGridViewTextBoxColumn47"
        Me.DataGridViewTextBoxColumn47.ReadOnly = True
        'DataGridViewTextBoxColumn48
        Me.DataGridViewTextBoxColumn48.DataPropertyName = "Paid_Value"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn48, "DataGridViewTextBoxColumn48")
        Me.DataGridViewTextBoxColumn48.Name = "DataGridViewTextBoxColumn48"
        Me.DataGridViewTextBoxColumn48.ReadOnly = True
        'Col_ItemBarcode
        Me.Col_ItemBarcode.DataPropertyName = "Item_Barcode"
        Me.Col_ItemBarcode.FillWeight = 112.9518!
        resources.ApplyResources(Me.Col_ItemBarcode, "Col_ItemBarcode")
        Me.Col_ItemBarcode.Name = "Col_ItemBarcode"
        Me.Col_ItemBarcode.ReadOnly = True
        'Col_PtoductsDesc
        Me.Col_PtoductsDesc.DataPropertyName = "Ptoducts_Desc"
        Me.Col_PtoductsDesc.FillWeight = 214.5553!
        resources.ApplyResources(Me.Col_PtoductsDesc, "Col_PtoductsDesc")
        Me.Col_PtoductsDesc.Name = "Col_PtoductsDesc"
        Me.Col_PtoductsDesc.ReadOnly = True
        Me.Col_PtoductsDesc.Resizable = DataGridViewTriState.[False]
        Me.Col_PtoductsDesc.SortMode = DataGridViewColumnSortMode.NotSortable
        'Col_ItemCost
        Me.Col_ItemCost.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        Me.Col_ItemCost.DataPropertyName = "Item_Cost"
        DataGridViewCellStyle12.Format = "N3"
        DataGridViewCellStyle12.NullValue = Nothing
        Me.Col_ItemCost.DefaultCellStyle = DataGridViewCellStyle12
        resources.ApplyResources(Me.Col_ItemCost, "Col_ItemCost")
        Me.Col_ItemCost.Name = "Col_ItemCost"
        Me.Col_ItemCost.ReadOnly = True
        Me.Col_ItemCost.Resizable = DataGridViewTriState.[False]
        Me.Col_ItemCost.SortMode = DataGridViewColumnSortMode.NotSortable
        'Col_DiscountPer11
        Me.Col_DiscountPer11.DataPropertyName = "Discount_Per"
        DataGridViewCellStyle13.Format = "N3"
        DataGridViewCellStyle13.NullValue = Nothing
        Me.Col_DiscountPer11.DefaultCellStyle = DataGridViewCellStyle13
        Me.Col_DiscountPer11.FillWeight = 52.43392!
        resources.ApplyResources(Me.Col_DiscountPer11, "Col_DiscountPer11")
        Me.Col_DiscountPer11.Name = "Col_DiscountPer11"
        Me.Col_DiscountPer11.ReadOnly = True
        'DataGridViewTextBoxColumn53
        Me.DataGridViewTextBoxColumn53.DataPropertyName = "Tax_Per"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn53, "DataGridViewTextBoxColumn53")
        Me.DataGridViewTextBoxColumn53.Name = "DataGridViewTextBoxColumn53"
        Me.DataGridViewTextBoxColumn53.ReadOnly = True
        'Col_ItemPrice
        Me.Col_ItemPrice.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        Me.Col_ItemPrice.DataPropertyName = "Price"
        DataGridViewCellStyle14.Format = "N3"
        DataGridViewCellStyle14.NullValue = Nothing
        Me.Col_ItemPrice.DefaultCellStyle = DataGridViewCellStyle14
        resources.ApplyResources(Me.Col_ItemPrice, "Col_ItemPrice")
        Me.Col_ItemPrice.Name = "Col_ItemPrice"
        Me.Col_ItemPrice.ReadOnly = True
        Me.Col_ItemPrice.SortMode = DataGridViewColumnSortMode.NotSortable
        'Col_SuppQty
        Me.Col_SuppQty.DataPropertyName = "Qty"
        Me.Col_SuppQty.FillWeight = 57.76528!
        resources.ApplyResources(Me.Col_SuppQty, "Col_SuppQty")
        Me.Col_SuppQty.Name = "Col_SuppQty"
        Me.Col_SuppQty.ReadOnly = True
        Me.Col_SuppQty.Resizable = DataGridViewTriState.[False]
        Me.Col_SuppQty.SortMode = DataGridViewColumnSortMode.NotSortable
        'DataGridViewTextBoxColumn56
        Me.DataGridViewTextBoxColumn56.DataPropertyName = "IndexRow"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn56, "DataGridViewTextBoxColumn56")
        Me.DataGridViewTextBoxColumn56.Name = "DataGridViewTextBoxColumn56"
        Me.DataGridViewTextBoxColumn56.ReadOnly = True
        Me.DataGridViewTextBoxColumn56.Resizable = DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn56.SortMode = DataGridViewColumnSortMode.NotSortable
        'DataGridViewTextBoxColumn57
        Me.DataGridViewTextBoxColumn57.DataPropertyName = "Cust_Phone"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn57, "DataGridViewTextBoxColumn57")
        Me.DataGridViewTextBoxColumn57.Name = "DataGridViewTextBoxColumn57"
        Me.DataGridViewTextBoxColumn57.ReadOnly = True
        'DataGridViewTextBoxColumn58
        Me.DataGridViewTextBoxColumn58.DataPropertyName = "Cust_Address"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn58, "DataGridViewTextBoxColumn58")
        Me.DataGridViewTextBoxColumn58.Name = "DataGridViewTextBoxColumn58"
        Me.DataGridViewTextBoxColumn58.ReadOnly = True
        'DataGridViewTextBoxColumn59
        Me.DataGridViewTextBoxColumn59.DataPropertyName = "Order_Type_No"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn59, "DataGridViewTextBoxColumn59")
        Me.DataGridViewTextBoxColumn59.Name = "DataGridViewTextBoxColumn59"
        Me.DataGridViewTextBoxColumn59.ReadOnly = True
        'DataGridViewTextBoxColumn60
        Me.DataGridViewTextBoxColumn60.DataPropertyName = "Print_copy"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn60, "DataGridViewTextBoxColumn60")
        Me.DataGridViewTextBoxColumn60.Name = "DataGridViewTextBoxColumn60"
        Me.DataGridViewTextBoxColumn60.ReadOnly = True

        Me.DataGridViewTextBoxColumn61.DataPropertyName = "Comp_AName"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn61, "DataGridViewTextBoxColumn61")
        Me.DataGridViewTextBoxColumn61.Name = "DataGridViewTextBoxColumn61"
        Me.DataGridViewTextBoxColumn61.ReadOnly = True

        Me.DataGridViewTextBoxColumn62.DataPropertyName = "Comp_EName"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn62, "DataGridViewTextBoxColumn62")
        Me.DataGridViewTextBoxColumn62.Name = "DataGridViewTextBoxColumn62"
        Me.DataGridViewTextBoxColumn62.ReadOnly = True

        Me.DataGridViewTextBoxColumn63.DataPropertyName = "Comp_ShortName"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn63, "DataGridViewTextBoxColumn63")
        Me.DataGridViewTextBoxColumn63.Name = "DataGridViewTextBoxColumn63"
        Me.DataGridViewTextBoxColumn63.ReadOnly = True

        Me.DataGridViewTextBoxColumn64.DataPropertyName = "Comp_Address"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn64, "DataGridViewTextBoxColumn64")
        Me.DataGridViewTextBoxColumn64.Name = "DataGridViewTextBoxColumn64"
        Me.DataGridViewTextBoxColumn64.ReadOnly = True

        Me.DataGridViewTextBoxColumn65.DataPropertyName = "Comp_Phone"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn65, "DataGridViewTextBoxColumn65")
        Me.DataGridViewTextBoxColumn65.Name = "DataGridViewTextBoxColumn65"
        Me.DataGridViewTextBoxColumn65.ReadOnly = True

        Me.DataGridViewTextBoxColumn66.DataPropertyName = "Comp_Fax"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn66, "DataGridViewTextBoxColumn66")
        Me.DataGridViewTextBoxColumn66.Name = "DataGridViewTextBoxColumn66"
        Me.DataGridViewTextBoxColumn66.ReadOnly = True

        Me.DataGridViewTextBoxColumn67.DataPropertyName = "Comp_Email"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn67, "DataGridViewTextBoxColumn67")
    End Sub

End Class
