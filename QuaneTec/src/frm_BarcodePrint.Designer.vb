<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_BarcodePrint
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_BarcodePrint))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Btn_PrintBarcode = New System.Windows.Forms.Button()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.lbl_FormatBarcode = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.lbl_WedthLabel = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.lbl_lengthLabel = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.RB_PrintBarcodePrinter = New System.Windows.Forms.RadioButton()
        Me.RB_PrintOnA4 = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lbl_ButtomLabel = New System.Windows.Forms.Label()
        Me.Btn_InsertInv = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Btn_InsertGroup = New System.Windows.Forms.Button()
        Me.CB_ShowPrice = New System.Windows.Forms.CheckBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.lbl_FromPurchaseInv = New System.Windows.Forms.Label()
        Me.cmbGroupItem = New System.Windows.Forms.ComboBox()
        Me.CB_PrintAllItemsByQtyAvalabil = New System.Windows.Forms.CheckBox()
        Me.lbl_FromGroup = New System.Windows.Forms.Label()
        Me.lbl_TopLabel = New System.Windows.Forms.Label()
        Me.PnlSelectedItem = New System.Windows.Forms.Panel()
        Me.Btn_InserItem = New System.Windows.Forms.Button()
        Me.lbl_CountOfCopies = New System.Windows.Forms.Label()
        Me.txtPrice = New System.Windows.Forms.TextBox()
        Me.lbl_ItemName = New System.Windows.Forms.Label()
        Me.txtItemName = New System.Windows.Forms.TextBox()
        Me.lbl_ItemCode = New System.Windows.Forms.Label()
        Me.txtItemCode = New System.Windows.Forms.TextBox()
        Me.GD_Data = New System.Windows.Forms.DataGridView()
        Me.Col_Barcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Description = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_NoOfCopies = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.PnlSelectedItem.SuspendLayout()
        CType(Me.GD_Data, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Btn_PrintBarcode
        '
        resources.ApplyResources(Me.Btn_PrintBarcode, "Btn_PrintBarcode")
        Me.Btn_PrintBarcode.ImageKey = My.Resources.ArResources.BankBranch
        Me.Btn_PrintBarcode.Name = "Btn_PrintBarcode"
        Me.Btn_PrintBarcode.UseVisualStyleBackColor = True
        '
        'ComboBox3
        '
        resources.ApplyResources(Me.ComboBox3, "ComboBox3")
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {resources.GetString("ComboBox3.Items"), resources.GetString("ComboBox3.Items1"), resources.GetString("ComboBox3.Items2")})
        Me.ComboBox3.Name = "ComboBox3"
        '
        'lbl_FormatBarcode
        '
        resources.ApplyResources(Me.lbl_FormatBarcode, "lbl_FormatBarcode")
        Me.lbl_FormatBarcode.ImageKey = My.Resources.ArResources.BankBranch
        Me.lbl_FormatBarcode.Name = "lbl_FormatBarcode"
        '
        'TextBox5
        '
        resources.ApplyResources(Me.TextBox5, "TextBox5")
        Me.TextBox5.BackColor = System.Drawing.Color.White
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox5.Name = "TextBox5"
        '
        'lbl_WedthLabel
        '
        resources.ApplyResources(Me.lbl_WedthLabel, "lbl_WedthLabel")
        Me.lbl_WedthLabel.ImageKey = My.Resources.ArResources.BankBranch
        Me.lbl_WedthLabel.Name = "lbl_WedthLabel"
        '
        'TextBox3
        '
        resources.ApplyResources(Me.TextBox3, "TextBox3")
        Me.TextBox3.BackColor = System.Drawing.Color.White
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox3.Name = "TextBox3"
        '
        'lbl_lengthLabel
        '
        resources.ApplyResources(Me.lbl_lengthLabel, "lbl_lengthLabel")
        Me.lbl_lengthLabel.ImageKey = My.Resources.ArResources.BankBranch
        Me.lbl_lengthLabel.Name = "lbl_lengthLabel"
        '
        'Panel3
        '
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Controls.Add(Me.RB_PrintBarcodePrinter)
        Me.Panel3.Controls.Add(Me.RB_PrintOnA4)
        Me.Panel3.Name = "Panel3"
        '
        'RB_PrintBarcodePrinter
        '
        resources.ApplyResources(Me.RB_PrintBarcodePrinter, "RB_PrintBarcodePrinter")
        Me.RB_PrintBarcodePrinter.ImageKey = My.Resources.ArResources.BankBranch
        Me.RB_PrintBarcodePrinter.Name = "RB_PrintBarcodePrinter"
        Me.RB_PrintBarcodePrinter.UseVisualStyleBackColor = True
        '
        'RB_PrintOnA4
        '
        resources.ApplyResources(Me.RB_PrintOnA4, "RB_PrintOnA4")
        Me.RB_PrintOnA4.Checked = True
        Me.RB_PrintOnA4.ImageKey = My.Resources.ArResources.BankBranch
        Me.RB_PrintOnA4.Name = "RB_PrintOnA4"
        Me.RB_PrintOnA4.TabStop = True
        Me.RB_PrintOnA4.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.ComboBox3)
        Me.GroupBox1.Controls.Add(Me.lbl_ButtomLabel)
        Me.GroupBox1.Controls.Add(Me.Btn_InsertInv)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.lbl_FormatBarcode)
        Me.GroupBox1.Controls.Add(Me.TextBox2)
        Me.GroupBox1.Controls.Add(Me.Btn_InsertGroup)
        Me.GroupBox1.Controls.Add(Me.CB_ShowPrice)
        Me.GroupBox1.Controls.Add(Me.TextBox5)
        Me.GroupBox1.Controls.Add(Me.ComboBox2)
        Me.GroupBox1.Controls.Add(Me.lbl_WedthLabel)
        Me.GroupBox1.Controls.Add(Me.TextBox3)
        Me.GroupBox1.Controls.Add(Me.lbl_lengthLabel)
        Me.GroupBox1.Controls.Add(Me.lbl_FromPurchaseInv)
        Me.GroupBox1.Controls.Add(Me.cmbGroupItem)
        Me.GroupBox1.Controls.Add(Me.CB_PrintAllItemsByQtyAvalabil)
        Me.GroupBox1.Controls.Add(Me.lbl_FromGroup)
        Me.GroupBox1.Controls.Add(Me.lbl_TopLabel)
        Me.GroupBox1.Controls.Add(Me.PnlSelectedItem)
        Me.GroupBox1.Controls.Add(Me.GD_Data)
        Me.GroupBox1.Controls.Add(Me.Panel3)
        Me.GroupBox1.Controls.Add(Me.Btn_PrintBarcode)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'lbl_ButtomLabel
        '
        resources.ApplyResources(Me.lbl_ButtomLabel, "lbl_ButtomLabel")
        Me.lbl_ButtomLabel.ImageKey = My.Resources.ArResources.BankBranch
        Me.lbl_ButtomLabel.Name = "lbl_ButtomLabel"
        '
        'Btn_InsertInv
        '
        resources.ApplyResources(Me.Btn_InsertInv, "Btn_InsertInv")
        Me.Btn_InsertInv.ImageKey = My.Resources.ArResources.BankBranch
        Me.Btn_InsertInv.Name = "Btn_InsertInv"
        Me.Btn_InsertInv.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Name = "TextBox1"
        '
        'TextBox2
        '
        resources.ApplyResources(Me.TextBox2, "TextBox2")
        Me.TextBox2.BackColor = System.Drawing.Color.White
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Name = "TextBox2"
        '
        'Btn_InsertGroup
        '
        resources.ApplyResources(Me.Btn_InsertGroup, "Btn_InsertGroup")
        Me.Btn_InsertGroup.ImageKey = My.Resources.ArResources.BankBranch
        Me.Btn_InsertGroup.Name = "Btn_InsertGroup"
        Me.Btn_InsertGroup.UseVisualStyleBackColor = True
        '
        'CB_ShowPrice
        '
        resources.ApplyResources(Me.CB_ShowPrice, "CB_ShowPrice")
        Me.CB_ShowPrice.ImageKey = My.Resources.ArResources.BankBranch
        Me.CB_ShowPrice.Name = "CB_ShowPrice"
        Me.CB_ShowPrice.UseVisualStyleBackColor = True
        '
        'ComboBox2
        '
        resources.ApplyResources(Me.ComboBox2, "ComboBox2")
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {resources.GetString("ComboBox2.Items"), resources.GetString("ComboBox2.Items1"), resources.GetString("ComboBox2.Items2")})
        Me.ComboBox2.Name = "ComboBox2"
        '
        'lbl_FromPurchaseInv
        '
        resources.ApplyResources(Me.lbl_FromPurchaseInv, "lbl_FromPurchaseInv")
        Me.lbl_FromPurchaseInv.ImageKey = My.Resources.ArResources.BankBranch
        Me.lbl_FromPurchaseInv.Name = "lbl_FromPurchaseInv"
        '
        'cmbGroupItem
        '
        resources.ApplyResources(Me.cmbGroupItem, "cmbGroupItem")
        Me.cmbGroupItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGroupItem.FormattingEnabled = True
        Me.cmbGroupItem.Items.AddRange(New Object() {resources.GetString("cmbGroupItem.Items"), resources.GetString("cmbGroupItem.Items1"), resources.GetString("cmbGroupItem.Items2")})
        Me.cmbGroupItem.Name = "cmbGroupItem"
        '
        'CB_PrintAllItemsByQtyAvalabil
        '
        resources.ApplyResources(Me.CB_PrintAllItemsByQtyAvalabil, "CB_PrintAllItemsByQtyAvalabil")
        Me.CB_PrintAllItemsByQtyAvalabil.ImageKey = My.Resources.ArResources.BankBranch
        Me.CB_PrintAllItemsByQtyAvalabil.Name = "CB_PrintAllItemsByQtyAvalabil"
        Me.CB_PrintAllItemsByQtyAvalabil.UseVisualStyleBackColor = True
        '
        'lbl_FromGroup
        '
        resources.ApplyResources(Me.lbl_FromGroup, "lbl_FromGroup")
        Me.lbl_FromGroup.ImageKey = My.Resources.ArResources.BankBranch
        Me.lbl_FromGroup.Name = "lbl_FromGroup"
        '
        'lbl_TopLabel
        '
        resources.ApplyResources(Me.lbl_TopLabel, "lbl_TopLabel")
        Me.lbl_TopLabel.ImageKey = My.Resources.ArResources.BankBranch
        Me.lbl_TopLabel.Name = "lbl_TopLabel"
        '
        'PnlSelectedItem
        '
        resources.ApplyResources(Me.PnlSelectedItem, "PnlSelectedItem")
        Me.PnlSelectedItem.Controls.Add(Me.Btn_InserItem)
        Me.PnlSelectedItem.Controls.Add(Me.lbl_CountOfCopies)
        Me.PnlSelectedItem.Controls.Add(Me.txtPrice)
        Me.PnlSelectedItem.Controls.Add(Me.lbl_ItemName)
        Me.PnlSelectedItem.Controls.Add(Me.txtItemName)
        Me.PnlSelectedItem.Controls.Add(Me.lbl_ItemCode)
        Me.PnlSelectedItem.Controls.Add(Me.txtItemCode)
        Me.PnlSelectedItem.Name = "PnlSelectedItem"
        '
        'Btn_InserItem
        '
        resources.ApplyResources(Me.Btn_InserItem, "Btn_InserItem")
        Me.Btn_InserItem.ImageKey = My.Resources.ArResources.BankBranch
        Me.Btn_InserItem.Name = "Btn_InserItem"
        Me.Btn_InserItem.UseVisualStyleBackColor = True
        '
        'lbl_CountOfCopies
        '
        resources.ApplyResources(Me.lbl_CountOfCopies, "lbl_CountOfCopies")
        Me.lbl_CountOfCopies.ImageKey = My.Resources.ArResources.BankBranch
        Me.lbl_CountOfCopies.Name = "lbl_CountOfCopies"
        '
        'txtPrice
        '
        resources.ApplyResources(Me.txtPrice, "txtPrice")
        Me.txtPrice.BackColor = System.Drawing.Color.White
        Me.txtPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPrice.Name = "txtPrice"
        '
        'lbl_ItemName
        '
        resources.ApplyResources(Me.lbl_ItemName, "lbl_ItemName")
        Me.lbl_ItemName.ImageKey = My.Resources.ArResources.BankBranch
        Me.lbl_ItemName.Name = "lbl_ItemName"
        '
        'txtItemName
        '
        resources.ApplyResources(Me.txtItemName, "txtItemName")
        Me.txtItemName.BackColor = System.Drawing.Color.White
        Me.txtItemName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtItemName.Name = "txtItemName"
        '
        'lbl_ItemCode
        '
        resources.ApplyResources(Me.lbl_ItemCode, "lbl_ItemCode")
        Me.lbl_ItemCode.ImageKey = My.Resources.ArResources.BankBranch
        Me.lbl_ItemCode.Name = "lbl_ItemCode"
        '
        'txtItemCode
        '
        resources.ApplyResources(Me.txtItemCode, "txtItemCode")
        Me.txtItemCode.BackColor = System.Drawing.Color.White
        Me.txtItemCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtItemCode.Name = "txtItemCode"
        '
        'GD_Data
        '
        resources.ApplyResources(Me.GD_Data, "GD_Data")
        Me.GD_Data.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GD_Data.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_Barcode, Me.Col_Description, Me.Col_NoOfCopies})
        Me.GD_Data.Name = "GD_Data"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GD_Data.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.GD_Data.RowsDefaultCellStyle = DataGridViewCellStyle2
        '
        'Col_Barcode
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Col_Barcode.DefaultCellStyle = DataGridViewCellStyle3
        resources.ApplyResources(Me.Col_Barcode, "Col_Barcode")
        Me.Col_Barcode.Name = "Col_Barcode"
        Me.Col_Barcode.ToolTipText = My.Resources.ArResources.BankBranch
        '
        'Col_Description
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Col_Description.DefaultCellStyle = DataGridViewCellStyle4
        resources.ApplyResources(Me.Col_Description, "Col_Description")
        Me.Col_Description.Name = "Col_Description"
        Me.Col_Description.ToolTipText = My.Resources.ArResources.BankBranch
        '
        'Col_NoOfCopies
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Col_NoOfCopies.DefaultCellStyle = DataGridViewCellStyle5
        resources.ApplyResources(Me.Col_NoOfCopies, "Col_NoOfCopies")
        Me.Col_NoOfCopies.Name = "Col_NoOfCopies"
        Me.Col_NoOfCopies.ToolTipText = My.Resources.ArResources.BankBranch
        '
        'frm_BarcodePrint
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frm_BarcodePrint"
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.PnlSelectedItem.ResumeLayout(False)
        Me.PnlSelectedItem.PerformLayout()
        CType(Me.GD_Data, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Btn_PrintBarcode As System.Windows.Forms.Button
    Friend WithEvents lbl_lengthLabel As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents RB_PrintOnA4 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_FormatBarcode As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents RB_PrintBarcodePrinter As System.Windows.Forms.RadioButton
    Friend WithEvents Btn_InsertInv As System.Windows.Forms.Button
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_FromPurchaseInv As System.Windows.Forms.Label
    Friend WithEvents Btn_InsertGroup As System.Windows.Forms.Button
    Friend WithEvents cmbGroupItem As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_FromGroup As System.Windows.Forms.Label
    Friend WithEvents CB_PrintAllItemsByQtyAvalabil As System.Windows.Forms.CheckBox
    Friend WithEvents GD_Data As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ButtomLabel As System.Windows.Forms.Label
    Friend WithEvents lbl_TopLabel As System.Windows.Forms.Label
    Friend WithEvents CB_ShowPrice As System.Windows.Forms.CheckBox
    Friend WithEvents Col_Barcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Description As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_NoOfCopies As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lbl_WedthLabel As Windows.Forms.Label
    Friend WithEvents PnlSelectedItem As Windows.Forms.Panel
    Friend WithEvents Btn_InserItem As Windows.Forms.Button
    Friend WithEvents lbl_CountOfCopies As Windows.Forms.Label
    Friend WithEvents txtPrice As Windows.Forms.TextBox
    Friend WithEvents lbl_ItemName As Windows.Forms.Label
    Friend WithEvents txtItemName As Windows.Forms.TextBox
    Friend WithEvents lbl_ItemCode As Windows.Forms.Label
    Friend WithEvents txtItemCode As Windows.Forms.TextBox
End Class
