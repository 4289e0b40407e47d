Partial Class frm_OrderSecreen1X
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_OrderSecreen1X))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle52 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle53 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle54 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle55 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle56 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle57 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle58 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle59 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle60 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle61 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle62 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle63 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle64 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle65 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle66 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle67 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle68 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.gbxOrderNo8 = New System.Windows.Forms.GroupBox()
        Me.LblCustName8 = New System.Windows.Forms.Label()
        Me.lblTimeEnd8 = New System.Windows.Forms.Label()
        Me.lblTimer8 = New System.Windows.Forms.Label()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.dgvOrderNo8 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LblOrderNo8 = New System.Windows.Forms.Label()
        Me.gbxOrderNo7 = New System.Windows.Forms.GroupBox()
        Me.LblCustName7 = New System.Windows.Forms.Label()
        Me.lblTimeEnd7 = New System.Windows.Forms.Label()
        Me.lblTimer7 = New System.Windows.Forms.Label()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.dgvOrderNo7 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LblOrderNo7 = New System.Windows.Forms.Label()
        Me.gbxOrderNo6 = New System.Windows.Forms.GroupBox()
        Me.lblTimeEnd6 = New System.Windows.Forms.Label()
        Me.LblCustName6 = New System.Windows.Forms.Label()
        Me.lblTimer6 = New System.Windows.Forms.Label()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.dgvOrderNo6 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LblOrderNo6 = New System.Windows.Forms.Label()
        Me.gbxOrderNo5 = New System.Windows.Forms.GroupBox()
        Me.LblCustName5 = New System.Windows.Forms.Label()
        Me.lblTimeEnd5 = New System.Windows.Forms.Label()
        Me.lblTimer5 = New System.Windows.Forms.Label()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.dgvOrderNo5 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LblOrderNo5 = New System.Windows.Forms.Label()
        Me.gbxOrderNo4 = New System.Windows.Forms.GroupBox()
        Me.LblCustName4 = New System.Windows.Forms.Label()
        Me.lblTimeEnd4 = New System.Windows.Forms.Label()
        Me.lblTimer4 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.dgvOrderNo4 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LblOrderNo4 = New System.Windows.Forms.Label()
        Me.gbxOrderNo3 = New System.Windows.Forms.GroupBox()
        Me.LblCustName3 = New System.Windows.Forms.Label()
        Me.lblTimeEnd3 = New System.Windows.Forms.Label()
        Me.lblTimer3 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.dgvOrderNo3 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LblOrderNo3 = New System.Windows.Forms.Label()
        Me.gbxOrderNo2 = New System.Windows.Forms.GroupBox()
        Me.LblCustName2 = New System.Windows.Forms.Label()
        Me.lblTimeEnd2 = New System.Windows.Forms.Label()
        Me.lblTimer2 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.dgvOrderNo2 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LblOrderNo2 = New System.Windows.Forms.Label()
        Me.gbxOrderNo1 = New System.Windows.Forms.GroupBox()
        Me.LblCustName1 = New System.Windows.Forms.Label()
        Me.lblTimeEnd1 = New System.Windows.Forms.Label()
        Me.lblTimer1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.dgvOrderNo1 = New System.Windows.Forms.DataGridView()
        Me.ItemDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RowIndex = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemQty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LblOrderNo1 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.gbxOrderNo8.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvOrderNo8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxOrderNo7.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvOrderNo7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxOrderNo6.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvOrderNo6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxOrderNo5.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvOrderNo5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxOrderNo4.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvOrderNo4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxOrderNo3.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvOrderNo3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxOrderNo2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvOrderNo2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxOrderNo1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvOrderNo1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.gbxOrderNo8, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.gbxOrderNo7, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.gbxOrderNo6, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.gbxOrderNo5, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.gbxOrderNo4, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.gbxOrderNo3, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.gbxOrderNo2, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.gbxOrderNo1, 0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'gbxOrderNo8
        '
        Me.gbxOrderNo8.BackColor = System.Drawing.Color.White
        Me.gbxOrderNo8.Controls.Add(Me.LblCustName8)
        Me.gbxOrderNo8.Controls.Add(Me.lblTimeEnd8)
        Me.gbxOrderNo8.Controls.Add(Me.lblTimer8)
        Me.gbxOrderNo8.Controls.Add(Me.PictureBox8)
        Me.gbxOrderNo8.Controls.Add(Me.dgvOrderNo8)
        Me.gbxOrderNo8.Controls.Add(Me.LblOrderNo8)
        resources.ApplyResources(Me.gbxOrderNo8, "gbxOrderNo8")
        Me.gbxOrderNo8.Name = "gbxOrderNo8"
        Me.gbxOrderNo8.TabStop = False
        Me.gbxOrderNo8.Tag = "1"
        '
        'LblCustName8
        '
        resources.ApplyResources(Me.LblCustName8, "LblCustName8")
        Me.LblCustName8.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.LblCustName8.Name = "LblCustName8"
        '
        'lblTimeEnd8
        '
        resources.ApplyResources(Me.lblTimeEnd8, "lblTimeEnd8")
        Me.lblTimeEnd8.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblTimeEnd8.Name = "lblTimeEnd8"
        '
        'lblTimer8
        '
        resources.ApplyResources(Me.lblTimer8, "lblTimer8")
        Me.lblTimer8.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblTimer8.Name = "lblTimer8"
        '
        'PictureBox8
        '
        resources.ApplyResources(Me.PictureBox8, "PictureBox8")
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.TabStop = False
        '
        'dgvOrderNo8
        '
        Me.dgvOrderNo8.AllowUserToAddRows = False
        Me.dgvOrderNo8.AllowUserToDeleteRows = False
        Me.dgvOrderNo8.AllowUserToResizeColumns = False
        Me.dgvOrderNo8.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Blue
        Me.dgvOrderNo8.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        resources.ApplyResources(Me.dgvOrderNo8, "dgvOrderNo8")
        Me.dgvOrderNo8.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.dgvOrderNo8.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvOrderNo8.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvOrderNo8.ColumnHeadersVisible = False
        Me.dgvOrderNo8.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn19, Me.DataGridViewTextBoxColumn20, Me.DataGridViewTextBoxColumn21})
        Me.dgvOrderNo8.Name = "dgvOrderNo8"
        Me.dgvOrderNo8.ReadOnly = True
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Tahoma", 9.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.dgvOrderNo8.RowHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.dgvOrderNo8.RowHeadersVisible = False
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvOrderNo8.RowsDefaultCellStyle = DataGridViewCellStyle17
        Me.dgvOrderNo8.RowTemplate.Height = 50
        Me.dgvOrderNo8.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn19.DataPropertyName = "Ptoducts_Desc"
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn19.DefaultCellStyle = DataGridViewCellStyle18
        resources.ApplyResources(Me.DataGridViewTextBoxColumn19, "DataGridViewTextBoxColumn19")
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.ReadOnly = True
        Me.DataGridViewTextBoxColumn19.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.DataPropertyName = "IndexRow"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn20, "DataGridViewTextBoxColumn20")
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.ReadOnly = True
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.DataPropertyName = "Qty"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn21.DefaultCellStyle = DataGridViewCellStyle19
        resources.ApplyResources(Me.DataGridViewTextBoxColumn21, "DataGridViewTextBoxColumn21")
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.ReadOnly = True
        Me.DataGridViewTextBoxColumn21.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'LblOrderNo8
        '
        resources.ApplyResources(Me.LblOrderNo8, "LblOrderNo8")
        Me.LblOrderNo8.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.LblOrderNo8.Name = "LblOrderNo8"
        '
        'gbxOrderNo7
        '
        Me.gbxOrderNo7.BackColor = System.Drawing.Color.White
        Me.gbxOrderNo7.Controls.Add(Me.LblCustName7)
        Me.gbxOrderNo7.Controls.Add(Me.lblTimeEnd7)
        Me.gbxOrderNo7.Controls.Add(Me.lblTimer7)
        Me.gbxOrderNo7.Controls.Add(Me.PictureBox7)
        Me.gbxOrderNo7.Controls.Add(Me.dgvOrderNo7)
        Me.gbxOrderNo7.Controls.Add(Me.LblOrderNo7)
        resources.ApplyResources(Me.gbxOrderNo7, "gbxOrderNo7")
        Me.gbxOrderNo7.Name = "gbxOrderNo7"
        Me.gbxOrderNo7.TabStop = False
        Me.gbxOrderNo7.Tag = "8"
        '
        'LblCustName7
        '
        resources.ApplyResources(Me.LblCustName7, "LblCustName7")
        Me.LblCustName7.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.LblCustName7.Name = "LblCustName7"
        '
        'lblTimeEnd7
        '
        resources.ApplyResources(Me.lblTimeEnd7, "lblTimeEnd7")
        Me.lblTimeEnd7.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblTimeEnd7.Name = "lblTimeEnd7"
        '
        'lblTimer7
        '
        resources.ApplyResources(Me.lblTimer7, "lblTimer7")
        Me.lblTimer7.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblTimer7.Name = "lblTimer7"
        '
        'PictureBox7
        '
        resources.ApplyResources(Me.PictureBox7, "PictureBox7")
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.TabStop = False
        '
        'dgvOrderNo7
        '
        Me.dgvOrderNo7.AllowUserToAddRows = False
        Me.dgvOrderNo7.AllowUserToDeleteRows = False
        Me.dgvOrderNo7.AllowUserToResizeColumns = False
        Me.dgvOrderNo7.AllowUserToResizeRows = False
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.Blue
        Me.dgvOrderNo7.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle20
        resources.ApplyResources(Me.dgvOrderNo7, "dgvOrderNo7")
        Me.dgvOrderNo7.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.dgvOrderNo7.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.dgvOrderNo7.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvOrderNo7.ColumnHeadersVisible = False
        Me.dgvOrderNo7.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn16, Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn18})
        Me.dgvOrderNo7.Name = "dgvOrderNo7"
        Me.dgvOrderNo7.ReadOnly = True
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Tahoma", 9.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.dgvOrderNo7.RowHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.dgvOrderNo7.RowHeadersVisible = False
        DataGridViewCellStyle23.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvOrderNo7.RowsDefaultCellStyle = DataGridViewCellStyle23
        Me.dgvOrderNo7.RowTemplate.Height = 50
        Me.dgvOrderNo7.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "Ptoducts_Desc"
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn16.DefaultCellStyle = DataGridViewCellStyle31
        resources.ApplyResources(Me.DataGridViewTextBoxColumn16, "DataGridViewTextBoxColumn16")
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        Me.DataGridViewTextBoxColumn16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.DataPropertyName = "IndexRow"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn17, "DataGridViewTextBoxColumn17")
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = True
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.DataPropertyName = "Qty"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn18.DefaultCellStyle = DataGridViewCellStyle32
        resources.ApplyResources(Me.DataGridViewTextBoxColumn18, "DataGridViewTextBoxColumn18")
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.ReadOnly = True
        Me.DataGridViewTextBoxColumn18.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'LblOrderNo7
        '
        resources.ApplyResources(Me.LblOrderNo7, "LblOrderNo7")
        Me.LblOrderNo7.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.LblOrderNo7.Name = "LblOrderNo7"
        '
        'gbxOrderNo6
        '
        Me.gbxOrderNo6.BackColor = System.Drawing.Color.White
        Me.gbxOrderNo6.Controls.Add(Me.lblTimeEnd6)
        Me.gbxOrderNo6.Controls.Add(Me.LblCustName6)
        Me.gbxOrderNo6.Controls.Add(Me.lblTimer6)
        Me.gbxOrderNo6.Controls.Add(Me.PictureBox6)
        Me.gbxOrderNo6.Controls.Add(Me.dgvOrderNo6)
        Me.gbxOrderNo6.Controls.Add(Me.LblOrderNo6)
        resources.ApplyResources(Me.gbxOrderNo6, "gbxOrderNo6")
        Me.gbxOrderNo6.Name = "gbxOrderNo6"
        Me.gbxOrderNo6.TabStop = False
        Me.gbxOrderNo6.Tag = "7"
        '
        'lblTimeEnd6
        '
        resources.ApplyResources(Me.lblTimeEnd6, "lblTimeEnd6")
        Me.lblTimeEnd6.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblTimeEnd6.Name = "lblTimeEnd6"
        '
        'LblCustName6
        '
        resources.ApplyResources(Me.LblCustName6, "LblCustName6")
        Me.LblCustName6.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.LblCustName6.Name = "LblCustName6"
        '
        'lblTimer6
        '
        resources.ApplyResources(Me.lblTimer6, "lblTimer6")
        Me.lblTimer6.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblTimer6.Name = "lblTimer6"
        '
        'PictureBox6
        '
        resources.ApplyResources(Me.PictureBox6, "PictureBox6")
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.TabStop = False
        '
        'dgvOrderNo6
        '
        Me.dgvOrderNo6.AllowUserToAddRows = False
        Me.dgvOrderNo6.AllowUserToDeleteRows = False
        Me.dgvOrderNo6.AllowUserToResizeColumns = False
        Me.dgvOrderNo6.AllowUserToResizeRows = False
        DataGridViewCellStyle33.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle33.ForeColor = System.Drawing.Color.Blue
        Me.dgvOrderNo6.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle33
        resources.ApplyResources(Me.dgvOrderNo6, "dgvOrderNo6")
        Me.dgvOrderNo6.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle34.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle34.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle34.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.dgvOrderNo6.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle34
        Me.dgvOrderNo6.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvOrderNo6.ColumnHeadersVisible = False
        Me.dgvOrderNo6.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15})
        Me.dgvOrderNo6.Name = "dgvOrderNo6"
        Me.dgvOrderNo6.ReadOnly = True
        DataGridViewCellStyle35.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle35.Font = New System.Drawing.Font("Tahoma", 9.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle35.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle35.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle35.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.dgvOrderNo6.RowHeadersDefaultCellStyle = DataGridViewCellStyle35
        Me.dgvOrderNo6.RowHeadersVisible = False
        DataGridViewCellStyle36.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle36.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle36.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvOrderNo6.RowsDefaultCellStyle = DataGridViewCellStyle36
        Me.dgvOrderNo6.RowTemplate.Height = 50
        Me.dgvOrderNo6.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "Ptoducts_Desc"
        DataGridViewCellStyle37.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle37
        resources.ApplyResources(Me.DataGridViewTextBoxColumn13, "DataGridViewTextBoxColumn13")
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "IndexRow"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn14, "DataGridViewTextBoxColumn14")
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "Qty"
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle38.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn15.DefaultCellStyle = DataGridViewCellStyle38
        resources.ApplyResources(Me.DataGridViewTextBoxColumn15, "DataGridViewTextBoxColumn15")
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        Me.DataGridViewTextBoxColumn15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'LblOrderNo6
        '
        resources.ApplyResources(Me.LblOrderNo6, "LblOrderNo6")
        Me.LblOrderNo6.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.LblOrderNo6.Name = "LblOrderNo6"
        '
        'gbxOrderNo5
        '
        Me.gbxOrderNo5.BackColor = System.Drawing.Color.White
        Me.gbxOrderNo5.Controls.Add(Me.LblCustName5)
        Me.gbxOrderNo5.Controls.Add(Me.lblTimeEnd5)
        Me.gbxOrderNo5.Controls.Add(Me.lblTimer5)
        Me.gbxOrderNo5.Controls.Add(Me.PictureBox5)
        Me.gbxOrderNo5.Controls.Add(Me.dgvOrderNo5)
        Me.gbxOrderNo5.Controls.Add(Me.LblOrderNo5)
        resources.ApplyResources(Me.gbxOrderNo5, "gbxOrderNo5")
        Me.gbxOrderNo5.Name = "gbxOrderNo5"
        Me.gbxOrderNo5.TabStop = False
        Me.gbxOrderNo5.Tag = "6"
        '
        'LblCustName5
        '
        resources.ApplyResources(Me.LblCustName5, "LblCustName5")
        Me.LblCustName5.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.LblCustName5.Name = "LblCustName5"
        '
        'lblTimeEnd5
        '
        resources.ApplyResources(Me.lblTimeEnd5, "lblTimeEnd5")
        Me.lblTimeEnd5.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblTimeEnd5.Name = "lblTimeEnd5"
        '
        'lblTimer5
        '
        resources.ApplyResources(Me.lblTimer5, "lblTimer5")
        Me.lblTimer5.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblTimer5.Name = "lblTimer5"
        '
        'PictureBox5
        '
        resources.ApplyResources(Me.PictureBox5, "PictureBox5")
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.TabStop = False
        '
        'dgvOrderNo5
        '
        Me.dgvOrderNo5.AllowUserToAddRows = False
        Me.dgvOrderNo5.AllowUserToDeleteRows = False
        Me.dgvOrderNo5.AllowUserToResizeColumns = False
        Me.dgvOrderNo5.AllowUserToResizeRows = False
        DataGridViewCellStyle39.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle39.ForeColor = System.Drawing.Color.Blue
        Me.dgvOrderNo5.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle39
        resources.ApplyResources(Me.dgvOrderNo5, "dgvOrderNo5")
        Me.dgvOrderNo5.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle40.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle40.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle40.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle40.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle40.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.dgvOrderNo5.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle40
        Me.dgvOrderNo5.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvOrderNo5.ColumnHeadersVisible = False
        Me.dgvOrderNo5.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12})
        Me.dgvOrderNo5.Name = "dgvOrderNo5"
        Me.dgvOrderNo5.ReadOnly = True
        DataGridViewCellStyle41.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle41.Font = New System.Drawing.Font("Tahoma", 9.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle41.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle41.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle41.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.dgvOrderNo5.RowHeadersDefaultCellStyle = DataGridViewCellStyle41
        Me.dgvOrderNo5.RowHeadersVisible = False
        DataGridViewCellStyle42.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle42.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle42.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvOrderNo5.RowsDefaultCellStyle = DataGridViewCellStyle42
        Me.dgvOrderNo5.RowTemplate.Height = 50
        Me.dgvOrderNo5.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "Ptoducts_Desc"
        DataGridViewCellStyle43.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle43
        resources.ApplyResources(Me.DataGridViewTextBoxColumn10, "DataGridViewTextBoxColumn10")
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "IndexRow"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn11, "DataGridViewTextBoxColumn11")
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "Qty"
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle44.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle44
        resources.ApplyResources(Me.DataGridViewTextBoxColumn12, "DataGridViewTextBoxColumn12")
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'LblOrderNo5
        '
        resources.ApplyResources(Me.LblOrderNo5, "LblOrderNo5")
        Me.LblOrderNo5.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.LblOrderNo5.Name = "LblOrderNo5"
        '
        'gbxOrderNo4
        '
        Me.gbxOrderNo4.BackColor = System.Drawing.Color.White
        Me.gbxOrderNo4.Controls.Add(Me.LblCustName4)
        Me.gbxOrderNo4.Controls.Add(Me.lblTimeEnd4)
        Me.gbxOrderNo4.Controls.Add(Me.lblTimer4)
        Me.gbxOrderNo4.Controls.Add(Me.PictureBox4)
        Me.gbxOrderNo4.Controls.Add(Me.dgvOrderNo4)
        Me.gbxOrderNo4.Controls.Add(Me.LblOrderNo4)
        resources.ApplyResources(Me.gbxOrderNo4, "gbxOrderNo4")
        Me.gbxOrderNo4.Name = "gbxOrderNo4"
        Me.gbxOrderNo4.TabStop = False
        Me.gbxOrderNo4.Tag = "5"
        '
        'LblCustName4
        '
        resources.ApplyResources(Me.LblCustName4, "LblCustName4")
        Me.LblCustName4.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.LblCustName4.Name = "LblCustName4"
        '
        'lblTimeEnd4
        '
        resources.ApplyResources(Me.lblTimeEnd4, "lblTimeEnd4")
        Me.lblTimeEnd4.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblTimeEnd4.Name = "lblTimeEnd4"
        '
        'lblTimer4
        '
        resources.ApplyResources(Me.lblTimer4, "lblTimer4")
        Me.lblTimer4.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblTimer4.Name = "lblTimer4"
        '
        'PictureBox4
        '
        resources.ApplyResources(Me.PictureBox4, "PictureBox4")
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.TabStop = False
        '
        'dgvOrderNo4
        '
        Me.dgvOrderNo4.AllowUserToAddRows = False
        Me.dgvOrderNo4.AllowUserToDeleteRows = False
        Me.dgvOrderNo4.AllowUserToResizeColumns = False
        Me.dgvOrderNo4.AllowUserToResizeRows = False
        DataGridViewCellStyle45.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle45.ForeColor = System.Drawing.Color.Blue
        Me.dgvOrderNo4.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle45
        resources.ApplyResources(Me.dgvOrderNo4, "dgvOrderNo4")
        Me.dgvOrderNo4.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle46.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle46.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle46.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle46.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle46.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.dgvOrderNo4.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle46
        Me.dgvOrderNo4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvOrderNo4.ColumnHeadersVisible = False
        Me.dgvOrderNo4.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9})
        Me.dgvOrderNo4.Name = "dgvOrderNo4"
        Me.dgvOrderNo4.ReadOnly = True
        DataGridViewCellStyle47.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle47.Font = New System.Drawing.Font("Tahoma", 9.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle47.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle47.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle47.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.dgvOrderNo4.RowHeadersDefaultCellStyle = DataGridViewCellStyle47
        Me.dgvOrderNo4.RowHeadersVisible = False
        DataGridViewCellStyle48.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle48.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle48.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvOrderNo4.RowsDefaultCellStyle = DataGridViewCellStyle48
        Me.dgvOrderNo4.RowTemplate.Height = 50
        Me.dgvOrderNo4.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "Ptoducts_Desc"
        DataGridViewCellStyle49.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle49
        resources.ApplyResources(Me.DataGridViewTextBoxColumn7, "DataGridViewTextBoxColumn7")
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "IndexRow"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn8, "DataGridViewTextBoxColumn8")
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "Qty"
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle50.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle50
        resources.ApplyResources(Me.DataGridViewTextBoxColumn9, "DataGridViewTextBoxColumn9")
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'LblOrderNo4
        '
        resources.ApplyResources(Me.LblOrderNo4, "LblOrderNo4")
        Me.LblOrderNo4.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.LblOrderNo4.Name = "LblOrderNo4"
        '
        'gbxOrderNo3
        '
        Me.gbxOrderNo3.BackColor = System.Drawing.Color.White
        Me.gbxOrderNo3.Controls.Add(Me.LblCustName3)
        Me.gbxOrderNo3.Controls.Add(Me.lblTimeEnd3)
        Me.gbxOrderNo3.Controls.Add(Me.lblTimer3)
        Me.gbxOrderNo3.Controls.Add(Me.PictureBox3)
        Me.gbxOrderNo3.Controls.Add(Me.dgvOrderNo3)
        Me.gbxOrderNo3.Controls.Add(Me.LblOrderNo3)
        resources.ApplyResources(Me.gbxOrderNo3, "gbxOrderNo3")
        Me.gbxOrderNo3.Name = "gbxOrderNo3"
        Me.gbxOrderNo3.TabStop = False
        Me.gbxOrderNo3.Tag = "4"
        '
        'LblCustName3
        '
        resources.ApplyResources(Me.LblCustName3, "LblCustName3")
        Me.LblCustName3.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.LblCustName3.Name = "LblCustName3"
        '
        'lblTimeEnd3
        '
        resources.ApplyResources(Me.lblTimeEnd3, "lblTimeEnd3")
        Me.lblTimeEnd3.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblTimeEnd3.Name = "lblTimeEnd3"
        '
        'lblTimer3
        '
        resources.ApplyResources(Me.lblTimer3, "lblTimer3")
        Me.lblTimer3.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblTimer3.Name = "lblTimer3"
        '
        'PictureBox3
        '
        resources.ApplyResources(Me.PictureBox3, "PictureBox3")
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.TabStop = False
        '
        'dgvOrderNo3
        '
        Me.dgvOrderNo3.AllowUserToAddRows = False
        Me.dgvOrderNo3.AllowUserToDeleteRows = False
        Me.dgvOrderNo3.AllowUserToResizeColumns = False
        Me.dgvOrderNo3.AllowUserToResizeRows = False
        DataGridViewCellStyle51.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle51.ForeColor = System.Drawing.Color.Blue
        Me.dgvOrderNo3.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle51
        resources.ApplyResources(Me.dgvOrderNo3, "dgvOrderNo3")
        Me.dgvOrderNo3.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle52.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle52.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle52.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle52.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle52.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.dgvOrderNo3.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle52
        Me.dgvOrderNo3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvOrderNo3.ColumnHeadersVisible = False
        Me.dgvOrderNo3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6})
        Me.dgvOrderNo3.Name = "dgvOrderNo3"
        Me.dgvOrderNo3.ReadOnly = True
        DataGridViewCellStyle53.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle53.Font = New System.Drawing.Font("Tahoma", 9.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle53.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle53.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle53.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.dgvOrderNo3.RowHeadersDefaultCellStyle = DataGridViewCellStyle53
        Me.dgvOrderNo3.RowHeadersVisible = False
        DataGridViewCellStyle54.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle54.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle54.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvOrderNo3.RowsDefaultCellStyle = DataGridViewCellStyle54
        Me.dgvOrderNo3.RowTemplate.Height = 50
        Me.dgvOrderNo3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Ptoducts_Desc"
        DataGridViewCellStyle55.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle55
        resources.ApplyResources(Me.DataGridViewTextBoxColumn4, "DataGridViewTextBoxColumn4")
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "IndexRow"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn5, "DataGridViewTextBoxColumn5")
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "Qty"
        DataGridViewCellStyle56.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle56.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle56
        resources.ApplyResources(Me.DataGridViewTextBoxColumn6, "DataGridViewTextBoxColumn6")
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'LblOrderNo3
        '
        resources.ApplyResources(Me.LblOrderNo3, "LblOrderNo3")
        Me.LblOrderNo3.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.LblOrderNo3.Name = "LblOrderNo3"
        '
        'gbxOrderNo2
        '
        Me.gbxOrderNo2.BackColor = System.Drawing.Color.White
        Me.gbxOrderNo2.Controls.Add(Me.LblCustName2)
        Me.gbxOrderNo2.Controls.Add(Me.lblTimeEnd2)
        Me.gbxOrderNo2.Controls.Add(Me.lblTimer2)
        Me.gbxOrderNo2.Controls.Add(Me.PictureBox2)
        Me.gbxOrderNo2.Controls.Add(Me.dgvOrderNo2)
        Me.gbxOrderNo2.Controls.Add(Me.LblOrderNo2)
        resources.ApplyResources(Me.gbxOrderNo2, "gbxOrderNo2")
        Me.gbxOrderNo2.Name = "gbxOrderNo2"
        Me.gbxOrderNo2.TabStop = False
        Me.gbxOrderNo2.Tag = "3"
        '
        'LblCustName2
        '
        resources.ApplyResources(Me.LblCustName2, "LblCustName2")
        Me.LblCustName2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.LblCustName2.Name = "LblCustName2"
        '
        'lblTimeEnd2
        '
        resources.ApplyResources(Me.lblTimeEnd2, "lblTimeEnd2")
        Me.lblTimeEnd2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblTimeEnd2.Name = "lblTimeEnd2"
        '
        'lblTimer2
        '
        resources.ApplyResources(Me.lblTimer2, "lblTimer2")
        Me.lblTimer2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblTimer2.Name = "lblTimer2"
        '
        'PictureBox2
        '
        resources.ApplyResources(Me.PictureBox2, "PictureBox2")
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.TabStop = False
        '
        'dgvOrderNo2
        '
        Me.dgvOrderNo2.AllowUserToAddRows = False
        Me.dgvOrderNo2.AllowUserToDeleteRows = False
        Me.dgvOrderNo2.AllowUserToResizeColumns = False
        Me.dgvOrderNo2.AllowUserToResizeRows = False
        DataGridViewCellStyle57.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle57.ForeColor = System.Drawing.Color.Blue
        Me.dgvOrderNo2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle57
        resources.ApplyResources(Me.dgvOrderNo2, "dgvOrderNo2")
        Me.dgvOrderNo2.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle58.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle58.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle58.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle58.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle58.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.dgvOrderNo2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle58
        Me.dgvOrderNo2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvOrderNo2.ColumnHeadersVisible = False
        Me.dgvOrderNo2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3})
        Me.dgvOrderNo2.Name = "dgvOrderNo2"
        Me.dgvOrderNo2.ReadOnly = True
        DataGridViewCellStyle59.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle59.Font = New System.Drawing.Font("Tahoma", 9.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle59.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle59.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle59.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.dgvOrderNo2.RowHeadersDefaultCellStyle = DataGridViewCellStyle59
        Me.dgvOrderNo2.RowHeadersVisible = False
        DataGridViewCellStyle60.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle60.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle60.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvOrderNo2.RowsDefaultCellStyle = DataGridViewCellStyle60
        Me.dgvOrderNo2.RowTemplate.Height = 50
        Me.dgvOrderNo2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Ptoducts_Desc"
        DataGridViewCellStyle61.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle61
        resources.ApplyResources(Me.DataGridViewTextBoxColumn1, "DataGridViewTextBoxColumn1")
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "IndexRow"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn2, "DataGridViewTextBoxColumn2")
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Qty"
        DataGridViewCellStyle62.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle62.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle62
        resources.ApplyResources(Me.DataGridViewTextBoxColumn3, "DataGridViewTextBoxColumn3")
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'LblOrderNo2
        '
        resources.ApplyResources(Me.LblOrderNo2, "LblOrderNo2")
        Me.LblOrderNo2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.LblOrderNo2.Name = "LblOrderNo2"
        '
        'gbxOrderNo1
        '
        Me.gbxOrderNo1.BackColor = System.Drawing.Color.Yellow
        Me.gbxOrderNo1.Controls.Add(Me.LblCustName1)
        Me.gbxOrderNo1.Controls.Add(Me.lblTimeEnd1)
        Me.gbxOrderNo1.Controls.Add(Me.lblTimer1)
        Me.gbxOrderNo1.Controls.Add(Me.PictureBox1)
        Me.gbxOrderNo1.Controls.Add(Me.dgvOrderNo1)
        Me.gbxOrderNo1.Controls.Add(Me.LblOrderNo1)
        resources.ApplyResources(Me.gbxOrderNo1, "gbxOrderNo1")
        Me.gbxOrderNo1.Name = "gbxOrderNo1"
        Me.gbxOrderNo1.TabStop = False
        Me.gbxOrderNo1.Tag = "2"
        '
        'LblCustName1
        '
        resources.ApplyResources(Me.LblCustName1, "LblCustName1")
        Me.LblCustName1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.LblCustName1.Name = "LblCustName1"
        '
        'lblTimeEnd1
        '
        resources.ApplyResources(Me.lblTimeEnd1, "lblTimeEnd1")
        Me.lblTimeEnd1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblTimeEnd1.Name = "lblTimeEnd1"
        '
        'lblTimer1
        '
        resources.ApplyResources(Me.lblTimer1, "lblTimer1")
        Me.lblTimer1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblTimer1.Name = "lblTimer1"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.TW
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'dgvOrderNo1
        '
        Me.dgvOrderNo1.AllowUserToAddRows = False
        Me.dgvOrderNo1.AllowUserToDeleteRows = False
        Me.dgvOrderNo1.AllowUserToResizeColumns = False
        Me.dgvOrderNo1.AllowUserToResizeRows = False
        DataGridViewCellStyle63.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle63.ForeColor = System.Drawing.Color.Blue
        Me.dgvOrderNo1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle63
        resources.ApplyResources(Me.dgvOrderNo1, "dgvOrderNo1")
        Me.dgvOrderNo1.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle64.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle64.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle64.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle64.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle64.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.dgvOrderNo1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle64
        Me.dgvOrderNo1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvOrderNo1.ColumnHeadersVisible = False
        Me.dgvOrderNo1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ItemDesc, Me.RowIndex, Me.ItemQty})
        Me.dgvOrderNo1.Name = "dgvOrderNo1"
        Me.dgvOrderNo1.ReadOnly = True
        DataGridViewCellStyle65.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle65.Font = New System.Drawing.Font("Tahoma", 9.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle65.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle65.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle65.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.dgvOrderNo1.RowHeadersDefaultCellStyle = DataGridViewCellStyle65
        Me.dgvOrderNo1.RowHeadersVisible = False
        DataGridViewCellStyle66.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle66.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle66.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvOrderNo1.RowsDefaultCellStyle = DataGridViewCellStyle66
        Me.dgvOrderNo1.RowTemplate.Height = 50
        Me.dgvOrderNo1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'ItemDesc
        '
        Me.ItemDesc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ItemDesc.DataPropertyName = "Ptoducts_Desc"
        DataGridViewCellStyle67.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemDesc.DefaultCellStyle = DataGridViewCellStyle67
        resources.ApplyResources(Me.ItemDesc, "ItemDesc")
        Me.ItemDesc.Name = "ItemDesc"
        Me.ItemDesc.ReadOnly = True
        Me.ItemDesc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'RowIndex
        '
        Me.RowIndex.DataPropertyName = "IndexRow"
        resources.ApplyResources(Me.RowIndex, "RowIndex")
        Me.RowIndex.Name = "RowIndex"
        Me.RowIndex.ReadOnly = True
        '
        'ItemQty
        '
        Me.ItemQty.DataPropertyName = "Qty"
        DataGridViewCellStyle68.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle68.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemQty.DefaultCellStyle = DataGridViewCellStyle68
        resources.ApplyResources(Me.ItemQty, "ItemQty")
        Me.ItemQty.Name = "ItemQty"
        Me.ItemQty.ReadOnly = True
        Me.ItemQty.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'LblOrderNo1
        '
        resources.ApplyResources(Me.LblOrderNo1, "LblOrderNo1")
        Me.LblOrderNo1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.LblOrderNo1.Name = "LblOrderNo1"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Timer2
        '
        Me.Timer2.Interval = 10000
        '
        'frm_OrderSecreen
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "frm_OrderSecreen"
        Me.TransparencyKey = System.Drawing.SystemColors.Control
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.gbxOrderNo8.ResumeLayout(False)
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvOrderNo8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxOrderNo7.ResumeLayout(False)
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvOrderNo7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxOrderNo6.ResumeLayout(False)
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvOrderNo6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxOrderNo5.ResumeLayout(False)
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvOrderNo5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxOrderNo4.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvOrderNo4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxOrderNo3.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvOrderNo3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxOrderNo2.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvOrderNo2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxOrderNo1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvOrderNo1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
