<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_AllSlaveInvoice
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_AllSlaveInvoice))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btn_SetOk = New System.Windows.Forms.Button()
        Me.gvSlaveInvoice = New System.Windows.Forms.DataGridView()
        Me.Col_ItemBarcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_RowIndex = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Invoice_No = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sell_Date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sell_Time = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Customer_No = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cust_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Paid_Value = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_PtoductsDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_DiscountPer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_TaxPer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_SellPrice22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Qty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_TotalPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.point_No = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_IsSelect = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Col_OfferPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_OfferQty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Chk_SelectAll = New System.Windows.Forms.CheckBox()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.lbl_Total1 = New System.Windows.Forms.Label()
        Me.lbl_Total = New System.Windows.Forms.Label()
        Me.lbl_TotalSelect = New System.Windows.Forms.Label()
        Me.lbl_Total2 = New System.Windows.Forms.Label()
        Me.Btn_ReceivablesSaless = New System.Windows.Forms.Button()
        CType(Me.gvSlaveInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn_SetOk
        '
        resources.ApplyResources(Me.btn_SetOk, "btn_SetOk")
        Me.btn_SetOk.ImageKey = My.Resources.ArResources.IsConnectLight
        Me.btn_SetOk.Name = "btn_SetOk"
        Me.btn_SetOk.UseVisualStyleBackColor = True
        '
        'gvSlaveInvoice
        '
        resources.ApplyResources(Me.gvSlaveInvoice, "gvSlaveInvoice")
        Me.gvSlaveInvoice.AllowUserToAddRows = False
        Me.gvSlaveInvoice.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvSlaveInvoice.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvSlaveInvoice.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.gvSlaveInvoice.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvSlaveInvoice.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_ItemBarcode, Me.Col_RowIndex, Me.Invoice_No, Me.Sell_Date, Me.Sell_Time, Me.Customer_No, Me.Cust_Name, Me.Paid_Value, Me.Col_PtoductsDesc, Me.Col_DiscountPer, Me.Col_TaxPer, Me.Col_SellPrice22, Me.Col_Qty, Me.Col_TotalPrice, Me.point_No, Me.Col_IsSelect, Me.Col_OfferPrice, Me.Col_OfferQty})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvSlaveInvoice.DefaultCellStyle = DataGridViewCellStyle3
        Me.gvSlaveInvoice.MultiSelect = False
        Me.gvSlaveInvoice.Name = "gvSlaveInvoice"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvSlaveInvoice.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvSlaveInvoice.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.gvSlaveInvoice.RowTemplate.Height = 36
        Me.gvSlaveInvoice.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Col_ItemBarcode
        '
        Me.Col_ItemBarcode.DataPropertyName = "Item_Barcode"
        resources.ApplyResources(Me.Col_ItemBarcode, "Col_ItemBarcode")
        Me.Col_ItemBarcode.Name = "Col_ItemBarcode"
        Me.Col_ItemBarcode.ReadOnly = True
        Me.Col_ItemBarcode.ToolTipText = My.Resources.FrMessagesResources.Pleaseentercustomername
        '
        'Col_RowIndex
        '
        Me.Col_RowIndex.DataPropertyName = "IndexRow"
        resources.ApplyResources(Me.Col_RowIndex, "Col_RowIndex")
        Me.Col_RowIndex.Name = "Col_RowIndex"
        Me.Col_RowIndex.ToolTipText = My.Resources.FrMessagesResources.Pleaseentercustomername
        '
        'Invoice_No
        '
        Me.Invoice_No.DataPropertyName = "Invoice_No"
        resources.ApplyResources(Me.Invoice_No, "Invoice_No")
        Me.Invoice_No.Name = "Invoice_No"
        Me.Invoice_No.ReadOnly = True
        Me.Invoice_No.ToolTipText = My.Resources.FrMessagesResources.Pleaseentercustomername
        '
        'Sell_Date
        '
        Me.Sell_Date.DataPropertyName = "Sell_Date"
        resources.ApplyResources(Me.Sell_Date, "Sell_Date")
        Me.Sell_Date.Name = "Sell_Date"
        Me.Sell_Date.ReadOnly = True
        Me.Sell_Date.ToolTipText = My.Resources.FrMessagesResources.Pleaseentercustomername
        '
        'Sell_Time
        '
        Me.Sell_Time.DataPropertyName = "Sell_Time"
        resources.ApplyResources(Me.Sell_Time, "Sell_Time")
        Me.Sell_Time.Name = "Sell_Time"
        Me.Sell_Time.ReadOnly = True
        Me.Sell_Time.ToolTipText = My.Resources.FrMessagesResources.Pleaseentercustomername
        '
        'Customer_No
        '
        Me.Customer_No.DataPropertyName = "Customer_No"
        resources.ApplyResources(Me.Customer_No, "Customer_No")
        Me.Customer_No.Name = "Customer_No"
        Me.Customer_No.ReadOnly = True
        Me.Customer_No.ToolTipText = My.Resources.FrMessagesResources.Pleaseentercustomername
        '
        'Cust_Name
        '
        Me.Cust_Name.DataPropertyName = "Cust_Name"
        resources.ApplyResources(Me.Cust_Name, "Cust_Name")
        Me.Cust_Name.Name = "Cust_Name"
        Me.Cust_Name.ReadOnly = True
        Me.Cust_Name.ToolTipText = My.Resources.FrMessagesResources.Pleaseentercustomername
        '
        'Paid_Value
        '
        Me.Paid_Value.DataPropertyName = "Paid_Value"
        resources.ApplyResources(Me.Paid_Value, "Paid_Value")
        Me.Paid_Value.Name = "Paid_Value"
        Me.Paid_Value.ReadOnly = True
        Me.Paid_Value.ToolTipText = My.Resources.FrMessagesResources.Pleaseentercustomername
        '
        'Col_PtoductsDesc
        '
        Me.Col_PtoductsDesc.DataPropertyName = "Ptoducts_Desc"
        resources.ApplyResources(Me.Col_PtoductsDesc, "Col_PtoductsDesc")
        Me.Col_PtoductsDesc.Name = "Col_PtoductsDesc"
        Me.Col_PtoductsDesc.ReadOnly = True
        Me.Col_PtoductsDesc.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Col_PtoductsDesc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Col_PtoductsDesc.ToolTipText = My.Resources.FrMessagesResources.Pleaseentercustomername
        '
        'Col_DiscountPer
        '
        Me.Col_DiscountPer.DataPropertyName = "Discount_Per"
        DataGridViewCellStyle6.Format = "N3"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.Col_DiscountPer.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.Col_DiscountPer, "Col_DiscountPer")
        Me.Col_DiscountPer.Name = "Col_DiscountPer"
        Me.Col_DiscountPer.ReadOnly = True
        Me.Col_DiscountPer.ToolTipText = My.Resources.FrMessagesResources.Pleaseentercustomername
        '
        'Col_TaxPer
        '
        Me.Col_TaxPer.DataPropertyName = "Tax_Per"
        resources.ApplyResources(Me.Col_TaxPer, "Col_TaxPer")
        Me.Col_TaxPer.Name = "Col_TaxPer"
        Me.Col_TaxPer.ReadOnly = True
        Me.Col_TaxPer.ToolTipText = My.Resources.FrMessagesResources.Pleaseentercustomername
        '
        'Col_SellPrice22
        '
        Me.Col_SellPrice22.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Col_SellPrice22.DataPropertyName = "Sell_Price"
        DataGridViewCellStyle7.Format = "N3"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.Col_SellPrice22.DefaultCellStyle = DataGridViewCellStyle7
        resources.ApplyResources(Me.Col_SellPrice22, "Col_SellPrice22")
        Me.Col_SellPrice22.Name = "Col_SellPrice22"
        Me.Col_SellPrice22.ReadOnly = True
        Me.Col_SellPrice22.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Col_SellPrice22.ToolTipText = My.Resources.FrMessagesResources.Pleaseentercustomername
        '
        'Col_Qty
        '
        Me.Col_Qty.DataPropertyName = "Qty"
        resources.ApplyResources(Me.Col_Qty, "Col_Qty")
        Me.Col_Qty.Name = "Col_Qty"
        Me.Col_Qty.ReadOnly = True
        Me.Col_Qty.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Col_Qty.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Col_Qty.ToolTipText = My.Resources.FrMessagesResources.Pleaseentercustomername
        '
        'Col_TotalPrice
        '
        Me.Col_TotalPrice.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Col_TotalPrice.DataPropertyName = "TotalPrice"
        DataGridViewCellStyle8.Format = "N3"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.Col_TotalPrice.DefaultCellStyle = DataGridViewCellStyle8
        resources.ApplyResources(Me.Col_TotalPrice, "Col_TotalPrice")
        Me.Col_TotalPrice.Name = "Col_TotalPrice"
        Me.Col_TotalPrice.ReadOnly = True
        Me.Col_TotalPrice.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Col_TotalPrice.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Col_TotalPrice.ToolTipText = My.Resources.FrMessagesResources.Pleaseentercustomername
        '
        'point_No
        '
        Me.point_No.DataPropertyName = "point_No"
        resources.ApplyResources(Me.point_No, "point_No")
        Me.point_No.Name = "point_No"
        Me.point_No.ReadOnly = True
        Me.point_No.ToolTipText = My.Resources.FrMessagesResources.Pleaseentercustomername
        '
        'Col_IsSelect
        '
        Me.Col_IsSelect.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Col_IsSelect.DataPropertyName = "IsSelect"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.NullValue = False
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Col_IsSelect.DefaultCellStyle = DataGridViewCellStyle9
        Me.Col_IsSelect.HeaderText = My.Resources.FrMessagesResources.Pleaseentercustomername
        resources.ApplyResources(Me.Col_IsSelect, "Col_IsSelect")
        Me.Col_IsSelect.Name = "Col_IsSelect"
        Me.Col_IsSelect.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Col_IsSelect.ToolTipText = My.Resources.FrMessagesResources.Pleaseentercustomername
        '
        'Col_OfferPrice
        '
        Me.Col_OfferPrice.DataPropertyName = "OfferPrice"
        resources.ApplyResources(Me.Col_OfferPrice, "Col_OfferPrice")
        Me.Col_OfferPrice.Name = "Col_OfferPrice"
        Me.Col_OfferPrice.ToolTipText = My.Resources.FrMessagesResources.Pleaseentercustomername
        '
        'Col_OfferQty
        '
        Me.Col_OfferQty.DataPropertyName = "OfferQty"
        resources.ApplyResources(Me.Col_OfferQty, "Col_OfferQty")
        Me.Col_OfferQty.Name = "Col_OfferQty"
        Me.Col_OfferQty.ToolTipText = My.Resources.FrMessagesResources.Pleaseentercustomername
        '
        'Chk_SelectAll
        '
        resources.ApplyResources(Me.Chk_SelectAll, "Chk_SelectAll")
        Me.Chk_SelectAll.ImageKey = My.Resources.FrMessagesResources.Pleaseentercustomername
        Me.Chk_SelectAll.Name = "Chk_SelectAll"
        Me.Chk_SelectAll.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        resources.ApplyResources(Me.Btn_Close, "Btn_Close")
        Me.Btn_Close.ImageKey = My.Resources.ArResources.IsConnectLight
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'lbl_Total1
        '
        resources.ApplyResources(Me.lbl_Total1, "lbl_Total1")
        Me.lbl_Total1.ImageKey = My.Resources.FrMessagesResources.Pleaseentercustomername
        Me.lbl_Total1.Name = "lbl_Total1"
        '
        'lbl_Total
        '
        resources.ApplyResources(Me.lbl_Total, "lbl_Total")
        Me.lbl_Total.ImageKey = My.Resources.FrMessagesResources.Pleaseentercustomername
        Me.lbl_Total.Name = "lbl_Total"
        '
        'lbl_TotalSelect
        '
        resources.ApplyResources(Me.lbl_TotalSelect, "lbl_TotalSelect")
        Me.lbl_TotalSelect.ImageKey = My.Resources.FrMessagesResources.Pleaseentercustomername
        Me.lbl_TotalSelect.Name = "lbl_TotalSelect"
        '
        'lbl_Total2
        '
        resources.ApplyResources(Me.lbl_Total2, "lbl_Total2")
        Me.lbl_Total2.ImageKey = My.Resources.FrMessagesResources.Pleaseentercustomername
        Me.lbl_Total2.Name = "lbl_Total2"
        '
        'Btn_ReceivablesSaless
        '
        resources.ApplyResources(Me.Btn_ReceivablesSaless, "Btn_ReceivablesSaless")
        Me.Btn_ReceivablesSaless.BackColor = System.Drawing.SystemColors.Control
        Me.Btn_ReceivablesSaless.ImageKey = My.Resources.FrMessagesResources.Pleaseentercustomername
        Me.Btn_ReceivablesSaless.Name = "Btn_ReceivablesSaless"
        Me.Btn_ReceivablesSaless.UseVisualStyleBackColor = True
        '
        'Frm_AllSlaveInvoice
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Btn_ReceivablesSaless)
        Me.Controls.Add(Me.lbl_TotalSelect)
        Me.Controls.Add(Me.lbl_Total)
        Me.Controls.Add(Me.lbl_Total2)
        Me.Controls.Add(Me.lbl_Total1)
        Me.Controls.Add(Me.Chk_SelectAll)
        Me.Controls.Add(Me.gvSlaveInvoice)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.btn_SetOk)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_AllSlaveInvoice"
        CType(Me.gvSlaveInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btn_SetOk As Button
    Friend WithEvents gvSlaveInvoice As DataGridView
    Friend WithEvents Chk_SelectAll As Windows.Forms.CheckBox
    Friend WithEvents Btn_Close As Button
    Friend WithEvents lbl_Total1 As Label
    Friend WithEvents lbl_Total As Label
    Friend WithEvents lbl_TotalSelect As Label
    Friend WithEvents lbl_Total2 As Label
    Friend WithEvents Btn_ReceivablesSaless As Button
    Friend WithEvents Col_ItemBarcode As DataGridViewTextBoxColumn
    Friend WithEvents Col_RowIndex As DataGridViewTextBoxColumn
    Friend WithEvents Invoice_No As DataGridViewTextBoxColumn
    Friend WithEvents Sell_Date As DataGridViewTextBoxColumn
    Friend WithEvents Sell_Time As DataGridViewTextBoxColumn
    Friend WithEvents Customer_No As DataGridViewTextBoxColumn
    Friend WithEvents Cust_Name As DataGridViewTextBoxColumn
    Friend WithEvents Paid_Value As DataGridViewTextBoxColumn
    Friend WithEvents Col_PtoductsDesc As DataGridViewTextBoxColumn
    Friend WithEvents Col_DiscountPer As DataGridViewTextBoxColumn
    Friend WithEvents Col_TaxPer As DataGridViewTextBoxColumn
    Friend WithEvents Col_SellPrice22 As DataGridViewTextBoxColumn
    Friend WithEvents Col_Qty As DataGridViewTextBoxColumn
    Friend WithEvents Col_TotalPrice As DataGridViewTextBoxColumn
    Friend WithEvents point_No As DataGridViewTextBoxColumn
    Friend WithEvents Col_IsSelect As DataGridViewCheckBoxColumn
    Friend WithEvents Col_OfferPrice As DataGridViewTextBoxColumn
    Friend WithEvents Col_OfferQty As DataGridViewTextBoxColumn
End Class
