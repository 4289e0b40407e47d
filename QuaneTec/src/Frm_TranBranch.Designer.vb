<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_TranBranch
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_TranBranch))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lbl_Store = New System.Windows.Forms.Label()
        Me.cmbAllStores = New System.Windows.Forms.ComboBox()
        Me.dsinfromation = New System.Data.DataSet()
        Me.DataTable1 = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.GV_QtyStoreandInvoice = New System.Windows.Forms.DataGridView()
        Me.Col_ItemCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ItemName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_QtyStore = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_QtySold = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_QtyRem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Btn_Update = New System.Windows.Forms.Button()
        Me.Btn_DeleteQtyProduct = New System.Windows.Forms.Button()
        Me.Btn_CalcQty = New System.Windows.Forms.Button()
        CType(Me.dsinfromation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GV_QtyStoreandInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl_Store
        '
        resources.ApplyResources(Me.lbl_Store, "lbl_Store")
        Me.lbl_Store.Name = "lbl_Store"
        '
        'cmbAllStores
        '
        Me.cmbAllStores.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbAllStores.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbAllStores.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbAllStores, "cmbAllStores")
        Me.cmbAllStores.FormattingEnabled = True
        Me.cmbAllStores.Name = "cmbAllStores"
        '
        'dsinfromation
        '
        Me.dsinfromation.DataSetName = "NewDataSet"
        Me.dsinfromation.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4})
        Me.DataTable1.TableName = "T1"
        '
        'DataColumn1
        '
        Me.DataColumn1.Caption = "رقم المادة"
        Me.DataColumn1.ColumnName = "b1"
        '
        'DataColumn2
        '
        Me.DataColumn2.Caption = "كمية المستودع"
        Me.DataColumn2.ColumnName = "QtyStore"
        '
        'DataColumn3
        '
        Me.DataColumn3.Caption = "الكميه المباعه"
        Me.DataColumn3.ColumnName = "QtyInv"
        '
        'DataColumn4
        '
        Me.DataColumn4.Caption = "الكمية المتبقية"
        Me.DataColumn4.ColumnName = "QtyDiff"
        '
        'GV_QtyStoreandInvoice
        '
        Me.GV_QtyStoreandInvoice.AllowUserToAddRows = My.MySettings.Default.new1
        Me.GV_QtyStoreandInvoice.AllowUserToOrderColumns = True
        Me.GV_QtyStoreandInvoice.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GV_QtyStoreandInvoice.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_ItemCode, Me.Col_ItemName, Me.Col_QtyStore, Me.Col_QtySold, Me.Col_QtyRem})
        Me.GV_QtyStoreandInvoice.DataBindings.Add(New System.Windows.Forms.Binding("AllowUserToAddRows", My.MySettings.Default, "new1", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.GV_QtyStoreandInvoice, "GV_QtyStoreandInvoice")
        Me.GV_QtyStoreandInvoice.Name = "GV_QtyStoreandInvoice"
        '
        'Col_ItemCode
        '
        Me.Col_ItemCode.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        Me.Col_ItemCode.DefaultCellStyle = DataGridViewCellStyle1
        Me.Col_ItemCode.FillWeight = 110.0!
        resources.ApplyResources(Me.Col_ItemCode, "Col_ItemCode")
        Me.Col_ItemCode.Name = "Col_ItemCode"
        '
        'Col_ItemName
        '
        Me.Col_ItemName.FillWeight = 110.0!
        resources.ApplyResources(Me.Col_ItemName, "Col_ItemName")
        Me.Col_ItemName.Name = "Col_ItemName"
        '
        'Col_QtyStore
        '
        Me.Col_QtyStore.FillWeight = 110.0!
        resources.ApplyResources(Me.Col_QtyStore, "Col_QtyStore")
        Me.Col_QtyStore.Name = "Col_QtyStore"
        '
        'Col_QtySold
        '
        Me.Col_QtySold.FillWeight = 110.0!
        resources.ApplyResources(Me.Col_QtySold, "Col_QtySold")
        Me.Col_QtySold.Name = "Col_QtySold"
        '
        'Col_QtyRem
        '
        Me.Col_QtyRem.FillWeight = 110.0!
        resources.ApplyResources(Me.Col_QtyRem, "Col_QtyRem")
        Me.Col_QtyRem.Name = "Col_QtyRem"
        '
        'Btn_Update
        '
        resources.ApplyResources(Me.Btn_Update, "Btn_Update")
        Me.Btn_Update.Name = "Btn_Update"
        Me.Btn_Update.UseVisualStyleBackColor = True
        '
        'Btn_DeleteQtyProduct
        '
        resources.ApplyResources(Me.Btn_DeleteQtyProduct, "Btn_DeleteQtyProduct")
        Me.Btn_DeleteQtyProduct.Name = "Btn_DeleteQtyProduct"
        Me.Btn_DeleteQtyProduct.UseVisualStyleBackColor = True
        '
        'Btn_CalcQty
        '
        resources.ApplyResources(Me.Btn_CalcQty, "Btn_CalcQty")
        Me.Btn_CalcQty.Name = "Btn_CalcQty"
        Me.Btn_CalcQty.UseVisualStyleBackColor = True
        '
        'Frm_TranBranch
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Btn_CalcQty)
        Me.Controls.Add(Me.Btn_DeleteQtyProduct)
        Me.Controls.Add(Me.Btn_Update)
        Me.Controls.Add(Me.GV_QtyStoreandInvoice)
        Me.Controls.Add(Me.lbl_Store)
        Me.Controls.Add(Me.cmbAllStores)
        Me.Name = "Frm_TranBranch"
        CType(Me.dsinfromation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GV_QtyStoreandInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl_Store As Label
    Friend WithEvents cmbAllStores As ComboBox
    Friend WithEvents GV_QtyStoreandInvoice As DataGridView
    Friend WithEvents dsinfromation As DataSet
    Friend WithEvents DataTable1 As DataTable
    Friend WithEvents DataColumn1 As DataColumn
    Friend WithEvents DataColumn2 As DataColumn
    Friend WithEvents DataColumn3 As DataColumn
    Friend WithEvents DataColumn4 As DataColumn
    Friend WithEvents Btn_Update As Button
    Friend WithEvents Btn_DeleteQtyProduct As Button
    Friend WithEvents Btn_CalcQty As Button
    Friend WithEvents Col_ItemCode As DataGridViewTextBoxColumn
    Friend WithEvents Col_ItemName As DataGridViewTextBoxColumn
    Friend WithEvents Col_QtyStore As DataGridViewTextBoxColumn
    Friend WithEvents Col_QtySold As DataGridViewTextBoxColumn
    Friend WithEvents Col_QtyRem As DataGridViewTextBoxColumn
End Class
