<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_IncomingVoucher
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_IncomingVoucher))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtIncomVouch_M_Srl = New System.Windows.Forms.TextBox()
        Me.txtIncomVouch_M_ID = New System.Windows.Forms.TextBox()
        Me.txtIncomVouch_Date = New System.Windows.Forms.MaskedTextBox()
        Me.lbl_InvPurchNo = New System.Windows.Forms.Label()
        Me.lbl_Qty = New System.Windows.Forms.Label()
        Me.txtIncomVouch_InDate = New System.Windows.Forms.MaskedTextBox()
        Me.txtInvoiceTotal = New System.Windows.Forms.TextBox()
        Me.txtRequestDate = New System.Windows.Forms.MaskedTextBox()
        Me.lbl_TotalValue = New System.Windows.Forms.Label()
        Me.txtCusvenNo = New System.Windows.Forms.TextBox()
        Me.txtSumTax = New System.Windows.Forms.TextBox()
        Me.lbl_OrderDate = New System.Windows.Forms.Label()
        Me.lbl_TotalTax = New System.Windows.Forms.Label()
        Me.lbl_InvDate = New System.Windows.Forms.Label()
        Me.txtDiscount = New System.Windows.Forms.TextBox()
        Me.lbl_TaxNoSup = New System.Windows.Forms.Label()
        Me.lbl_DiscInv = New System.Windows.Forms.Label()
        Me.txtIncomVouch_Cusven = New System.Windows.Forms.TextBox()
        Me.txtTotalWithTax = New System.Windows.Forms.TextBox()
        Me.lbl_InvSupNo = New System.Windows.Forms.Label()
        Me.lbl_TotalPriceWithTax = New System.Windows.Forms.Label()
        Me.cmbCusvenNo = New System.Windows.Forms.ComboBox()
        Me.txtTotalWithoutTax = New System.Windows.Forms.TextBox()
        Me.lbl_SupName = New System.Windows.Forms.Label()
        Me.txtItemsCount = New System.Windows.Forms.TextBox()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.lbl_TotalPriceWithoutTax = New System.Windows.Forms.Label()
        Me.lbl_NoOfItems = New System.Windows.Forms.Label()
        Me.txtP_EndDate = New System.Windows.Forms.MaskedTextBox()
        Me.txtLastUserInsert = New System.Windows.Forms.TextBox()
        Me.lbl_Warehouse = New System.Windows.Forms.Label()
        Me.txtUserInsert = New System.Windows.Forms.TextBox()
        Me.lbl_EntryDate = New System.Windows.Forms.Label()
        Me.lbl_AnotherUserName = New System.Windows.Forms.Label()
        Me.lbl_Notes = New System.Windows.Forms.Label()
        Me.Btn_PriceBeforeTax = New System.Windows.Forms.Button()
        Me.cmbStore_No = New System.Windows.Forms.ComboBox()
        Me.Btn_InsertInvoiceOrder = New System.Windows.Forms.Button()
        Me.Btn_ReviewCostsBySup = New System.Windows.Forms.Button()
        Me.Btn_OpenItemNo = New System.Windows.Forms.Button()
        Me.lbl_EntryPrice = New System.Windows.Forms.Label()
        Me.txtBouns = New System.Windows.Forms.TextBox()
        Me.lbl_Free = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btn_StripNew = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripUpdate = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripExit = New System.Windows.Forms.ToolStripButton()
        Me.lbl_EntryName = New System.Windows.Forms.Label()
        Me.GV_Details = New System.Windows.Forms.DataGridView()
        Me.Col_ItmBarcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Statment = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Unit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Qty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Price = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_TotalPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ExpiryDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtSubTotalPrice = New System.Windows.Forms.TextBox()
        Me.lbl_ExpiryDate = New System.Windows.Forms.Label()
        Me.lbl_Total = New System.Windows.Forms.Label()
        Me.lbl_ItemBarcode = New System.Windows.Forms.Label()
        Me.lbl_ItemName = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtP_Name = New System.Windows.Forms.TextBox()
        Me.txtP_Qty = New System.Windows.Forms.TextBox()
        Me.lbl_PrevCost = New System.Windows.Forms.Label()
        Me.txtP_BarCode = New System.Windows.Forms.TextBox()
        Me.txtP_Price = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.GV_Details, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtIncomVouch_M_Srl)
        Me.GroupBox1.Controls.Add(Me.txtIncomVouch_M_ID)
        Me.GroupBox1.Controls.Add(Me.txtIncomVouch_Date)
        Me.GroupBox1.Controls.Add(Me.lbl_InvPurchNo)
        Me.GroupBox1.Controls.Add(Me.lbl_Qty)
        Me.GroupBox1.Controls.Add(Me.txtIncomVouch_InDate)
        Me.GroupBox1.Controls.Add(Me.txtInvoiceTotal)
        Me.GroupBox1.Controls.Add(Me.txtRequestDate)
        Me.GroupBox1.Controls.Add(Me.lbl_TotalValue)
        Me.GroupBox1.Controls.Add(Me.txtCusvenNo)
        Me.GroupBox1.Controls.Add(Me.txtSumTax)
        Me.GroupBox1.Controls.Add(Me.lbl_OrderDate)
        Me.GroupBox1.Controls.Add(Me.lbl_TotalTax)
        Me.GroupBox1.Controls.Add(Me.lbl_InvDate)
        Me.GroupBox1.Controls.Add(Me.txtDiscount)
        Me.GroupBox1.Controls.Add(Me.lbl_TaxNoSup)
        Me.GroupBox1.Controls.Add(Me.lbl_DiscInv)
        Me.GroupBox1.Controls.Add(Me.txtIncomVouch_Cusven)
        Me.GroupBox1.Controls.Add(Me.txtTotalWithTax)
        Me.GroupBox1.Controls.Add(Me.lbl_InvSupNo)
        Me.GroupBox1.Controls.Add(Me.lbl_TotalPriceWithTax)
        Me.GroupBox1.Controls.Add(Me.cmbCusvenNo)
        Me.GroupBox1.Controls.Add(Me.txtTotalWithoutTax)
        Me.GroupBox1.Controls.Add(Me.lbl_SupName)
        Me.GroupBox1.Controls.Add(Me.txtItemsCount)
        Me.GroupBox1.Controls.Add(Me.txtNotes)
        Me.GroupBox1.Controls.Add(Me.lbl_TotalPriceWithoutTax)
        Me.GroupBox1.Controls.Add(Me.lbl_NoOfItems)
        Me.GroupBox1.Controls.Add(Me.txtP_EndDate)
        Me.GroupBox1.Controls.Add(Me.txtLastUserInsert)
        Me.GroupBox1.Controls.Add(Me.lbl_Warehouse)
        Me.GroupBox1.Controls.Add(Me.txtUserInsert)
        Me.GroupBox1.Controls.Add(Me.lbl_EntryDate)
        Me.GroupBox1.Controls.Add(Me.lbl_AnotherUserName)
        Me.GroupBox1.Controls.Add(Me.lbl_Notes)
        Me.GroupBox1.Controls.Add(Me.Btn_PriceBeforeTax)
        Me.GroupBox1.Controls.Add(Me.cmbStore_No)
        Me.GroupBox1.Controls.Add(Me.Btn_InsertInvoiceOrder)
        Me.GroupBox1.Controls.Add(Me.Btn_ReviewCostsBySup)
        Me.GroupBox1.Controls.Add(Me.Btn_OpenItemNo)
        Me.GroupBox1.Controls.Add(Me.lbl_EntryPrice)
        Me.GroupBox1.Controls.Add(Me.txtBouns)
        Me.GroupBox1.Controls.Add(Me.lbl_Free)
        Me.GroupBox1.Controls.Add(Me.ToolStrip1)
        Me.GroupBox1.Controls.Add(Me.lbl_EntryName)
        Me.GroupBox1.Controls.Add(Me.GV_Details)
        Me.GroupBox1.Controls.Add(Me.txtSubTotalPrice)
        Me.GroupBox1.Controls.Add(Me.lbl_ExpiryDate)
        Me.GroupBox1.Controls.Add(Me.lbl_Total)
        Me.GroupBox1.Controls.Add(Me.lbl_ItemBarcode)
        Me.GroupBox1.Controls.Add(Me.lbl_ItemName)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtP_Name)
        Me.GroupBox1.Controls.Add(Me.txtP_Qty)
        Me.GroupBox1.Controls.Add(Me.lbl_PrevCost)
        Me.GroupBox1.Controls.Add(Me.txtP_BarCode)
        Me.GroupBox1.Controls.Add(Me.txtP_Price)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'txtIncomVouch_M_Srl
        '
        Me.txtIncomVouch_M_Srl.BackColor = System.Drawing.Color.White
        Me.txtIncomVouch_M_Srl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtIncomVouch_M_Srl, "txtIncomVouch_M_Srl")
        Me.txtIncomVouch_M_Srl.Name = "txtIncomVouch_M_Srl"
        '
        'txtIncomVouch_M_ID
        '
        Me.txtIncomVouch_M_ID.BackColor = System.Drawing.Color.LightSalmon
        Me.txtIncomVouch_M_ID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtIncomVouch_M_ID, "txtIncomVouch_M_ID")
        Me.txtIncomVouch_M_ID.Name = "txtIncomVouch_M_ID"
        Me.txtIncomVouch_M_ID.ReadOnly = True
        '
        'txtIncomVouch_Date
        '
        resources.ApplyResources(Me.txtIncomVouch_Date, "txtIncomVouch_Date")
        Me.txtIncomVouch_Date.Name = "txtIncomVouch_Date"
        '
        'lbl_InvPurchNo
        '
        resources.ApplyResources(Me.lbl_InvPurchNo, "lbl_InvPurchNo")
        Me.lbl_InvPurchNo.Name = "lbl_InvPurchNo"
        '
        'lbl_Qty
        '
        resources.ApplyResources(Me.lbl_Qty, "lbl_Qty")
        Me.lbl_Qty.Name = "lbl_Qty"
        '
        'txtIncomVouch_InDate
        '
        resources.ApplyResources(Me.txtIncomVouch_InDate, "txtIncomVouch_InDate")
        Me.txtIncomVouch_InDate.Name = "txtIncomVouch_InDate"
        '
        'txtInvoiceTotal
        '
        Me.txtInvoiceTotal.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtInvoiceTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtInvoiceTotal, "txtInvoiceTotal")
        Me.txtInvoiceTotal.Name = "txtInvoiceTotal"
        Me.txtInvoiceTotal.ReadOnly = True
        '
        'txtRequestDate
        '
        resources.ApplyResources(Me.txtRequestDate, "txtRequestDate")
        Me.txtRequestDate.Name = "txtRequestDate"
        '
        'lbl_TotalValue
        '
        resources.ApplyResources(Me.lbl_TotalValue, "lbl_TotalValue")
        Me.lbl_TotalValue.ForeColor = System.Drawing.Color.Firebrick
        Me.lbl_TotalValue.Name = "lbl_TotalValue"
        '
        'txtCusvenNo
        '
        Me.txtCusvenNo.BackColor = System.Drawing.Color.White
        Me.txtCusvenNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCusvenNo, "txtCusvenNo")
        Me.txtCusvenNo.Name = "txtCusvenNo"
        '
        'txtSumTax
        '
        Me.txtSumTax.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtSumTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtSumTax, "txtSumTax")
        Me.txtSumTax.Name = "txtSumTax"
        Me.txtSumTax.ReadOnly = True
        '
        'lbl_OrderDate
        '
        resources.ApplyResources(Me.lbl_OrderDate, "lbl_OrderDate")
        Me.lbl_OrderDate.ForeColor = System.Drawing.Color.Red
        Me.lbl_OrderDate.Name = "lbl_OrderDate"
        '
        'lbl_TotalTax
        '
        resources.ApplyResources(Me.lbl_TotalTax, "lbl_TotalTax")
        Me.lbl_TotalTax.ForeColor = System.Drawing.Color.Firebrick
        Me.lbl_TotalTax.Name = "lbl_TotalTax"
        '
        'lbl_InvDate
        '
        resources.ApplyResources(Me.lbl_InvDate, "lbl_InvDate")
        Me.lbl_InvDate.Name = "lbl_InvDate"
        '
        'txtDiscount
        '
        Me.txtDiscount.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtDiscount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtDiscount, "txtDiscount")
        Me.txtDiscount.Name = "txtDiscount"
        Me.txtDiscount.ReadOnly = True
        '
        'lbl_TaxNoSup
        '
        resources.ApplyResources(Me.lbl_TaxNoSup, "lbl_TaxNoSup")
        Me.lbl_TaxNoSup.Name = "lbl_TaxNoSup"
        '
        'lbl_DiscInv
        '
        resources.ApplyResources(Me.lbl_DiscInv, "lbl_DiscInv")
        Me.lbl_DiscInv.ForeColor = System.Drawing.Color.Firebrick
        Me.lbl_DiscInv.Name = "lbl_DiscInv"
        '
        'txtIncomVouch_Cusven
        '
        Me.txtIncomVouch_Cusven.BackColor = System.Drawing.Color.White
        Me.txtIncomVouch_Cusven.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtIncomVouch_Cusven, "txtIncomVouch_Cusven")
        Me.txtIncomVouch_Cusven.Name = "txtIncomVouch_Cusven"
        '
        'txtTotalWithTax
        '
        Me.txtTotalWithTax.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtTotalWithTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtTotalWithTax, "txtTotalWithTax")
        Me.txtTotalWithTax.Name = "txtTotalWithTax"
        Me.txtTotalWithTax.ReadOnly = True
        '
        'lbl_InvSupNo
        '
        resources.ApplyResources(Me.lbl_InvSupNo, "lbl_InvSupNo")
        Me.lbl_InvSupNo.ForeColor = System.Drawing.Color.Red
        Me.lbl_InvSupNo.Name = "lbl_InvSupNo"
        '
        'lbl_TotalPriceWithTax
        '
        resources.ApplyResources(Me.lbl_TotalPriceWithTax, "lbl_TotalPriceWithTax")
        Me.lbl_TotalPriceWithTax.ForeColor = System.Drawing.Color.Firebrick
        Me.lbl_TotalPriceWithTax.Name = "lbl_TotalPriceWithTax"
        '
        'cmbCusvenNo
        '
        Me.cmbCusvenNo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbCusvenNo.FormattingEnabled = True
        Me.cmbCusvenNo.Items.AddRange(New Object() {resources.GetString("cmbCusvenNo.Items"), resources.GetString("cmbCusvenNo.Items1"), resources.GetString("cmbCusvenNo.Items2")})
        resources.ApplyResources(Me.cmbCusvenNo, "cmbCusvenNo")
        Me.cmbCusvenNo.Name = "cmbCusvenNo"
        '
        'txtTotalWithoutTax
        '
        Me.txtTotalWithoutTax.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtTotalWithoutTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtTotalWithoutTax, "txtTotalWithoutTax")
        Me.txtTotalWithoutTax.Name = "txtTotalWithoutTax"
        Me.txtTotalWithoutTax.ReadOnly = True
        '
        'lbl_SupName
        '
        resources.ApplyResources(Me.lbl_SupName, "lbl_SupName")
        Me.lbl_SupName.ForeColor = System.Drawing.Color.Red
        Me.lbl_SupName.Name = "lbl_SupName"
        '
        'txtItemsCount
        '
        Me.txtItemsCount.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtItemsCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtItemsCount, "txtItemsCount")
        Me.txtItemsCount.Name = "txtItemsCount"
        Me.txtItemsCount.ReadOnly = True
        '
        'txtNotes
        '
        Me.txtNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtNotes, "txtNotes")
        Me.txtNotes.Name = "txtNotes"
        '
        'lbl_TotalPriceWithoutTax
        '
        resources.ApplyResources(Me.lbl_TotalPriceWithoutTax, "lbl_TotalPriceWithoutTax")
        Me.lbl_TotalPriceWithoutTax.ForeColor = System.Drawing.Color.Firebrick
        Me.lbl_TotalPriceWithoutTax.Name = "lbl_TotalPriceWithoutTax"
        '
        'lbl_NoOfItems
        '
        resources.ApplyResources(Me.lbl_NoOfItems, "lbl_NoOfItems")
        Me.lbl_NoOfItems.ForeColor = System.Drawing.Color.Firebrick
        Me.lbl_NoOfItems.Name = "lbl_NoOfItems"
        '
        'txtP_EndDate
        '
        resources.ApplyResources(Me.txtP_EndDate, "txtP_EndDate")
        Me.txtP_EndDate.Name = "txtP_EndDate"
        '
        'txtLastUserInsert
        '
        Me.txtLastUserInsert.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtLastUserInsert.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtLastUserInsert, "txtLastUserInsert")
        Me.txtLastUserInsert.Name = "txtLastUserInsert"
        Me.txtLastUserInsert.ReadOnly = True
        '
        'lbl_Warehouse
        '
        resources.ApplyResources(Me.lbl_Warehouse, "lbl_Warehouse")
        Me.lbl_Warehouse.Name = "lbl_Warehouse"
        '
        'txtUserInsert
        '
        Me.txtUserInsert.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtUserInsert.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtUserInsert, "txtUserInsert")
        Me.txtUserInsert.Name = "txtUserInsert"
        Me.txtUserInsert.ReadOnly = True
        '
        'lbl_EntryDate
        '
        resources.ApplyResources(Me.lbl_EntryDate, "lbl_EntryDate")
        Me.lbl_EntryDate.ForeColor = System.Drawing.Color.Red
        Me.lbl_EntryDate.Name = "lbl_EntryDate"
        '
        'lbl_AnotherUserName
        '
        resources.ApplyResources(Me.lbl_AnotherUserName, "lbl_AnotherUserName")
        Me.lbl_AnotherUserName.Name = "lbl_AnotherUserName"
        '
        'lbl_Notes
        '
        resources.ApplyResources(Me.lbl_Notes, "lbl_Notes")
        Me.lbl_Notes.Name = "lbl_Notes"
        '
        'Btn_PriceBeforeTax
        '
        resources.ApplyResources(Me.Btn_PriceBeforeTax, "Btn_PriceBeforeTax")
        Me.Btn_PriceBeforeTax.Name = "Btn_PriceBeforeTax"
        Me.Btn_PriceBeforeTax.UseVisualStyleBackColor = True
        '
        'cmbStore_No
        '
        Me.cmbStore_No.AutoCompleteCustomSource.AddRange(New String() {resources.GetString("cmbStore_No.AutoCompleteCustomSource"), resources.GetString("cmbStore_No.AutoCompleteCustomSource1"), resources.GetString("cmbStore_No.AutoCompleteCustomSource2"), resources.GetString("cmbStore_No.AutoCompleteCustomSource3")})
        Me.cmbStore_No.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbStore_No.FormattingEnabled = True
        Me.cmbStore_No.Items.AddRange(New Object() {resources.GetString("cmbStore_No.Items"), resources.GetString("cmbStore_No.Items1"), resources.GetString("cmbStore_No.Items2"), resources.GetString("cmbStore_No.Items3"), resources.GetString("cmbStore_No.Items4")})
        resources.ApplyResources(Me.cmbStore_No, "cmbStore_No")
        Me.cmbStore_No.Name = "cmbStore_No"
        '
        'Btn_InsertInvoiceOrder
        '
        resources.ApplyResources(Me.Btn_InsertInvoiceOrder, "Btn_InsertInvoiceOrder")
        Me.Btn_InsertInvoiceOrder.Name = "Btn_InsertInvoiceOrder"
        Me.Btn_InsertInvoiceOrder.UseVisualStyleBackColor = True
        '
        'Btn_ReviewCostsBySup
        '
        resources.ApplyResources(Me.Btn_ReviewCostsBySup, "Btn_ReviewCostsBySup")
        Me.Btn_ReviewCostsBySup.Name = "Btn_ReviewCostsBySup"
        Me.Btn_ReviewCostsBySup.UseVisualStyleBackColor = True
        '
        'Btn_OpenItemNo
        '
        resources.ApplyResources(Me.Btn_OpenItemNo, "Btn_OpenItemNo")
        Me.Btn_OpenItemNo.Name = "Btn_OpenItemNo"
        Me.Btn_OpenItemNo.UseVisualStyleBackColor = True
        '
        'lbl_EntryPrice
        '
        Me.lbl_EntryPrice.ForeColor = System.Drawing.Color.Red
        resources.ApplyResources(Me.lbl_EntryPrice, "lbl_EntryPrice")
        Me.lbl_EntryPrice.Name = "lbl_EntryPrice"
        '
        'txtBouns
        '
        Me.txtBouns.BackColor = System.Drawing.Color.White
        Me.txtBouns.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBouns, "txtBouns")
        Me.txtBouns.Name = "txtBouns"
        '
        'lbl_Free
        '
        resources.ApplyResources(Me.lbl_Free, "lbl_Free")
        Me.lbl_Free.ForeColor = System.Drawing.Color.Red
        Me.lbl_Free.Name = "lbl_Free"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_StripNew, Me.ToolStripSeparator1, Me.btn_StripUpdate, Me.ToolStripSeparator2, Me.btn_StripDelete, Me.ToolStripSeparator3, Me.ToolStripSeparator4, Me.btn_StripSave, Me.ToolStripSeparator5, Me.ToolStripSeparator6, Me.btn_StripRefresh, Me.ToolStripSeparator7, Me.ToolStripSeparator8, Me.btn_StripExit})
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'btn_StripNew
        '
        Me.btn_StripNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripNew, "btn_StripNew")
        Me.btn_StripNew.Name = "btn_StripNew"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'btn_StripUpdate
        '
        Me.btn_StripUpdate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripUpdate, "btn_StripUpdate")
        Me.btn_StripUpdate.Name = "btn_StripUpdate"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'btn_StripDelete
        '
        Me.btn_StripDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripDelete, "btn_StripDelete")
        Me.btn_StripDelete.Name = "btn_StripDelete"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'btn_StripSave
        '
        Me.btn_StripSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripSave, "btn_StripSave")
        Me.btn_StripSave.Name = "btn_StripSave"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        '
        'btn_StripRefresh
        '
        Me.btn_StripRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripRefresh, "btn_StripRefresh")
        Me.btn_StripRefresh.Name = "btn_StripRefresh"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        resources.ApplyResources(Me.ToolStripSeparator8, "ToolStripSeparator8")
        '
        'btn_StripExit
        '
        Me.btn_StripExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripExit, "btn_StripExit")
        Me.btn_StripExit.Name = "btn_StripExit"
        '
        'lbl_EntryName
        '
        resources.ApplyResources(Me.lbl_EntryName, "lbl_EntryName")
        Me.lbl_EntryName.Name = "lbl_EntryName"
        '
        'GV_Details
        '
        Me.GV_Details.AllowUserToAddRows = False
        Me.GV_Details.AllowUserToResizeColumns = False
        Me.GV_Details.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GV_Details.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.GV_Details.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GV_Details.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_ItmBarcode, Me.Col_Statment, Me.Col_Unit, Me.Col_Qty, Me.Col_Price, Me.Col_TotalPrice, Me.Col_ExpiryDate})
        resources.ApplyResources(Me.GV_Details, "GV_Details")
        Me.GV_Details.Name = "GV_Details"
        Me.GV_Details.ReadOnly = True
        '
        'Col_ItmBarcode
        '
        resources.ApplyResources(Me.Col_ItmBarcode, "Col_ItmBarcode")
        Me.Col_ItmBarcode.Name = "Col_ItmBarcode"
        Me.Col_ItmBarcode.ReadOnly = True
        Me.Col_ItmBarcode.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Col_ItmBarcode.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Col_Statment
        '
        resources.ApplyResources(Me.Col_Statment, "Col_Statment")
        Me.Col_Statment.Name = "Col_Statment"
        Me.Col_Statment.ReadOnly = True
        '
        'Col_Unit
        '
        resources.ApplyResources(Me.Col_Unit, "Col_Unit")
        Me.Col_Unit.Name = "Col_Unit"
        Me.Col_Unit.ReadOnly = True
        '
        'Col_Qty
        '
        resources.ApplyResources(Me.Col_Qty, "Col_Qty")
        Me.Col_Qty.Name = "Col_Qty"
        Me.Col_Qty.ReadOnly = True
        '
        'Col_Price
        '
        resources.ApplyResources(Me.Col_Price, "Col_Price")
        Me.Col_Price.Name = "Col_Price"
        Me.Col_Price.ReadOnly = True
        '
        'Col_TotalPrice
        '
        resources.ApplyResources(Me.Col_TotalPrice, "Col_TotalPrice")
        Me.Col_TotalPrice.Name = "Col_TotalPrice"
        Me.Col_TotalPrice.ReadOnly = True
        '
        'Col_ExpiryDate
        '
        resources.ApplyResources(Me.Col_ExpiryDate, "Col_ExpiryDate")
        Me.Col_ExpiryDate.Name = "Col_ExpiryDate"
        Me.Col_ExpiryDate.ReadOnly = True
        '
        'txtSubTotalPrice
        '
        Me.txtSubTotalPrice.BackColor = System.Drawing.Color.White
        Me.txtSubTotalPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtSubTotalPrice, "txtSubTotalPrice")
        Me.txtSubTotalPrice.Name = "txtSubTotalPrice"
        '
        'lbl_ExpiryDate
        '
        resources.ApplyResources(Me.lbl_ExpiryDate, "lbl_ExpiryDate")
        Me.lbl_ExpiryDate.Name = "lbl_ExpiryDate"
        '
        'lbl_Total
        '
        resources.ApplyResources(Me.lbl_Total, "lbl_Total")
        Me.lbl_Total.Name = "lbl_Total"
        '
        'lbl_ItemBarcode
        '
        resources.ApplyResources(Me.lbl_ItemBarcode, "lbl_ItemBarcode")
        Me.lbl_ItemBarcode.Name = "lbl_ItemBarcode"
        '
        'lbl_ItemName
        '
        resources.ApplyResources(Me.lbl_ItemName, "lbl_ItemName")
        Me.lbl_ItemName.Name = "lbl_ItemName"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'txtP_Name
        '
        Me.txtP_Name.BackColor = System.Drawing.Color.White
        Me.txtP_Name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtP_Name, "txtP_Name")
        Me.txtP_Name.Name = "txtP_Name"
        '
        'txtP_Qty
        '
        Me.txtP_Qty.BackColor = System.Drawing.Color.White
        Me.txtP_Qty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtP_Qty, "txtP_Qty")
        Me.txtP_Qty.Name = "txtP_Qty"
        '
        'lbl_PrevCost
        '
        resources.ApplyResources(Me.lbl_PrevCost, "lbl_PrevCost")
        Me.lbl_PrevCost.ForeColor = System.Drawing.Color.Red
        Me.lbl_PrevCost.Name = "lbl_PrevCost"
        '
        'txtP_BarCode
        '
        Me.txtP_BarCode.BackColor = System.Drawing.Color.White
        Me.txtP_BarCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtP_BarCode.ForeColor = System.Drawing.SystemColors.GrayText
        resources.ApplyResources(Me.txtP_BarCode, "txtP_BarCode")
        Me.txtP_BarCode.Name = "txtP_BarCode"
        '
        'txtP_Price
        '
        Me.txtP_Price.BackColor = System.Drawing.Color.White
        Me.txtP_Price.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtP_Price, "txtP_Price")
        Me.txtP_Price.Name = "txtP_Price"
        '
        'frm_IncomingVoucher
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.KeyPreview = True
        Me.Name = "frm_IncomingVoucher"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.GV_Details, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btn_StripNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripUpdate As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Warehouse As System.Windows.Forms.Label
    Friend WithEvents lbl_EntryName As System.Windows.Forms.Label
    Friend WithEvents lbl_EntryDate As System.Windows.Forms.Label
    Friend WithEvents lbl_Notes As System.Windows.Forms.Label

    Friend WithEvents cmbStore_No As System.Windows.Forms.ComboBox
    Friend WithEvents GV_Details As System.Windows.Forms.DataGridView
    Friend WithEvents txtSubTotalPrice As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ExpiryDate As System.Windows.Forms.Label
    Friend WithEvents lbl_Total As System.Windows.Forms.Label
    Friend WithEvents lbl_ItemBarcode As System.Windows.Forms.Label
    Friend WithEvents lbl_ItemName As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtP_Name As System.Windows.Forms.TextBox
    Friend WithEvents txtP_Qty As System.Windows.Forms.TextBox
    Friend WithEvents lbl_PrevCost As System.Windows.Forms.Label
    Friend WithEvents txtP_BarCode As System.Windows.Forms.TextBox
    Friend WithEvents txtP_Price As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Free As System.Windows.Forms.Label
    Friend WithEvents txtBouns As System.Windows.Forms.TextBox
    Friend WithEvents txtIncomVouch_Cusven As System.Windows.Forms.TextBox
    Friend WithEvents lbl_InvSupNo As System.Windows.Forms.Label
    Friend WithEvents cmbCusvenNo As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_SupName As System.Windows.Forms.Label
    Friend WithEvents lbl_TaxNoSup As System.Windows.Forms.Label
    Friend WithEvents Btn_ReviewCostsBySup As System.Windows.Forms.Button
    Friend WithEvents Btn_OpenItemNo As System.Windows.Forms.Button
    Friend WithEvents lbl_EntryPrice As System.Windows.Forms.Label
    Friend WithEvents lbl_InvDate As System.Windows.Forms.Label
    Friend WithEvents Btn_PriceBeforeTax As System.Windows.Forms.Button
    Friend WithEvents Btn_InsertInvoiceOrder As System.Windows.Forms.Button
    Friend WithEvents txtCusvenNo As System.Windows.Forms.TextBox
    Friend WithEvents lbl_OrderDate As System.Windows.Forms.Label
    Friend WithEvents lbl_AnotherUserName As System.Windows.Forms.Label
    Friend WithEvents txtRequestDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtIncomVouch_Date As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtIncomVouch_InDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtP_EndDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtLastUserInsert As System.Windows.Forms.TextBox
    Friend WithEvents txtUserInsert As System.Windows.Forms.TextBox
    Friend WithEvents txtInvoiceTotal As System.Windows.Forms.TextBox
    Friend WithEvents lbl_TotalValue As System.Windows.Forms.Label
    Friend WithEvents txtSumTax As System.Windows.Forms.TextBox
    Friend WithEvents lbl_TotalTax As System.Windows.Forms.Label
    Friend WithEvents txtDiscount As System.Windows.Forms.TextBox
    Friend WithEvents lbl_DiscInv As System.Windows.Forms.Label
    Friend WithEvents txtTotalWithTax As System.Windows.Forms.TextBox
    Friend WithEvents lbl_TotalPriceWithTax As System.Windows.Forms.Label
    Friend WithEvents txtTotalWithoutTax As System.Windows.Forms.TextBox
    Friend WithEvents txtItemsCount As System.Windows.Forms.TextBox
    Friend WithEvents lbl_TotalPriceWithoutTax As System.Windows.Forms.Label
    Friend WithEvents lbl_NoOfItems As System.Windows.Forms.Label
    Friend WithEvents lbl_Qty As System.Windows.Forms.Label
    Friend WithEvents txtIncomVouch_M_Srl As System.Windows.Forms.TextBox
    Friend WithEvents txtIncomVouch_M_ID As System.Windows.Forms.TextBox
    Friend WithEvents lbl_InvPurchNo As System.Windows.Forms.Label
    Friend WithEvents Col_ItmBarcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Statment As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Unit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Qty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Price As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_TotalPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_ExpiryDate As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
