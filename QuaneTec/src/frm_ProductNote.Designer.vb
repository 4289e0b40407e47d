<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ProductNote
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ProductNote))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btn_StripNew = New System.Windows.Forms.ToolStripButton()
        Me.btn_StripUpdate = New System.Windows.Forms.ToolStripButton()
        Me.btn_StripDelete = New System.Windows.Forms.ToolStripButton()
        Me.btn_StripSave = New System.Windows.Forms.ToolStripButton()
        Me.btn_StripRefresh = New System.Windows.Forms.ToolStripButton()
        Me.btn_StripExit = New System.Windows.Forms.ToolStripButton()
        Me.lbl_SubCat = New System.Windows.Forms.Label()
        Me.cmbSubCat = New System.Windows.Forms.ComboBox()
        Me.lbl_Product = New System.Windows.Forms.Label()
        Me.cmbProduct = New System.Windows.Forms.ComboBox()
        Me.lbl_FlavCode = New System.Windows.Forms.Label()
        Me.txtFlavCode = New System.Windows.Forms.TextBox()
        Me.lbl_FlavName = New System.Windows.Forms.Label()
        Me.txtFlavName = New System.Windows.Forms.TextBox()
        Me.lbl_FlavPrice = New System.Windows.Forms.Label()
        Me.txtFlavPrice = New System.Windows.Forms.TextBox()
        Me.lbl_FlavValue = New System.Windows.Forms.Label()
        Me.txtFlavValue = New System.Windows.Forms.TextBox()
        Me.lbl_Level = New System.Windows.Forms.Label()
        Me.nudLayer = New System.Windows.Forms.NumericUpDown()
        Me.lbl_Required = New System.Windows.Forms.Label()
        Me.nudRequired = New System.Windows.Forms.NumericUpDown()
        Me.lbl_Maximum = New System.Windows.Forms.Label()
        Me.nudMaximum = New System.Windows.Forms.NumericUpDown()
        Me.gvFlavors = New System.Windows.Forms.DataGridView()
        Me.GroupBox1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.nudLayer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRequired, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMaximum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvFlavors, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ToolStrip1)
        Me.GroupBox1.Controls.Add(Me.lbl_SubCat)
        Me.GroupBox1.Controls.Add(Me.cmbSubCat)
        Me.GroupBox1.Controls.Add(Me.lbl_Product)
        Me.GroupBox1.Controls.Add(Me.cmbProduct)
        Me.GroupBox1.Controls.Add(Me.lbl_FlavCode)
        Me.GroupBox1.Controls.Add(Me.txtFlavCode)
        Me.GroupBox1.Controls.Add(Me.lbl_FlavName)
        Me.GroupBox1.Controls.Add(Me.txtFlavName)
        Me.GroupBox1.Controls.Add(Me.lbl_FlavPrice)
        Me.GroupBox1.Controls.Add(Me.txtFlavPrice)
        Me.GroupBox1.Controls.Add(Me.lbl_FlavValue)
        Me.GroupBox1.Controls.Add(Me.txtFlavValue)
        Me.GroupBox1.Controls.Add(Me.lbl_Level)
        Me.GroupBox1.Controls.Add(Me.nudLayer)
        Me.GroupBox1.Controls.Add(Me.lbl_Required)
        Me.GroupBox1.Controls.Add(Me.nudRequired)
        Me.GroupBox1.Controls.Add(Me.lbl_Maximum)
        Me.GroupBox1.Controls.Add(Me.nudMaximum)
        Me.GroupBox1.Controls.Add(Me.gvFlavors)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_StripNew, Me.btn_StripUpdate, Me.btn_StripDelete, Me.btn_StripSave, Me.btn_StripRefresh, Me.btn_StripExit})
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'btn_StripNew
        '
        Me.btn_StripNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.btn_StripNew, "btn_StripNew")
        Me.btn_StripNew.Name = "btn_StripNew"
        '
        'btn_StripUpdate
        '
        Me.btn_StripUpdate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.btn_StripUpdate, "btn_StripUpdate")
        Me.btn_StripUpdate.Name = "btn_StripUpdate"
        '
        'btn_StripDelete
        '
        Me.btn_StripDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.btn_StripDelete, "btn_StripDelete")
        Me.btn_StripDelete.Name = "btn_StripDelete"
        '
        'btn_StripSave
        '
        Me.btn_StripSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.btn_StripSave, "btn_StripSave")
        Me.btn_StripSave.Name = "btn_StripSave"
        '
        'btn_StripRefresh
        '
        Me.btn_StripRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.btn_StripRefresh, "btn_StripRefresh")
        Me.btn_StripRefresh.Name = "btn_StripRefresh"
        '
        'btn_StripExit
        '
        Me.btn_StripExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.btn_StripExit, "btn_StripExit")
        Me.btn_StripExit.Name = "btn_StripExit"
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
        Me.cmbSubCat.TabIndex = 9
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
        Me.cmbProduct.TabIndex = 11
        '
        'lbl_FlavCode
        '
        resources.ApplyResources(Me.lbl_FlavCode, "lbl_FlavCode")
        Me.lbl_FlavCode.Name = "lbl_FlavCode"
        '
        'txtFlavCode
        '
        Me.txtFlavCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFlavCode.ReadOnly = True
        resources.ApplyResources(Me.txtFlavCode, "txtFlavCode")
        Me.txtFlavCode.Name = "txtFlavCode"
        Me.txtFlavCode.TabIndex = 13
        '
        'lbl_FlavName
        '
        resources.ApplyResources(Me.lbl_FlavName, "lbl_FlavName")
        Me.lbl_FlavName.Name = "lbl_FlavName"
        '
        'txtFlavName
        '
        Me.txtFlavName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtFlavName, "txtFlavName")
        Me.txtFlavName.Name = "txtFlavName"
        Me.txtFlavName.TabIndex = 15
        '
        'lbl_FlavPrice
        '
        resources.ApplyResources(Me.lbl_FlavPrice, "lbl_FlavPrice")
        Me.lbl_FlavPrice.Name = "lbl_FlavPrice"
        '
        'txtFlavPrice
        '
        Me.txtFlavPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtFlavPrice, "txtFlavPrice")
        Me.txtFlavPrice.Name = "txtFlavPrice"
        Me.txtFlavPrice.TabIndex = 17
        '
        'lbl_FlavValue
        '
        resources.ApplyResources(Me.lbl_FlavValue, "lbl_FlavValue")
        Me.lbl_FlavValue.Name = "lbl_FlavValue"
        '
        'txtFlavValue
        '
        Me.txtFlavValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtFlavValue, "txtFlavValue")
        Me.txtFlavValue.Name = "txtFlavValue"
        Me.txtFlavValue.TabIndex = 19
        '
        'lbl_Level
        '
        resources.ApplyResources(Me.lbl_Level, "lbl_Level")
        Me.lbl_Level.Name = "lbl_Level"
        '
        'nudLayer
        '
        Me.nudLayer.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudLayer.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        resources.ApplyResources(Me.nudLayer, "nudLayer")
        Me.nudLayer.Name = "nudLayer"
        Me.nudLayer.TabIndex = 21
        '
        'lbl_Required
        '
        resources.ApplyResources(Me.lbl_Required, "lbl_Required")
        Me.lbl_Required.Name = "lbl_Required"
        '
        'nudRequired
        '
        Me.nudRequired.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.nudRequired.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        resources.ApplyResources(Me.nudRequired, "nudRequired")
        Me.nudRequired.Name = "nudRequired"
        Me.nudRequired.TabIndex = 23
        '
        'lbl_Maximum
        '
        resources.ApplyResources(Me.lbl_Maximum, "lbl_Maximum")
        Me.lbl_Maximum.Name = "lbl_Maximum"
        '
        'nudMaximum
        '
        Me.nudMaximum.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.nudMaximum.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        resources.ApplyResources(Me.nudMaximum, "nudMaximum")
        Me.nudMaximum.Name = "nudMaximum"
        Me.nudMaximum.TabIndex = 25
        '
        'gvFlavors
        '
        Me.gvFlavors.AllowUserToAddRows = False
        Me.gvFlavors.AllowUserToDeleteRows = False
        Me.gvFlavors.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvFlavors.ReadOnly = True
        Me.gvFlavors.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        resources.ApplyResources(Me.gvFlavors, "gvFlavors")
        Me.gvFlavors.Name = "gvFlavors"
        Me.gvFlavors.TabIndex = 26
        '
        'frm_ProductNote
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frm_ProductNote"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.gvFlavors, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMaximum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRequired, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudLayer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents btn_StripNew As ToolStripButton
    Friend WithEvents btn_StripUpdate As ToolStripButton
    Friend WithEvents btn_StripDelete As ToolStripButton
    Friend WithEvents btn_StripSave As ToolStripButton
    Friend WithEvents btn_StripRefresh As ToolStripButton
    Friend WithEvents btn_StripExit As ToolStripButton
    Friend WithEvents lbl_SubCat As Label
    Friend WithEvents cmbSubCat As ComboBox
    Friend WithEvents lbl_Product As Label
    Friend WithEvents cmbProduct As ComboBox
    Friend WithEvents lbl_FlavCode As Label
    Friend WithEvents txtFlavCode As TextBox
    Friend WithEvents lbl_FlavName As Label
    Friend WithEvents txtFlavName As TextBox
    Friend WithEvents lbl_FlavPrice As Label
    Friend WithEvents txtFlavPrice As TextBox
    Friend WithEvents lbl_FlavValue As Label
    Friend WithEvents txtFlavValue As TextBox
    Friend WithEvents lbl_Level As Label
    Friend WithEvents nudLayer As NumericUpDown
    Friend WithEvents lbl_Required As Label
    Friend WithEvents nudRequired As NumericUpDown
    Friend WithEvents lbl_Maximum As Label
    Friend WithEvents nudMaximum As NumericUpDown
    Friend WithEvents gvFlavors As DataGridView
End Class
