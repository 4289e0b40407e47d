<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_OffersDetailsNew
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_OffersDetailsNew))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.btn_StripNew = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripUpdate = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripExit = New System.Windows.Forms.ToolStripButton()
        Me.cmbNameOffer = New System.Windows.Forms.ComboBox()
        Me.lbl_OfferName = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmbOfferSubCat = New System.Windows.Forms.ComboBox()
        Me.PnlGroupItem = New System.Windows.Forms.Panel()
        Me.Btn_AddGroup = New System.Windows.Forms.Button()
        Me.cmbSubCat = New System.Windows.Forms.ComboBox()
        Me.lbl_Group = New System.Windows.Forms.Label()
        Me.lbl_Group1 = New System.Windows.Forms.Label()
        Me.PnlSelectedItem = New System.Windows.Forms.Panel()
        Me.cmbNameProduct = New System.Windows.Forms.ComboBox()
        Me.Btn_InsertProduct = New System.Windows.Forms.Button()
        Me.lbl_OfferQty = New System.Windows.Forms.Label()
        Me.txtQtyOffer = New System.Windows.Forms.TextBox()
        Me.lbl_ItemName = New System.Windows.Forms.Label()
        Me.lbl_Barcode = New System.Windows.Forms.Label()
        Me.txtBarcod = New System.Windows.Forms.TextBox()
        Me.RB_ChoseItems = New System.Windows.Forms.RadioButton()
        Me.RB_ActiveOfferPrice = New System.Windows.Forms.RadioButton()
        Me.GV_ItemProduct = New System.Windows.Forms.DataGridView()
        Me.Col_Barcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ProductName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_UnitPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Qty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Cost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ProductPriceOffer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_SubCatNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStrip2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.PnlGroupItem.SuspendLayout()
        Me.PnlSelectedItem.SuspendLayout()
        CType(Me.GV_ItemProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_StripNew, Me.ToolStripSeparator9, Me.btn_StripUpdate, Me.ToolStripSeparator10, Me.btn_StripDelete, Me.ToolStripSeparator11, Me.btn_StripSave, Me.ToolStripSeparator13, Me.btn_StripRefresh, Me.ToolStripSeparator15, Me.btn_StripExit})
        resources.ApplyResources(Me.ToolStrip2, "ToolStrip2")
        Me.ToolStrip2.Name = "ToolStrip2"
        '
        'btn_StripNew
        '
        Me.btn_StripNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripNew, "btn_StripNew")
        Me.btn_StripNew.Name = "btn_StripNew"
        Me.btn_StripNew.Tag = "4"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        resources.ApplyResources(Me.ToolStripSeparator9, "ToolStripSeparator9")
        '
        'btn_StripUpdate
        '
        Me.btn_StripUpdate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripUpdate, "btn_StripUpdate")
        Me.btn_StripUpdate.Name = "btn_StripUpdate"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        resources.ApplyResources(Me.ToolStripSeparator10, "ToolStripSeparator10")
        '
        'btn_StripDelete
        '
        Me.btn_StripDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripDelete, "btn_StripDelete")
        Me.btn_StripDelete.Name = "btn_StripDelete"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        resources.ApplyResources(Me.ToolStripSeparator11, "ToolStripSeparator11")
        '
        'btn_StripSave
        '
        Me.btn_StripSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripSave, "btn_StripSave")
        Me.btn_StripSave.MergeIndex = 0
        Me.btn_StripSave.Name = "btn_StripSave"
        Me.btn_StripSave.Tag = "1"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        resources.ApplyResources(Me.ToolStripSeparator13, "ToolStripSeparator13")
        '
        'btn_StripRefresh
        '
        Me.btn_StripRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripRefresh, "btn_StripRefresh")
        Me.btn_StripRefresh.Name = "btn_StripRefresh"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        resources.ApplyResources(Me.ToolStripSeparator15, "ToolStripSeparator15")
        '
        'btn_StripExit
        '
        Me.btn_StripExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripExit, "btn_StripExit")
        Me.btn_StripExit.Name = "btn_StripExit"
        '
        'cmbNameOffer
        '
        resources.ApplyResources(Me.cmbNameOffer, "cmbNameOffer")
        Me.cmbNameOffer.FormattingEnabled = True
        Me.cmbNameOffer.Name = "cmbNameOffer"
        '
        'lbl_OfferName
        '
        resources.ApplyResources(Me.lbl_OfferName, "lbl_OfferName")
        Me.lbl_OfferName.Name = "lbl_OfferName"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmbOfferSubCat)
        Me.GroupBox1.Controls.Add(Me.PnlGroupItem)
        Me.GroupBox1.Controls.Add(Me.lbl_Group1)
        Me.GroupBox1.Controls.Add(Me.PnlSelectedItem)
        Me.GroupBox1.Controls.Add(Me.RB_ChoseItems)
        Me.GroupBox1.Controls.Add(Me.RB_ActiveOfferPrice)
        Me.GroupBox1.Controls.Add(Me.GV_ItemProduct)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'cmbOfferSubCat
        '
        Me.cmbOfferSubCat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOfferSubCat.FormattingEnabled = True
        Me.cmbOfferSubCat.Items.AddRange(New Object() {resources.GetString("cmbOfferSubCat.Items"), resources.GetString("cmbOfferSubCat.Items1"), resources.GetString("cmbOfferSubCat.Items2")})
        resources.ApplyResources(Me.cmbOfferSubCat, "cmbOfferSubCat")
        Me.cmbOfferSubCat.Name = "cmbOfferSubCat"
        '
        'PnlGroupItem
        '
        Me.PnlGroupItem.Controls.Add(Me.Btn_AddGroup)
        Me.PnlGroupItem.Controls.Add(Me.cmbSubCat)
        Me.PnlGroupItem.Controls.Add(Me.lbl_Group)
        resources.ApplyResources(Me.PnlGroupItem, "PnlGroupItem")
        Me.PnlGroupItem.Name = "PnlGroupItem"
        '
        'Btn_AddGroup
        '
        resources.ApplyResources(Me.Btn_AddGroup, "Btn_AddGroup")
        Me.Btn_AddGroup.Name = "Btn_AddGroup"
        Me.Btn_AddGroup.UseVisualStyleBackColor = True
        '
        'cmbSubCat
        '
        Me.cmbSubCat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSubCat.FormattingEnabled = True
        Me.cmbSubCat.Items.AddRange(New Object() {resources.GetString("cmbSubCat.Items"), resources.GetString("cmbSubCat.Items1"), resources.GetString("cmbSubCat.Items2")})
        resources.ApplyResources(Me.cmbSubCat, "cmbSubCat")
        Me.cmbSubCat.Name = "cmbSubCat"
        '
        'lbl_Group
        '
        resources.ApplyResources(Me.lbl_Group, "lbl_Group")
        Me.lbl_Group.Name = "lbl_Group"
        '
        'lbl_Group1
        '
        resources.ApplyResources(Me.lbl_Group1, "lbl_Group1")
        Me.lbl_Group1.Name = "lbl_Group1"
        '
        'PnlSelectedItem
        '
        Me.PnlSelectedItem.Controls.Add(Me.cmbNameProduct)
        Me.PnlSelectedItem.Controls.Add(Me.Btn_InsertProduct)
        Me.PnlSelectedItem.Controls.Add(Me.lbl_OfferQty)
        Me.PnlSelectedItem.Controls.Add(Me.txtQtyOffer)
        Me.PnlSelectedItem.Controls.Add(Me.lbl_ItemName)
        Me.PnlSelectedItem.Controls.Add(Me.lbl_Barcode)
        Me.PnlSelectedItem.Controls.Add(Me.txtBarcod)
        resources.ApplyResources(Me.PnlSelectedItem, "PnlSelectedItem")
        Me.PnlSelectedItem.Name = "PnlSelectedItem"
        '
        'cmbNameProduct
        '
        Me.cmbNameProduct.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNameProduct.FormattingEnabled = True
        resources.ApplyResources(Me.cmbNameProduct, "cmbNameProduct")
        Me.cmbNameProduct.Name = "cmbNameProduct"
        '
        'Btn_InsertProduct
        '
        resources.ApplyResources(Me.Btn_InsertProduct, "Btn_InsertProduct")
        Me.Btn_InsertProduct.Name = "Btn_InsertProduct"
        Me.Btn_InsertProduct.UseVisualStyleBackColor = True
        '
        'lbl_OfferQty
        '
        resources.ApplyResources(Me.lbl_OfferQty, "lbl_OfferQty")
        Me.lbl_OfferQty.Name = "lbl_OfferQty"
        '
        'txtQtyOffer
        '
        Me.txtQtyOffer.BackColor = System.Drawing.Color.White
        Me.txtQtyOffer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtQtyOffer, "txtQtyOffer")
        Me.txtQtyOffer.Name = "txtQtyOffer"
        '
        'lbl_ItemName
        '
        resources.ApplyResources(Me.lbl_ItemName, "lbl_ItemName")
        Me.lbl_ItemName.Name = "lbl_ItemName"
        '
        'lbl_Barcode
        '
        resources.ApplyResources(Me.lbl_Barcode, "lbl_Barcode")
        Me.lbl_Barcode.Name = "lbl_Barcode"
        '
        'txtBarcod
        '
        Me.txtBarcod.BackColor = System.Drawing.Color.White
        Me.txtBarcod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBarcod, "txtBarcod")
        Me.txtBarcod.Name = "txtBarcod"
        '
        'RB_ChoseItems
        '
        resources.ApplyResources(Me.RB_ChoseItems, "RB_ChoseItems")
        Me.RB_ChoseItems.Name = "RB_ChoseItems"
        Me.RB_ChoseItems.UseVisualStyleBackColor = True
        '
        'RB_ActiveOfferPrice
        '
        resources.ApplyResources(Me.RB_ActiveOfferPrice, "RB_ActiveOfferPrice")
        Me.RB_ActiveOfferPrice.Name = "RB_ActiveOfferPrice"
        Me.RB_ActiveOfferPrice.UseVisualStyleBackColor = True
        '
        'GV_ItemProduct
        '
        Me.GV_ItemProduct.AllowUserToAddRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GV_ItemProduct.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.GV_ItemProduct.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GV_ItemProduct.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_Barcode, Me.Col_ProductName, Me.Col_UnitPrice, Me.Col_Qty, Me.Col_Cost, Me.Col_ProductPriceOffer, Me.Col_SubCatNo})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GV_ItemProduct.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.GV_ItemProduct, "GV_ItemProduct")
        Me.GV_ItemProduct.Name = "GV_ItemProduct"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GV_ItemProduct.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.GV_ItemProduct.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.GV_ItemProduct.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Col_Barcode
        '
        Me.Col_Barcode.DataPropertyName = "Barcod"
        DataGridViewCellStyle5.Format = "N0"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.Col_Barcode.DefaultCellStyle = DataGridViewCellStyle5
        resources.ApplyResources(Me.Col_Barcode, "Col_Barcode")
        Me.Col_Barcode.Name = "Col_Barcode"
        '
        'Col_ProductName
        '
        Me.Col_ProductName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Col_ProductName.DataPropertyName = "Product"
        resources.ApplyResources(Me.Col_ProductName, "Col_ProductName")
        Me.Col_ProductName.Name = "Col_ProductName"
        Me.Col_ProductName.ReadOnly = True
        '
        'Col_UnitPrice
        '
        Me.Col_UnitPrice.DataPropertyName = "UnitPrice"
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.Col_UnitPrice.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.Col_UnitPrice, "Col_UnitPrice")
        Me.Col_UnitPrice.Name = "Col_UnitPrice"
        Me.Col_UnitPrice.ReadOnly = True
        '
        'Col_Qty
        '
        Me.Col_Qty.DataPropertyName = "Qty"
        resources.ApplyResources(Me.Col_Qty, "Col_Qty")
        Me.Col_Qty.Name = "Col_Qty"
        '
        'Col_Cost
        '
        Me.Col_Cost.DataPropertyName = "Cost"
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.Col_Cost.DefaultCellStyle = DataGridViewCellStyle7
        resources.ApplyResources(Me.Col_Cost, "Col_Cost")
        Me.Col_Cost.Name = "Col_Cost"
        Me.Col_Cost.ReadOnly = True
        '
        'Col_ProductPriceOffer
        '
        Me.Col_ProductPriceOffer.DataPropertyName = "ProductPriceOffer"
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.Col_ProductPriceOffer.DefaultCellStyle = DataGridViewCellStyle8
        resources.ApplyResources(Me.Col_ProductPriceOffer, "Col_ProductPriceOffer")
        Me.Col_ProductPriceOffer.Name = "Col_ProductPriceOffer"
        '
        'Col_SubCatNo
        '
        Me.Col_SubCatNo.DataPropertyName = "P_SubCat_No"
        resources.ApplyResources(Me.Col_SubCatNo, "Col_SubCatNo")
        Me.Col_SubCatNo.Name = "Col_SubCatNo"
        '
        'frm_OffersDetailsNew
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmbNameOffer)
        Me.Controls.Add(Me.lbl_OfferName)
        Me.Controls.Add(Me.ToolStrip2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frm_OffersDetailsNew"
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.PnlGroupItem.ResumeLayout(False)
        Me.PnlSelectedItem.ResumeLayout(False)
        Me.PnlSelectedItem.PerformLayout()
        CType(Me.GV_ItemProduct, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents btn_StripNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripUpdate As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmbNameOffer As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_OfferName As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PnlSelectedItem As System.Windows.Forms.Panel
    Friend WithEvents cmbNameProduct As System.Windows.Forms.ComboBox
    Friend WithEvents Btn_InsertProduct As System.Windows.Forms.Button
    Friend WithEvents lbl_OfferQty As System.Windows.Forms.Label
    Friend WithEvents txtQtyOffer As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ItemName As System.Windows.Forms.Label
    Friend WithEvents lbl_Barcode As System.Windows.Forms.Label
    Friend WithEvents txtBarcod As System.Windows.Forms.TextBox
    Friend WithEvents RB_ActiveOfferPrice As System.Windows.Forms.RadioButton
    Friend WithEvents PnlGroupItem As System.Windows.Forms.Panel
    Friend WithEvents Btn_AddGroup As System.Windows.Forms.Button
    Friend WithEvents cmbSubCat As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Group As System.Windows.Forms.Label
    Friend WithEvents GV_ItemProduct As System.Windows.Forms.DataGridView
    Friend WithEvents RB_ChoseItems As System.Windows.Forms.RadioButton
    Friend WithEvents cmbOfferSubCat As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Group1 As System.Windows.Forms.Label
    Friend WithEvents Col_Barcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_ProductName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_UnitPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Qty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Cost As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_ProductPriceOffer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_SubCatNo As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
