<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_OrderSecreen3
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_OrderSecreen3))
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TimerOrder_1 = New System.Windows.Forms.Timer(Me.components)
        Me.TimerOrder_2 = New System.Windows.Forms.Timer(Me.components)
        Me.OrderPanel_2 = New System.Windows.Forms.Panel()
        Me.Order_2 = New System.Windows.Forms.Label()
        Me.FooterPanel_2 = New System.Windows.Forms.Panel()
        Me.btnComplete_2 = New System.Windows.Forms.Button()
        Me.dgvOrders_2 = New System.Windows.Forms.DataGridView()
        Me.ItemName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Quantity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HeaderPanel_2 = New System.Windows.Forms.Panel()
        Me.lblPointName_2 = New System.Windows.Forms.Label()
        Me.lblOrderTimer_2 = New System.Windows.Forms.Label()
        Me.lblOrderNo_2 = New System.Windows.Forms.Label()
        Me.lblOrderType_2 = New System.Windows.Forms.Label()
        Me.OrderPanel_1 = New System.Windows.Forms.Panel()
        Me.Order_1 = New System.Windows.Forms.Label()
        Me.FooterPanel_1 = New System.Windows.Forms.Panel()
        Me.btnComplete_1 = New System.Windows.Forms.Button()
        Me.dgvOrders_1 = New System.Windows.Forms.DataGridView()
        Me.HeaderPanel_1 = New System.Windows.Forms.Panel()
        Me.lblPointName_1 = New System.Windows.Forms.Label()
        Me.lblOrderTimer_1 = New System.Windows.Forms.Label()
        Me.lblOrderNo_1 = New System.Windows.Forms.Label()
        Me.lblOrderType_1 = New System.Windows.Forms.Label()
        Me.OrderPanel_3 = New System.Windows.Forms.Panel()
        Me.Order_3 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.btnComplete_3 = New System.Windows.Forms.Button()
        Me.dgvOrders_3 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HeaderPanel_3 = New System.Windows.Forms.Panel()
        Me.lblPointName_3 = New System.Windows.Forms.Label()
        Me.lblOrderTimer_3 = New System.Windows.Forms.Label()
        Me.lblOrderNo_3 = New System.Windows.Forms.Label()
        Me.lblOrderType_3 = New System.Windows.Forms.Label()
        Me.OrderPanel_5 = New System.Windows.Forms.Panel()
        Me.Order_5 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.btnComplete_5 = New System.Windows.Forms.Button()
        Me.dgvOrders_5 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HeaderPanel_5 = New System.Windows.Forms.Panel()
        Me.lblPointName_5 = New System.Windows.Forms.Label()
        Me.lblOrderTimer_5 = New System.Windows.Forms.Label()
        Me.lblOrderNo_5 = New System.Windows.Forms.Label()
        Me.lblOrderType_5 = New System.Windows.Forms.Label()
        Me.OrderPanel_4 = New System.Windows.Forms.Panel()
        Me.Order_4 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnComplete_4 = New System.Windows.Forms.Button()
        Me.dgvOrders_4 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HeaderPanel_4 = New System.Windows.Forms.Panel()
        Me.lblPointName_4 = New System.Windows.Forms.Label()
        Me.lblOrderTimer_4 = New System.Windows.Forms.Label()
        Me.lblOrderNo_4 = New System.Windows.Forms.Label()
        Me.lblOrderType_4 = New System.Windows.Forms.Label()
        Me.tableLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.TimerOrder_3 = New System.Windows.Forms.Timer(Me.components)
        Me.TimerOrder_4 = New System.Windows.Forms.Timer(Me.components)
        Me.TimerOrder_5 = New System.Windows.Forms.Timer(Me.components)
        Me.TransactionTimer = New System.Windows.Forms.Timer(Me.components)
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OrderPanel_2.SuspendLayout()
        Me.FooterPanel_2.SuspendLayout()
        CType(Me.dgvOrders_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HeaderPanel_2.SuspendLayout()
        Me.OrderPanel_1.SuspendLayout()
        Me.FooterPanel_1.SuspendLayout()
        CType(Me.dgvOrders_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HeaderPanel_1.SuspendLayout()
        Me.OrderPanel_3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.dgvOrders_3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HeaderPanel_3.SuspendLayout()
        Me.OrderPanel_5.SuspendLayout()
        Me.Panel8.SuspendLayout()
        CType(Me.dgvOrders_5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HeaderPanel_5.SuspendLayout()
        Me.OrderPanel_4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.dgvOrders_4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HeaderPanel_4.SuspendLayout()
        Me.tableLayout.SuspendLayout()
        Me.SuspendLayout()
        '
        'TimerOrder_1
        '
        Me.TimerOrder_1.Interval = 1000
        '
        'TimerOrder_2
        '
        Me.TimerOrder_2.Interval = 1000
        '
        'OrderPanel_2
        '
        Me.OrderPanel_2.BackColor = System.Drawing.Color.White
        Me.OrderPanel_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OrderPanel_2.Controls.Add(Me.Order_2)
        Me.OrderPanel_2.Controls.Add(Me.FooterPanel_2)
        Me.OrderPanel_2.Controls.Add(Me.dgvOrders_2)
        Me.OrderPanel_2.Controls.Add(Me.HeaderPanel_2)
        resources.ApplyResources(Me.OrderPanel_2, "OrderPanel_2")
        Me.OrderPanel_2.Name = "OrderPanel_2"
        Me.OrderPanel_2.Tag = "1"
        '
        'Order_2
        '
        resources.ApplyResources(Me.Order_2, "Order_2")
        Me.Order_2.BackColor = System.Drawing.Color.Yellow
        Me.Order_2.Name = "Order_2"
        '
        'FooterPanel_2
        '
        Me.FooterPanel_2.BackColor = System.Drawing.Color.Black
        Me.FooterPanel_2.Controls.Add(Me.btnComplete_2)
        resources.ApplyResources(Me.FooterPanel_2, "FooterPanel_2")
        Me.FooterPanel_2.Name = "FooterPanel_2"
        '
        'btnComplete_2
        '
        Me.btnComplete_2.BackColor = System.Drawing.Color.Blue
        resources.ApplyResources(Me.btnComplete_2, "btnComplete_2")
        Me.btnComplete_2.ForeColor = System.Drawing.Color.White
        Me.btnComplete_2.Name = "btnComplete_2"
        Me.btnComplete_2.UseVisualStyleBackColor = False
        '
        'dgvOrders_2
        '
        Me.dgvOrders_2.AllowUserToAddRows = False
        Me.dgvOrders_2.AllowUserToDeleteRows = False
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvOrders_2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Me.dgvOrders_2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvOrders_2.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvOrders_2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvOrders_2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvOrders_2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ItemName, Me.Quantity})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvOrders_2.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.dgvOrders_2, "dgvOrders_2")
        Me.dgvOrders_2.GridColor = System.Drawing.Color.Gray
        Me.dgvOrders_2.MultiSelect = False
        Me.dgvOrders_2.Name = "dgvOrders_2"
        Me.dgvOrders_2.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvOrders_2.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvOrders_2.RowHeadersVisible = False
        Me.dgvOrders_2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'ItemName
        '
        Me.ItemName.FillWeight = 158.3757!
        resources.ApplyResources(Me.ItemName, "ItemName")
        Me.ItemName.Name = "ItemName"
        Me.ItemName.ReadOnly = True
        '
        'Quantity
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Quantity.DefaultCellStyle = DataGridViewCellStyle4
        Me.Quantity.FillWeight = 41.62437!
        resources.ApplyResources(Me.Quantity, "Quantity")
        Me.Quantity.Name = "Quantity"
        Me.Quantity.ReadOnly = True
        '
        'HeaderPanel_2
        '
        Me.HeaderPanel_2.BackColor = System.Drawing.Color.Black
        Me.HeaderPanel_2.Controls.Add(Me.lblPointName_2)
        Me.HeaderPanel_2.Controls.Add(Me.lblOrderTimer_2)
        Me.HeaderPanel_2.Controls.Add(Me.lblOrderNo_2)
        Me.HeaderPanel_2.Controls.Add(Me.lblOrderType_2)
        resources.ApplyResources(Me.HeaderPanel_2, "HeaderPanel_2")
        Me.HeaderPanel_2.Name = "HeaderPanel_2"
        '
        'lblPointName_2
        '
        resources.ApplyResources(Me.lblPointName_2, "lblPointName_2")
        Me.lblPointName_2.BackColor = System.Drawing.Color.Yellow
        Me.lblPointName_2.ForeColor = System.Drawing.Color.Black
        Me.lblPointName_2.Name = "lblPointName_2"
        '
        'lblOrderTimer_2
        '
        resources.ApplyResources(Me.lblOrderTimer_2, "lblOrderTimer_2")
        Me.lblOrderTimer_2.ForeColor = System.Drawing.Color.White
        Me.lblOrderTimer_2.Name = "lblOrderTimer_2"
        '
        'lblOrderNo_2
        '
        resources.ApplyResources(Me.lblOrderNo_2, "lblOrderNo_2")
        Me.lblOrderNo_2.BackColor = System.Drawing.Color.Yellow
        Me.lblOrderNo_2.ForeColor = System.Drawing.Color.Black
        Me.lblOrderNo_2.Name = "lblOrderNo_2"
        '
        'lblOrderType_2
        '
        resources.ApplyResources(Me.lblOrderType_2, "lblOrderType_2")
        Me.lblOrderType_2.ForeColor = System.Drawing.Color.White
        Me.lblOrderType_2.Name = "lblOrderType_2"
        '
        'OrderPanel_1
        '
        Me.OrderPanel_1.BackColor = System.Drawing.Color.White
        Me.OrderPanel_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OrderPanel_1.Controls.Add(Me.Order_1)
        Me.OrderPanel_1.Controls.Add(Me.FooterPanel_1)
        Me.OrderPanel_1.Controls.Add(Me.dgvOrders_1)
        Me.OrderPanel_1.Controls.Add(Me.HeaderPanel_1)
        resources.ApplyResources(Me.OrderPanel_1, "OrderPanel_1")
        Me.OrderPanel_1.Name = "OrderPanel_1"
        Me.OrderPanel_1.Tag = "0"
        '
        'Order_1
        '
        resources.ApplyResources(Me.Order_1, "Order_1")
        Me.Order_1.BackColor = System.Drawing.Color.Yellow
        Me.Order_1.Name = "Order_1"
        '
        'FooterPanel_1
        '
        Me.FooterPanel_1.BackColor = System.Drawing.Color.Black
        Me.FooterPanel_1.Controls.Add(Me.btnComplete_1)
        resources.ApplyResources(Me.FooterPanel_1, "FooterPanel_1")
        Me.FooterPanel_1.Name = "FooterPanel_1"
        '
        'btnComplete_1
        '
        Me.btnComplete_1.BackColor = System.Drawing.Color.Blue
        resources.ApplyResources(Me.btnComplete_1, "btnComplete_1")
        Me.btnComplete_1.ForeColor = System.Drawing.Color.White
        Me.btnComplete_1.Name = "btnComplete_1"
        Me.btnComplete_1.UseVisualStyleBackColor = False
        '
        'dgvOrders_1
        '
        Me.dgvOrders_1.AllowUserToAddRows = False
        Me.dgvOrders_1.AllowUserToDeleteRows = False
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvOrders_1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvOrders_1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvOrders_1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgvOrders_1.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvOrders_1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvOrders_1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvOrders_1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2})
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.HotTrack
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvOrders_1.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.dgvOrders_1, "dgvOrders_1")
        Me.dgvOrders_1.GridColor = System.Drawing.Color.Gray
        Me.dgvOrders_1.MultiSelect = False
        Me.dgvOrders_1.Name = "dgvOrders_1"
        Me.dgvOrders_1.ReadOnly = True
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvOrders_1.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.dgvOrders_1.RowHeadersVisible = False
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvOrders_1.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvOrders_1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'HeaderPanel_1
        '
        Me.HeaderPanel_1.BackColor = System.Drawing.Color.Black
        Me.HeaderPanel_1.Controls.Add(Me.lblPointName_1)
        Me.HeaderPanel_1.Controls.Add(Me.lblOrderTimer_1)
        Me.HeaderPanel_1.Controls.Add(Me.lblOrderNo_1)
        Me.HeaderPanel_1.Controls.Add(Me.lblOrderType_1)
        resources.ApplyResources(Me.HeaderPanel_1, "HeaderPanel_1")
        Me.HeaderPanel_1.Name = "HeaderPanel_1"
        '
        'lblPointName_1
        '
        resources.ApplyResources(Me.lblPointName_1, "lblPointName_1")
        Me.lblPointName_1.BackColor = System.Drawing.Color.Yellow
        Me.lblPointName_1.ForeColor = System.Drawing.Color.Black
        Me.lblPointName_1.Name = "lblPointName_1"
        '
        'lblOrderTimer_1
        '
        resources.ApplyResources(Me.lblOrderTimer_1, "lblOrderTimer_1")
        Me.lblOrderTimer_1.ForeColor = System.Drawing.Color.White
        Me.lblOrderTimer_1.Name = "lblOrderTimer_1"
        '
        'lblOrderNo_1
        '
        resources.ApplyResources(Me.lblOrderNo_1, "lblOrderNo_1")
        Me.lblOrderNo_1.BackColor = System.Drawing.Color.Yellow
        Me.lblOrderNo_1.ForeColor = System.Drawing.Color.Black
        Me.lblOrderNo_1.Name = "lblOrderNo_1"
        '
        'lblOrderType_1
        '
        resources.ApplyResources(Me.lblOrderType_1, "lblOrderType_1")
        Me.lblOrderType_1.ForeColor = System.Drawing.Color.White
        Me.lblOrderType_1.Name = "lblOrderType_1"
        '
        'OrderPanel_3
        '
        Me.OrderPanel_3.BackColor = System.Drawing.Color.White
        Me.OrderPanel_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OrderPanel_3.Controls.Add(Me.Order_3)
        Me.OrderPanel_3.Controls.Add(Me.Panel5)
        Me.OrderPanel_3.Controls.Add(Me.dgvOrders_3)
        Me.OrderPanel_3.Controls.Add(Me.HeaderPanel_3)
        resources.ApplyResources(Me.OrderPanel_3, "OrderPanel_3")
        Me.OrderPanel_3.Name = "OrderPanel_3"
        Me.OrderPanel_3.Tag = "2"
        '
        'Order_3
        '
        resources.ApplyResources(Me.Order_3, "Order_3")
        Me.Order_3.BackColor = System.Drawing.Color.Yellow
        Me.Order_3.Name = "Order_3"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Black
        Me.Panel5.Controls.Add(Me.btnComplete_3)
        resources.ApplyResources(Me.Panel5, "Panel5")
        Me.Panel5.Name = "Panel5"
        '
        'btnComplete_3
        '
        Me.btnComplete_3.BackColor = System.Drawing.Color.Blue
        resources.ApplyResources(Me.btnComplete_3, "btnComplete_3")
        Me.btnComplete_3.ForeColor = System.Drawing.Color.White
        Me.btnComplete_3.Name = "btnComplete_3"
        Me.btnComplete_3.UseVisualStyleBackColor = False
        '
        'dgvOrders_3
        '
        Me.dgvOrders_3.AllowUserToAddRows = False
        Me.dgvOrders_3.AllowUserToDeleteRows = False
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvOrders_3.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.dgvOrders_3.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvOrders_3.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvOrders_3.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.dgvOrders_3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvOrders_3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4})
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvOrders_3.DefaultCellStyle = DataGridViewCellStyle13
        resources.ApplyResources(Me.dgvOrders_3, "dgvOrders_3")
        Me.dgvOrders_3.GridColor = System.Drawing.Color.Gray
        Me.dgvOrders_3.MultiSelect = False
        Me.dgvOrders_3.Name = "dgvOrders_3"
        Me.dgvOrders_3.ReadOnly = True
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvOrders_3.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.dgvOrders_3.RowHeadersVisible = False
        Me.dgvOrders_3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.FillWeight = 159.3909!
        resources.ApplyResources(Me.DataGridViewTextBoxColumn3, "DataGridViewTextBoxColumn3")
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridViewTextBoxColumn4.FillWeight = 40.60914!
        resources.ApplyResources(Me.DataGridViewTextBoxColumn4, "DataGridViewTextBoxColumn4")
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'HeaderPanel_3
        '
        Me.HeaderPanel_3.BackColor = System.Drawing.Color.Black
        Me.HeaderPanel_3.Controls.Add(Me.lblPointName_3)
        Me.HeaderPanel_3.Controls.Add(Me.lblOrderTimer_3)
        Me.HeaderPanel_3.Controls.Add(Me.lblOrderNo_3)
        Me.HeaderPanel_3.Controls.Add(Me.lblOrderType_3)
        resources.ApplyResources(Me.HeaderPanel_3, "HeaderPanel_3")
        Me.HeaderPanel_3.Name = "HeaderPanel_3"
        '
        'lblPointName_3
        '
        resources.ApplyResources(Me.lblPointName_3, "lblPointName_3")
        Me.lblPointName_3.BackColor = System.Drawing.Color.Yellow
        Me.lblPointName_3.ForeColor = System.Drawing.Color.Black
        Me.lblPointName_3.Name = "lblPointName_3"
        '
        'lblOrderTimer_3
        '
        resources.ApplyResources(Me.lblOrderTimer_3, "lblOrderTimer_3")
        Me.lblOrderTimer_3.ForeColor = System.Drawing.Color.White
        Me.lblOrderTimer_3.Name = "lblOrderTimer_3"
        '
        'lblOrderNo_3
        '
        resources.ApplyResources(Me.lblOrderNo_3, "lblOrderNo_3")
        Me.lblOrderNo_3.BackColor = System.Drawing.Color.Yellow
        Me.lblOrderNo_3.ForeColor = System.Drawing.Color.Black
        Me.lblOrderNo_3.Name = "lblOrderNo_3"
        '
        'lblOrderType_3
        '
        resources.ApplyResources(Me.lblOrderType_3, "lblOrderType_3")
        Me.lblOrderType_3.ForeColor = System.Drawing.Color.White
        Me.lblOrderType_3.Name = "lblOrderType_3"
        '
        'OrderPanel_5
        '
        Me.OrderPanel_5.BackColor = System.Drawing.Color.White
        Me.OrderPanel_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OrderPanel_5.Controls.Add(Me.Order_5)
        Me.OrderPanel_5.Controls.Add(Me.Panel8)
        Me.OrderPanel_5.Controls.Add(Me.dgvOrders_5)
        Me.OrderPanel_5.Controls.Add(Me.HeaderPanel_5)
        resources.ApplyResources(Me.OrderPanel_5, "OrderPanel_5")
        Me.OrderPanel_5.Name = "OrderPanel_5"
        Me.OrderPanel_5.Tag = "4"
        '
        'Order_5
        '
        resources.ApplyResources(Me.Order_5, "Order_5")
        Me.Order_5.BackColor = System.Drawing.Color.Yellow
        Me.Order_5.Name = "Order_5"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.Black
        Me.Panel8.Controls.Add(Me.btnComplete_5)
        resources.ApplyResources(Me.Panel8, "Panel8")
        Me.Panel8.Name = "Panel8"
        '
        'btnComplete_5
        '
        Me.btnComplete_5.BackColor = System.Drawing.Color.Blue
        resources.ApplyResources(Me.btnComplete_5, "btnComplete_5")
        Me.btnComplete_5.ForeColor = System.Drawing.Color.White
        Me.btnComplete_5.Name = "btnComplete_5"
        Me.btnComplete_5.UseVisualStyleBackColor = False
        '
        'dgvOrders_5
        '
        Me.dgvOrders_5.AllowUserToAddRows = False
        Me.dgvOrders_5.AllowUserToDeleteRows = False
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvOrders_5.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle16
        Me.dgvOrders_5.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvOrders_5.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvOrders_5.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.dgvOrders_5.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvOrders_5.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6})
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvOrders_5.DefaultCellStyle = DataGridViewCellStyle18
        resources.ApplyResources(Me.dgvOrders_5, "dgvOrders_5")
        Me.dgvOrders_5.GridColor = System.Drawing.Color.Gray
        Me.dgvOrders_5.MultiSelect = False
        Me.dgvOrders_5.Name = "dgvOrders_5"
        Me.dgvOrders_5.ReadOnly = True
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvOrders_5.RowHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.dgvOrders_5.RowHeadersVisible = False
        Me.dgvOrders_5.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.FillWeight = 158.3757!
        resources.ApplyResources(Me.DataGridViewTextBoxColumn5, "DataGridViewTextBoxColumn5")
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn6
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridViewTextBoxColumn6.FillWeight = 41.62437!
        resources.ApplyResources(Me.DataGridViewTextBoxColumn6, "DataGridViewTextBoxColumn6")
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'HeaderPanel_5
        '
        Me.HeaderPanel_5.BackColor = System.Drawing.Color.Black
        Me.HeaderPanel_5.Controls.Add(Me.lblPointName_5)
        Me.HeaderPanel_5.Controls.Add(Me.lblOrderTimer_5)
        Me.HeaderPanel_5.Controls.Add(Me.lblOrderNo_5)
        Me.HeaderPanel_5.Controls.Add(Me.lblOrderType_5)
        resources.ApplyResources(Me.HeaderPanel_5, "HeaderPanel_5")
        Me.HeaderPanel_5.Name = "HeaderPanel_5"
        '
        'lblPointName_5
        '
        resources.ApplyResources(Me.lblPointName_5, "lblPointName_5")
        Me.lblPointName_5.BackColor = System.Drawing.Color.Yellow
        Me.lblPointName_5.ForeColor = System.Drawing.Color.Black
        Me.lblPointName_5.Name = "lblPointName_5"
        '
        'lblOrderTimer_5
        '
        resources.ApplyResources(Me.lblOrderTimer_5, "lblOrderTimer_5")
        Me.lblOrderTimer_5.ForeColor = System.Drawing.Color.White
        Me.lblOrderTimer_5.Name = "lblOrderTimer_5"
        '
        'lblOrderNo_5
        '
        resources.ApplyResources(Me.lblOrderNo_5, "lblOrderNo_5")
        Me.lblOrderNo_5.BackColor = System.Drawing.Color.Yellow
        Me.lblOrderNo_5.ForeColor = System.Drawing.Color.Black
        Me.lblOrderNo_5.Name = "lblOrderNo_5"
        '
        'lblOrderType_5
        '
        resources.ApplyResources(Me.lblOrderType_5, "lblOrderType_5")
        Me.lblOrderType_5.ForeColor = System.Drawing.Color.White
        Me.lblOrderType_5.Name = "lblOrderType_5"
        '
        'OrderPanel_4
        '
        Me.OrderPanel_4.BackColor = System.Drawing.Color.White
        Me.OrderPanel_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OrderPanel_4.Controls.Add(Me.Order_4)
        Me.OrderPanel_4.Controls.Add(Me.Panel2)
        Me.OrderPanel_4.Controls.Add(Me.dgvOrders_4)
        Me.OrderPanel_4.Controls.Add(Me.HeaderPanel_4)
        resources.ApplyResources(Me.OrderPanel_4, "OrderPanel_4")
        Me.OrderPanel_4.Name = "OrderPanel_4"
        Me.OrderPanel_4.Tag = "3"
        '
        'Order_4
        '
        resources.ApplyResources(Me.Order_4, "Order_4")
        Me.Order_4.BackColor = System.Drawing.Color.Yellow
        Me.Order_4.Name = "Order_4"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Black
        Me.Panel2.Controls.Add(Me.btnComplete_4)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'btnComplete_4
        '
        Me.btnComplete_4.BackColor = System.Drawing.Color.Blue
        resources.ApplyResources(Me.btnComplete_4, "btnComplete_4")
        Me.btnComplete_4.ForeColor = System.Drawing.Color.White
        Me.btnComplete_4.Name = "btnComplete_4"
        Me.btnComplete_4.UseVisualStyleBackColor = False
        '
        'dgvOrders_4
        '
        Me.dgvOrders_4.AllowUserToAddRows = False
        Me.dgvOrders_4.AllowUserToDeleteRows = False
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvOrders_4.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle21
        Me.dgvOrders_4.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvOrders_4.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvOrders_4.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.dgvOrders_4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvOrders_4.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8})
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvOrders_4.DefaultCellStyle = DataGridViewCellStyle23
        resources.ApplyResources(Me.dgvOrders_4, "dgvOrders_4")
        Me.dgvOrders_4.GridColor = System.Drawing.Color.Gray
        Me.dgvOrders_4.MultiSelect = False
        Me.dgvOrders_4.Name = "dgvOrders_4"
        Me.dgvOrders_4.ReadOnly = True
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvOrders_4.RowHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.dgvOrders_4.RowHeadersVisible = False
        Me.dgvOrders_4.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.FillWeight = 158.3757!
        resources.ApplyResources(Me.DataGridViewTextBoxColumn7, "DataGridViewTextBoxColumn7")
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.FillWeight = 41.62437!
        resources.ApplyResources(Me.DataGridViewTextBoxColumn8, "DataGridViewTextBoxColumn8")
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        '
        'HeaderPanel_4
        '
        Me.HeaderPanel_4.BackColor = System.Drawing.Color.Black
        Me.HeaderPanel_4.Controls.Add(Me.lblPointName_4)
        Me.HeaderPanel_4.Controls.Add(Me.lblOrderTimer_4)
        Me.HeaderPanel_4.Controls.Add(Me.lblOrderNo_4)
        Me.HeaderPanel_4.Controls.Add(Me.lblOrderType_4)
        resources.ApplyResources(Me.HeaderPanel_4, "HeaderPanel_4")
        Me.HeaderPanel_4.Name = "HeaderPanel_4"
        '
        'lblPointName_4
        '
        resources.ApplyResources(Me.lblPointName_4, "lblPointName_4")
        Me.lblPointName_4.BackColor = System.Drawing.Color.Yellow
        Me.lblPointName_4.ForeColor = System.Drawing.Color.Black
        Me.lblPointName_4.Name = "lblPointName_4"
        '
        'lblOrderTimer_4
        '
        resources.ApplyResources(Me.lblOrderTimer_4, "lblOrderTimer_4")
        Me.lblOrderTimer_4.ForeColor = System.Drawing.Color.White
        Me.lblOrderTimer_4.Name = "lblOrderTimer_4"
        '
        'lblOrderNo_4
        '
        resources.ApplyResources(Me.lblOrderNo_4, "lblOrderNo_4")
        Me.lblOrderNo_4.BackColor = System.Drawing.Color.Yellow
        Me.lblOrderNo_4.ForeColor = System.Drawing.Color.Black
        Me.lblOrderNo_4.Name = "lblOrderNo_4"
        '
        'lblOrderType_4
        '
        resources.ApplyResources(Me.lblOrderType_4, "lblOrderType_4")
        Me.lblOrderType_4.ForeColor = System.Drawing.Color.White
        Me.lblOrderType_4.Name = "lblOrderType_4"
        '
        'tableLayout
        '
        Me.tableLayout.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.tableLayout, "tableLayout")
        Me.tableLayout.Controls.Add(Me.OrderPanel_4, 0, 0)
        Me.tableLayout.Controls.Add(Me.OrderPanel_5, 0, 0)
        Me.tableLayout.Controls.Add(Me.OrderPanel_3, 0, 0)
        Me.tableLayout.Controls.Add(Me.OrderPanel_1, 0, 0)
        Me.tableLayout.Controls.Add(Me.OrderPanel_2, 0, 0)
        Me.tableLayout.Name = "tableLayout"
        '
        'TimerOrder_3
        '
        Me.TimerOrder_3.Interval = 1000
        '
        'TimerOrder_4
        '
        Me.TimerOrder_4.Interval = 1000
        '
        'TimerOrder_5
        '
        Me.TimerOrder_5.Interval = 1000
        '
        'TransactionTimer
        '
        Me.TransactionTimer.Interval = 15000
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle25
        Me.DataGridViewTextBoxColumn1.FillWeight = 158.3756!
        resources.ApplyResources(Me.DataGridViewTextBoxColumn1, "DataGridViewTextBoxColumn1")
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle26
        Me.DataGridViewTextBoxColumn2.FillWeight = 41.62436!
        resources.ApplyResources(Me.DataGridViewTextBoxColumn2, "DataGridViewTextBoxColumn2")
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'frm_OrderSecreen3
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.tableLayout)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_OrderSecreen3"
        Me.TransparencyKey = System.Drawing.SystemColors.Control
        Me.OrderPanel_2.ResumeLayout(False)
        Me.OrderPanel_2.PerformLayout()
        Me.FooterPanel_2.ResumeLayout(False)
        CType(Me.dgvOrders_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HeaderPanel_2.ResumeLayout(False)
        Me.HeaderPanel_2.PerformLayout()
        Me.OrderPanel_1.ResumeLayout(False)
        Me.OrderPanel_1.PerformLayout()
        Me.FooterPanel_1.ResumeLayout(False)
        CType(Me.dgvOrders_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HeaderPanel_1.ResumeLayout(False)
        Me.HeaderPanel_1.PerformLayout()
        Me.OrderPanel_3.ResumeLayout(False)
        Me.OrderPanel_3.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        CType(Me.dgvOrders_3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HeaderPanel_3.ResumeLayout(False)
        Me.HeaderPanel_3.PerformLayout()
        Me.OrderPanel_5.ResumeLayout(False)
        Me.OrderPanel_5.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        CType(Me.dgvOrders_5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HeaderPanel_5.ResumeLayout(False)
        Me.HeaderPanel_5.PerformLayout()
        Me.OrderPanel_4.ResumeLayout(False)
        Me.OrderPanel_4.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.dgvOrders_4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HeaderPanel_4.ResumeLayout(False)
        Me.HeaderPanel_4.PerformLayout()
        Me.tableLayout.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TimerOrder_1 As Timer
    Friend WithEvents TimerOrder_2 As Timer
    Friend WithEvents OrderPanel_2 As Panel
    Friend WithEvents FooterPanel_2 As Panel
    Friend WithEvents btnComplete_2 As Button
    Friend WithEvents dgvOrders_2 As DataGridView
    Friend WithEvents HeaderPanel_2 As Panel
    Friend WithEvents lblOrderTimer_2 As Label
    Friend WithEvents lblOrderNo_2 As Label
    Friend WithEvents lblOrderType_2 As Label
    Friend WithEvents OrderPanel_1 As Panel
    Friend WithEvents FooterPanel_1 As Panel
    Friend WithEvents btnComplete_1 As Button
    Friend WithEvents dgvOrders_1 As DataGridView
    Friend WithEvents HeaderPanel_1 As Panel
    Friend WithEvents lblOrderTimer_1 As Label
    Friend WithEvents lblOrderNo_1 As Label
    Friend WithEvents lblOrderType_1 As Label
    Friend WithEvents OrderPanel_3 As Panel
    Friend WithEvents Panel5 As Panel
    Friend WithEvents btnComplete_3 As Button
    Friend WithEvents dgvOrders_3 As DataGridView
    Friend WithEvents HeaderPanel_3 As Panel
    Friend WithEvents lblOrderTimer_3 As Label
    Friend WithEvents lblOrderNo_3 As Label
    Friend WithEvents lblOrderType_3 As Label
    Friend WithEvents OrderPanel_5 As Panel
    Friend WithEvents Panel8 As Panel
    Friend WithEvents btnComplete_5 As Button
    Friend WithEvents dgvOrders_5 As DataGridView
    Friend WithEvents HeaderPanel_5 As Panel
    Friend WithEvents lblOrderTimer_5 As Label
    Friend WithEvents lblOrderNo_5 As Label
    Friend WithEvents lblOrderType_5 As Label
    Friend WithEvents OrderPanel_4 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents btnComplete_4 As Button
    Friend WithEvents dgvOrders_4 As DataGridView
    Friend WithEvents HeaderPanel_4 As Panel
    Friend WithEvents lblOrderTimer_4 As Label
    Friend WithEvents lblOrderNo_4 As Label
    Friend WithEvents lblOrderType_4 As Label
    Friend WithEvents tableLayout As TableLayoutPanel
    Friend WithEvents Order_2 As Label
    Friend WithEvents Order_1 As Label
    Friend WithEvents Order_3 As Label
    Friend WithEvents Order_5 As Label
    Friend WithEvents Order_4 As Label
    Friend WithEvents DataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As DataGridViewTextBoxColumn
    Friend WithEvents TimerOrder_3 As Timer
    Friend WithEvents TimerOrder_4 As Timer
    Friend WithEvents TimerOrder_5 As Timer
    Friend WithEvents lblPointName_2 As Label
    Friend WithEvents lblPointName_1 As Label
    Friend WithEvents lblPointName_3 As Label
    Friend WithEvents lblPointName_5 As Label
    Friend WithEvents lblPointName_4 As Label
    Friend WithEvents TransactionTimer As Timer
    Friend WithEvents ItemName As DataGridViewTextBoxColumn
    Friend WithEvents Quantity As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
End Class
