Partial Class frm_salesreportmaker
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_salesreportmaker))
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim ChartArea16 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend16 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series16 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea17 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend17 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series17 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea18 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend18 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series18 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea19 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend19 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series19 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle28.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle28.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Gv_SalesHorsPredicted.RowHeadersDefaultCellStyle = DataGridViewCellStyle28
        Me.Gv_SalesHorsPredicted.RowHeadersVisible = False
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Gv_SalesHorsPredicted.RowsDefaultCellStyle = DataGridViewCellStyle29
        Me.Gv_SalesHorsPredicted.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Date"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn2, "DataGridViewTextBoxColumn2")
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Sum_Qty"
        DataGridViewCellStyle30.Format = "N2"
        DataGridViewCellStyle30.NullValue = Nothing
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle30
        resources.ApplyResources(Me.DataGridViewTextBoxColumn3, "DataGridViewTextBoxColumn3")
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "unit_price"
        DataGridViewCellStyle31.Format = "N2"
        DataGridViewCellStyle31.NullValue = Nothing
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle31
        resources.ApplyResources(Me.DataGridViewTextBoxColumn4, "DataGridViewTextBoxColumn4")
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Description"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn5, "DataGridViewTextBoxColumn5")
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "Barcode"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn6, "DataGridViewTextBoxColumn6")
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "Item_code"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn7, "DataGridViewTextBoxColumn7")
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        resources.ApplyResources(Me.Chart4, "Chart4")
        ChartArea16.Name = "ChartArea1"
        Me.Chart4.ChartAreas.Add(ChartArea16)
        Me.ErrorProviderTime.SetError(Me.Chart4, resources.GetString("Chart4.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Chart4, CType(resources.GetObject("Chart4.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Chart4, CType(resources.GetObject("Chart4.IconPadding"), Integer))
        Legend16.Name = "Legend1"
        Me.Chart4.Legends.Add(Legend16)
        Me.Chart4.Name = "Chart4"
        Series16.ChartArea = "ChartArea1"
        Series16.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series16.Legend = "Legend1"
        Series16.Name = "Series1"
        Me.Chart4.Series.Add(Series16)
        resources.ApplyResources(Me.Chart3, "Chart3")
        ChartArea17.AxisX.Interval = 1.0R
        ChartArea17.AxisX.IsLabelAutoFit = False
        ChartArea17.Name = "ChartArea1"
        Me.Chart3.ChartAreas.Add(ChartArea17)
        Me.ErrorProviderTime.SetError(Me.Chart3, resources.GetString("Chart3.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Chart3, CType(resources.GetObject("Chart3.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Chart3, CType(resources.GetObject("Chart3.IconPadding"), Integer))
        Legend17.Name = "Legend1"
        Me.Chart3.Legends.Add(Legend17)
        Me.Chart3.Name = "Chart3"
        Series17.ChartArea = "ChartArea1"
        Series17.Legend = "Legend1"
        Series17.Name = "Month predicted"
        Me.Chart3.Series.Add(Series17)
        resources.ApplyResources(Me.lbl_BarcodeProduct, "lbl_BarcodeProduct")
        Me.ErrorProviderTime.SetError(Me.lbl_BarcodeProduct, resources.GetString("lbl_BarcodeProduct.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_BarcodeProduct, CType(resources.GetObject("lbl_BarcodeProduct.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_BarcodeProduct, CType(resources.GetObject("lbl_BarcodeProduct.IconPadding"), Integer))
        Me.lbl_BarcodeProduct.Name = "lbl_BarcodeProduct"
        resources.ApplyResources(Me.TxtProducts, "TxtProducts")
        Me.ErrorProviderTime.SetError(Me.TxtProducts, resources.GetString("TxtProducts.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.TxtProducts, CType(resources.GetObject("TxtProducts.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.TxtProducts, CType(resources.GetObject("TxtProducts.IconPadding"), Integer))
        Me.TxtProducts.Name = "TxtProducts"
        resources.ApplyResources(Me.Btn_DayPreChart, "Btn_DayPreChart")
        Me.ErrorProviderTime.SetError(Me.Btn_DayPreChart, resources.GetString("Btn_DayPreChart.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Btn_DayPreChart, CType(resources.GetObject("Btn_DayPreChart.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Btn_DayPreChart, CType(resources.GetObject("Btn_DayPreChart.IconPadding"), Integer))
        Me.Btn_DayPreChart.Name = "Btn_DayPreChart"
        Me.Btn_DayPreChart.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Btn_ImportByDay, "Btn_ImportByDay")
        Me.ErrorProviderTime.SetError(Me.Btn_ImportByDay, resources.GetString("Btn_ImportByDay.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Btn_ImportByDay, CType(resources.GetObject("Btn_ImportByDay.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Btn_ImportByDay, CType(resources.GetObject("Btn_ImportByDay.IconPadding"), Integer))
        Me.Btn_ImportByDay.Name = "Btn_ImportByDay"
        Me.Btn_ImportByDay.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Btn_MonthPreChart, "Btn_MonthPreChart")
        Me.ErrorProviderTime.SetError(Me.Btn_MonthPreChart, resources.GetString("Btn_MonthPreChart.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Btn_MonthPreChart, CType(resources.GetObject("Btn_MonthPreChart.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Btn_MonthPreChart, CType(resources.GetObject("Btn_MonthPreChart.IconPadding"), Integer))
        Me.Btn_MonthPreChart.Name = "Btn_MonthPreChart"
        Me.Btn_MonthPreChart.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Btn_ImportByDate, "Btn_ImportByDate")
        Me.ErrorProviderTime.SetError(Me.Btn_ImportByDate, resources.GetString("Btn_ImportByDate.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Btn_ImportByDate, CType(resources.GetObject("Btn_ImportByDate.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Btn_ImportByDate, CType(resources.GetObject("Btn_ImportByDate.IconPadding"), Integer))
        Me.Btn_ImportByDate.Name = "Btn_ImportByDate"
        Me.Btn_ImportByDate.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Chart2, "Chart2")
        ChartArea18.AxisX.Interval = 1.0R
        ChartArea18.AxisX.IsLabelAutoFit = False
        ChartArea18.AxisX.LabelStyle.Angle = -90
        ChartArea18.AxisX.Title = "Hours"
        ChartArea18.AxisY.Title = "Sales Quantity"
        ChartArea18.Name = "ChartArea1"
        Me.Chart2.ChartAreas.Add(ChartArea18)
        Me.ErrorProviderTime.SetError(Me.Chart2, resources.GetString("Chart2.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Chart2, CType(resources.GetObject("Chart2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Chart2, CType(resources.GetObject("Chart2.IconPadding"), Integer))
        Legend18.Name = "Legend1"
        Me.Chart2.Legends.Add(Legend18)
        Me.Chart2.Name = "Chart2"
        Series18.ChartArea = "ChartArea1"
        Series18.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series18.Legend = "Legend1"
        Series18.Name = "Day sales"
        Me.Chart2.Series.Add(Series18)
        resources.ApplyResources(Me.Chart1, "Chart1")
        ChartArea19.AxisX.Interval = 1.0R
        ChartArea19.AxisX.IsLabelAutoFit = False
        ChartArea19.AxisX.LabelStyle.Angle = -90
        ChartArea19.AxisX.Title = "Day"
        ChartArea19.AxisY.Title = "Sales Quantity"
        ChartArea19.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea19)
        Me.ErrorProviderTime.SetError(Me.Chart1, resources.GetString("Chart1.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Chart1, CType(resources.GetObject("Chart1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Chart1, CType(resources.GetObject("Chart1.IconPadding"), Integer))
        Legend19.Name = "Legend1"
        Me.Chart1.Legends.Add(Legend19)
        Me.Chart1.Name = "Chart1"
        Series19.ChartArea = "ChartArea1"
        Series19.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series19.Legend = "Legend1"
        Series19.Name = "Month sales"
        Series19.YValuesPerPoint = 2
        Me.Chart1.Series.Add(Series19)
        Me.Chart1.TabStop = False
        resources.ApplyResources(Me.Btn_DayChart, "Btn_DayChart")
        Me.ErrorProviderTime.SetError(Me.Btn_DayChart, resources.GetString("Btn_DayChart.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Btn_DayChart, CType(resources.GetObject("Btn_DayChart.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Btn_DayChart, CType(resources.GetObject("Btn_DayChart.IconPadding"), Integer))
        Me.Btn_DayChart.Name = "Btn_DayChart"
        Me.Btn_DayChart.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.btn_SalesAccordingDay, "btn_SalesAccordingDay")
        Me.ErrorProviderTime.SetError(Me.btn_SalesAccordingDay, resources.GetString("btn_SalesAccordingDay.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btn_SalesAccordingDay, CType(resources.GetObject("btn_SalesAccordingDay.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btn_SalesAccordingDay, CType(resources.GetObject("btn_SalesAccordingDay.IconPadding"), Integer))
        Me.btn_SalesAccordingDay.Name = "btn_SalesAccordingDay"
        Me.btn_SalesAccordingDay.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Btn_MonthChart, "Btn_MonthChart")
        Me.ErrorProviderTime.SetError(Me.Btn_MonthChart, resources.GetString("Btn_MonthChart.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Btn_MonthChart, CType(resources.GetObject("Btn_MonthChart.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Btn_MonthChart, CType(resources.GetObject("Btn_MonthChart.IconPadding"), Integer))
        Me.Btn_MonthChart.Name = "Btn_MonthChart"
        Me.Btn_MonthChart.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Btn_ExportByDate, "Btn_ExportByDate")
        Me.ErrorProviderTime.SetError(Me.Btn_ExportByDate, resources.GetString("Btn_ExportByDate.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Btn_ExportByDate, CType(resources.GetObject("Btn_ExportByDate.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Btn_ExportByDate, CType(resources.GetObject("Btn_ExportByDate.IconPadding"), Integer))
        Me.Btn_ExportByDate.Name = "Btn_ExportByDate"
        Me.Btn_ExportByDate.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.btn_SalesAccordingDate, "btn_SalesAccordingDate")
        Me.ErrorProviderTime.SetError(Me.btn_SalesAccordingDate, resources.GetString("btn_SalesAccordingDate.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btn_SalesAccordingDate, CType(resources.GetObject("btn_SalesAccordingDate.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btn_SalesAccordingDate, CType(resources.GetObject("btn_SalesAccordingDate.IconPadding"), Integer))
        Me.btn_SalesAccordingDate.Name = "btn_SalesAccordingDate"
        Me.btn_SalesAccordingDate.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Btn_ExoprtSalesToExcel, "Btn_ExoprtSalesToExcel")
        Me.ErrorProviderTime.SetError(Me.Btn_ExoprtSalesToExcel, resources.GetString("Btn_ExoprtSalesToExcel.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Btn_ExoprtSalesToExcel, CType(resources.GetObject("Btn_ExoprtSalesToExcel.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Btn_ExoprtSalesToExcel, CType(resources.GetObject("Btn_ExoprtSalesToExcel.IconPadding"), Integer))
        Me.Btn_ExoprtSalesToExcel.Name = "Btn_ExoprtSalesToExcel"
        Me.Btn_ExoprtSalesToExcel.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.btn_SalesProducts, "btn_SalesProducts")
        Me.ErrorProviderTime.SetError(Me.btn_SalesProducts, resources.GetString("btn_SalesProducts.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.btn_SalesProducts, CType(resources.GetObject("btn_SalesProducts.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.btn_SalesProducts, CType(resources.GetObject("btn_SalesProducts.IconPadding"), Integer))
        Me.btn_SalesProducts.Name = "btn_SalesProducts"
        Me.btn_SalesProducts.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Gv_SalesByDate, "Gv_SalesByDate")
        Me.Gv_SalesByDate.AllowUserToAddRows = False
        Me.Gv_SalesByDate.AllowUserToDeleteRows = False
        Me.Gv_SalesByDate.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Gv_SalesByDate.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Gv_SalesByDate.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_transdate2, Me.Col_SumQuantity3, Me.Col_itemdescription23, Me.Col_Barcode2, Me.Col_itemcode1, Me.Col_unitprice2})
        Me.Gv_SalesByDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorProviderTime.SetError(Me.Gv_SalesByDate, resources.GetString("Gv_SalesByDate.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Gv_SalesByDate, CType(resources.GetObject("Gv_SalesByDate.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Gv_SalesByDate, CType(resources.GetObject("Gv_SalesByDate.IconPadding"), Integer))
        Me.Gv_SalesByDate.Name = "Gv_SalesByDate"
        Me.Gv_SalesByDate.ReadOnly = True
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle32.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle32.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Gv_SalesByDate.RowHeadersDefaultCellStyle = DataGridViewCellStyle32
        Me.Gv_SalesByDate.RowHeadersVisible = False
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Gv_SalesByDate.RowsDefaultCellStyle = DataGridViewCellStyle33
        Me.Gv_SalesByDate.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Col_transdate2.DataPropertyName = "Date"
        resources.ApplyResources(Me.Col_transdate2, "Col_transdate2")
        Me.Col_transdate2.Name = "Col_transdate2"
        Me.Col_transdate2.ReadOnly = True
        Me.Col_SumQuantity3.DataPropertyName = "Sum_Qty"
        DataGridViewCellStyle34.Format = "N2"
        DataGridViewCellStyle34.NullValue = Nothing
        Me.Col_SumQuantity3.DefaultCellStyle = DataGridViewCellStyle34
        resources.ApplyResources(Me.Col_SumQuantity3, "Col_SumQuantity3")
        Me.Col_SumQuantity3.Name = "Col_SumQuantity3"
        Me.Col_SumQuantity3.ReadOnly = True
        Me.Col_itemdescription23.DataPropertyName = "Description"
        resources.ApplyResources(Me.Col_itemdescription23, "Col_itemdescription23")
        Me.Col_itemdescription23.Name = "Col_itemdescription23"
        Me.Col_itemdescription23.ReadOnly = True
        Me.Col_Barcode2.DataPropertyName = "Barcode"
        resources.ApplyResources(Me.Col_Barcode2, "Col_Barcode2")
        Me.Col_Barcode2.Name = "Col_Barcode2"
        Me.Col_Barcode2.ReadOnly = True
        Me.Col_itemcode1.DataPropertyName = "Item_code"
        resources.ApplyResources(Me.Col_itemcode1, "Col_itemcode1")
        Me.Col_itemcode1.Name = "Col_itemcode1"
        Me.Col_itemcode1.ReadOnly = True
        Me.Col_unitprice2.DataPropertyName = "unit_price"
        DataGridViewCellStyle35.Format = "N2"
        DataGridViewCellStyle35.NullValue = Nothing
        Me.Col_unitprice2.DefaultCellStyle = DataGridViewCellStyle35
        resources.ApplyResources(Me.Col_unitprice2, "Col_unitprice2")
        Me.Col_unitprice2.Name = "Col_unitprice2"
        Me.Col_unitprice2.ReadOnly = True
        resources.ApplyResources(Me.Gv_Sales, "Gv_Sales")
        Me.Gv_Sales.AllowUserToAddRows = False
        Me.Gv_Sales.AllowUserToDeleteRows = False
        Me.Gv_Sales.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Gv_Sales.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Gv_Sales.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_BarcodeSales, Me.Col_OutletID, Me.Col_itemcode, Me.Col_SumQuantity, Me.Col_itemDescription, Me.Col_BranchId})
        Me.Gv_Sales.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorProviderTime.SetError(Me.Gv_Sales, resources.GetString("Gv_Sales.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Gv_Sales, CType(resources.GetObject("Gv_Sales.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Gv_Sales, CType(resources.GetObject("Gv_Sales.IconPadding"), Integer))
        Me.Gv_Sales.Name = "Gv_Sales"
        Me.Gv_Sales.ReadOnly = True
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle36.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle36.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle36.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle36.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle36.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle36.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Gv_Sales.RowHeadersDefaultCellStyle = DataGridViewCellStyle36
        Me.Gv_Sales.RowHeadersVisible = False
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Gv_Sales.RowsDefaultCellStyle = DataGridViewCellStyle37
        Me.Gv_Sales.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Col_BarcodeSales.DataPropertyName = "Barcode"
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Col_BarcodeSales.DefaultCellStyle = DataGridViewCellStyle38
        resources.ApplyResources(Me.Col_BarcodeSales, "Col_BarcodeSales")
        Me.Col_BarcodeSales.Name = "Col_BarcodeSales"
        Me.Col_BarcodeSales.ReadOnly = True
        Me.Col_OutletID.DataPropertyName = "Outlet_ID"
        resources.ApplyResources(Me.Col_OutletID, "Col_OutletID")
        Me.Col_OutletID.Name = "Col_OutletID"
        Me.Col_OutletID.ReadOnly = True
        Me.Col_itemcode.DataPropertyName = "item_code"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Col_itemcode.DefaultCellStyle = DataGridViewCellStyle39
        resources.ApplyResources(Me.Col_itemcode, "Col_itemcode")
        Me.Col_itemcode.Name = "Col_itemcode"
        Me.Col_itemcode.ReadOnly = True
        Me.Col_SumQuantity.DataPropertyName = "SumQuantity"
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle40.Format = "N2"
        DataGridViewCellStyle40.NullValue = Nothing
        Me.Col_SumQuantity.DefaultCellStyle = DataGridViewCellStyle40
        Me.Col_SumQuantity.FillWeight = 60.0!
        resources.ApplyResources(Me.Col_SumQuantity, "Col_SumQuantity")
        Me.Col_SumQuantity.Name = "Col_SumQuantity"
        Me.Col_SumQuantity.ReadOnly = True
        Me.Col_itemDescription.DataPropertyName = "item_description"
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Col_itemDescription.DefaultCellStyle = DataGridViewCellStyle41
        resources.ApplyResources(Me.Col_itemDescription, "Col_itemDescription")
        Me.Col_itemDescription.Name = "Col_itemDescription"
        Me.Col_itemDescription.ReadOnly = True
        Me.Col_BranchId.DataPropertyName = "branch_id"
        resources.ApplyResources(Me.Col_BranchId, "Col_BranchId")
        Me.Col_BranchId.Name = "Col_BranchId"
        Me.Col_BranchId.ReadOnly = True
        resources.ApplyResources(Me.Gv_SalesHors, "Gv_SalesHors")
        Me.Gv_SalesHors.AllowUserToAddRows = False
        Me.Gv_SalesHors.AllowUserToDeleteRows = False
        Me.Gv_SalesHors.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Gv_SalesHors.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Gv_SalesHors.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_trans_date, Me.Col_Salehours, Me.Col_SumQuantityHours, Me.Col_descriptionSales, Me.Col_BarcodeSalesho, Me.Col_itemcodeh, Me.col_unitprice})
        Me.Gv_SalesHors.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorProviderTime.SetError(Me.Gv_SalesHors, resources.GetString("Gv_SalesHors.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Gv_SalesHors, CType(resources.GetObject("Gv_SalesHors.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Gv_SalesHors, CType(resources.GetObject("Gv_SalesHors.IconPadding"), Integer))
        Me.Gv_SalesHors.Name = "Gv_SalesHors"
        Me.Gv_SalesHors.ReadOnly = True
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle42.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle42.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle42.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle42.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle42.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle42.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Gv_SalesHors.RowHeadersDefaultCellStyle = DataGridViewCellStyle42
        Me.Gv_SalesHors.RowHeadersVisible = False
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Gv_SalesHors.RowsDefaultCellStyle = DataGridViewCellStyle43
        Me.Gv_SalesHors.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Col_trans_date.DataPropertyName = "Date"
        resources.ApplyResources(Me.Col_trans_date, "Col_trans_date")
        Me.Col_trans_date.Name = "Col_trans_date"
        Me.Col_trans_date.ReadOnly = True
        Me.Col_Salehours.DataPropertyName = "Sale_hours"
        resources.ApplyResources(Me.Col_Salehours, "Col_Salehours")
        Me.Col_Salehours.Name = "Col_Salehours"
        Me.Col_Salehours.ReadOnly = True
        Me.Col_SumQuantityHours.DataPropertyName = "Sum_Qty"
        DataGridViewCellStyle44.Format = "N2"
        DataGridViewCellStyle44.NullValue = Nothing
        Me.Col_SumQuantityHours.DefaultCellStyle = DataGridViewCellStyle44
        resources.ApplyResources(Me.Col_SumQuantityHours, "Col_SumQuantityHours")
        Me.Col_SumQuantityHours.Name = "Col_SumQuantityHours"
        Me.Col_SumQuantityHours.ReadOnly = True
        Me.Col_descriptionSales.DataPropertyName = "item_description"
        resources.ApplyResources(Me.Col_descriptionSales, "Col_descriptionSales")
        Me.Col_descriptionSales.Name = "Col_descriptionSales"
        Me.Col_descriptionSales.ReadOnly = True
        Me.Col_BarcodeSalesho.DataPropertyName = "Barcode"
        resources.ApplyResources(Me.Col_BarcodeSalesho, "Col_BarcodeSalesho")
        Me.Col_BarcodeSalesho.Name = "Col_BarcodeSalesho"
        Me.Col_BarcodeSalesho.ReadOnly = True
        Me.Col_itemcodeh.DataPropertyName = "item_code"
        resources.ApplyResources(Me.Col_itemcodeh, "Col_itemcodeh")
        Me.Col_itemcodeh.Name = "Col_itemcodeh"
        Me.Col_itemcodeh.ReadOnly = True
        Me.col_unitprice.DataPropertyName = "unit_price"
        resources.ApplyResources(Me.col_unitprice, "col_unitprice")
        Me.col_unitprice.Name = "col_unitprice"
        Me.col_unitprice.ReadOnly = True
        resources.ApplyResources(Me.Btn_Search, "Btn_Search")
        Me.ErrorProviderTime.SetError(Me.Btn_Search, resources.GetString("Btn_Search.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Btn_Search, CType(resources.GetObject("Btn_Search.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Btn_Search, CType(resources.GetObject("Btn_Search.IconPadding"), Integer))
        Me.Btn_Search.Name = "Btn_Search"
        Me.Btn_Search.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.cmb_Company, "cmb_Company")
        Me.cmb_Company.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorProviderTime.SetError(Me.cmb_Company, resources.GetString("cmb_Company.Error"))
        Me.cmb_Company.FormattingEnabled = True
        Me.ErrorProviderTime.SetIconAlignment(Me.cmb_Company, CType(resources.GetObject("cmb_Company.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.cmb_Company, CType(resources.GetObject("cmb_Company.IconPadding"), Integer))
        Me.cmb_Company.Name = "cmb_Company"
        resources.ApplyResources(Me.lbl_CompAName, "lbl_CompAName")
        Me.ErrorProviderTime.SetError(Me.lbl_CompAName, resources.GetString("lbl_CompAName.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_CompAName, CType(resources.GetObject("lbl_CompAName.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_CompAName, CType(resources.GetObject("lbl_CompAName.IconPadding"), Integer))
        Me.lbl_CompAName.Name = "lbl_CompAName"
        resources.ApplyResources(Me.lbl_ToDate3, "lbl_ToDate3")
        Me.ErrorProviderTime.SetError(Me.lbl_ToDate3, resources.GetString("lbl_ToDate3.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_ToDate3, CType(resources.GetObject("lbl_ToDate3.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_ToDate3, CType(resources.GetObject("lbl_ToDate3.IconPadding"), Integer))
        Me.lbl_ToDate3.Name = "lbl_ToDate3"
        resources.ApplyResources(Me.DtpTo, "DtpTo")
        Me.DtpTo.Checked = False
        Me.DtpTo.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorProviderTime.SetError(Me.DtpTo, resources.GetString("DtpTo.Error"))
        Me.DtpTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.ErrorProviderTime.SetIconAlignment(Me.DtpTo, CType(resources.GetObject("DtpTo.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.DtpTo, CType(resources.GetObject("DtpTo.IconPadding"), Integer))
        Me.DtpTo.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        Me.DtpTo.MinDate = New Date(2012, 1, 1, 0, 0, 0, 0)
        Me.DtpTo.Name = "DtpTo"
        resources.ApplyResources(Me.lbl_FromDate2, "lbl_FromDate2")
        Me.ErrorProviderTime.SetError(Me.lbl_FromDate2, resources.GetString("lbl_FromDate2.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lbl_FromDate2, CType(resources.GetObject("lbl_FromDate2.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lbl_FromDate2, CType(resources.GetObject("lbl_FromDate2.IconPadding"), Integer))
        Me.lbl_FromDate2.Name = "lbl_FromDate2"
        resources.ApplyResources(Me.DtpFrom, "DtpFrom")
        Me.DtpFrom.Checked = False
        Me.DtpFrom.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorProviderTime.SetError(Me.DtpFrom, resources.GetString("DtpFrom.Error"))
        Me.DtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.ErrorProviderTime.SetIconAlignment(Me.DtpFrom, CType(resources.GetObject("DtpFrom.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.DtpFrom, CType(resources.GetObject("DtpFrom.IconPadding"), Integer))
        Me.DtpFrom.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        Me.DtpFrom.MinDate = New Date(2012, 1, 1, 0, 0, 0, 0)
        Me.DtpFrom.Name = "DtpFrom"
        resources.ApplyResources(Me.SaveFileDialog, "SaveFileDialog")
        resources.ApplyResources(Me.GroupBox8, "GroupBox8")
        Me.GroupBox8.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.GroupBox8.Controls.Add(Me.TabControl1)
        Me.ErrorProviderTime.SetError(Me.GroupBox8, resources.GetString("GroupBox8.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.GroupBox8, CType(resources.GetObject("GroupBox8.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.GroupBox8, CType(resources.GetObject("GroupBox8.IconPadding"), Integer))
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.TabStop = False
        Me.ErrorProviderTime.ContainerControl = Me
        resources.ApplyResources(Me.ErrorProviderTime, "ErrorProviderTime")
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        resources.ApplyResources(Me.OpenFileDialog1, "OpenFileDialog1")
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox8)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frm_salesreportmaker"
        Me.TabP_StaffMeals.ResumeLayout(False)
        Me.TabP_StaffMeals.PerformLayout()
        CType(Me.gvSlaveStaffMeals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvMasterStaffMeals, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabP_RptEtlafAndParts.ResumeLayout(False)
        Me.TabP_RptEtlafAndParts.PerformLayout()
        CType(Me.gvAllMasterInvoiceWS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvSlaveInvoiceWS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabP_SalesRep.ResumeLayout(False)
        Me.TabP_SalesRep.PerformLayout()
        CType(Me.PicSign, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.PnlSelectedItem.ResumeLayout(False)
        Me.PnlSelectedItem.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.gvAllMasterInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvSlaveInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabP_ReturnItems.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        CType(Me.dtSlaveReturnProduct, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.dtMasterReturnProduct, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.TabP_OldItems.ResumeLayout(False)
        Me.TabP_OldItems.PerformLayout()
        CType(Me.gvProduct, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabP_RptSalesForSuppliers.ResumeLayout(False)
        Me.TabP_RptSalesForSuppliers.PerformLayout()
        CType(Me.GvMaster, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GvSlave, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabP_DeleteItems.ResumeLayout(False)
        Me.TabP_DeleteItems.PerformLayout()
        CType(Me.gvDelete, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabP_SerialsNo.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GB_TransNoSerial.ResumeLayout(False)
        Me.GB_TransNoSerial.PerformLayout()
        CType(Me.gvSerial, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabP_Jard.ResumeLayout(False)
        Me.GB_JardJardBranch.ResumeLayout(False)
        Me.GB_JardJardBranch.PerformLayout()
        Me.GB_JardStoreBetweenDate.ResumeLayout(False)
        Me.GB_JardStoreBetweenDate.PerformLayout()
        Me.GB_JardAllStore.ResumeLayout(False)
        Me.GB_JardAllStore.PerformLayout()
        Me.TabP_SalesStatistics.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.Gv_SalesHorsPredicted, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Gv_SalesByDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Gv_Sales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Gv_SalesHors, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        CType(Me.ErrorProviderTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
