<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ShortcutItems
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ShortcutItems))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lbl_ShortcutGroup = New System.Windows.Forms.Label()
        Me.cmbShortcutGroup = New System.Windows.Forms.ComboBox()
        Me.lbl_SubCat = New System.Windows.Forms.Label()
        Me.cmbSubCat = New System.Windows.Forms.ComboBox()
        Me.lbl_Product = New System.Windows.Forms.Label()
        Me.cmbProduct = New System.Windows.Forms.ComboBox()
        Me.lbl_Qty = New System.Windows.Forms.Label()
        Me.txtQty = New System.Windows.Forms.TextBox()
        Me.btn_Add = New System.Windows.Forms.Button()
        Me.btn_Change = New System.Windows.Forms.Button()
        Me.btn_Delete = New System.Windows.Forms.Button()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.gvShortcutItems = New System.Windows.Forms.DataGridView()
        Me.GroupBox1.SuspendLayout()
        CType(Me.gvShortcutItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lbl_ShortcutGroup)
        Me.GroupBox1.Controls.Add(Me.cmbShortcutGroup)
        Me.GroupBox1.Controls.Add(Me.lbl_SubCat)
        Me.GroupBox1.Controls.Add(Me.cmbSubCat)
        Me.GroupBox1.Controls.Add(Me.lbl_Product)
        Me.GroupBox1.Controls.Add(Me.cmbProduct)
        Me.GroupBox1.Controls.Add(Me.lbl_Qty)
        Me.GroupBox1.Controls.Add(Me.txtQty)
        Me.GroupBox1.Controls.Add(Me.btn_Add)
        Me.GroupBox1.Controls.Add(Me.btn_Change)
        Me.GroupBox1.Controls.Add(Me.btn_Delete)
        Me.GroupBox1.Controls.Add(Me.btn_Close)
        Me.GroupBox1.Controls.Add(Me.gvShortcutItems)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'lbl_ShortcutGroup
        '
        resources.ApplyResources(Me.lbl_ShortcutGroup, "lbl_ShortcutGroup")
        Me.lbl_ShortcutGroup.Name = "lbl_ShortcutGroup"
        '
        'cmbShortcutGroup
        '
        Me.cmbShortcutGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShortcutGroup.FormattingEnabled = True
        resources.ApplyResources(Me.cmbShortcutGroup, "cmbShortcutGroup")
        Me.cmbShortcutGroup.Name = "cmbShortcutGroup"
        Me.cmbShortcutGroup.TabIndex = 2
        '
        'lbl_SubCat
        '
        resources.ApplyResources(Me.lbl_SubCat, "lbl_SubCat")
        Me.lbl_SubCat.Name = "lbl_SubCat"
        '
        'cmbSubCat
        '
        Me.cmbSubCat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSubCat.FormattingEnabled = True
        resources.ApplyResources(Me.cmbSubCat, "cmbSubCat")
        Me.cmbSubCat.Name = "cmbSubCat"
        Me.cmbSubCat.TabIndex = 4
        '
        'lbl_Product
        '
        resources.ApplyResources(Me.lbl_Product, "lbl_Product")
        Me.lbl_Product.Name = "lbl_Product"
        '
        'cmbProduct
        '
        Me.cmbProduct.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProduct.FormattingEnabled = True
        resources.ApplyResources(Me.cmbProduct, "cmbProduct")
        Me.cmbProduct.Name = "cmbProduct"
        Me.cmbProduct.TabIndex = 6
        '
        'lbl_Qty
        '
        resources.ApplyResources(Me.lbl_Qty, "lbl_Qty")
        Me.lbl_Qty.Name = "lbl_Qty"
        '
        'txtQty
        '
        Me.txtQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtQty, "txtQty")
        Me.txtQty.Name = "txtQty"
        Me.txtQty.TabIndex = 8
        '
        'btn_Add
        '
        Me.btn_Add.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.btn_Add, "btn_Add")
        Me.btn_Add.Name = "btn_Add"
        Me.btn_Add.TabIndex = 9
        '
        'btn_Change
        '
        Me.btn_Change.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.btn_Change, "btn_Change")
        Me.btn_Change.Name = "btn_Change"
        Me.btn_Change.TabIndex = 10
        '
        'btn_Delete
        '
        Me.btn_Delete.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.btn_Delete, "btn_Delete")
        Me.btn_Delete.Name = "btn_Delete"
        Me.btn_Delete.TabIndex = 11
        '
        'btn_Close
        '
        Me.btn_Close.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.btn_Close, "btn_Close")
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.TabIndex = 12
        '
        'gvShortcutItems
        '
        Me.gvShortcutItems.AllowUserToAddRows = False
        Me.gvShortcutItems.AllowUserToDeleteRows = False
        Me.gvShortcutItems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvShortcutItems.ReadOnly = True
        Me.gvShortcutItems.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        resources.ApplyResources(Me.gvShortcutItems, "gvShortcutItems")
        Me.gvShortcutItems.Name = "gvShortcutItems"
        Me.gvShortcutItems.TabIndex = 13
        '
        'frm_ShortcutItems
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frm_ShortcutItems"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.gvShortcutItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents lbl_ShortcutGroup As Label
    Friend WithEvents cmbShortcutGroup As ComboBox
    Friend WithEvents lbl_SubCat As Label
    Friend WithEvents cmbSubCat As ComboBox
    Friend WithEvents lbl_Product As Label
    Friend WithEvents cmbProduct As ComboBox
    Friend WithEvents lbl_Qty As Label
    Friend WithEvents txtQty As TextBox
    Friend WithEvents btn_Add As Button
    Friend WithEvents btn_Change As Button
    Friend WithEvents btn_Delete As Button
    Friend WithEvents btn_Close As Button
    Friend WithEvents gvShortcutItems As DataGridView
End Class
