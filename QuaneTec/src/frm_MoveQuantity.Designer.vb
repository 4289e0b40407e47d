<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_MoveQuantity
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_MoveQuantity))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cmbToStore = New System.Windows.Forms.ComboBox()
        Me.lbl_FromStore = New System.Windows.Forms.Label()
        Me.cmbFromStore = New System.Windows.Forms.ComboBox()
        Me.lbl_ToStore = New System.Windows.Forms.Label()
        Me.gvInventoryProduct = New System.Windows.Forms.DataGridView()
        Me.Col_Barcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ItemName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.P_Cost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_CurrentQty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_MovingQuantity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.CB_TransSelectAll = New System.Windows.Forms.CheckBox()
        CType(Me.gvInventoryProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbToStore
        '
        resources.ApplyResources(Me.cmbToStore, "cmbToStore")
        Me.cmbToStore.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbToStore.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbToStore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbToStore.FormattingEnabled = True
        Me.cmbToStore.Name = "cmbToStore"
        '
        'lbl_FromStore
        '
        resources.ApplyResources(Me.lbl_FromStore, "lbl_FromStore")
        Me.lbl_FromStore.ImageKey = My.Resources.UkrainianResources.String1
        Me.lbl_FromStore.Name = "lbl_FromStore"
        '
        'cmbFromStore
        '
        resources.ApplyResources(Me.cmbFromStore, "cmbFromStore")
        Me.cmbFromStore.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbFromStore.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbFromStore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFromStore.FormattingEnabled = True
        Me.cmbFromStore.Name = "cmbFromStore"
        '
        'lbl_ToStore
        '
        resources.ApplyResources(Me.lbl_ToStore, "lbl_ToStore")
        Me.lbl_ToStore.ImageKey = My.Resources.UkrainianResources.String1
        Me.lbl_ToStore.Name = "lbl_ToStore"
        '
        'gvInventoryProduct
        '
        resources.ApplyResources(Me.gvInventoryProduct, "gvInventoryProduct")
        Me.gvInventoryProduct.AllowUserToAddRows = False
        Me.gvInventoryProduct.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvInventoryProduct.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.gvInventoryProduct.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvInventoryProduct.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_Barcode, Me.Col_ItemName, Me.P_Cost, Me.Col_CurrentQty, Me.Col_MovingQuantity})
        Me.gvInventoryProduct.Name = "gvInventoryProduct"
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvInventoryProduct.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        '
        'Col_Barcode
        '
        Me.Col_Barcode.DataPropertyName = "P_Barcode"
        resources.ApplyResources(Me.Col_Barcode, "Col_Barcode")
        Me.Col_Barcode.Name = "Col_Barcode"
        Me.Col_Barcode.ReadOnly = True
        Me.Col_Barcode.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Col_Barcode.ToolTipText = My.Resources.UkrainianResources.String1
        '
        'Col_ItemName
        '
        Me.Col_ItemName.DataPropertyName = "P_ADesc"
        resources.ApplyResources(Me.Col_ItemName, "Col_ItemName")
        Me.Col_ItemName.Name = "Col_ItemName"
        Me.Col_ItemName.ReadOnly = True
        Me.Col_ItemName.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Col_ItemName.ToolTipText = My.Resources.UkrainianResources.String1
        '
        'P_Cost
        '
        Me.P_Cost.DataPropertyName = "P_Cost"
        resources.ApplyResources(Me.P_Cost, "P_Cost")
        Me.P_Cost.Name = "P_Cost"
        Me.P_Cost.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.P_Cost.ToolTipText = My.Resources.UkrainianResources.String1
        '
        'Col_CurrentQty
        '
        Me.Col_CurrentQty.DataPropertyName = "P_Current_Qnty"
        resources.ApplyResources(Me.Col_CurrentQty, "Col_CurrentQty")
        Me.Col_CurrentQty.Name = "Col_CurrentQty"
        Me.Col_CurrentQty.ReadOnly = True
        Me.Col_CurrentQty.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Col_CurrentQty.ToolTipText = My.Resources.UkrainianResources.String1
        '
        'Col_MovingQuantity
        '
        Me.Col_MovingQuantity.DataPropertyName = "MovingQuantity"
        DataGridViewCellStyle3.Format = "N0"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.Col_MovingQuantity.DefaultCellStyle = DataGridViewCellStyle3
        resources.ApplyResources(Me.Col_MovingQuantity, "Col_MovingQuantity")
        Me.Col_MovingQuantity.Name = "Col_MovingQuantity"
        Me.Col_MovingQuantity.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Col_MovingQuantity.ToolTipText = My.Resources.UkrainianResources.String1
        '
        'btn_Save
        '
        resources.ApplyResources(Me.btn_Save, "btn_Save")
        Me.btn_Save.ImageKey = My.Resources.UkrainianResources.String1
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.UseVisualStyleBackColor = True
        '
        'CB_TransSelectAll
        '
        resources.ApplyResources(Me.CB_TransSelectAll, "CB_TransSelectAll")
        Me.CB_TransSelectAll.ImageKey = My.Resources.UkrainianResources.String1
        Me.CB_TransSelectAll.Name = "CB_TransSelectAll"
        Me.CB_TransSelectAll.UseVisualStyleBackColor = True
        '
        'frm_MoveQuantity
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.CB_TransSelectAll)
        Me.Controls.Add(Me.btn_Save)
        Me.Controls.Add(Me.gvInventoryProduct)
        Me.Controls.Add(Me.cmbToStore)
        Me.Controls.Add(Me.lbl_FromStore)
        Me.Controls.Add(Me.cmbFromStore)
        Me.Controls.Add(Me.lbl_ToStore)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frm_MoveQuantity"
        CType(Me.gvInventoryProduct, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSavef As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnNewf As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnUpdatef As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnDeletef As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnRefreshf As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnExitf As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents يي As System.Windows.Forms.TreeView
    Friend WithEvents txtTAXEnDesc As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtTAXPerc As System.Windows.Forms.TextBox
    Friend WithEvents CBISActive As System.Windows.Forms.CheckBox
    Friend WithEvents txtTaxNo As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxARDesc As System.Windows.Forms.TextBox
    Friend WithEvents cmbToStore As ComboBox
    Friend WithEvents lbl_FromStore As Label
    Friend WithEvents cmbFromStore As ComboBox
    Friend WithEvents lbl_ToStore As Label
    Friend WithEvents gvInventoryProduct As DataGridView
    Friend WithEvents btn_Save As Button
    Friend WithEvents CB_TransSelectAll As CheckBox
    Friend WithEvents Col_Barcode As DataGridViewTextBoxColumn
    Friend WithEvents Col_ItemName As DataGridViewTextBoxColumn
    Friend WithEvents P_Cost As DataGridViewTextBoxColumn
    Friend WithEvents Col_CurrentQty As DataGridViewTextBoxColumn
    Friend WithEvents Col_MovingQuantity As DataGridViewTextBoxColumn
End Class
