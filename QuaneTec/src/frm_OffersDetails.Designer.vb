<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_OffersDetails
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_OffersDetails))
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
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Me.cmbNameOffer = New System.Windows.Forms.ComboBox()
        Me.lbl_OfferName = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.PnlSelectedItem = New System.Windows.Forms.Panel()
        Me.cmbNameProduct = New System.Windows.Forms.ComboBox()
        Me.btn_InsertProduct = New System.Windows.Forms.Button()
        Me.lbl_OfferQty = New System.Windows.Forms.Label()
        Me.txtQtyOffer = New System.Windows.Forms.TextBox()
        Me.lbl_ItemName = New System.Windows.Forms.Label()
        Me.lbl_ItemCode = New System.Windows.Forms.Label()
        Me.txtBarcod = New System.Windows.Forms.TextBox()
        Me.PnlGroupItem = New System.Windows.Forms.Panel()
        Me.btn_SubCatInsert = New System.Windows.Forms.Button()
        Me.cmbSubCat = New System.Windows.Forms.ComboBox()
        Me.lbl_FromGroup = New System.Windows.Forms.Label()
        Me.CB_AllowShowAllProducts = New System.Windows.Forms.CheckBox()
        Me.GB_GiftIfConditionTrue = New System.Windows.Forms.GroupBox()
        Me.RB_CustomerChoose = New System.Windows.Forms.RadioButton()
        Me.CB_ProductOnGift = New System.Windows.Forms.CheckBox()
        Me.RB_SameItem = New System.Windows.Forms.RadioButton()
        Me.CB_PriceOnGift = New System.Windows.Forms.CheckBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.RB_PriceProductOffer = New System.Windows.Forms.RadioButton()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtPerDiscount = New System.Windows.Forms.TextBox()
        Me.txtbounsFixedPrice = New System.Windows.Forms.TextBox()
        Me.RB_DiscountGift = New System.Windows.Forms.RadioButton()
        Me.RB_FixedPrice = New System.Windows.Forms.RadioButton()
        Me.RB_SeclecedChoosItem = New System.Windows.Forms.RadioButton()
        Me.gvProductsGift = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ItemName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Qty1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_UnitPrice1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Cost1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_PriceOffer1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbl_Discount = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbProductGift = New System.Windows.Forms.ComboBox()
        Me.txtSameItemDiscount = New System.Windows.Forms.TextBox()
        Me.lbl_SellPriceInOffer = New System.Windows.Forms.Label()
        Me.txtPriceGift = New System.Windows.Forms.TextBox()
        Me.btn_InsertProductGift = New System.Windows.Forms.Button()
        Me.lbl_Qty = New System.Windows.Forms.Label()
        Me.txtGiftQty = New System.Windows.Forms.TextBox()
        Me.lbl_ItemName1 = New System.Windows.Forms.Label()
        Me.lbl_ItemCode1 = New System.Windows.Forms.Label()
        Me.txtGiftProductBarcod = New System.Windows.Forms.TextBox()
        Me.gvCondition = New System.Windows.Forms.DataGridView()
        Me.Col_No = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Condition = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Required = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Col_OfferOrder = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.RB_SelectAtLeastOne = New System.Windows.Forms.RadioButton()
        Me.RB_SelectAllProduct = New System.Windows.Forms.RadioButton()
        Me.gvItemProduct = New System.Windows.Forms.DataGridView()
        Me.Barcod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Product = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_UnitPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Qty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Cost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ProductPriceOffer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.P_SubCat_No = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lbl_ConditionName = New System.Windows.Forms.Label()
        Me.btn_InsertCondition = New System.Windows.Forms.Button()
        Me.lbl_ConditionNo = New System.Windows.Forms.Label()
        Me.txtActiveG_ID = New System.Windows.Forms.TextBox()
        Me.txtActiveG_AName = New System.Windows.Forms.TextBox()
        Me.ToolStrip2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.PnlSelectedItem.SuspendLayout()
        Me.PnlGroupItem.SuspendLayout()
        Me.GB_GiftIfConditionTrue.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.gvProductsGift, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.gvCondition, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.gvItemProduct, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.PnlGroupItem)
        Me.GroupBox1.Controls.Add(Me.cmbNameOffer)
        Me.GroupBox1.Controls.Add(Me.CB_AllowShowAllProducts)
        Me.GroupBox1.Controls.Add(Me.lbl_OfferName)
        Me.GroupBox1.Controls.Add(Me.GB_GiftIfConditionTrue)
        Me.GroupBox1.Controls.Add(Me.gvCondition)
        Me.GroupBox1.Controls.Add(Me.Panel3)
        Me.GroupBox1.Controls.Add(Me.gvItemProduct)
        Me.GroupBox1.Controls.Add(Me.lbl_ConditionName)
        Me.GroupBox1.Controls.Add(Me.btn_InsertCondition)
        Me.GroupBox1.Controls.Add(Me.lbl_ConditionNo)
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
        Me.PnlSelectedItem.Controls.Add(Me.btn_InsertProduct)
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
        Me.cmbNameProduct.FormattingEnabled = True
        resources.ApplyResources(Me.cmbNameProduct, "cmbNameProduct")
        Me.cmbNameProduct.Name = "cmbNameProduct"
        '
        'btn_InsertProduct
        '
        resources.ApplyResources(Me.btn_InsertProduct, "btn_InsertProduct")
        Me.btn_InsertProduct.Name = "btn_InsertProduct"
        Me.btn_InsertProduct.UseVisualStyleBackColor = True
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
        'PnlGroupItem
        '
        Me.PnlGroupItem.Controls.Add(Me.btn_SubCatInsert)
        Me.PnlGroupItem.Controls.Add(Me.cmbSubCat)
        Me.PnlGroupItem.Controls.Add(Me.lbl_FromGroup)
        resources.ApplyResources(Me.PnlGroupItem, "PnlGroupItem")
        Me.PnlGroupItem.Name = "PnlGroupItem"
        '
        'btn_SubCatInsert
        '
        resources.ApplyResources(Me.btn_SubCatInsert, "btn_SubCatInsert")
        Me.btn_SubCatInsert.Name = "btn_SubCatInsert"
        Me.btn_SubCatInsert.UseVisualStyleBackColor = True
        '
        'cmbSubCat
        '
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
        'CB_AllowShowAllProducts
        '
        resources.ApplyResources(Me.CB_AllowShowAllProducts, "CB_AllowShowAllProducts")
        Me.CB_AllowShowAllProducts.Name = "CB_AllowShowAllProducts"
        Me.CB_AllowShowAllProducts.UseVisualStyleBackColor = True
        '
        'GB_GiftIfConditionTrue
        '
        Me.GB_GiftIfConditionTrue.Controls.Add(Me.RB_CustomerChoose)
        Me.GB_GiftIfConditionTrue.Controls.Add(Me.CB_ProductOnGift)
        Me.GB_GiftIfConditionTrue.Controls.Add(Me.RB_SameItem)
        Me.GB_GiftIfConditionTrue.Controls.Add(Me.CB_PriceOnGift)
        Me.GB_GiftIfConditionTrue.Controls.Add(Me.Panel2)
        Me.GB_GiftIfConditionTrue.Controls.Add(Me.RB_SeclecedChoosItem)
        Me.GB_GiftIfConditionTrue.Controls.Add(Me.gvProductsGift)
        Me.GB_GiftIfConditionTrue.Controls.Add(Me.CheckBox3)
        Me.GB_GiftIfConditionTrue.Controls.Add(Me.Panel1)
        resources.ApplyResources(Me.GB_GiftIfConditionTrue, "GB_GiftIfConditionTrue")
        Me.GB_GiftIfConditionTrue.Name = "GB_GiftIfConditionTrue"
        Me.GB_GiftIfConditionTrue.TabStop = False
        '
        'RB_CustomerChoose
        '
        resources.ApplyResources(Me.RB_CustomerChoose, "RB_CustomerChoose")
        Me.RB_CustomerChoose.Name = "RB_CustomerChoose"
        Me.RB_CustomerChoose.UseVisualStyleBackColor = True
        '
        'CB_ProductOnGift
        '
        resources.ApplyResources(Me.CB_ProductOnGift, "CB_ProductOnGift")
        Me.CB_ProductOnGift.Name = "CB_ProductOnGift"
        Me.CB_ProductOnGift.UseVisualStyleBackColor = True
        '
        'RB_SameItem
        '
        resources.ApplyResources(Me.RB_SameItem, "RB_SameItem")
        Me.RB_SameItem.Name = "RB_SameItem"
        Me.RB_SameItem.UseVisualStyleBackColor = True
        '
        'CB_PriceOnGift
        '
        resources.ApplyResources(Me.CB_PriceOnGift, "CB_PriceOnGift")
        Me.CB_PriceOnGift.Name = "CB_PriceOnGift"
        Me.CB_PriceOnGift.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.RB_PriceProductOffer)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.txtPerDiscount)
        Me.Panel2.Controls.Add(Me.txtbounsFixedPrice)
        Me.Panel2.Controls.Add(Me.RB_DiscountGift)
        Me.Panel2.Controls.Add(Me.RB_FixedPrice)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'RB_PriceProductOffer
        '
        resources.ApplyResources(Me.RB_PriceProductOffer, "RB_PriceProductOffer")
        Me.RB_PriceProductOffer.Checked = True
        Me.RB_PriceProductOffer.Name = "RB_PriceProductOffer"
        Me.RB_PriceProductOffer.TabStop = True
        Me.RB_PriceProductOffer.UseVisualStyleBackColor = True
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
        'RB_DiscountGift
        '
        resources.ApplyResources(Me.RB_DiscountGift, "RB_DiscountGift")
        Me.RB_DiscountGift.Name = "RB_DiscountGift"
        Me.RB_DiscountGift.UseVisualStyleBackColor = True
        '
        'RB_FixedPrice
        '
        resources.ApplyResources(Me.RB_FixedPrice, "RB_FixedPrice")
        Me.RB_FixedPrice.Name = "RB_FixedPrice"
        Me.RB_FixedPrice.UseVisualStyleBackColor = True
        '
        'RB_SeclecedChoosItem
        '
        resources.ApplyResources(Me.RB_SeclecedChoosItem, "RB_SeclecedChoosItem")
        Me.RB_SeclecedChoosItem.Checked = True
        Me.RB_SeclecedChoosItem.Name = "RB_SeclecedChoosItem"
        Me.RB_SeclecedChoosItem.TabStop = True
        Me.RB_SeclecedChoosItem.UseVisualStyleBackColor = True
        '
        'gvProductsGift
        '
        Me.gvProductsGift.AllowUserToAddRows = False
        Me.gvProductsGift.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gvProductsGift.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvProductsGift.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.gvProductsGift.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvProductsGift.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn5, Me.Col_ItemName, Me.Col_Qty1, Me.Col_UnitPrice1, Me.Col_Cost1, Me.Col_PriceOffer1})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvProductsGift.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.gvProductsGift, "gvProductsGift")
        Me.gvProductsGift.Name = "gvProductsGift"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvProductsGift.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.gvProductsGift.RowsDefaultCellStyle = DataGridViewCellStyle4
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Barcod"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle5
        resources.ApplyResources(Me.DataGridViewTextBoxColumn5, "DataGridViewTextBoxColumn5")
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'Col_ItemName
        '
        Me.Col_ItemName.DataPropertyName = "Product"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Col_ItemName.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.Col_ItemName, "Col_ItemName")
        Me.Col_ItemName.Name = "Col_ItemName"
        Me.Col_ItemName.ReadOnly = True
        '
        'Col_Qty1
        '
        Me.Col_Qty1.DataPropertyName = "Quantity"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Col_Qty1.DefaultCellStyle = DataGridViewCellStyle7
        resources.ApplyResources(Me.Col_Qty1, "Col_Qty1")
        Me.Col_Qty1.Name = "Col_Qty1"
        '
        'Col_UnitPrice1
        '
        Me.Col_UnitPrice1.DataPropertyName = "UnitPrice"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Col_UnitPrice1.DefaultCellStyle = DataGridViewCellStyle8
        resources.ApplyResources(Me.Col_UnitPrice1, "Col_UnitPrice1")
        Me.Col_UnitPrice1.Name = "Col_UnitPrice1"
        Me.Col_UnitPrice1.ReadOnly = True
        '
        'Col_Cost1
        '
        Me.Col_Cost1.DataPropertyName = "Cost"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Col_Cost1.DefaultCellStyle = DataGridViewCellStyle9
        resources.ApplyResources(Me.Col_Cost1, "Col_Cost1")
        Me.Col_Cost1.Name = "Col_Cost1"
        Me.Col_Cost1.ReadOnly = True
        '
        'Col_PriceOffer1
        '
        Me.Col_PriceOffer1.DataPropertyName = "PriceOffer"
        resources.ApplyResources(Me.Col_PriceOffer1, "Col_PriceOffer1")
        Me.Col_PriceOffer1.Name = "Col_PriceOffer1"
        '
        'CheckBox3
        '
        resources.ApplyResources(Me.CheckBox3, "CheckBox3")
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lbl_Discount)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.cmbProductGift)
        Me.Panel1.Controls.Add(Me.txtSameItemDiscount)
        Me.Panel1.Controls.Add(Me.lbl_SellPriceInOffer)
        Me.Panel1.Controls.Add(Me.txtPriceGift)
        Me.Panel1.Controls.Add(Me.btn_InsertProductGift)
        Me.Panel1.Controls.Add(Me.lbl_Qty)
        Me.Panel1.Controls.Add(Me.txtGiftQty)
        Me.Panel1.Controls.Add(Me.lbl_ItemName1)
        Me.Panel1.Controls.Add(Me.lbl_ItemCode1)
        Me.Panel1.Controls.Add(Me.txtGiftProductBarcod)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'lbl_Discount
        '
        resources.ApplyResources(Me.lbl_Discount, "lbl_Discount")
        Me.lbl_Discount.Name = "lbl_Discount"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'cmbProductGift
        '
        resources.ApplyResources(Me.cmbProductGift, "cmbProductGift")
        Me.cmbProductGift.FormattingEnabled = True
        Me.cmbProductGift.Name = "cmbProductGift"
        '
        'txtSameItemDiscount
        '
        Me.txtSameItemDiscount.BackColor = System.Drawing.Color.White
        Me.txtSameItemDiscount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtSameItemDiscount, "txtSameItemDiscount")
        Me.txtSameItemDiscount.Name = "txtSameItemDiscount"
        '
        'lbl_SellPriceInOffer
        '
        resources.ApplyResources(Me.lbl_SellPriceInOffer, "lbl_SellPriceInOffer")
        Me.lbl_SellPriceInOffer.Name = "lbl_SellPriceInOffer"
        '
        'txtPriceGift
        '
        Me.txtPriceGift.BackColor = System.Drawing.Color.White
        Me.txtPriceGift.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtPriceGift, "txtPriceGift")
        Me.txtPriceGift.Name = "txtPriceGift"
        '
        'btn_InsertProductGift
        '
        resources.ApplyResources(Me.btn_InsertProductGift, "btn_InsertProductGift")
        Me.btn_InsertProductGift.Name = "btn_InsertProductGift"
        Me.btn_InsertProductGift.UseVisualStyleBackColor = True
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
        'gvCondition
        '
        Me.gvCondition.AllowUserToAddRows = False
        Me.gvCondition.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gvCondition.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvCondition.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.gvCondition.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvCondition.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_No, Me.Col_Condition, Me.Col_Required, Me.Col_OfferOrder})
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvCondition.DefaultCellStyle = DataGridViewCellStyle11
        resources.ApplyResources(Me.gvCondition, "gvCondition")
        Me.gvCondition.Name = "gvCondition"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvCondition.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.gvCondition.RowsDefaultCellStyle = DataGridViewCellStyle13
        '
        'Col_No
        '
        Me.Col_No.DataPropertyName = "No"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Col_No.DefaultCellStyle = DataGridViewCellStyle14
        resources.ApplyResources(Me.Col_No, "Col_No")
        Me.Col_No.Name = "Col_No"
        Me.Col_No.ReadOnly = True
        '
        'Col_Condition
        '
        Me.Col_Condition.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Col_Condition.DataPropertyName = "Condition"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Col_Condition.DefaultCellStyle = DataGridViewCellStyle15
        resources.ApplyResources(Me.Col_Condition, "Col_Condition")
        Me.Col_Condition.Name = "Col_Condition"
        Me.Col_Condition.ReadOnly = True
        '
        'Col_Required
        '
        Me.Col_Required.DataPropertyName = "Required"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle16.NullValue = False
        Me.Col_Required.DefaultCellStyle = DataGridViewCellStyle16
        resources.ApplyResources(Me.Col_Required, "Col_Required")
        Me.Col_Required.Name = "Col_Required"
        Me.Col_Required.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Col_Required.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Col_OfferOrder
        '
        Me.Col_OfferOrder.DataPropertyName = "OfferOrder"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Col_OfferOrder.DefaultCellStyle = DataGridViewCellStyle17
        resources.ApplyResources(Me.Col_OfferOrder, "Col_OfferOrder")
        Me.Col_OfferOrder.Name = "Col_OfferOrder"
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
        Me.RB_SelectAtLeastOne.Checked = True
        Me.RB_SelectAtLeastOne.Name = "RB_SelectAtLeastOne"
        Me.RB_SelectAtLeastOne.TabStop = True
        Me.RB_SelectAtLeastOne.UseVisualStyleBackColor = True
        '
        'RB_SelectAllProduct
        '
        resources.ApplyResources(Me.RB_SelectAllProduct, "RB_SelectAllProduct")
        Me.RB_SelectAllProduct.Name = "RB_SelectAllProduct"
        Me.RB_SelectAllProduct.UseVisualStyleBackColor = True
        '
        'gvItemProduct
        '
        Me.gvItemProduct.AllowUserToAddRows = False
        Me.gvItemProduct.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gvItemProduct.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvItemProduct.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.gvItemProduct.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvItemProduct.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Barcod, Me.Col_Product, Me.Col_UnitPrice, Me.Col_Qty, Me.Col_Cost, Me.Col_ProductPriceOffer, Me.P_SubCat_No})
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvItemProduct.DefaultCellStyle = DataGridViewCellStyle19
        resources.ApplyResources(Me.gvItemProduct, "gvItemProduct")
        Me.gvItemProduct.Name = "gvItemProduct"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvItemProduct.RowHeadersDefaultCellStyle = DataGridViewCellStyle20
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.gvItemProduct.RowsDefaultCellStyle = DataGridViewCellStyle21
        '
        'Barcod
        '
        Me.Barcod.DataPropertyName = "Barcod"
        resources.ApplyResources(Me.Barcod, "Barcod")
        Me.Barcod.Name = "Barcod"
        '
        'Col_Product
        '
        Me.Col_Product.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Col_Product.DataPropertyName = "Product"
        resources.ApplyResources(Me.Col_Product, "Col_Product")
        Me.Col_Product.Name = "Col_Product"
        Me.Col_Product.ReadOnly = True
        '
        'Col_UnitPrice
        '
        Me.Col_UnitPrice.DataPropertyName = "UnitPrice"
        DataGridViewCellStyle22.Format = "N2"
        DataGridViewCellStyle22.NullValue = Nothing
        Me.Col_UnitPrice.DefaultCellStyle = DataGridViewCellStyle22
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
        DataGridViewCellStyle23.Format = "N5"
        DataGridViewCellStyle23.NullValue = Nothing
        Me.Col_Cost.DefaultCellStyle = DataGridViewCellStyle23
        resources.ApplyResources(Me.Col_Cost, "Col_Cost")
        Me.Col_Cost.Name = "Col_Cost"
        Me.Col_Cost.ReadOnly = True
        '
        'Col_ProductPriceOffer
        '
        Me.Col_ProductPriceOffer.DataPropertyName = "ProductPriceOffer"
        DataGridViewCellStyle24.Format = "N2"
        DataGridViewCellStyle24.NullValue = Nothing
        Me.Col_ProductPriceOffer.DefaultCellStyle = DataGridViewCellStyle24
        resources.ApplyResources(Me.Col_ProductPriceOffer, "Col_ProductPriceOffer")
        Me.Col_ProductPriceOffer.Name = "Col_ProductPriceOffer"
        '
        'P_SubCat_No
        '
        Me.P_SubCat_No.DataPropertyName = "P_SubCat_No"
        resources.ApplyResources(Me.P_SubCat_No, "P_SubCat_No")
        Me.P_SubCat_No.Name = "P_SubCat_No"
        '
        'lbl_ConditionName
        '
        resources.ApplyResources(Me.lbl_ConditionName, "lbl_ConditionName")
        Me.lbl_ConditionName.Name = "lbl_ConditionName"
        '
        'btn_InsertCondition
        '
        resources.ApplyResources(Me.btn_InsertCondition, "btn_InsertCondition")
        Me.btn_InsertCondition.Name = "btn_InsertCondition"
        Me.btn_InsertCondition.UseVisualStyleBackColor = True
        '
        'lbl_ConditionNo
        '
        resources.ApplyResources(Me.lbl_ConditionNo, "lbl_ConditionNo")
        Me.lbl_ConditionNo.Name = "lbl_ConditionNo"
        '
        'txtActiveG_ID
        '
        Me.txtActiveG_ID.BackColor = System.Drawing.Color.White
        Me.txtActiveG_ID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtActiveG_ID, "txtActiveG_ID")
        Me.txtActiveG_ID.Name = "txtActiveG_ID"
        '
        'txtActiveG_AName
        '
        Me.txtActiveG_AName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtActiveG_AName, "txtActiveG_AName")
        Me.txtActiveG_AName.Name = "txtActiveG_AName"
        '
        'frm_OffersDetails
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frm_OffersDetails"
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.PnlSelectedItem.ResumeLayout(False)
        Me.PnlSelectedItem.PerformLayout()
        Me.PnlGroupItem.ResumeLayout(False)
        Me.PnlGroupItem.PerformLayout()
        Me.GB_GiftIfConditionTrue.ResumeLayout(False)
        Me.GB_GiftIfConditionTrue.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.gvProductsGift, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.gvCondition, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.gvItemProduct, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents cmbNameOffer As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_OfferName As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents PnlSelectedItem As System.Windows.Forms.Panel
    Friend WithEvents cmbNameProduct As System.Windows.Forms.ComboBox
    Friend WithEvents btn_InsertProduct As System.Windows.Forms.Button
    Friend WithEvents lbl_OfferQty As System.Windows.Forms.Label
    Friend WithEvents txtQtyOffer As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ItemName As System.Windows.Forms.Label
    Friend WithEvents lbl_ItemCode As System.Windows.Forms.Label
    Friend WithEvents txtBarcod As System.Windows.Forms.TextBox
    Friend WithEvents GB_GiftIfConditionTrue As System.Windows.Forms.GroupBox
    Friend WithEvents gvProductsGift As System.Windows.Forms.DataGridView
    Friend WithEvents RB_CustomerChoose As System.Windows.Forms.RadioButton
    Friend WithEvents RB_SameItem As System.Windows.Forms.RadioButton
    Friend WithEvents RB_SeclecedChoosItem As System.Windows.Forms.RadioButton
    Friend WithEvents CB_ProductOnGift As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lbl_Discount As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbProductGift As System.Windows.Forms.ComboBox
    Friend WithEvents txtSameItemDiscount As System.Windows.Forms.TextBox
    Friend WithEvents lbl_SellPriceInOffer As System.Windows.Forms.Label
    Friend WithEvents txtPriceGift As System.Windows.Forms.TextBox
    Friend WithEvents btn_InsertProductGift As System.Windows.Forms.Button
    Friend WithEvents lbl_Qty As System.Windows.Forms.Label
    Friend WithEvents txtGiftQty As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ItemName1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ItemCode1 As System.Windows.Forms.Label
    Friend WithEvents txtGiftProductBarcod As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents RB_PriceProductOffer As System.Windows.Forms.RadioButton
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtPerDiscount As System.Windows.Forms.TextBox
    Friend WithEvents txtbounsFixedPrice As System.Windows.Forms.TextBox
    Friend WithEvents RB_DiscountGift As System.Windows.Forms.RadioButton
    Friend WithEvents RB_FixedPrice As System.Windows.Forms.RadioButton
    Friend WithEvents CB_PriceOnGift As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents gvCondition As System.Windows.Forms.DataGridView
    Friend WithEvents CB_AllowShowAllProducts As System.Windows.Forms.CheckBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents RB_SelectAtLeastOne As System.Windows.Forms.RadioButton
    Friend WithEvents RB_SelectAllProduct As System.Windows.Forms.RadioButton
    Friend WithEvents PnlGroupItem As System.Windows.Forms.Panel
    Friend WithEvents btn_SubCatInsert As System.Windows.Forms.Button
    Friend WithEvents cmbSubCat As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_FromGroup As System.Windows.Forms.Label
    Friend WithEvents gvItemProduct As System.Windows.Forms.DataGridView
    Friend WithEvents lbl_ConditionName As System.Windows.Forms.Label
    Friend WithEvents btn_InsertCondition As System.Windows.Forms.Button
    Friend WithEvents lbl_ConditionNo As System.Windows.Forms.Label
    Friend WithEvents txtActiveG_ID As System.Windows.Forms.TextBox
    Friend WithEvents txtActiveG_AName As System.Windows.Forms.TextBox
    Friend WithEvents Barcod As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Product As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_UnitPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Qty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Cost As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_ProductPriceOffer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents P_SubCat_No As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_No As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Condition As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Required As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Col_OfferOrder As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_ItemName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Qty1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_UnitPrice1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Cost1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_PriceOffer1 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
