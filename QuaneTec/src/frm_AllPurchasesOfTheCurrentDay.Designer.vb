<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_AllPurchasesOfTheCurrentDay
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_AllPurchasesOfTheCurrentDay))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.gvAllMasterPurchases = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_PurDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Time1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_PurchaseNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_voucherno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_supplierName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_UserName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_Exist = New System.Windows.Forms.Button()
        Me.btn_PrintSelectedInvoice = New System.Windows.Forms.Button()
        Me.lblTotalNumberOfPurchases = New System.Windows.Forms.Label()
        Me.lbl_TotalvaoucherNumber = New System.Windows.Forms.Label()
        CType(Me.gvAllMasterPurchases, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gvAllMasterPurchases
        '
        resources.ApplyResources(Me.gvAllMasterPurchases, "gvAllMasterPurchases")
        Me.gvAllMasterPurchases.AllowUserToAddRows = False
        Me.gvAllMasterPurchases.AllowUserToDeleteRows = False
        Me.gvAllMasterPurchases.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvAllMasterPurchases.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.col_PurDate, Me.col_Time1, Me.Col_PurchaseNo, Me.col_voucherno, Me.col_supplierName, Me.Col_UserName})
        Me.gvAllMasterPurchases.Name = "gvAllMasterPurchases"
        Me.gvAllMasterPurchases.ReadOnly = True
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvAllMasterPurchases.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.gvAllMasterPurchases.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.gvAllMasterPurchases.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle10
        resources.ApplyResources(Me.DataGridViewTextBoxColumn1, "DataGridViewTextBoxColumn1")
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.ToolTipText = My.Resources.EnResources.Purchase_No
        '
        'col_PurDate
        '
        Me.col_PurDate.DataPropertyName = "Sell_Date"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.col_PurDate.DefaultCellStyle = DataGridViewCellStyle3
        resources.ApplyResources(Me.col_PurDate, "col_PurDate")
        Me.col_PurDate.Name = "col_PurDate"
        Me.col_PurDate.ReadOnly = True
        Me.col_PurDate.ToolTipText = My.Resources.EnResources.Purchase_No
        '
        'col_Time1
        '
        Me.col_Time1.DataPropertyName = "Sell_Time"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.col_Time1.DefaultCellStyle = DataGridViewCellStyle4
        resources.ApplyResources(Me.col_Time1, "col_Time1")
        Me.col_Time1.Name = "col_Time1"
        Me.col_Time1.ReadOnly = True
        Me.col_Time1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.col_Time1.ToolTipText = My.Resources.EnResources.Purchase_No
        '
        'Col_PurchaseNo
        '
        Me.Col_PurchaseNo.DataPropertyName = "Purchase_No"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Col_PurchaseNo.DefaultCellStyle = DataGridViewCellStyle5
        resources.ApplyResources(Me.Col_PurchaseNo, "Col_PurchaseNo")
        Me.Col_PurchaseNo.Name = "Col_PurchaseNo"
        Me.Col_PurchaseNo.ReadOnly = True
        Me.Col_PurchaseNo.ToolTipText = My.Resources.EnResources.Purchase_No
        '
        'col_voucherno
        '
        Me.col_voucherno.DataPropertyName = "Paid_Value"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle6.Format = "N3"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.col_voucherno.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.col_voucherno, "col_voucherno")
        Me.col_voucherno.Name = "col_voucherno"
        Me.col_voucherno.ReadOnly = True
        Me.col_voucherno.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.col_voucherno.ToolTipText = My.Resources.EnResources.Purchase_No
        '
        'col_supplierName
        '
        Me.col_supplierName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.col_supplierName.DataPropertyName = "Sup_Name"
        resources.ApplyResources(Me.col_supplierName, "col_supplierName")
        Me.col_supplierName.Name = "col_supplierName"
        Me.col_supplierName.ReadOnly = True
        Me.col_supplierName.ToolTipText = My.Resources.EnResources.Purchase_No
        '
        'Col_UserName
        '
        Me.Col_UserName.DataPropertyName = "User_Full_Name"
        resources.ApplyResources(Me.Col_UserName, "Col_UserName")
        Me.Col_UserName.Name = "Col_UserName"
        Me.Col_UserName.ReadOnly = True
        Me.Col_UserName.ToolTipText = My.Resources.EnResources.Purchase_No
        '
        'btn_Exist
        '
        resources.ApplyResources(Me.btn_Exist, "btn_Exist")
        Me.btn_Exist.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_Exist.ImageKey = My.Resources.EnResources.Purchase_No
        Me.btn_Exist.Name = "btn_Exist"
        Me.btn_Exist.UseVisualStyleBackColor = True
        '
        'btn_PrintSelectedInvoice
        '
        resources.ApplyResources(Me.btn_PrintSelectedInvoice, "btn_PrintSelectedInvoice")
        Me.btn_PrintSelectedInvoice.ImageKey = My.Resources.EnResources.Purchase_No
        Me.btn_PrintSelectedInvoice.Name = "btn_PrintSelectedInvoice"
        Me.btn_PrintSelectedInvoice.UseVisualStyleBackColor = True
        '
        'lblTotalNumberOfPurchases
        '
        resources.ApplyResources(Me.lblTotalNumberOfPurchases, "lblTotalNumberOfPurchases")
        Me.lblTotalNumberOfPurchases.ImageKey = My.Resources.EnResources.Purchase_No
        Me.lblTotalNumberOfPurchases.Name = "lblTotalNumberOfPurchases"
        '
        'lbl_TotalvaoucherNumber
        '
        resources.ApplyResources(Me.lbl_TotalvaoucherNumber, "lbl_TotalvaoucherNumber")
        Me.lbl_TotalvaoucherNumber.ImageKey = My.Resources.EnResources.Purchase_No
        Me.lbl_TotalvaoucherNumber.Name = "lbl_TotalvaoucherNumber"
        '
        'frm_AllPurchasesOfTheCurrentDay
        '
        Me.AcceptButton = Me.btn_PrintSelectedInvoice
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btn_Exist
        Me.Controls.Add(Me.lblTotalNumberOfPurchases)
        Me.Controls.Add(Me.btn_Exist)
        Me.Controls.Add(Me.gvAllMasterPurchases)
        Me.Controls.Add(Me.btn_PrintSelectedInvoice)
        Me.Controls.Add(Me.lbl_TotalvaoucherNumber)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "frm_AllPurchasesOfTheCurrentDay"
        CType(Me.gvAllMasterPurchases, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents gvAllMasterPurchases As DataGridView
    Friend WithEvents btn_Exist As Button
    Friend WithEvents btn_PrintSelectedInvoice As Button
    Friend WithEvents lblTotalNumberOfPurchases As Label
    Friend WithEvents lbl_TotalvaoucherNumber As Label
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents col_PurDate As DataGridViewTextBoxColumn
    Friend WithEvents col_Time1 As DataGridViewTextBoxColumn
    Friend WithEvents Col_PurchaseNo As DataGridViewTextBoxColumn
    Friend WithEvents col_voucherno As DataGridViewTextBoxColumn
    Friend WithEvents col_supplierName As DataGridViewTextBoxColumn
    Friend WithEvents Col_UserName As DataGridViewTextBoxColumn
End Class
