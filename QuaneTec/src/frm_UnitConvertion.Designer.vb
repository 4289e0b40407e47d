<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_UnitConvertion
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_UnitConvertion))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabUnits = New System.Windows.Forms.TabPage()
        Me.tabProducts = New System.Windows.Forms.TabPage()
        Me.lbl_FromBigUnit = New System.Windows.Forms.Label()
        Me.cmbUnit = New System.Windows.Forms.ComboBox()
        Me.lbl_Qty = New System.Windows.Forms.Label()
        Me.txtUnitQty = New System.Windows.Forms.TextBox()
        Me.lbl_FromSmalUnit = New System.Windows.Forms.Label()
        Me.cmbConvUnit = New System.Windows.Forms.ComboBox()
        Me.lbl_ConvQty = New System.Windows.Forms.Label()
        Me.txtUnitQtyConvertion = New System.Windows.Forms.TextBox()
        Me.btn_New_Unit = New System.Windows.Forms.Button()
        Me.btn_Save_Unit = New System.Windows.Forms.Button()
        Me.btn_Delete_Unit = New System.Windows.Forms.Button()
        Me.gvUnitConvertion = New System.Windows.Forms.DataGridView()
        Me.lbl_PBarcode = New System.Windows.Forms.Label()
        Me.txtSmallUnitBarcod = New System.Windows.Forms.TextBox()
        Me.lbl_Quantity = New System.Windows.Forms.Label()
        Me.txtQuantityOfSmallUnit = New System.Windows.Forms.TextBox()
        Me.lbl_BarcodeProduct = New System.Windows.Forms.Label()
        Me.txtBigUnitBarcod = New System.Windows.Forms.TextBox()
        Me.lbl_ConvQty_Product = New System.Windows.Forms.Label()
        Me.txtQuantityOfBigUnit = New System.Windows.Forms.TextBox()
        Me.lbl_ArName = New System.Windows.Forms.Label()
        Me.txtItemNameOfBigUnitAr = New System.Windows.Forms.TextBox()
        Me.lbl_EnName = New System.Windows.Forms.Label()
        Me.txtItemNameOfBigUnitEn = New System.Windows.Forms.TextBox()
        Me.lbl_PriceBigUnit = New System.Windows.Forms.Label()
        Me.txtBigUnitPrice = New System.Windows.Forms.TextBox()
        Me.btn_New_Product = New System.Windows.Forms.Button()
        Me.btn_Save_Product = New System.Windows.Forms.Button()
        Me.btn_Delete_Product = New System.Windows.Forms.Button()
        Me.gvUnitProductConvertion = New System.Windows.Forms.DataGridView()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.tabUnits.SuspendLayout()
        Me.tabProducts.SuspendLayout()
        CType(Me.gvUnitConvertion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvUnitProductConvertion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabUnits)
        Me.TabControl1.Controls.Add(Me.tabProducts)
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.TabIndex = 0
        '
        'tabUnits
        '
        Me.tabUnits.Controls.Add(Me.lbl_FromBigUnit)
        Me.tabUnits.Controls.Add(Me.cmbUnit)
        Me.tabUnits.Controls.Add(Me.lbl_Qty)
        Me.tabUnits.Controls.Add(Me.txtUnitQty)
        Me.tabUnits.Controls.Add(Me.lbl_FromSmalUnit)
        Me.tabUnits.Controls.Add(Me.cmbConvUnit)
        Me.tabUnits.Controls.Add(Me.lbl_ConvQty)
        Me.tabUnits.Controls.Add(Me.txtUnitQtyConvertion)
        Me.tabUnits.Controls.Add(Me.btn_New_Unit)
        Me.tabUnits.Controls.Add(Me.btn_Save_Unit)
        Me.tabUnits.Controls.Add(Me.btn_Delete_Unit)
        Me.tabUnits.Controls.Add(Me.gvUnitConvertion)
        Me.tabUnits.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.tabUnits, "tabUnits")
        Me.tabUnits.Name = "tabUnits"
        Me.tabUnits.TabIndex = 1
        '
        'tabProducts
        '
        Me.tabProducts.Controls.Add(Me.lbl_PBarcode)
        Me.tabProducts.Controls.Add(Me.txtSmallUnitBarcod)
        Me.tabProducts.Controls.Add(Me.lbl_Quantity)
        Me.tabProducts.Controls.Add(Me.txtQuantityOfSmallUnit)
        Me.tabProducts.Controls.Add(Me.lbl_BarcodeProduct)
        Me.tabProducts.Controls.Add(Me.txtBigUnitBarcod)
        Me.tabProducts.Controls.Add(Me.lbl_ConvQty_Product)
        Me.tabProducts.Controls.Add(Me.txtQuantityOfBigUnit)
        Me.tabProducts.Controls.Add(Me.lbl_ArName)
        Me.tabProducts.Controls.Add(Me.txtItemNameOfBigUnitAr)
        Me.tabProducts.Controls.Add(Me.lbl_EnName)
        Me.tabProducts.Controls.Add(Me.txtItemNameOfBigUnitEn)
        Me.tabProducts.Controls.Add(Me.lbl_PriceBigUnit)
        Me.tabProducts.Controls.Add(Me.txtBigUnitPrice)
        Me.tabProducts.Controls.Add(Me.btn_New_Product)
        Me.tabProducts.Controls.Add(Me.btn_Save_Product)
        Me.tabProducts.Controls.Add(Me.btn_Delete_Product)
        Me.tabProducts.Controls.Add(Me.gvUnitProductConvertion)
        Me.tabProducts.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.tabProducts, "tabProducts")
        Me.tabProducts.Name = "tabProducts"
        Me.tabProducts.TabIndex = 2
        '
        'lbl_FromBigUnit
        '
        resources.ApplyResources(Me.lbl_FromBigUnit, "lbl_FromBigUnit")
        Me.lbl_FromBigUnit.Name = "lbl_FromBigUnit"
        '
        'cmbUnit
        '
        Me.cmbUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUnit.FormattingEnabled = True
        resources.ApplyResources(Me.cmbUnit, "cmbUnit")
        Me.cmbUnit.Name = "cmbUnit"
        Me.cmbUnit.TabIndex = 4
        '
        'lbl_Qty
        '
        resources.ApplyResources(Me.lbl_Qty, "lbl_Qty")
        Me.lbl_Qty.Name = "lbl_Qty"
        '
        'txtUnitQty
        '
        Me.txtUnitQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtUnitQty, "txtUnitQty")
        Me.txtUnitQty.Name = "txtUnitQty"
        Me.txtUnitQty.TabIndex = 6
        '
        'lbl_FromSmalUnit
        '
        resources.ApplyResources(Me.lbl_FromSmalUnit, "lbl_FromSmalUnit")
        Me.lbl_FromSmalUnit.Name = "lbl_FromSmalUnit"
        '
        'cmbConvUnit
        '
        Me.cmbConvUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbConvUnit.FormattingEnabled = True
        resources.ApplyResources(Me.cmbConvUnit, "cmbConvUnit")
        Me.cmbConvUnit.Name = "cmbConvUnit"
        Me.cmbConvUnit.TabIndex = 8
        '
        'lbl_ConvQty
        '
        resources.ApplyResources(Me.lbl_ConvQty, "lbl_ConvQty")
        Me.lbl_ConvQty.Name = "lbl_ConvQty"
        '
        'txtUnitQtyConvertion
        '
        Me.txtUnitQtyConvertion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtUnitQtyConvertion, "txtUnitQtyConvertion")
        Me.txtUnitQtyConvertion.Name = "txtUnitQtyConvertion"
        Me.txtUnitQtyConvertion.TabIndex = 10
        '
        'btn_New_Unit
        '
        Me.btn_New_Unit.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.btn_New_Unit, "btn_New_Unit")
        Me.btn_New_Unit.Name = "btn_New_Unit"
        Me.btn_New_Unit.TabIndex = 11
        '
        'btn_Save_Unit
        '
        Me.btn_Save_Unit.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.btn_Save_Unit, "btn_Save_Unit")
        Me.btn_Save_Unit.Name = "btn_Save_Unit"
        Me.btn_Save_Unit.TabIndex = 12
        '
        'btn_Delete_Unit
        '
        Me.btn_Delete_Unit.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.btn_Delete_Unit, "btn_Delete_Unit")
        Me.btn_Delete_Unit.Name = "btn_Delete_Unit"
        Me.btn_Delete_Unit.TabIndex = 13
        '
        'gvUnitConvertion
        '
        Me.gvUnitConvertion.AllowUserToAddRows = False
        Me.gvUnitConvertion.AllowUserToDeleteRows = False
        Me.gvUnitConvertion.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvUnitConvertion.ReadOnly = True
        Me.gvUnitConvertion.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        resources.ApplyResources(Me.gvUnitConvertion, "gvUnitConvertion")
        Me.gvUnitConvertion.Name = "gvUnitConvertion"
        Me.gvUnitConvertion.TabIndex = 14
        '
        'lbl_PBarcode
        '
        resources.ApplyResources(Me.lbl_PBarcode, "lbl_PBarcode")
        Me.lbl_PBarcode.Name = "lbl_PBarcode"
        '
        'txtSmallUnitBarcod
        '
        Me.txtSmallUnitBarcod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtSmallUnitBarcod, "txtSmallUnitBarcod")
        Me.txtSmallUnitBarcod.Name = "txtSmallUnitBarcod"
        Me.txtSmallUnitBarcod.TabIndex = 16
        '
        'lbl_Quantity
        '
        resources.ApplyResources(Me.lbl_Quantity, "lbl_Quantity")
        Me.lbl_Quantity.Name = "lbl_Quantity"
        '
        'txtQuantityOfSmallUnit
        '
        Me.txtQuantityOfSmallUnit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtQuantityOfSmallUnit, "txtQuantityOfSmallUnit")
        Me.txtQuantityOfSmallUnit.Name = "txtQuantityOfSmallUnit"
        Me.txtQuantityOfSmallUnit.TabIndex = 18
        '
        'lbl_BarcodeProduct
        '
        resources.ApplyResources(Me.lbl_BarcodeProduct, "lbl_BarcodeProduct")
        Me.lbl_BarcodeProduct.Name = "lbl_BarcodeProduct"
        '
        'txtBigUnitBarcod
        '
        Me.txtBigUnitBarcod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBigUnitBarcod, "txtBigUnitBarcod")
        Me.txtBigUnitBarcod.Name = "txtBigUnitBarcod"
        Me.txtBigUnitBarcod.TabIndex = 20
        '
        'lbl_ConvQty_Product
        '
        resources.ApplyResources(Me.lbl_ConvQty_Product, "lbl_ConvQty_Product")
        Me.lbl_ConvQty_Product.Name = "lbl_ConvQty_Product"
        '
        'txtQuantityOfBigUnit
        '
        Me.txtQuantityOfBigUnit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtQuantityOfBigUnit, "txtQuantityOfBigUnit")
        Me.txtQuantityOfBigUnit.Name = "txtQuantityOfBigUnit"
        Me.txtQuantityOfBigUnit.TabIndex = 22
        '
        'lbl_ArName
        '
        resources.ApplyResources(Me.lbl_ArName, "lbl_ArName")
        Me.lbl_ArName.Name = "lbl_ArName"
        '
        'txtItemNameOfBigUnitAr
        '
        Me.txtItemNameOfBigUnitAr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtItemNameOfBigUnitAr, "txtItemNameOfBigUnitAr")
        Me.txtItemNameOfBigUnitAr.Name = "txtItemNameOfBigUnitAr"
        Me.txtItemNameOfBigUnitAr.TabIndex = 24
        '
        'lbl_EnName
        '
        resources.ApplyResources(Me.lbl_EnName, "lbl_EnName")
        Me.lbl_EnName.Name = "lbl_EnName"
        '
        'txtItemNameOfBigUnitEn
        '
        Me.txtItemNameOfBigUnitEn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtItemNameOfBigUnitEn, "txtItemNameOfBigUnitEn")
        Me.txtItemNameOfBigUnitEn.Name = "txtItemNameOfBigUnitEn"
        Me.txtItemNameOfBigUnitEn.TabIndex = 26
        '
        'lbl_PriceBigUnit
        '
        resources.ApplyResources(Me.lbl_PriceBigUnit, "lbl_PriceBigUnit")
        Me.lbl_PriceBigUnit.Name = "lbl_PriceBigUnit"
        '
        'txtBigUnitPrice
        '
        Me.txtBigUnitPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBigUnitPrice, "txtBigUnitPrice")
        Me.txtBigUnitPrice.Name = "txtBigUnitPrice"
        Me.txtBigUnitPrice.TabIndex = 28
        '
        'btn_New_Product
        '
        Me.btn_New_Product.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.btn_New_Product, "btn_New_Product")
        Me.btn_New_Product.Name = "btn_New_Product"
        Me.btn_New_Product.TabIndex = 29
        '
        'btn_Save_Product
        '
        Me.btn_Save_Product.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.btn_Save_Product, "btn_Save_Product")
        Me.btn_Save_Product.Name = "btn_Save_Product"
        Me.btn_Save_Product.TabIndex = 30
        '
        'btn_Delete_Product
        '
        Me.btn_Delete_Product.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.btn_Delete_Product, "btn_Delete_Product")
        Me.btn_Delete_Product.Name = "btn_Delete_Product"
        Me.btn_Delete_Product.TabIndex = 31
        '
        'gvUnitProductConvertion
        '
        Me.gvUnitProductConvertion.AllowUserToAddRows = False
        Me.gvUnitProductConvertion.AllowUserToDeleteRows = False
        Me.gvUnitProductConvertion.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvUnitProductConvertion.ReadOnly = True
        Me.gvUnitProductConvertion.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        resources.ApplyResources(Me.gvUnitProductConvertion, "gvUnitProductConvertion")
        Me.gvUnitProductConvertion.Name = "gvUnitProductConvertion"
        Me.gvUnitProductConvertion.TabIndex = 32
        '
        'btn_Close
        '
        Me.btn_Close.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.btn_Close, "btn_Close")
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.TabIndex = 33
        '
        'frm_UnitConvertion
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frm_UnitConvertion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.gvUnitProductConvertion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvUnitConvertion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabProducts.ResumeLayout(False)
        Me.tabProducts.PerformLayout()
        Me.tabUnits.ResumeLayout(False)
        Me.tabUnits.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents tabUnits As TabPage
    Friend WithEvents tabProducts As TabPage
    Friend WithEvents lbl_FromBigUnit As Label
    Friend WithEvents cmbUnit As ComboBox
    Friend WithEvents lbl_Qty As Label
    Friend WithEvents txtUnitQty As TextBox
    Friend WithEvents lbl_FromSmalUnit As Label
    Friend WithEvents cmbConvUnit As ComboBox
    Friend WithEvents lbl_ConvQty As Label
    Friend WithEvents txtUnitQtyConvertion As TextBox
    Friend WithEvents btn_New_Unit As Button
    Friend WithEvents btn_Save_Unit As Button
    Friend WithEvents btn_Delete_Unit As Button
    Friend WithEvents gvUnitConvertion As DataGridView
    Friend WithEvents lbl_PBarcode As Label
    Friend WithEvents txtSmallUnitBarcod As TextBox
    Friend WithEvents lbl_Quantity As Label
    Friend WithEvents txtQuantityOfSmallUnit As TextBox
    Friend WithEvents lbl_BarcodeProduct As Label
    Friend WithEvents txtBigUnitBarcod As TextBox
    Friend WithEvents lbl_ConvQty_Product As Label
    Friend WithEvents txtQuantityOfBigUnit As TextBox
    Friend WithEvents lbl_ArName As Label
    Friend WithEvents txtItemNameOfBigUnitAr As TextBox
    Friend WithEvents lbl_EnName As Label
    Friend WithEvents txtItemNameOfBigUnitEn As TextBox
    Friend WithEvents lbl_PriceBigUnit As Label
    Friend WithEvents txtBigUnitPrice As TextBox
    Friend WithEvents btn_New_Product As Button
    Friend WithEvents btn_Save_Product As Button
    Friend WithEvents btn_Delete_Product As Button
    Friend WithEvents gvUnitProductConvertion As DataGridView
    Friend WithEvents btn_Close As Button
End Class
