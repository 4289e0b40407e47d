<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_RelatedMaterialOfProduct2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_RelatedMaterialOfProduct2))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cmbsubGroup = New System.Windows.Forms.ComboBox()
        Me.cmbproduct = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtQtyOnHand = New System.Windows.Forms.TextBox()
        Me.Btn_Insert = New System.Windows.Forms.Button()
        Me.lbl_Qty = New System.Windows.Forms.Label()
        Me.lbl_Barcode = New System.Windows.Forms.Label()
        Me.txtbarcode = New System.Windows.Forms.TextBox()
        Me.cmbproduct2 = New System.Windows.Forms.ComboBox()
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
        Me.Cmbmaingroup = New System.Windows.Forms.ComboBox()
        Me.GV_Details = New System.Windows.Forms.DataGridView()
        Me.Col_ProductName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ItemCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_FlavorBarcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Qty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Barcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TreeFlavor = New System.Windows.Forms.TreeView()
        Me.lbl_MainCat = New System.Windows.Forms.Label()
        Me.lbl_SubCat = New System.Windows.Forms.Label()
        Me.lbl_ItemName = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.GV_Details, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbsubGroup
        '
        resources.ApplyResources(Me.cmbsubGroup, "cmbsubGroup")
        Me.cmbsubGroup.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbsubGroup.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbsubGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbsubGroup.FormattingEnabled = True
        Me.cmbsubGroup.Name = "cmbsubGroup"
        '
        'cmbproduct
        '
        resources.ApplyResources(Me.cmbproduct, "cmbproduct")
        Me.cmbproduct.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbproduct.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbproduct.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbproduct.FormattingEnabled = True
        Me.cmbproduct.Name = "cmbproduct"
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.txtQtyOnHand)
        Me.GroupBox1.Controls.Add(Me.Btn_Insert)
        Me.GroupBox1.Controls.Add(Me.lbl_Qty)
        Me.GroupBox1.Controls.Add(Me.lbl_Barcode)
        Me.GroupBox1.Controls.Add(Me.txtbarcode)
        Me.GroupBox1.Controls.Add(Me.cmbproduct2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'txtQtyOnHand
        '
        resources.ApplyResources(Me.txtQtyOnHand, "txtQtyOnHand")
        Me.txtQtyOnHand.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQtyOnHand.Name = "txtQtyOnHand"
        '
        'Btn_Insert
        '
        resources.ApplyResources(Me.Btn_Insert, "Btn_Insert")
        Me.Btn_Insert.ImageKey = My.Resources.UkrainianResources.String1
        Me.Btn_Insert.Name = "Btn_Insert"
        Me.Btn_Insert.UseVisualStyleBackColor = True
        '
        'lbl_Qty
        '
        resources.ApplyResources(Me.lbl_Qty, "lbl_Qty")
        Me.lbl_Qty.ImageKey = My.Resources.UkrainianResources.String1
        Me.lbl_Qty.Name = "lbl_Qty"
        '
        'lbl_Barcode
        '
        resources.ApplyResources(Me.lbl_Barcode, "lbl_Barcode")
        Me.lbl_Barcode.ImageKey = My.Resources.UkrainianResources.String1
        Me.lbl_Barcode.Name = "lbl_Barcode"
        '
        'txtbarcode
        '
        resources.ApplyResources(Me.txtbarcode, "txtbarcode")
        Me.txtbarcode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtbarcode.Name = "txtbarcode"
        '
        'cmbproduct2
        '
        resources.ApplyResources(Me.cmbproduct2, "cmbproduct2")
        Me.cmbproduct2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbproduct2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbproduct2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbproduct2.FormattingEnabled = True
        Me.cmbproduct2.Name = "cmbproduct2"
        '
        'ToolStrip1
        '
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_StripNew, Me.ToolStripSeparator1, Me.btn_StripUpdate, Me.ToolStripSeparator2, Me.btn_StripDelete, Me.ToolStripSeparator3, Me.ToolStripSeparator4, Me.btn_StripSave, Me.ToolStripSeparator5, Me.ToolStripSeparator6, Me.btn_StripRefresh, Me.ToolStripSeparator7, Me.ToolStripSeparator8, Me.btn_StripExit})
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'btn_StripNew
        '
        resources.ApplyResources(Me.btn_StripNew, "btn_StripNew")
        Me.btn_StripNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripNew.Name = "btn_StripNew"
        '
        'ToolStripSeparator1
        '
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'btn_StripUpdate
        '
        resources.ApplyResources(Me.btn_StripUpdate, "btn_StripUpdate")
        Me.btn_StripUpdate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripUpdate.Name = "btn_StripUpdate"
        '
        'ToolStripSeparator2
        '
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'btn_StripDelete
        '
        resources.ApplyResources(Me.btn_StripDelete, "btn_StripDelete")
        Me.btn_StripDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripDelete.Name = "btn_StripDelete"
        '
        'ToolStripSeparator3
        '
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'ToolStripSeparator4
        '
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'btn_StripSave
        '
        resources.ApplyResources(Me.btn_StripSave, "btn_StripSave")
        Me.btn_StripSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripSave.Name = "btn_StripSave"
        '
        'ToolStripSeparator5
        '
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        '
        'ToolStripSeparator6
        '
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        '
        'btn_StripRefresh
        '
        resources.ApplyResources(Me.btn_StripRefresh, "btn_StripRefresh")
        Me.btn_StripRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripRefresh.Name = "btn_StripRefresh"
        '
        'ToolStripSeparator7
        '
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        '
        'ToolStripSeparator8
        '
        resources.ApplyResources(Me.ToolStripSeparator8, "ToolStripSeparator8")
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        '
        'btn_StripExit
        '
        resources.ApplyResources(Me.btn_StripExit, "btn_StripExit")
        Me.btn_StripExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripExit.Name = "btn_StripExit"
        '
        'Cmbmaingroup
        '
        resources.ApplyResources(Me.Cmbmaingroup, "Cmbmaingroup")
        Me.Cmbmaingroup.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Cmbmaingroup.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Cmbmaingroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmbmaingroup.FormattingEnabled = True
        Me.Cmbmaingroup.Name = "Cmbmaingroup"
        '
        'GV_Details
        '
        resources.ApplyResources(Me.GV_Details, "GV_Details")
        Me.GV_Details.AllowUserToAddRows = False
        Me.GV_Details.AllowUserToResizeColumns = False
        Me.GV_Details.AllowUserToResizeRows = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GV_Details.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.GV_Details.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GV_Details.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_ProductName, Me.Col_ItemCode, Me.Col_FlavorBarcode, Me.Col_Qty, Me.Col_Barcode})
        Me.GV_Details.Name = "GV_Details"
        '
        'Col_ProductName
        '
        Me.Col_ProductName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Col_ProductName.DataPropertyName = "Product"
        resources.ApplyResources(Me.Col_ProductName, "Col_ProductName")
        Me.Col_ProductName.Name = "Col_ProductName"
        Me.Col_ProductName.ReadOnly = True
        Me.Col_ProductName.ToolTipText = My.Resources.UkrainianResources.String1
        '
        'Col_ItemCode
        '
        Me.Col_ItemCode.DataPropertyName = "P_Barcod"
        resources.ApplyResources(Me.Col_ItemCode, "Col_ItemCode")
        Me.Col_ItemCode.Name = "Col_ItemCode"
        Me.Col_ItemCode.ToolTipText = My.Resources.UkrainianResources.String1
        '
        'Col_FlavorBarcode
        '
        Me.Col_FlavorBarcode.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Col_FlavorBarcode.DataPropertyName = "Barcod_Altrat"
        resources.ApplyResources(Me.Col_FlavorBarcode, "Col_FlavorBarcode")
        Me.Col_FlavorBarcode.Name = "Col_FlavorBarcode"
        Me.Col_FlavorBarcode.ReadOnly = True
        Me.Col_FlavorBarcode.ToolTipText = My.Resources.UkrainianResources.String1
        '
        'Col_Qty
        '
        Me.Col_Qty.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Col_Qty.DataPropertyName = "Quntity"
        resources.ApplyResources(Me.Col_Qty, "Col_Qty")
        Me.Col_Qty.Name = "Col_Qty"
        Me.Col_Qty.ToolTipText = My.Resources.UkrainianResources.String1
        '
        'Col_Barcode
        '
        Me.Col_Barcode.DataPropertyName = "Barcod"
        resources.ApplyResources(Me.Col_Barcode, "Col_Barcode")
        Me.Col_Barcode.Name = "Col_Barcode"
        Me.Col_Barcode.ToolTipText = My.Resources.UkrainianResources.String1
        '
        'TreeFlavor
        '
        resources.ApplyResources(Me.TreeFlavor, "TreeFlavor")
        Me.TreeFlavor.ImageKey = My.Resources.UkrainianResources.String1
        Me.TreeFlavor.Name = "TreeFlavor"
        Me.TreeFlavor.SelectedImageKey = My.Resources.UkrainianResources.String1
        '
        'lbl_MainCat
        '
        resources.ApplyResources(Me.lbl_MainCat, "lbl_MainCat")
        Me.lbl_MainCat.ImageKey = My.Resources.UkrainianResources.String1
        Me.lbl_MainCat.Name = "lbl_MainCat"
        '
        'lbl_SubCat
        '
        resources.ApplyResources(Me.lbl_SubCat, "lbl_SubCat")
        Me.lbl_SubCat.ImageKey = My.Resources.UkrainianResources.String1
        Me.lbl_SubCat.Name = "lbl_SubCat"
        '
        'lbl_ItemName
        '
        resources.ApplyResources(Me.lbl_ItemName, "lbl_ItemName")
        Me.lbl_ItemName.ImageKey = My.Resources.UkrainianResources.String1
        Me.lbl_ItemName.Name = "lbl_ItemName"
        '
        'frm_RelatedMaterialOfProduct2
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lbl_ItemName)
        Me.Controls.Add(Me.lbl_SubCat)
        Me.Controls.Add(Me.lbl_MainCat)
        Me.Controls.Add(Me.TreeFlavor)
        Me.Controls.Add(Me.GV_Details)
        Me.Controls.Add(Me.Cmbmaingroup)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmbproduct)
        Me.Controls.Add(Me.cmbsubGroup)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frm_RelatedMaterialOfProduct2"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.GV_Details, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbsubGroup As System.Windows.Forms.ComboBox
    Friend WithEvents cmbproduct As System.Windows.Forms.ComboBox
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
    Friend WithEvents cmbproduct2 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmbmaingroup As System.Windows.Forms.ComboBox
    Friend WithEvents Btn_Insert As System.Windows.Forms.Button
    Friend WithEvents GV_Details As System.Windows.Forms.DataGridView
    Friend WithEvents txtbarcode As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Barcode As System.Windows.Forms.Label
    Friend WithEvents txtQtyOnHand As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Qty As System.Windows.Forms.Label
    Friend WithEvents TreeFlavor As System.Windows.Forms.TreeView
    Friend WithEvents lbl_MainCat As System.Windows.Forms.Label
    Friend WithEvents lbl_SubCat As System.Windows.Forms.Label
    Friend WithEvents lbl_ItemName As System.Windows.Forms.Label
    Friend WithEvents Col_ProductName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_ItemCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_FlavorBarcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Qty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Barcode As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
