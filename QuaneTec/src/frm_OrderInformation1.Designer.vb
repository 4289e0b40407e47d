<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_OrderInformation1
    Inherits System.Windows.Forms.Form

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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_OrderInformation1))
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
        Me.nformationOFOrdersGV = New System.Windows.Forms.DataGridView()
        Me.Column3 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.P2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IsReplP1P2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.OfferQty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OfferPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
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
        Me.col_ADesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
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
        Me.lblTAXTOTAL = New System.Windows.Forms.Label()
        Me.lbl_DISCUNTTOTAL = New System.Windows.Forms.Label()
        Me.lblSERVICETOTAL = New System.Windows.Forms.Label()
        Me.lblSubTotal = New System.Windows.Forms.Label()
        Me.btn_TotalCustDisp = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbl_OrderTax = New System.Windows.Forms.Label()
        Me.lbl_OrderSubTotal = New System.Windows.Forms.Label()
        Me.lbl_SERVICETOTAL = New System.Windows.Forms.Label()
        Me.lbl_Discount = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblChangeValue = New System.Windows.Forms.Label()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.imgDisplayScreen = New System.Windows.Forms.PictureBox()
        Me.PicPoints = New System.Windows.Forms.PictureBox()
        Me.PicPoint1 = New System.Windows.Forms.PictureBox()
        Me.lblGot = New System.Windows.Forms.Label()
        CType(Me.nformationOFOrdersGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.imgDisplayScreen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPoints, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPoint1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'nformationOFOrdersGV
        '
        resources.ApplyResources(Me.nformationOFOrdersGV, "nformationOFOrdersGV")
        Me.nformationOFOrdersGV.AllowUserToAddRows = False
        Me.nformationOFOrdersGV.AllowUserToDeleteRows = False
        Me.nformationOFOrdersGV.AllowUserToResizeColumns = False
        Me.nformationOFOrdersGV.AllowUserToResizeRows = False
        Me.nformationOFOrdersGV.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.nformationOFOrdersGV.BackgroundColor = System.Drawing.Color.White
        Me.nformationOFOrdersGV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.nformationOFOrdersGV.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.nformationOFOrdersGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.nformationOFOrdersGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.nformationOFOrdersGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column3, Me.P2, Me.IsReplP1P2, Me.OfferQty, Me.OfferPrice, Me.isFamilyCombo, Me.ComboQty, Me.G_IDGV, Me.ServicesVGV, Me.ServicesGV, Me.P_IDGV, Me.DiscountGV, Me.Price_TypeGV, Me.P_CostGV, Me.Unit_NoGV, Me.NumberOfPrintGV, Me.OldHoldNumberGV, Me.QtyInHoldGV, Me.col_ADesc, Me.Col_Column2, Me.Col_UnitPriceWithTDS, Me.Col_Qty, Me.Col_Column4, Me.index, Me.TaxValues, Me.TaxGV, Me.DiscountVGV, Me.Barcodee, Me.Col_CurrentQntyItem, Me.Col_EBT})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.nformationOFOrdersGV.DefaultCellStyle = DataGridViewCellStyle2
        Me.nformationOFOrdersGV.MultiSelect = False
        Me.nformationOFOrdersGV.Name = "nformationOFOrdersGV"
        Me.nformationOFOrdersGV.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.nformationOFOrdersGV.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.nformationOFOrdersGV.RowHeadersVisible = False
        Me.nformationOFOrdersGV.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToDisplayedHeaders
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.nformationOFOrdersGV.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.nformationOFOrdersGV.RowTemplate.Height = 35
        Me.nformationOFOrdersGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Column3
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.NullValue = "MassPOS.My.Resources.Resources.Tables"
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column3.FillWeight = 90.0!
        resources.ApplyResources(Me.Column3, "Column3")
        Me.Column3.Image = CType(resources.GetObject("Column3.Image"), System.Drawing.Image)
        Me.Column3.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Stretch
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'P2
        '
        Me.P2.DataPropertyName = "P2"
        resources.ApplyResources(Me.P2, "P2")
        Me.P2.Name = "P2"
        Me.P2.ReadOnly = True
        '
        'IsReplP1P2
        '
        Me.IsReplP1P2.DataPropertyName = "IsReplP1P2"
        resources.ApplyResources(Me.IsReplP1P2, "IsReplP1P2")
        Me.IsReplP1P2.Name = "IsReplP1P2"
        Me.IsReplP1P2.ReadOnly = True
        '
        'OfferQty
        '
        Me.OfferQty.DataPropertyName = "OfferQty"
        resources.ApplyResources(Me.OfferQty, "OfferQty")
        Me.OfferQty.Name = "OfferQty"
        Me.OfferQty.ReadOnly = True
        '
        'OfferPrice
        '
        Me.OfferPrice.DataPropertyName = "OfferPrice"
        resources.ApplyResources(Me.OfferPrice, "OfferPrice")
        Me.OfferPrice.Name = "OfferPrice"
        Me.OfferPrice.ReadOnly = True
        '
        'isFamilyCombo
        '
        Me.isFamilyCombo.DataPropertyName = "isFamilyCombo"
        resources.ApplyResources(Me.isFamilyCombo, "isFamilyCombo")
        Me.isFamilyCombo.Name = "isFamilyCombo"
        Me.isFamilyCombo.ReadOnly = True
        '
        'ComboQty
        '
        Me.ComboQty.DataPropertyName = "ComboQty"
        resources.ApplyResources(Me.ComboQty, "ComboQty")
        Me.ComboQty.Name = "ComboQty"
        Me.ComboQty.ReadOnly = True
        '
        'G_IDGV
        '
        Me.G_IDGV.DataPropertyName = "G_ID"
        resources.ApplyResources(Me.G_IDGV, "G_IDGV")
        Me.G_IDGV.Name = "G_IDGV"
        Me.G_IDGV.ReadOnly = True
        Me.G_IDGV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ServicesVGV
        '
        Me.ServicesVGV.DataPropertyName = "ServicesV"
        resources.ApplyResources(Me.ServicesVGV, "ServicesVGV")
        Me.ServicesVGV.Name = "ServicesVGV"
        Me.ServicesVGV.ReadOnly = True
        Me.ServicesVGV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ServicesGV
        '
        Me.ServicesGV.DataPropertyName = "Services"
        resources.ApplyResources(Me.ServicesGV, "ServicesGV")
        Me.ServicesGV.Name = "ServicesGV"
        Me.ServicesGV.ReadOnly = True
        Me.ServicesGV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'P_IDGV
        '
        Me.P_IDGV.DataPropertyName = "P_ID"
        resources.ApplyResources(Me.P_IDGV, "P_IDGV")
        Me.P_IDGV.Name = "P_IDGV"
        Me.P_IDGV.ReadOnly = True
        Me.P_IDGV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DiscountGV
        '
        Me.DiscountGV.DataPropertyName = "Discount"
        resources.ApplyResources(Me.DiscountGV, "DiscountGV")
        Me.DiscountGV.Name = "DiscountGV"
        Me.DiscountGV.ReadOnly = True
        Me.DiscountGV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Price_TypeGV
        '
        Me.Price_TypeGV.DataPropertyName = "Price_Type"
        resources.ApplyResources(Me.Price_TypeGV, "Price_TypeGV")
        Me.Price_TypeGV.Name = "Price_TypeGV"
        Me.Price_TypeGV.ReadOnly = True
        Me.Price_TypeGV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'P_CostGV
        '
        Me.P_CostGV.DataPropertyName = "P_Cost"
        resources.ApplyResources(Me.P_CostGV, "P_CostGV")
        Me.P_CostGV.Name = "P_CostGV"
        Me.P_CostGV.ReadOnly = True
        Me.P_CostGV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Unit_NoGV
        '
        Me.Unit_NoGV.DataPropertyName = "Unit_No"
        resources.ApplyResources(Me.Unit_NoGV, "Unit_NoGV")
        Me.Unit_NoGV.Name = "Unit_NoGV"
        Me.Unit_NoGV.ReadOnly = True
        Me.Unit_NoGV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'NumberOfPrintGV
        '
        Me.NumberOfPrintGV.DataPropertyName = "NumberOfPrint"
        resources.ApplyResources(Me.NumberOfPrintGV, "NumberOfPrintGV")
        Me.NumberOfPrintGV.Name = "NumberOfPrintGV"
        Me.NumberOfPrintGV.ReadOnly = True
        Me.NumberOfPrintGV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'OldHoldNumberGV
        '
        Me.OldHoldNumberGV.DataPropertyName = "OldHoldNumber"
        resources.ApplyResources(Me.OldHoldNumberGV, "OldHoldNumberGV")
        Me.OldHoldNumberGV.Name = "OldHoldNumberGV"
        Me.OldHoldNumberGV.ReadOnly = True
        Me.OldHoldNumberGV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'QtyInHoldGV
        '
        Me.QtyInHoldGV.DataPropertyName = "QtyInHold"
        resources.ApplyResources(Me.QtyInHoldGV, "QtyInHoldGV")
        Me.QtyInHoldGV.Name = "QtyInHoldGV"
        Me.QtyInHoldGV.ReadOnly = True
        Me.QtyInHoldGV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'col_ADesc
        '
        Me.col_ADesc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.col_ADesc.DataPropertyName = "ItemName"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.col_ADesc.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.col_ADesc, "col_ADesc")
        Me.col_ADesc.Name = "col_ADesc"
        Me.col_ADesc.ReadOnly = True
        Me.col_ADesc.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_ADesc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Col_Column2
        '
        Me.Col_Column2.DataPropertyName = "SalePrice"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.Format = "N3"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.Col_Column2.DefaultCellStyle = DataGridViewCellStyle7
        resources.ApplyResources(Me.Col_Column2, "Col_Column2")
        Me.Col_Column2.Name = "Col_Column2"
        Me.Col_Column2.ReadOnly = True
        Me.Col_Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Col_UnitPriceWithTDS
        '
        Me.Col_UnitPriceWithTDS.DataPropertyName = "UnitPriceWithTDS"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.Format = "N3"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.Col_UnitPriceWithTDS.DefaultCellStyle = DataGridViewCellStyle8
        resources.ApplyResources(Me.Col_UnitPriceWithTDS, "Col_UnitPriceWithTDS")
        Me.Col_UnitPriceWithTDS.Name = "Col_UnitPriceWithTDS"
        Me.Col_UnitPriceWithTDS.ReadOnly = True
        '
        'Col_Qty
        '
        Me.Col_Qty.DataPropertyName = "Quantity"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.Col_Qty.DefaultCellStyle = DataGridViewCellStyle9
        resources.ApplyResources(Me.Col_Qty, "Col_Qty")
        Me.Col_Qty.Name = "Col_Qty"
        Me.Col_Qty.ReadOnly = True
        Me.Col_Qty.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Col_Qty.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Col_Column4
        '
        Me.Col_Column4.DataPropertyName = "TotalPrice"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.Format = "N3"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.Col_Column4.DefaultCellStyle = DataGridViewCellStyle10
        resources.ApplyResources(Me.Col_Column4, "Col_Column4")
        Me.Col_Column4.MaxInputLength = 7
        Me.Col_Column4.Name = "Col_Column4"
        Me.Col_Column4.ReadOnly = True
        Me.Col_Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'index
        '
        Me.index.DataPropertyName = "IndexRow"
        resources.ApplyResources(Me.index, "index")
        Me.index.Name = "index"
        Me.index.ReadOnly = True
        Me.index.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TaxValues
        '
        Me.TaxValues.DataPropertyName = "TaxV"
        resources.ApplyResources(Me.TaxValues, "TaxValues")
        Me.TaxValues.Name = "TaxValues"
        Me.TaxValues.ReadOnly = True
        Me.TaxValues.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TaxGV
        '
        Me.TaxGV.DataPropertyName = "Tax"
        resources.ApplyResources(Me.TaxGV, "TaxGV")
        Me.TaxGV.Name = "TaxGV"
        Me.TaxGV.ReadOnly = True
        Me.TaxGV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DiscountVGV
        '
        Me.DiscountVGV.DataPropertyName = "DiscountV"
        resources.ApplyResources(Me.DiscountVGV, "DiscountVGV")
        Me.DiscountVGV.Name = "DiscountVGV"
        Me.DiscountVGV.ReadOnly = True
        Me.DiscountVGV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Barcodee
        '
        Me.Barcodee.DataPropertyName = "Barcode"
        resources.ApplyResources(Me.Barcodee, "Barcodee")
        Me.Barcodee.Name = "Barcodee"
        Me.Barcodee.ReadOnly = True
        Me.Barcodee.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Col_CurrentQntyItem
        '
        Me.Col_CurrentQntyItem.DataPropertyName = "P_Current_Qnty"
        resources.ApplyResources(Me.Col_CurrentQntyItem, "Col_CurrentQntyItem")
        Me.Col_CurrentQntyItem.Name = "Col_CurrentQntyItem"
        Me.Col_CurrentQntyItem.ReadOnly = True
        '
        'Col_EBT
        '
        Me.Col_EBT.DataPropertyName = "EBT"
        resources.ApplyResources(Me.Col_EBT, "Col_EBT")
        Me.Col_EBT.Name = "Col_EBT"
        Me.Col_EBT.ReadOnly = True
        '
        'lblTAXTOTAL
        '
        resources.ApplyResources(Me.lblTAXTOTAL, "lblTAXTOTAL")
        Me.lblTAXTOTAL.BackColor = System.Drawing.SystemColors.InfoText
        Me.lblTAXTOTAL.ForeColor = System.Drawing.Color.Yellow
        Me.lblTAXTOTAL.Name = "lblTAXTOTAL"
        '
        'lbl_DISCUNTTOTAL
        '
        resources.ApplyResources(Me.lbl_DISCUNTTOTAL, "lbl_DISCUNTTOTAL")
        Me.lbl_DISCUNTTOTAL.BackColor = System.Drawing.SystemColors.InfoText
        Me.lbl_DISCUNTTOTAL.ForeColor = System.Drawing.Color.Yellow
        Me.lbl_DISCUNTTOTAL.Name = "lbl_DISCUNTTOTAL"
        '
        'lblSERVICETOTAL
        '
        resources.ApplyResources(Me.lblSERVICETOTAL, "lblSERVICETOTAL")
        Me.lblSERVICETOTAL.BackColor = System.Drawing.SystemColors.InfoText
        Me.lblSERVICETOTAL.ForeColor = System.Drawing.Color.Yellow
        Me.lblSERVICETOTAL.Name = "lblSERVICETOTAL"
        '
        'lblSubTotal
        '
        resources.ApplyResources(Me.lblSubTotal, "lblSubTotal")
        Me.lblSubTotal.BackColor = System.Drawing.SystemColors.InfoText
        Me.lblSubTotal.ForeColor = System.Drawing.Color.Yellow
        Me.lblSubTotal.Name = "lblSubTotal"
        '
        'btn_TotalCustDisp
        '
        resources.ApplyResources(Me.btn_TotalCustDisp, "btn_TotalCustDisp")
        Me.btn_TotalCustDisp.BackColor = System.Drawing.SystemColors.InfoText
        Me.btn_TotalCustDisp.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.btn_TotalCustDisp.Name = "btn_TotalCustDisp"
        Me.btn_TotalCustDisp.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Panel1.Controls.Add(Me.lbl_OrderTax)
        Me.Panel1.Controls.Add(Me.lbl_OrderSubTotal)
        Me.Panel1.Controls.Add(Me.lbl_SERVICETOTAL)
        Me.Panel1.Controls.Add(Me.lbl_Discount)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.lblSERVICETOTAL)
        Me.Panel1.Controls.Add(Me.lblTAXTOTAL)
        Me.Panel1.Controls.Add(Me.lbl_DISCUNTTOTAL)
        Me.Panel1.Controls.Add(Me.lblSubTotal)
        Me.Panel1.Name = "Panel1"
        '
        'lbl_OrderTax
        '
        resources.ApplyResources(Me.lbl_OrderTax, "lbl_OrderTax")
        Me.lbl_OrderTax.BackColor = System.Drawing.SystemColors.InfoText
        Me.lbl_OrderTax.ForeColor = System.Drawing.Color.Yellow
        Me.lbl_OrderTax.Name = "lbl_OrderTax"
        '
        'lbl_OrderSubTotal
        '
        resources.ApplyResources(Me.lbl_OrderSubTotal, "lbl_OrderSubTotal")
        Me.lbl_OrderSubTotal.BackColor = System.Drawing.SystemColors.InfoText
        Me.lbl_OrderSubTotal.ForeColor = System.Drawing.Color.Yellow
        Me.lbl_OrderSubTotal.Name = "lbl_OrderSubTotal"
        '
        'lbl_SERVICETOTAL
        '
        resources.ApplyResources(Me.lbl_SERVICETOTAL, "lbl_SERVICETOTAL")
        Me.lbl_SERVICETOTAL.BackColor = System.Drawing.SystemColors.InfoText
        Me.lbl_SERVICETOTAL.ForeColor = System.Drawing.Color.Yellow
        Me.lbl_SERVICETOTAL.Name = "lbl_SERVICETOTAL"
        '
        'lbl_Discount
        '
        resources.ApplyResources(Me.lbl_Discount, "lbl_Discount")
        Me.lbl_Discount.BackColor = System.Drawing.SystemColors.InfoText
        Me.lbl_Discount.ForeColor = System.Drawing.Color.Yellow
        Me.lbl_Discount.Name = "lbl_Discount"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.SystemColors.InfoText
        Me.Label4.ForeColor = System.Drawing.Color.Yellow
        Me.Label4.Name = "Label4"
        '
        'lblChangeValue
        '
        resources.ApplyResources(Me.lblChangeValue, "lblChangeValue")
        Me.lblChangeValue.ForeColor = System.Drawing.Color.Green
        Me.lblChangeValue.Name = "lblChangeValue"
        Me.lblChangeValue.Tag = ""
        '
        'DataGridViewImageColumn1
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.NullValue = "MassPOS.My.Resources.Resources.Tables"
        Me.DataGridViewImageColumn1.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewImageColumn1.FillWeight = 90.0!
        resources.ApplyResources(Me.DataGridViewImageColumn1, "DataGridViewImageColumn1")
        Me.DataGridViewImageColumn1.Image = CType(resources.GetObject("DataGridViewImageColumn1.Image"), System.Drawing.Image)
        Me.DataGridViewImageColumn1.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Stretch
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'imgDisplayScreen
        '
        resources.ApplyResources(Me.imgDisplayScreen, "imgDisplayScreen")
        Me.imgDisplayScreen.Name = "imgDisplayScreen"
        Me.imgDisplayScreen.TabStop = False
        '
        'PicPoints
        '
        resources.ApplyResources(Me.PicPoints, "PicPoints")
        Me.PicPoints.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.PicPoints.Name = "PicPoints"
        Me.PicPoints.TabStop = False
        '
        'PicPoint1
        '
        resources.ApplyResources(Me.PicPoint1, "PicPoint1")
        Me.PicPoint1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.PicPoint1.Name = "PicPoint1"
        Me.PicPoint1.TabStop = False
        '
        'lblGot
        '
        resources.ApplyResources(Me.lblGot, "lblGot")
        Me.lblGot.ForeColor = System.Drawing.Color.LimeGreen
        Me.lblGot.Name = "lblGot"
        '
        'frm_OrderInformation1
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.lblGot)
        Me.Controls.Add(Me.PicPoint1)
        Me.Controls.Add(Me.PicPoints)
        Me.Controls.Add(Me.lblChangeValue)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btn_TotalCustDisp)
        Me.Controls.Add(Me.nformationOFOrdersGV)
        Me.Controls.Add(Me.imgDisplayScreen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_OrderInformation1"
        Me.TopMost = True
        Me.TransparencyKey = System.Drawing.SystemColors.Control
        CType(Me.nformationOFOrdersGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.imgDisplayScreen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPoints, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPoint1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents nformationOFOrdersGV As DataGridView
    Friend WithEvents lblTAXTOTAL As Label
    Friend WithEvents lbl_DISCUNTTOTAL As Label
    Friend WithEvents lblSERVICETOTAL As Label
    Friend WithEvents lblSubTotal As Label
    Friend WithEvents btn_TotalCustDisp As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents lblChangeValue As Label
    Friend WithEvents lbl_SERVICETOTAL As Label
    Friend WithEvents lbl_Discount As Label
    Friend WithEvents imgDisplayScreen As PictureBox
    Friend WithEvents DataGridViewImageColumn1 As DataGridViewImageColumn
    Friend WithEvents Label4 As Label
    Friend WithEvents PicPoints As PictureBox
    Friend WithEvents PicPoint1 As PictureBox
    Friend WithEvents lbl_OrderSubTotal As Label
    Friend WithEvents lbl_OrderTax As Label
    Friend WithEvents Column3 As DataGridViewImageColumn
    Friend WithEvents P2 As DataGridViewTextBoxColumn
    Friend WithEvents IsReplP1P2 As DataGridViewCheckBoxColumn
    Friend WithEvents OfferQty As DataGridViewTextBoxColumn
    Friend WithEvents OfferPrice As DataGridViewTextBoxColumn
    Friend WithEvents isFamilyCombo As DataGridViewTextBoxColumn
    Friend WithEvents ComboQty As DataGridViewTextBoxColumn
    Friend WithEvents G_IDGV As DataGridViewTextBoxColumn
    Friend WithEvents ServicesVGV As DataGridViewTextBoxColumn
    Friend WithEvents ServicesGV As DataGridViewTextBoxColumn
    Friend WithEvents P_IDGV As DataGridViewTextBoxColumn
    Friend WithEvents DiscountGV As DataGridViewTextBoxColumn
    Friend WithEvents Price_TypeGV As DataGridViewTextBoxColumn
    Friend WithEvents P_CostGV As DataGridViewTextBoxColumn
    Friend WithEvents Unit_NoGV As DataGridViewTextBoxColumn
    Friend WithEvents NumberOfPrintGV As DataGridViewTextBoxColumn
    Friend WithEvents OldHoldNumberGV As DataGridViewTextBoxColumn
    Friend WithEvents QtyInHoldGV As DataGridViewTextBoxColumn
    Friend WithEvents col_ADesc As DataGridViewTextBoxColumn
    Friend WithEvents Col_Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Col_UnitPriceWithTDS As DataGridViewTextBoxColumn
    Friend WithEvents Col_Qty As DataGridViewTextBoxColumn
    Friend WithEvents Col_Column4 As DataGridViewTextBoxColumn
    Friend WithEvents index As DataGridViewTextBoxColumn
    Friend WithEvents TaxValues As DataGridViewTextBoxColumn
    Friend WithEvents TaxGV As DataGridViewTextBoxColumn
    Friend WithEvents DiscountVGV As DataGridViewTextBoxColumn
    Friend WithEvents Barcodee As DataGridViewTextBoxColumn
    Friend WithEvents Col_CurrentQntyItem As DataGridViewTextBoxColumn
    Friend WithEvents Col_EBT As DataGridViewTextBoxColumn
    Friend WithEvents lblGot As Label
End Class
