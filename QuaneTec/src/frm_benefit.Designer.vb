<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_benefit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_benefit))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TreeActiveGroup = New System.Windows.Forms.TreeView()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PnlSelectedItem = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.txtPrice = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtItemName = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtItemCode = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.CB_CalculatePartOfAllItems = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.MaskedTextBox2 = New System.Windows.Forms.MaskedTextBox()
        Me.MaskedTextBox1 = New System.Windows.Forms.MaskedTextBox()
        Me.lbl_ToDate = New System.Windows.Forms.Label()
        Me.lbl_FromDate = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Btnsarf = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbl_CalculateSales = New System.Windows.Forms.Label()
        Me.RB_Cost = New System.Windows.Forms.RadioButton()
        Me.RB_SalePrice = New System.Windows.Forms.RadioButton()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.lbl_PeriodPercent = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.PnlGroupItem = New System.Windows.Forms.Panel()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.cmbGroupItem = New System.Windows.Forms.ComboBox()
        Me.lbl_OnGroup = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Pnl_CalculatePercentFrom = New System.Windows.Forms.Panel()
        Me.lbl_minimum = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.lbl_CalculatePercent = New System.Windows.Forms.Label()
        Me.RB_Profits = New System.Windows.Forms.RadioButton()
        Me.RB_sales = New System.Windows.Forms.RadioButton()
        Me.lbl_PeriodName = New System.Windows.Forms.Label()
        Me.lbl_PeriodNo = New System.Windows.Forms.Label()
        Me.txtActiveG_ID = New System.Windows.Forms.TextBox()
        Me.txtActiveG_AName = New System.Windows.Forms.TextBox()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.btn_StripNew = New System.Windows.Forms.ToolStripButton()
        Me.btn_StripUpdate = New System.Windows.Forms.ToolStripButton()
        Me.btn_StripDelete = New System.Windows.Forms.ToolStripButton()
        Me.btn_StripSave = New System.Windows.Forms.ToolStripButton()
        Me.btn_StripRefresh = New System.Windows.Forms.ToolStripButton()
        Me.btn_StripExit = New System.Windows.Forms.ToolStripButton()
        Me.PnlSelectedItem.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.PnlGroupItem.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pnl_CalculatePercentFrom.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TreeActiveGroup
        '
        Me.TreeActiveGroup.ImageKey = My.Resources.ArResources.BankBranch
        resources.ApplyResources(Me.TreeActiveGroup, "TreeActiveGroup")
        Me.TreeActiveGroup.Name = "TreeActiveGroup"
        Me.TreeActiveGroup.SelectedImageKey = My.Resources.ArResources.BankBranch
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ImageKey = My.Resources.ArResources.BankBranch
        Me.Label6.Name = "Label6"
        '
        'PnlSelectedItem
        '
        Me.PnlSelectedItem.Controls.Add(Me.Button2)
        Me.PnlSelectedItem.Controls.Add(Me.Label6)
        Me.PnlSelectedItem.Controls.Add(Me.txtPrice)
        Me.PnlSelectedItem.Controls.Add(Me.Label5)
        Me.PnlSelectedItem.Controls.Add(Me.txtItemName)
        Me.PnlSelectedItem.Controls.Add(Me.Label4)
        Me.PnlSelectedItem.Controls.Add(Me.txtItemCode)
        resources.ApplyResources(Me.PnlSelectedItem, "PnlSelectedItem")
        Me.PnlSelectedItem.Name = "PnlSelectedItem"
        '
        'Button2
        '
        Me.Button2.ImageKey = My.Resources.ArResources.BankBranch
        resources.ApplyResources(Me.Button2, "Button2")
        Me.Button2.Name = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'txtPrice
        '
        Me.txtPrice.BackColor = System.Drawing.Color.White
        Me.txtPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtPrice, "txtPrice")
        Me.txtPrice.Name = "txtPrice"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ImageKey = My.Resources.ArResources.BankBranch
        Me.Label5.Name = "Label5"
        '
        'txtItemName
        '
        Me.txtItemName.BackColor = System.Drawing.Color.White
        Me.txtItemName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtItemName, "txtItemName")
        Me.txtItemName.Name = "txtItemName"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ImageKey = My.Resources.ArResources.BankBranch
        Me.Label4.Name = "Label4"
        '
        'txtItemCode
        '
        Me.txtItemCode.BackColor = System.Drawing.Color.White
        Me.txtItemCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtItemCode, "txtItemCode")
        Me.txtItemCode.Name = "txtItemCode"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ImageKey = My.Resources.ArResources.BankBranch
        Me.Label2.Name = "Label2"
        '
        'Button4
        '
        Me.Button4.ImageKey = My.Resources.ArResources.BankBranch
        resources.ApplyResources(Me.Button4, "Button4")
        Me.Button4.Name = "Button4"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {resources.GetString("ComboBox2.Items"), resources.GetString("ComboBox2.Items1"), resources.GetString("ComboBox2.Items2")})
        resources.ApplyResources(Me.ComboBox2, "ComboBox2")
        Me.ComboBox2.Name = "ComboBox2"
        '
        'CB_CalculatePartOfAllItems
        '
        resources.ApplyResources(Me.CB_CalculatePartOfAllItems, "CB_CalculatePartOfAllItems")
        Me.CB_CalculatePartOfAllItems.ImageKey = My.Resources.ArResources.BankBranch
        Me.CB_CalculatePartOfAllItems.Name = "CB_CalculatePartOfAllItems"
        Me.CB_CalculatePartOfAllItems.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.MaskedTextBox2)
        Me.GroupBox1.Controls.Add(Me.MaskedTextBox1)
        Me.GroupBox1.Controls.Add(Me.lbl_ToDate)
        Me.GroupBox1.Controls.Add(Me.lbl_FromDate)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.TextBox4)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.TextBox3)
        Me.GroupBox1.Controls.Add(Me.Btnsarf)
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.TextBox5)
        Me.GroupBox1.Controls.Add(Me.lbl_PeriodPercent)
        Me.GroupBox1.Controls.Add(Me.TreeActiveGroup)
        Me.GroupBox1.Controls.Add(Me.PnlSelectedItem)
        Me.GroupBox1.Controls.Add(Me.Panel4)
        Me.GroupBox1.Controls.Add(Me.PnlGroupItem)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.DataGridView1)
        Me.GroupBox1.Controls.Add(Me.Pnl_CalculatePercentFrom)
        Me.GroupBox1.Controls.Add(Me.lbl_PeriodName)
        Me.GroupBox1.Controls.Add(Me.lbl_PeriodNo)
        Me.GroupBox1.Controls.Add(Me.txtActiveG_ID)
        Me.GroupBox1.Controls.Add(Me.txtActiveG_AName)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'MaskedTextBox2
        '
        resources.ApplyResources(Me.MaskedTextBox2, "MaskedTextBox2")
        Me.MaskedTextBox2.Name = "MaskedTextBox2"
        Me.MaskedTextBox2.ValidatingType = GetType(Date)
        '
        'MaskedTextBox1
        '
        resources.ApplyResources(Me.MaskedTextBox1, "MaskedTextBox1")
        Me.MaskedTextBox1.Name = "MaskedTextBox1"
        Me.MaskedTextBox1.ValidatingType = GetType(Date)
        '
        'lbl_ToDate
        '
        Me.lbl_ToDate.ImageKey = My.Resources.ArResources.BankBranch
        resources.ApplyResources(Me.lbl_ToDate, "lbl_ToDate")
        Me.lbl_ToDate.Name = "lbl_ToDate"
        '
        'lbl_FromDate
        '
        Me.lbl_FromDate.ImageKey = My.Resources.ArResources.BankBranch
        resources.ApplyResources(Me.lbl_FromDate, "lbl_FromDate")
        Me.lbl_FromDate.Name = "lbl_FromDate"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.ImageKey = My.Resources.ArResources.BankBranch
        Me.Label17.Name = "Label17"
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.White
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox4, "TextBox4")
        Me.TextBox4.Name = "TextBox4"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.ImageKey = My.Resources.ArResources.BankBranch
        Me.Label16.Name = "Label16"
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.White
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox3, "TextBox3")
        Me.TextBox3.Name = "TextBox3"
        '
        'Btnsarf
        '
        Me.Btnsarf.ImageKey = My.Resources.ArResources.BankBranch
        resources.ApplyResources(Me.Btnsarf, "Btnsarf")
        Me.Btnsarf.Name = "Btnsarf"
        Me.Btnsarf.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lbl_CalculateSales)
        Me.Panel1.Controls.Add(Me.RB_Cost)
        Me.Panel1.Controls.Add(Me.RB_SalePrice)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'lbl_CalculateSales
        '
        Me.lbl_CalculateSales.ImageKey = My.Resources.ArResources.BankBranch
        resources.ApplyResources(Me.lbl_CalculateSales, "lbl_CalculateSales")
        Me.lbl_CalculateSales.Name = "lbl_CalculateSales"
        '
        'RB_Cost
        '
        Me.RB_Cost.ImageKey = My.Resources.ArResources.BankBranch
        resources.ApplyResources(Me.RB_Cost, "RB_Cost")
        Me.RB_Cost.Name = "RB_Cost"
        Me.RB_Cost.UseVisualStyleBackColor = True
        '
        'RB_SalePrice
        '
        Me.RB_SalePrice.Checked = True
        Me.RB_SalePrice.ImageKey = My.Resources.ArResources.BankBranch
        resources.ApplyResources(Me.RB_SalePrice, "RB_SalePrice")
        Me.RB_SalePrice.Name = "RB_SalePrice"
        Me.RB_SalePrice.TabStop = True
        Me.RB_SalePrice.UseVisualStyleBackColor = True
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ImageKey = My.Resources.ArResources.BankBranch
        Me.Label11.Name = "Label11"
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.Color.White
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox5, "TextBox5")
        Me.TextBox5.Name = "TextBox5"
        '
        'lbl_PeriodPercent
        '
        Me.lbl_PeriodPercent.ImageKey = My.Resources.ArResources.BankBranch
        resources.ApplyResources(Me.lbl_PeriodPercent, "lbl_PeriodPercent")
        Me.lbl_PeriodPercent.Name = "lbl_PeriodPercent"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.ComboBox1)
        Me.Panel4.Controls.Add(Me.Label18)
        Me.Panel4.Controls.Add(Me.Label14)
        Me.Panel4.Controls.Add(Me.TextBox1)
        Me.Panel4.Controls.Add(Me.Button4)
        Me.Panel4.Controls.Add(Me.ComboBox2)
        Me.Panel4.Controls.Add(Me.Label2)
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.Name = "Panel4"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {resources.GetString("ComboBox1.Items"), resources.GetString("ComboBox1.Items1"), resources.GetString("ComboBox1.Items2")})
        resources.ApplyResources(Me.ComboBox1, "ComboBox1")
        Me.ComboBox1.Name = "ComboBox1"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.ImageKey = My.Resources.ArResources.BankBranch
        Me.Label18.Name = "Label18"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ImageKey = My.Resources.ArResources.BankBranch
        Me.Label14.Name = "Label14"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.Name = "TextBox1"
        '
        'PnlGroupItem
        '
        Me.PnlGroupItem.Controls.Add(Me.Button3)
        Me.PnlGroupItem.Controls.Add(Me.cmbGroupItem)
        Me.PnlGroupItem.Controls.Add(Me.lbl_OnGroup)
        resources.ApplyResources(Me.PnlGroupItem, "PnlGroupItem")
        Me.PnlGroupItem.Name = "PnlGroupItem"
        '
        'Button3
        '
        Me.Button3.ImageKey = My.Resources.ArResources.BankBranch
        resources.ApplyResources(Me.Button3, "Button3")
        Me.Button3.Name = "Button3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'cmbGroupItem
        '
        Me.cmbGroupItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGroupItem.FormattingEnabled = True
        Me.cmbGroupItem.Items.AddRange(New Object() {resources.GetString("cmbGroupItem.Items"), resources.GetString("cmbGroupItem.Items1"), resources.GetString("cmbGroupItem.Items2")})
        resources.ApplyResources(Me.cmbGroupItem, "cmbGroupItem")
        Me.cmbGroupItem.Name = "cmbGroupItem"
        '
        'lbl_OnGroup
        '
        resources.ApplyResources(Me.lbl_OnGroup, "lbl_OnGroup")
        Me.lbl_OnGroup.ImageKey = My.Resources.ArResources.BankBranch
        Me.lbl_OnGroup.Name = "lbl_OnGroup"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.GroupBox8)
        Me.GroupBox3.Controls.Add(Me.CB_CalculatePartOfAllItems)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'GroupBox8
        '
        resources.ApplyResources(Me.GroupBox8, "GroupBox8")
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.TabStop = False
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column4, Me.Column3, Me.Column5, Me.Column6})
        resources.ApplyResources(Me.DataGridView1, "DataGridView1")
        Me.DataGridView1.Name = "DataGridView1"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.DataGridView1.RowsDefaultCellStyle = DataGridViewCellStyle8
        '
        'Column1
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle9
        resources.ApplyResources(Me.Column1, "Column1")
        Me.Column1.Name = "Column1"
        Me.Column1.ToolTipText = My.Resources.ArResources.BankBranch
        '
        'Column2
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle10
        resources.ApplyResources(Me.Column2, "Column2")
        Me.Column2.Name = "Column2"
        Me.Column2.ToolTipText = My.Resources.ArResources.BankBranch
        '
        'Column4
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle11
        resources.ApplyResources(Me.Column4, "Column4")
        Me.Column4.Name = "Column4"
        Me.Column4.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column4.ToolTipText = My.Resources.ArResources.BankBranch
        '
        'Column3
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle12
        resources.ApplyResources(Me.Column3, "Column3")
        Me.Column3.Name = "Column3"
        Me.Column3.ToolTipText = My.Resources.ArResources.BankBranch
        '
        'Column5
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle13
        resources.ApplyResources(Me.Column5, "Column5")
        Me.Column5.Name = "Column5"
        Me.Column5.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column5.ToolTipText = My.Resources.ArResources.BankBranch
        '
        'Column6
        '
        Me.Column6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column6.FalseValue = "0"
        resources.ApplyResources(Me.Column6, "Column6")
        Me.Column6.Name = "Column6"
        Me.Column6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column6.ToolTipText = My.Resources.ArResources.BankBranch
        Me.Column6.TrueValue = "1"
        '
        'Pnl_CalculatePercentFrom
        '
        Me.Pnl_CalculatePercentFrom.Controls.Add(Me.lbl_minimum)
        Me.Pnl_CalculatePercentFrom.Controls.Add(Me.TextBox2)
        Me.Pnl_CalculatePercentFrom.Controls.Add(Me.lbl_CalculatePercent)
        Me.Pnl_CalculatePercentFrom.Controls.Add(Me.RB_Profits)
        Me.Pnl_CalculatePercentFrom.Controls.Add(Me.RB_sales)
        resources.ApplyResources(Me.Pnl_CalculatePercentFrom, "Pnl_CalculatePercentFrom")
        Me.Pnl_CalculatePercentFrom.Name = "Pnl_CalculatePercentFrom"
        '
        'lbl_minimum
        '
        Me.lbl_minimum.ImageKey = My.Resources.ArResources.BankBranch
        resources.ApplyResources(Me.lbl_minimum, "lbl_minimum")
        Me.lbl_minimum.Name = "lbl_minimum"
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.White
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox2, "TextBox2")
        Me.TextBox2.Name = "TextBox2"
        '
        'lbl_CalculatePercent
        '
        Me.lbl_CalculatePercent.ImageKey = My.Resources.ArResources.BankBranch
        resources.ApplyResources(Me.lbl_CalculatePercent, "lbl_CalculatePercent")
        Me.lbl_CalculatePercent.Name = "lbl_CalculatePercent"
        '
        'RB_Profits
        '
        Me.RB_Profits.ImageKey = My.Resources.ArResources.BankBranch
        resources.ApplyResources(Me.RB_Profits, "RB_Profits")
        Me.RB_Profits.Name = "RB_Profits"
        Me.RB_Profits.UseVisualStyleBackColor = True
        '
        'RB_sales
        '
        Me.RB_sales.Checked = True
        Me.RB_sales.ImageKey = My.Resources.ArResources.BankBranch
        resources.ApplyResources(Me.RB_sales, "RB_sales")
        Me.RB_sales.Name = "RB_sales"
        Me.RB_sales.TabStop = True
        Me.RB_sales.UseVisualStyleBackColor = True
        '
        'lbl_PeriodName
        '
        Me.lbl_PeriodName.ImageKey = My.Resources.ArResources.BankBranch
        resources.ApplyResources(Me.lbl_PeriodName, "lbl_PeriodName")
        Me.lbl_PeriodName.Name = "lbl_PeriodName"
        '
        'lbl_PeriodNo
        '
        Me.lbl_PeriodNo.ImageKey = My.Resources.ArResources.BankBranch
        resources.ApplyResources(Me.lbl_PeriodNo, "lbl_PeriodNo")
        Me.lbl_PeriodNo.Name = "lbl_PeriodNo"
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
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        resources.ApplyResources(Me.ToolStripSeparator14, "ToolStripSeparator14")
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        resources.ApplyResources(Me.ToolStripSeparator12, "ToolStripSeparator12")
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        resources.ApplyResources(Me.ToolStripSeparator9, "ToolStripSeparator9")
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        resources.ApplyResources(Me.ToolStripSeparator10, "ToolStripSeparator10")
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        resources.ApplyResources(Me.ToolStripSeparator16, "ToolStripSeparator16")
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_StripNew, Me.ToolStripSeparator9, Me.btn_StripUpdate, Me.ToolStripSeparator10, Me.btn_StripDelete, Me.ToolStripSeparator12, Me.btn_StripSave, Me.ToolStripSeparator14, Me.btn_StripRefresh, Me.ToolStripSeparator16, Me.btn_StripExit})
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
        'btn_StripUpdate
        '
        Me.btn_StripUpdate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripUpdate, "btn_StripUpdate")
        Me.btn_StripUpdate.Name = "btn_StripUpdate"
        '
        'btn_StripDelete
        '
        Me.btn_StripDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripDelete, "btn_StripDelete")
        Me.btn_StripDelete.Name = "btn_StripDelete"
        '
        'btn_StripSave
        '
        Me.btn_StripSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripSave, "btn_StripSave")
        Me.btn_StripSave.MergeIndex = 0
        Me.btn_StripSave.Name = "btn_StripSave"
        Me.btn_StripSave.Tag = "1"
        '
        'btn_StripRefresh
        '
        Me.btn_StripRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripRefresh, "btn_StripRefresh")
        Me.btn_StripRefresh.Name = "btn_StripRefresh"
        '
        'btn_StripExit
        '
        Me.btn_StripExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripExit, "btn_StripExit")
        Me.btn_StripExit.Name = "btn_StripExit"
        '
        'frm_benefit
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip2)
        Me.MaximizeBox = False
        Me.Name = "frm_benefit"
        Me.PnlSelectedItem.ResumeLayout(False)
        Me.PnlSelectedItem.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.PnlGroupItem.ResumeLayout(False)
        Me.PnlGroupItem.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pnl_CalculatePercentFrom.ResumeLayout(False)
        Me.Pnl_CalculatePercentFrom.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TreeActiveGroup As TreeView
    Friend WithEvents Label6 As Label
    Friend WithEvents PnlSelectedItem As Panel
    Friend WithEvents Button2 As Button
    Friend WithEvents txtPrice As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txtItemName As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txtItemCode As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Button4 As Button
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents CB_CalculatePartOfAllItems As CheckBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Panel4 As Panel
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents Pnl_CalculatePercentFrom As Panel
    Friend WithEvents RB_Profits As RadioButton
    Friend WithEvents RB_sales As RadioButton
    Friend WithEvents lbl_PeriodName As Label
    Friend WithEvents lbl_PeriodNo As Label
    Friend WithEvents txtActiveG_ID As TextBox
    Friend WithEvents txtActiveG_AName As TextBox
    Friend WithEvents btn_StripSave As ToolStripButton
    Friend WithEvents ToolStripSeparator14 As ToolStripSeparator
    Friend WithEvents btn_StripRefresh As ToolStripButton
    Friend WithEvents ToolStripSeparator12 As ToolStripSeparator
    Friend WithEvents btn_StripDelete As ToolStripButton
    Friend WithEvents btn_StripNew As ToolStripButton
    Friend WithEvents ToolStripSeparator9 As ToolStripSeparator
    Friend WithEvents btn_StripUpdate As ToolStripButton
    Friend WithEvents ToolStripSeparator10 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator16 As ToolStripSeparator
    Friend WithEvents btn_StripExit As ToolStripButton
    Friend WithEvents ToolStrip2 As ToolStrip
    Friend WithEvents lbl_CalculatePercent As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents lbl_PeriodPercent As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents lbl_CalculateSales As Label
    Friend WithEvents RB_Cost As RadioButton
    Friend WithEvents RB_SalePrice As RadioButton
    Friend WithEvents Label14 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents lbl_minimum As Label
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents Btnsarf As Button
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewCheckBoxColumn
    Friend WithEvents Label17 As Label
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents MaskedTextBox2 As MaskedTextBox
    Friend WithEvents MaskedTextBox1 As MaskedTextBox
    Friend WithEvents lbl_ToDate As Label
    Friend WithEvents lbl_FromDate As Label
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents Label18 As Label
    Friend WithEvents PnlGroupItem As Panel
    Friend WithEvents Button3 As Button
    Friend WithEvents cmbGroupItem As ComboBox
    Friend WithEvents lbl_OnGroup As Label
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents GroupBox8 As GroupBox
End Class
