<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_offerdetail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_offerdetail))
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.btn_StripNew = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripUpdate = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripExit = New System.Windows.Forms.ToolStripButton()
        Me.txtActiveG_AName = New System.Windows.Forms.TextBox()
        Me.lbl_OfferName = New System.Windows.Forms.Label()
        Me.txtActiveG_ID = New System.Windows.Forms.TextBox()
        Me.cmbNameOffer = New System.Windows.Forms.ComboBox()
        Me.lbl_CondNo = New System.Windows.Forms.Label()
        Me.lbl_Cond = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.PnlSelectedItem = New System.Windows.Forms.Panel()
        Me.cmbNameProduct = New System.Windows.Forms.ComboBox()
        Me.Btn_InsertItem = New System.Windows.Forms.Button()
        Me.lbl_OfferQty = New System.Windows.Forms.Label()
        Me.txtQtyOffer = New System.Windows.Forms.TextBox()
        Me.lbl_ItemName = New System.Windows.Forms.Label()
        Me.lbl_ItemCode = New System.Windows.Forms.Label()
        Me.txtBarcod = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.lbl_CustomerChoose = New System.Windows.Forms.Label()
        Me.GV_ProductsGift = New System.Windows.Forms.DataGridView()
        Me.Col_Code = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ItemName1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Qty1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ProductPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ItemCost1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_PriceOffer1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lbl_SameItem = New System.Windows.Forms.Label()
        Me.CK_ProductOnGift = New System.Windows.Forms.CheckBox()
        Me.RB_CustomerChoose = New System.Windows.Forms.RadioButton()
        Me.lbl_SelectedItem = New System.Windows.Forms.Label()
        Me.RB_SameItem = New System.Windows.Forms.RadioButton()
        Me.RB_SelectedItem = New System.Windows.Forms.RadioButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.RB_CalcPriceProductOffer = New System.Windows.Forms.RadioButton()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtPerDiscount = New System.Windows.Forms.TextBox()
        Me.txtbounsFixedPrice = New System.Windows.Forms.TextBox()
        Me.RB_Disc = New System.Windows.Forms.RadioButton()
        Me.RB_FixedPrice = New System.Windows.Forms.RadioButton()
        Me.CKPriceOnGift = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmbProductGift = New System.Windows.Forms.ComboBox()
        Me.txtSameItemDiscount = New System.Windows.Forms.TextBox()
        Me.lbl_ItemPriceOffer = New System.Windows.Forms.Label()
        Me.txtPriceGift = New System.Windows.Forms.TextBox()
        Me.Btn_InsertProduct = New System.Windows.Forms.Button()
        Me.lbl_Qty = New System.Windows.Forms.Label()
        Me.txtGiftQty = New System.Windows.Forms.TextBox()
        Me.lbl_ItemName1 = New System.Windows.Forms.Label()
        Me.lbl_ItemCode1 = New System.Windows.Forms.Label()
        Me.txtGiftProductBarcod = New System.Windows.Forms.TextBox()
        Me.GV_Condition = New System.Windows.Forms.DataGridView()
        Me.Col_CondNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Cond = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Required = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Col_OfferOrder = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cb_AllowShowAllProduct = New System.Windows.Forms.CheckBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.RB_SelectAtLeastOne = New System.Windows.Forms.RadioButton()
        Me.RB_SelectAllProduct = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.PnlGroupItem = New System.Windows.Forms.Panel()
        Me.Btn_InsertGroup = New System.Windows.Forms.Button()
        Me.cmbSubCat = New System.Windows.Forms.ComboBox()
        Me.lbl_FromGroup = New System.Windows.Forms.Label()
        Me.GV_ItemProduct = New System.Windows.Forms.DataGridView()
        Me.Col_Barcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ItemName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ItemPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Qty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ItemCost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_PriceOffer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_SubCatNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Btn_InsertCondition = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ToolStrip2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.PnlSelectedItem.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.GV_ProductsGift, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.GV_Condition, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.PnlGroupItem.SuspendLayout()
        CType(Me.GV_ItemProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_StripNew, Me.ToolStripSeparator9, Me.btn_StripUpdate, Me.ToolStripSeparator10, Me.btn_StripDelete, Me.ToolStripSeparator11, Me.ToolStripSeparator12, Me.btn_StripSave, Me.ToolStripSeparator13, Me.ToolStripSeparator14, Me.btn_StripRefresh, Me.ToolStripSeparator15, Me.ToolStripSeparator16, Me.btn_StripExit})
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
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        resources.ApplyResources(Me.ToolStripSeparator12, "ToolStripSeparator12")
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
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        resources.ApplyResources(Me.ToolStripSeparator14, "ToolStripSeparator14")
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
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        resources.ApplyResources(Me.ToolStripSeparator16, "ToolStripSeparator16")
        '
        'btn_StripExit
        '
        Me.btn_StripExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripExit, "btn_StripExit")
        Me.btn_StripExit.Name = "btn_StripExit"
        '
        'txtActiveG_AName
        '
        Me.txtActiveG_AName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtActiveG_AName, "txtActiveG_AName")
        Me.txtActiveG_AName.Name = "txtActiveG_AName"
        '
        'lbl_OfferName
        '
        resources.ApplyResources(Me.lbl_OfferName, "lbl_OfferName")
        Me.lbl_OfferName.Name = "lbl_OfferName"
        '
        'txtActiveG_ID
        '
        Me.txtActiveG_ID.BackColor = System.Drawing.Color.White
        Me.txtActiveG_ID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtActiveG_ID, "txtActiveG_ID")
        Me.txtActiveG_ID.Name = "txtActiveG_ID"
        '
        'cmbNameOffer
        '
        Me.cmbNameOffer.FormattingEnabled = True
        resources.ApplyResources(Me.cmbNameOffer, "cmbNameOffer")
        Me.cmbNameOffer.Name = "cmbNameOffer"
        '
        'lbl_CondNo
        '
        resources.ApplyResources(Me.lbl_CondNo, "lbl_CondNo")
        Me.lbl_CondNo.Name = "lbl_CondNo"
        '
        'lbl_Cond
        '
        resources.ApplyResources(Me.lbl_Cond, "lbl_Cond")
        Me.lbl_Cond.Name = "lbl_Cond"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Controls.Add(Me.GV_Condition)
        Me.GroupBox1.Controls.Add(Me.Cb_AllowShowAllProduct)
        Me.GroupBox1.Controls.Add(Me.Panel3)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.GV_ItemProduct)
        Me.GroupBox1.Controls.Add(Me.lbl_Cond)
        Me.GroupBox1.Controls.Add(Me.Btn_InsertCondition)
        Me.GroupBox1.Controls.Add(Me.lbl_CondNo)
        Me.GroupBox1.Controls.Add(Me.txtActiveG_ID)
        Me.GroupBox1.Controls.Add(Me.txtActiveG_AName)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.PnlSelectedItem)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'PnlSelectedItem
        '
        Me.PnlSelectedItem.Controls.Add(Me.cmbNameProduct)
        Me.PnlSelectedItem.Controls.Add(Me.Btn_InsertItem)
        Me.PnlSelectedItem.Controls.Add(Me.lbl_OfferQty)
        Me.PnlSelectedItem.Controls.Add(Me.txtQtyOffer)
        Me.PnlSelectedItem.Controls.Add(Me.lbl_ItemName)
        Me.PnlSelectedItem.Controls.Add(Me.lbl_ItemCode)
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
        'Btn_InsertItem
        '
        resources.ApplyResources(Me.Btn_InsertItem, "Btn_InsertItem")
        Me.Btn_InsertItem.Name = "Btn_InsertItem"
        Me.Btn_InsertItem.UseVisualStyleBackColor = True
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
        'lbl_ItemCode
        '
        resources.ApplyResources(Me.lbl_ItemCode, "lbl_ItemCode")
        Me.lbl_ItemCode.Name = "lbl_ItemCode"
        '
        'txtBarcod
        '
        Me.txtBarcod.BackColor = System.Drawing.Color.White
        Me.txtBarcod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBarcod, "txtBarcod")
        Me.txtBarcod.Name = "txtBarcod"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.lbl_CustomerChoose)
        Me.GroupBox4.Controls.Add(Me.GV_ProductsGift)
        Me.GroupBox4.Controls.Add(Me.lbl_SameItem)
        Me.GroupBox4.Controls.Add(Me.CK_ProductOnGift)
        Me.GroupBox4.Controls.Add(Me.RB_CustomerChoose)
        Me.GroupBox4.Controls.Add(Me.lbl_SelectedItem)
        Me.GroupBox4.Controls.Add(Me.RB_SameItem)
        Me.GroupBox4.Controls.Add(Me.RB_SelectedItem)
        Me.GroupBox4.Controls.Add(Me.GroupBox5)
        Me.GroupBox4.Controls.Add(Me.CheckBox3)
        Me.GroupBox4.Controls.Add(Me.Panel1)
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'lbl_CustomerChoose
        '
        resources.ApplyResources(Me.lbl_CustomerChoose, "lbl_CustomerChoose")
        Me.lbl_CustomerChoose.Name = "lbl_CustomerChoose"
        '
        'GV_ProductsGift
        '
        Me.GV_ProductsGift.AllowUserToAddRows = False
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle26.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GV_ProductsGift.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle26
        Me.GV_ProductsGift.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GV_ProductsGift.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_Code, Me.Col_ItemName1, Me.Col_Qty1, Me.Col_ProductPrice, Me.Col_ItemCost1, Me.Col_PriceOffer1})
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle27.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle27.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GV_ProductsGift.DefaultCellStyle = DataGridViewCellStyle27
        resources.ApplyResources(Me.GV_ProductsGift, "GV_ProductsGift")
        Me.GV_ProductsGift.Name = "GV_ProductsGift"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle28.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle28.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GV_ProductsGift.RowHeadersDefaultCellStyle = DataGridViewCellStyle28
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.GV_ProductsGift.RowsDefaultCellStyle = DataGridViewCellStyle29
        '
        'Col_Code
        '
        Me.Col_Code.DataPropertyName = "Col_Code"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Col_Code.DefaultCellStyle = DataGridViewCellStyle30
        resources.ApplyResources(Me.Col_Code, "Col_Code")
        Me.Col_Code.Name = "Col_Code"
        '
        'Col_ItemName1
        '
        Me.Col_ItemName1.DataPropertyName = "Col_ItemProduct"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Col_ItemName1.DefaultCellStyle = DataGridViewCellStyle31
        resources.ApplyResources(Me.Col_ItemName1, "Col_ItemName1")
        Me.Col_ItemName1.Name = "Col_ItemName1"
        Me.Col_ItemName1.ReadOnly = True
        '
        'Col_Qty1
        '
        Me.Col_Qty1.DataPropertyName = "Col_Qty1"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Col_Qty1.DefaultCellStyle = DataGridViewCellStyle32
        resources.ApplyResources(Me.Col_Qty1, "Col_Qty1")
        Me.Col_Qty1.Name = "Col_Qty1"
        '
        'Col_ProductPrice
        '
        Me.Col_ProductPrice.DataPropertyName = "Col_ProductPrice"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Col_ProductPrice.DefaultCellStyle = DataGridViewCellStyle33
        resources.ApplyResources(Me.Col_ProductPrice, "Col_ProductPrice")
        Me.Col_ProductPrice.Name = "Col_ProductPrice"
        Me.Col_ProductPrice.ReadOnly = True
        '
        'Col_ItemCost1
        '
        Me.Col_ItemCost1.DataPropertyName = "Col_ItemCost"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Col_ItemCost1.DefaultCellStyle = DataGridViewCellStyle34
        resources.ApplyResources(Me.Col_ItemCost1, "Col_ItemCost1")
        Me.Col_ItemCost1.Name = "Col_ItemCost1"
        Me.Col_ItemCost1.ReadOnly = True
        '
        'Col_PriceOffer1
        '
        Me.Col_PriceOffer1.DataPropertyName = "Col_PriceOffer"
        resources.ApplyResources(Me.Col_PriceOffer1, "Col_PriceOffer1")
        Me.Col_PriceOffer1.Name = "Col_PriceOffer1"
        '
        'lbl_SameItem
        '
        resources.ApplyResources(Me.lbl_SameItem, "lbl_SameItem")
        Me.lbl_SameItem.Name = "lbl_SameItem"
        '
        'CK_ProductOnGift
        '
        resources.ApplyResources(Me.CK_ProductOnGift, "CK_ProductOnGift")
        Me.CK_ProductOnGift.Name = "CK_ProductOnGift"
        Me.CK_ProductOnGift.UseVisualStyleBackColor = True
        '
        'RB_CustomerChoose
        '
        resources.ApplyResources(Me.RB_CustomerChoose, "RB_CustomerChoose")
        Me.RB_CustomerChoose.Name = "RB_CustomerChoose"
        Me.RB_CustomerChoose.UseVisualStyleBackColor = True
        '
        'lbl_SelectedItem
        '
        resources.ApplyResources(Me.lbl_SelectedItem, "lbl_SelectedItem")
        Me.lbl_SelectedItem.Name = "lbl_SelectedItem"
        '
        'RB_SameItem
        '
        resources.ApplyResources(Me.RB_SameItem, "RB_SameItem")
        Me.RB_SameItem.Name = "RB_SameItem"
        Me.RB_SameItem.UseVisualStyleBackColor = True
        '
        'RB_SelectedItem
        '
        resources.ApplyResources(Me.RB_SelectedItem, "RB_SelectedItem")
        Me.RB_SelectedItem.Checked = True
        Me.RB_SelectedItem.Name = "RB_SelectedItem"
        Me.RB_SelectedItem.TabStop = True
        Me.RB_SelectedItem.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Panel2)
        Me.GroupBox5.Controls.Add(Me.CKPriceOnGift)
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.RB_CalcPriceProductOffer)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.txtPerDiscount)
        Me.Panel2.Controls.Add(Me.txtbounsFixedPrice)
        Me.Panel2.Controls.Add(Me.RB_Disc)
        Me.Panel2.Controls.Add(Me.RB_FixedPrice)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'RB_CalcPriceProductOffer
        '
        resources.ApplyResources(Me.RB_CalcPriceProductOffer, "RB_CalcPriceProductOffer")
        Me.RB_CalcPriceProductOffer.Name = "RB_CalcPriceProductOffer"
        Me.RB_CalcPriceProductOffer.TabStop = True
        Me.RB_CalcPriceProductOffer.UseVisualStyleBackColor = True
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'txtPerDiscount
        '
        Me.txtPerDiscount.BackColor = System.Drawing.Color.White
        Me.txtPerDiscount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtPerDiscount, "txtPerDiscount")
        Me.txtPerDiscount.Name = "txtPerDiscount"
        '
        'txtbounsFixedPrice
        '
        Me.txtbounsFixedPrice.BackColor = System.Drawing.Color.White
        Me.txtbounsFixedPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtbounsFixedPrice, "txtbounsFixedPrice")
        Me.txtbounsFixedPrice.Name = "txtbounsFixedPrice"
        '
        'RB_Disc
        '
        resources.ApplyResources(Me.RB_Disc, "RB_Disc")
        Me.RB_Disc.Name = "RB_Disc"
        Me.RB_Disc.TabStop = True
        Me.RB_Disc.UseVisualStyleBackColor = True
        '
        'RB_FixedPrice
        '
        resources.ApplyResources(Me.RB_FixedPrice, "RB_FixedPrice")
        Me.RB_FixedPrice.Name = "RB_FixedPrice"
        Me.RB_FixedPrice.TabStop = True
        Me.RB_FixedPrice.UseVisualStyleBackColor = True
        '
        'CKPriceOnGift
        '
        resources.ApplyResources(Me.CKPriceOnGift, "CKPriceOnGift")
        Me.CKPriceOnGift.Name = "CKPriceOnGift"
        Me.CKPriceOnGift.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        resources.ApplyResources(Me.CheckBox3, "CheckBox3")
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmbProductGift)
        Me.Panel1.Controls.Add(Me.txtSameItemDiscount)
        Me.Panel1.Controls.Add(Me.lbl_ItemPriceOffer)
        Me.Panel1.Controls.Add(Me.txtPriceGift)
        Me.Panel1.Controls.Add(Me.Btn_InsertProduct)
        Me.Panel1.Controls.Add(Me.lbl_Qty)
        Me.Panel1.Controls.Add(Me.txtGiftQty)
        Me.Panel1.Controls.Add(Me.lbl_ItemName1)
        Me.Panel1.Controls.Add(Me.lbl_ItemCode1)
        Me.Panel1.Controls.Add(Me.txtGiftProductBarcod)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'cmbProductGift
        '
        Me.cmbProductGift.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProductGift.FormattingEnabled = True
        resources.ApplyResources(Me.cmbProductGift, "cmbProductGift")
        Me.cmbProductGift.Name = "cmbProductGift"
        '
        'txtSameItemDiscount
        '
        Me.txtSameItemDiscount.BackColor = System.Drawing.Color.White
        Me.txtSameItemDiscount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtSameItemDiscount, "txtSameItemDiscount")
        Me.txtSameItemDiscount.Name = "txtSameItemDiscount"
        '
        'lbl_ItemPriceOffer
        '
        resources.ApplyResources(Me.lbl_ItemPriceOffer, "lbl_ItemPriceOffer")
        Me.lbl_ItemPriceOffer.Name = "lbl_ItemPriceOffer"
        '
        'txtPriceGift
        '
        Me.txtPriceGift.BackColor = System.Drawing.Color.White
        Me.txtPriceGift.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtPriceGift, "txtPriceGift")
        Me.txtPriceGift.Name = "txtPriceGift"
        '
        'Btn_InsertProduct
        '
        resources.ApplyResources(Me.Btn_InsertProduct, "Btn_InsertProduct")
        Me.Btn_InsertProduct.Name = "Btn_InsertProduct"
        Me.Btn_InsertProduct.UseVisualStyleBackColor = True
        '
        'lbl_Qty
        '
        resources.ApplyResources(Me.lbl_Qty, "lbl_Qty")
        Me.lbl_Qty.Name = "lbl_Qty"
        '
        'txtGiftQty
        '
        Me.txtGiftQty.BackColor = System.Drawing.Color.White
        Me.txtGiftQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtGiftQty, "txtGiftQty")
        Me.txtGiftQty.Name = "txtGiftQty"
        '
        'lbl_ItemName1
        '
        resources.ApplyResources(Me.lbl_ItemName1, "lbl_ItemName1")
        Me.lbl_ItemName1.Name = "lbl_ItemName1"
        '
        'lbl_ItemCode1
        '
        resources.ApplyResources(Me.lbl_ItemCode1, "lbl_ItemCode1")
        Me.lbl_ItemCode1.Name = "lbl_ItemCode1"
        '
        'txtGiftProductBarcod
        '
        Me.txtGiftProductBarcod.BackColor = System.Drawing.Color.White
        Me.txtGiftProductBarcod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtGiftProductBarcod, "txtGiftProductBarcod")
        Me.txtGiftProductBarcod.Name = "txtGiftProductBarcod"
        '
        'GV_Condition
        '
        Me.GV_Condition.AllowUserToAddRows = False
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle35.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle35.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle35.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle35.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle35.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle35.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GV_Condition.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle35
        Me.GV_Condition.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GV_Condition.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_CondNo, Me.Col_Cond, Me.Col_Required, Me.Col_OfferOrder})
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle36.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle36.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle36.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle36.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle36.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle36.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GV_Condition.DefaultCellStyle = DataGridViewCellStyle36
        resources.ApplyResources(Me.GV_Condition, "GV_Condition")
        Me.GV_Condition.Name = "GV_Condition"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle37.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle37.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle37.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle37.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle37.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle37.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GV_Condition.RowHeadersDefaultCellStyle = DataGridViewCellStyle37
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.GV_Condition.RowsDefaultCellStyle = DataGridViewCellStyle38
        '
        'Col_CondNo
        '
        Me.Col_CondNo.DataPropertyName = "No"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Col_CondNo.DefaultCellStyle = DataGridViewCellStyle39
        resources.ApplyResources(Me.Col_CondNo, "Col_CondNo")
        Me.Col_CondNo.Name = "Col_CondNo"
        Me.Col_CondNo.ReadOnly = True
        '
        'Col_Cond
        '
        Me.Col_Cond.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Col_Cond.DataPropertyName = "Condition"
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Col_Cond.DefaultCellStyle = DataGridViewCellStyle40
        resources.ApplyResources(Me.Col_Cond, "Col_Cond")
        Me.Col_Cond.Name = "Col_Cond"
        Me.Col_Cond.ReadOnly = True
        '
        'Col_Required
        '
        Me.Col_Required.DataPropertyName = "Required"
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle41.NullValue = False
        Me.Col_Required.DefaultCellStyle = DataGridViewCellStyle41
        resources.ApplyResources(Me.Col_Required, "Col_Required")
        Me.Col_Required.Name = "Col_Required"
        Me.Col_Required.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Col_Required.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Col_OfferOrder
        '
        Me.Col_OfferOrder.DataPropertyName = "OfferOrder"
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Col_OfferOrder.DefaultCellStyle = DataGridViewCellStyle42
        resources.ApplyResources(Me.Col_OfferOrder, "Col_OfferOrder")
        Me.Col_OfferOrder.Name = "Col_OfferOrder"
        '
        'Cb_AllowShowAllProduct
        '
        resources.ApplyResources(Me.Cb_AllowShowAllProduct, "Cb_AllowShowAllProduct")
        Me.Cb_AllowShowAllProduct.Name = "Cb_AllowShowAllProduct"
        Me.Cb_AllowShowAllProduct.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.RB_SelectAtLeastOne)
        Me.Panel3.Controls.Add(Me.RB_SelectAllProduct)
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Name = "Panel3"
        '
        'RB_SelectAtLeastOne
        '
        resources.ApplyResources(Me.RB_SelectAtLeastOne, "RB_SelectAtLeastOne")
        Me.RB_SelectAtLeastOne.Name = "RB_SelectAtLeastOne"
        Me.RB_SelectAtLeastOne.UseVisualStyleBackColor = True
        '
        'RB_SelectAllProduct
        '
        resources.ApplyResources(Me.RB_SelectAllProduct, "RB_SelectAllProduct")
        Me.RB_SelectAllProduct.Checked = True
        Me.RB_SelectAllProduct.Name = "RB_SelectAllProduct"
        Me.RB_SelectAllProduct.TabStop = True
        Me.RB_SelectAllProduct.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.PnlGroupItem)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'PnlGroupItem
        '
        Me.PnlGroupItem.Controls.Add(Me.Btn_InsertGroup)
        Me.PnlGroupItem.Controls.Add(Me.cmbSubCat)
        Me.PnlGroupItem.Controls.Add(Me.lbl_FromGroup)
        resources.ApplyResources(Me.PnlGroupItem, "PnlGroupItem")
        Me.PnlGroupItem.Name = "PnlGroupItem"
        '
        'Btn_InsertGroup
        '
        resources.ApplyResources(Me.Btn_InsertGroup, "Btn_InsertGroup")
        Me.Btn_InsertGroup.Name = "Btn_InsertGroup"
        Me.Btn_InsertGroup.UseVisualStyleBackColor = True
        '
        'cmbSubCat
        '
        Me.cmbSubCat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSubCat.FormattingEnabled = True
        Me.cmbSubCat.Items.AddRange(New Object() {resources.GetString("cmbSubCat.Items"), resources.GetString("cmbSubCat.Items1"), resources.GetString("cmbSubCat.Items2")})
        resources.ApplyResources(Me.cmbSubCat, "cmbSubCat")
        Me.cmbSubCat.Name = "cmbSubCat"
        '
        'lbl_FromGroup
        '
        resources.ApplyResources(Me.lbl_FromGroup, "lbl_FromGroup")
        Me.lbl_FromGroup.Name = "lbl_FromGroup"
        '
        'GV_ItemProduct
        '
        Me.GV_ItemProduct.AllowUserToAddRows = False
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle43.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle43.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle43.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle43.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle43.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle43.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GV_ItemProduct.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle43
        Me.GV_ItemProduct.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GV_ItemProduct.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_Barcode, Me.Col_ItemName, Me.Col_ItemPrice, Me.Col_Qty, Me.Col_ItemCost, Me.Col_PriceOffer, Me.Col_SubCatNo})
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle44.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle44.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle44.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle44.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle44.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle44.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GV_ItemProduct.DefaultCellStyle = DataGridViewCellStyle44
        resources.ApplyResources(Me.GV_ItemProduct, "GV_ItemProduct")
        Me.GV_ItemProduct.Name = "GV_ItemProduct"
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle45.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle45.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle45.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle45.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle45.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle45.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GV_ItemProduct.RowHeadersDefaultCellStyle = DataGridViewCellStyle45
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.GV_ItemProduct.RowsDefaultCellStyle = DataGridViewCellStyle46
        '
        'Col_Barcode
        '
        Me.Col_Barcode.DataPropertyName = "Col_Barcode"
        resources.ApplyResources(Me.Col_Barcode, "Col_Barcode")
        Me.Col_Barcode.Name = "Col_Barcode"
        '
        'Col_ItemName
        '
        Me.Col_ItemName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Col_ItemName.DataPropertyName = "Col_ItemName"
        resources.ApplyResources(Me.Col_ItemName, "Col_ItemName")
        Me.Col_ItemName.Name = "Col_ItemName"
        Me.Col_ItemName.ReadOnly = True
        '
        'Col_ItemPrice
        '
        Me.Col_ItemPrice.DataPropertyName = "Col_ItemPrice"
        resources.ApplyResources(Me.Col_ItemPrice, "Col_ItemPrice")
        Me.Col_ItemPrice.Name = "Col_ItemPrice"
        Me.Col_ItemPrice.ReadOnly = True
        '
        'Col_Qty
        '
        Me.Col_Qty.DataPropertyName = "Col_Qty"
        resources.ApplyResources(Me.Col_Qty, "Col_Qty")
        Me.Col_Qty.Name = "Col_Qty"
        '
        'Col_ItemCost
        '
        Me.Col_ItemCost.DataPropertyName = "Col_ItemCost"
        resources.ApplyResources(Me.Col_ItemCost, "Col_ItemCost")
        Me.Col_ItemCost.Name = "Col_ItemCost"
        Me.Col_ItemCost.ReadOnly = True
        '
        'Col_PriceOffer
        '
        Me.Col_PriceOffer.DataPropertyName = "Col_PriceOffer"
        resources.ApplyResources(Me.Col_PriceOffer, "Col_PriceOffer")
        Me.Col_PriceOffer.Name = "Col_PriceOffer"
        '
        'Col_SubCatNo
        '
        Me.Col_SubCatNo.DataPropertyName = "P_SubCat_No"
        resources.ApplyResources(Me.Col_SubCatNo, "Col_SubCatNo")
        Me.Col_SubCatNo.Name = "Col_SubCatNo"
        '
        'Btn_InsertCondition
        '
        resources.ApplyResources(Me.Btn_InsertCondition, "Btn_InsertCondition")
        Me.Btn_InsertCondition.Name = "Btn_InsertCondition"
        Me.Btn_InsertCondition.UseVisualStyleBackColor = True
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'frm_offerdetail
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cmbNameOffer)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.lbl_OfferName)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.GroupBox1)
        Me.MaximizeBox = False
        Me.Name = "frm_offerdetail"
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.PnlSelectedItem.ResumeLayout(False)
        Me.PnlSelectedItem.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.GV_ProductsGift, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.GV_Condition, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.PnlGroupItem.ResumeLayout(False)
        Me.PnlGroupItem.PerformLayout()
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
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtActiveG_AName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_OfferName As System.Windows.Forms.Label
    Friend WithEvents txtActiveG_ID As System.Windows.Forms.TextBox
    Friend WithEvents cmbNameOffer As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_CondNo As System.Windows.Forms.Label
    Friend WithEvents lbl_Cond As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GV_ItemProduct As System.Windows.Forms.DataGridView
    Friend WithEvents Btn_InsertCondition As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents PnlGroupItem As System.Windows.Forms.Panel
    Friend WithEvents Btn_InsertGroup As System.Windows.Forms.Button
    Friend WithEvents cmbSubCat As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_FromGroup As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents PnlSelectedItem As System.Windows.Forms.Panel
    Friend WithEvents Btn_InsertItem As System.Windows.Forms.Button
    Friend WithEvents lbl_OfferQty As System.Windows.Forms.Label
    Friend WithEvents txtQtyOffer As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ItemName As System.Windows.Forms.Label
    Friend WithEvents lbl_ItemCode As System.Windows.Forms.Label
    Friend WithEvents txtBarcod As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Btn_InsertProduct As System.Windows.Forms.Button
    Friend WithEvents lbl_Qty As System.Windows.Forms.Label
    Friend WithEvents txtGiftQty As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ItemName1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ItemCode1 As System.Windows.Forms.Label
    Friend WithEvents txtGiftProductBarcod As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents CKPriceOnGift As System.Windows.Forms.CheckBox
    Friend WithEvents GV_Condition As System.Windows.Forms.DataGridView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtPerDiscount As System.Windows.Forms.TextBox
    Friend WithEvents txtbounsFixedPrice As System.Windows.Forms.TextBox
    Friend WithEvents RB_Disc As System.Windows.Forms.RadioButton
    Friend WithEvents RB_FixedPrice As System.Windows.Forms.RadioButton
    Friend WithEvents lbl_ItemPriceOffer As System.Windows.Forms.Label
    Friend WithEvents txtPriceGift As System.Windows.Forms.TextBox
    Friend WithEvents Cb_AllowShowAllProduct As System.Windows.Forms.CheckBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents RB_SelectAtLeastOne As System.Windows.Forms.RadioButton
    Friend WithEvents RB_SelectAllProduct As System.Windows.Forms.RadioButton
    Friend WithEvents GV_ProductsGift As System.Windows.Forms.DataGridView
    Friend WithEvents RB_CalcPriceProductOffer As System.Windows.Forms.RadioButton
    Friend WithEvents CK_ProductOnGift As System.Windows.Forms.CheckBox
    Friend WithEvents cmbNameProduct As System.Windows.Forms.ComboBox
    Friend WithEvents cmbProductGift As System.Windows.Forms.ComboBox
    Friend WithEvents RB_CustomerChoose As System.Windows.Forms.RadioButton
    Friend WithEvents RB_SameItem As System.Windows.Forms.RadioButton
    Friend WithEvents RB_SelectedItem As System.Windows.Forms.RadioButton
    Friend WithEvents lbl_CustomerChoose As System.Windows.Forms.Label
    Friend WithEvents txtSameItemDiscount As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Col_CondNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Cond As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Required As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Col_OfferOrder As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Barcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_ItemName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_ItemPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Qty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_ItemCost As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_PriceOffer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_SubCatNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Code As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_ItemName1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Qty1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_ProductPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_ItemCost1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_PriceOffer1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lbl_SameItem As System.Windows.Forms.Label
    Friend WithEvents lbl_SelectedItem As System.Windows.Forms.Label
End Class
