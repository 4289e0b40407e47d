<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_AllInvoiceOfTheSevenDays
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_AllInvoiceOfTheSevenDays))
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.gvAllMasterInvoice = New System.Windows.Forms.DataGridView()
        Me.Col_RetS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Return1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.payment_type_No = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CardType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_RetSellDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_RetSellTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_InvoiceNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_PointNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_PaidValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_CustName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Cashier = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_StoreNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_Exist = New System.Windows.Forms.Button()
        Me.btn_SelectedRetInvoice = New System.Windows.Forms.Button()
        Me.lbl_NumberOfInvoice = New System.Windows.Forms.Label()
        Me.lbl_RetInvoiceNumber = New System.Windows.Forms.Label()
        Me.lbl_ReturnInv = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl_PartReturnInv = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CB_InvoiceStatus = New System.Windows.Forms.CheckBox()
        Me.cmdCustumerName = New System.Windows.Forms.ComboBox()
        Me.CB_ReturnCash = New System.Windows.Forms.CheckBox()
        Me.CB_ReturnPoints = New System.Windows.Forms.CheckBox()
        CType(Me.gvAllMasterInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gvAllMasterInvoice
        '
        resources.ApplyResources(Me.gvAllMasterInvoice, "gvAllMasterInvoice")
        Me.gvAllMasterInvoice.AllowUserToAddRows = False
        Me.gvAllMasterInvoice.AllowUserToDeleteRows = False
        Me.gvAllMasterInvoice.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvAllMasterInvoice.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_RetS, Me.Return1, Me.payment_type_No, Me.CardType, Me.Col_RetSellDate, Me.Col_RetSellTime, Me.Col_InvoiceNo, Me.Col_PointNumber, Me.Col_PaidValue, Me.Col_CustName, Me.Col_Cashier, Me.Col_StoreNo})
        Me.gvAllMasterInvoice.MultiSelect = False
        Me.gvAllMasterInvoice.Name = "gvAllMasterInvoice"
        Me.gvAllMasterInvoice.ReadOnly = True
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvAllMasterInvoice.RowHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.gvAllMasterInvoice.RowHeadersVisible = False
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.gvAllMasterInvoice.RowsDefaultCellStyle = DataGridViewCellStyle22
        Me.gvAllMasterInvoice.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Col_RetS
        '
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Col_RetS.DefaultCellStyle = DataGridViewCellStyle23
        resources.ApplyResources(Me.Col_RetS, "Col_RetS")
        Me.Col_RetS.Name = "Col_RetS"
        Me.Col_RetS.ReadOnly = True
        Me.Col_RetS.ToolTipText = My.Resources.ArResources.PayBack
        '
        'Return1
        '
        Me.Return1.DataPropertyName = "Return1"
        resources.ApplyResources(Me.Return1, "Return1")
        Me.Return1.Name = "Return1"
        Me.Return1.ReadOnly = True
        Me.Return1.ToolTipText = My.Resources.ArResources.PayBack
        '
        'payment_type_No
        '
        Me.payment_type_No.DataPropertyName = "payment_type_No"
        resources.ApplyResources(Me.payment_type_No, "payment_type_No")
        Me.payment_type_No.Name = "payment_type_No"
        Me.payment_type_No.ReadOnly = True
        Me.payment_type_No.ToolTipText = My.Resources.ArResources.PayBack
        '
        'CardType
        '
        Me.CardType.DataPropertyName = "CardType"
        resources.ApplyResources(Me.CardType, "CardType")
        Me.CardType.Name = "CardType"
        Me.CardType.ReadOnly = True
        Me.CardType.ToolTipText = My.Resources.ArResources.PayBack
        '
        'Col_RetSellDate
        '
        Me.Col_RetSellDate.DataPropertyName = "Sell_Date"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Col_RetSellDate.DefaultCellStyle = DataGridViewCellStyle24
        resources.ApplyResources(Me.Col_RetSellDate, "Col_RetSellDate")
        Me.Col_RetSellDate.Name = "Col_RetSellDate"
        Me.Col_RetSellDate.ReadOnly = True
        Me.Col_RetSellDate.ToolTipText = My.Resources.ArResources.PayBack
        '
        'Col_RetSellTime
        '
        Me.Col_RetSellTime.DataPropertyName = "Sell_Time"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Col_RetSellTime.DefaultCellStyle = DataGridViewCellStyle25
        resources.ApplyResources(Me.Col_RetSellTime, "Col_RetSellTime")
        Me.Col_RetSellTime.Name = "Col_RetSellTime"
        Me.Col_RetSellTime.ReadOnly = True
        Me.Col_RetSellTime.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Col_RetSellTime.ToolTipText = My.Resources.ArResources.PayBack
        '
        'Col_InvoiceNo
        '
        Me.Col_InvoiceNo.DataPropertyName = "Invoice_No"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Col_InvoiceNo.DefaultCellStyle = DataGridViewCellStyle26
        resources.ApplyResources(Me.Col_InvoiceNo, "Col_InvoiceNo")
        Me.Col_InvoiceNo.Name = "Col_InvoiceNo"
        Me.Col_InvoiceNo.ReadOnly = True
        Me.Col_InvoiceNo.ToolTipText = My.Resources.ArResources.PayBack
        '
        'Col_PointNumber
        '
        Me.Col_PointNumber.DataPropertyName = "point_No"
        resources.ApplyResources(Me.Col_PointNumber, "Col_PointNumber")
        Me.Col_PointNumber.Name = "Col_PointNumber"
        Me.Col_PointNumber.ReadOnly = True
        Me.Col_PointNumber.ToolTipText = My.Resources.ArResources.PayBack
        '
        'Col_PaidValue
        '
        Me.Col_PaidValue.DataPropertyName = "Paid_Value"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle27.Format = "N3"
        DataGridViewCellStyle27.NullValue = Nothing
        Me.Col_PaidValue.DefaultCellStyle = DataGridViewCellStyle27
        resources.ApplyResources(Me.Col_PaidValue, "Col_PaidValue")
        Me.Col_PaidValue.Name = "Col_PaidValue"
        Me.Col_PaidValue.ReadOnly = True
        Me.Col_PaidValue.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Col_PaidValue.ToolTipText = My.Resources.ArResources.PayBack
        '
        'Col_CustName
        '
        Me.Col_CustName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Col_CustName.DataPropertyName = "Cust_Name"
        resources.ApplyResources(Me.Col_CustName, "Col_CustName")
        Me.Col_CustName.Name = "Col_CustName"
        Me.Col_CustName.ReadOnly = True
        Me.Col_CustName.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Col_CustName.ToolTipText = My.Resources.ArResources.PayBack
        '
        'Col_Cashier
        '
        Me.Col_Cashier.DataPropertyName = "User_Full_Name"
        resources.ApplyResources(Me.Col_Cashier, "Col_Cashier")
        Me.Col_Cashier.Name = "Col_Cashier"
        Me.Col_Cashier.ReadOnly = True
        Me.Col_Cashier.ToolTipText = My.Resources.ArResources.PayBack
        '
        'Col_StoreNo
        '
        Me.Col_StoreNo.DataPropertyName = "Store_No"
        resources.ApplyResources(Me.Col_StoreNo, "Col_StoreNo")
        Me.Col_StoreNo.Name = "Col_StoreNo"
        Me.Col_StoreNo.ReadOnly = True
        '
        'btn_Exist
        '
        resources.ApplyResources(Me.btn_Exist, "btn_Exist")
        Me.btn_Exist.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_Exist.ImageKey = My.Resources.ArResources.PayBack
        Me.btn_Exist.Name = "btn_Exist"
        Me.btn_Exist.UseVisualStyleBackColor = True
        '
        'btn_SelectedRetInvoice
        '
        resources.ApplyResources(Me.btn_SelectedRetInvoice, "btn_SelectedRetInvoice")
        Me.btn_SelectedRetInvoice.ImageKey = My.Resources.ArResources.PayBack
        Me.btn_SelectedRetInvoice.Name = "btn_SelectedRetInvoice"
        Me.btn_SelectedRetInvoice.UseVisualStyleBackColor = True
        '
        'lbl_NumberOfInvoice
        '
        resources.ApplyResources(Me.lbl_NumberOfInvoice, "lbl_NumberOfInvoice")
        Me.lbl_NumberOfInvoice.ImageKey = My.Resources.ArResources.PayBack
        Me.lbl_NumberOfInvoice.Name = "lbl_NumberOfInvoice"
        '
        'lbl_RetInvoiceNumber
        '
        resources.ApplyResources(Me.lbl_RetInvoiceNumber, "lbl_RetInvoiceNumber")
        Me.lbl_RetInvoiceNumber.ImageKey = My.Resources.ArResources.PayBack
        Me.lbl_RetInvoiceNumber.Name = "lbl_RetInvoiceNumber"
        '
        'lbl_ReturnInv
        '
        resources.ApplyResources(Me.lbl_ReturnInv, "lbl_ReturnInv")
        Me.lbl_ReturnInv.ImageKey = My.Resources.ArResources.PayBack
        Me.lbl_ReturnInv.Name = "lbl_ReturnInv"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Red
        Me.Label2.ImageKey = My.Resources.ArResources.PayBack
        Me.Label2.Name = "Label2"
        '
        'lbl_PartReturnInv
        '
        resources.ApplyResources(Me.lbl_PartReturnInv, "lbl_PartReturnInv")
        Me.lbl_PartReturnInv.ImageKey = My.Resources.ArResources.PayBack
        Me.lbl_PartReturnInv.Name = "lbl_PartReturnInv"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Yellow
        Me.Label4.ImageKey = My.Resources.ArResources.PayBack
        Me.Label4.Name = "Label4"
        '
        'CB_InvoiceStatus
        '
        resources.ApplyResources(Me.CB_InvoiceStatus, "CB_InvoiceStatus")
        Me.CB_InvoiceStatus.ImageKey = My.Resources.ArResources.PayBack
        Me.CB_InvoiceStatus.Name = "CB_InvoiceStatus"
        Me.CB_InvoiceStatus.UseVisualStyleBackColor = True
        '
        'cmdCustumerName
        '
        resources.ApplyResources(Me.cmdCustumerName, "cmdCustumerName")
        Me.cmdCustumerName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmdCustumerName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmdCustumerName.Items.AddRange(New Object() {resources.GetString("cmdCustumerName.Items")})
        Me.cmdCustumerName.Name = "cmdCustumerName"
        '
        'CB_ReturnCash
        '
        resources.ApplyResources(Me.CB_ReturnCash, "CB_ReturnCash")
        Me.CB_ReturnCash.Name = "CB_ReturnCash"
        Me.CB_ReturnCash.UseVisualStyleBackColor = True
        '
        'CB_ReturnPoints
        '
        resources.ApplyResources(Me.CB_ReturnPoints, "CB_ReturnPoints")
        Me.CB_ReturnPoints.Name = "CB_ReturnPoints"
        Me.CB_ReturnPoints.UseVisualStyleBackColor = True
        '
        'frm_AllInvoiceOfTheSevenDays
        '
        Me.AcceptButton = Me.btn_SelectedRetInvoice
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btn_Exist
        Me.Controls.Add(Me.CB_ReturnPoints)
        Me.Controls.Add(Me.CB_ReturnCash)
        Me.Controls.Add(Me.cmdCustumerName)
        Me.Controls.Add(Me.CB_InvoiceStatus)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbl_PartReturnInv)
        Me.Controls.Add(Me.lbl_ReturnInv)
        Me.Controls.Add(Me.lbl_NumberOfInvoice)
        Me.Controls.Add(Me.lbl_RetInvoiceNumber)
        Me.Controls.Add(Me.btn_SelectedRetInvoice)
        Me.Controls.Add(Me.btn_Exist)
        Me.Controls.Add(Me.gvAllMasterInvoice)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "frm_AllInvoiceOfTheSevenDays"
        CType(Me.gvAllMasterInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gvAllMasterInvoice As DataGridView
    Friend WithEvents btn_Exist As Button
    Friend WithEvents btn_SelectedRetInvoice As Button
    Friend WithEvents lbl_NumberOfInvoice As Label
    Friend WithEvents lbl_RetInvoiceNumber As Label
    Friend WithEvents lbl_ReturnInv As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents lbl_PartReturnInv As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents CB_InvoiceStatus As CheckBox
    Friend WithEvents cmdCustumerName As System.Windows.Forms.ComboBox
    Friend WithEvents Col_RetS As DataGridViewTextBoxColumn
    Friend WithEvents Return1 As DataGridViewTextBoxColumn
    Friend WithEvents payment_type_No As DataGridViewTextBoxColumn
    Friend WithEvents CardType As DataGridViewTextBoxColumn
    Friend WithEvents Col_RetSellDate As DataGridViewTextBoxColumn
    Friend WithEvents Col_RetSellTime As DataGridViewTextBoxColumn
    Friend WithEvents Col_InvoiceNo As DataGridViewTextBoxColumn
    Friend WithEvents Col_PointNumber As DataGridViewTextBoxColumn
    Friend WithEvents Col_PaidValue As DataGridViewTextBoxColumn
    Friend WithEvents Col_CustName As DataGridViewTextBoxColumn
    Friend WithEvents Col_Cashier As DataGridViewTextBoxColumn
    Friend WithEvents Col_StoreNo As DataGridViewTextBoxColumn
    Friend WithEvents CB_ReturnCash As CheckBox
    Friend WithEvents CB_ReturnPoints As CheckBox
End Class
