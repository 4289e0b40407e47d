<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_AddCustService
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_AddCustService))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.btn_StripNew = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripUpdate = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_Keyboard1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripExit = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtDuration = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.DtpMaintEndDate = New System.Windows.Forms.DateTimePicker()
        Me.DtpMaintStartDate = New System.Windows.Forms.DateTimePicker()
        Me.lbl_MaitanceEndDate = New System.Windows.Forms.Label()
        Me.lbl_MaitanceStartDate = New System.Windows.Forms.Label()
        Me.TxtAnnulMaintence = New System.Windows.Forms.TextBox()
        Me.lbl_AnnulMaintence = New System.Windows.Forms.Label()
        Me.lbl_maitainaceCost = New System.Windows.Forms.Label()
        Me.txtMaintanceCost = New System.Windows.Forms.TextBox()
        Me.lbl_Duration = New System.Windows.Forms.Label()
        Me.lblDuration = New System.Windows.Forms.Label()
        Me.lblEndServ = New System.Windows.Forms.Label()
        Me.lblStart = New System.Windows.Forms.Label()
        Me.chk_WithMaintance = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rb_open = New System.Windows.Forms.RadioButton()
        Me.rb_transfer = New System.Windows.Forms.RadioButton()
        Me.rb_done = New System.Windows.Forms.RadioButton()
        Me.btn_EndServ = New System.Windows.Forms.Button()
        Me.btn_startServ = New System.Windows.Forms.Button()
        Me.gv_CustomerService = New System.Windows.Forms.DataGridView()
        Me.col_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_AnnulMaintence = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_MaintStartDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_MaitanceEndDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Outlet_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_branch_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_ServDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Notes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_WithMaintance = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.col_Duration = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_MaintanaceState = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_MaintanceCost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_maintID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DtpServiceDate = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblBranchId = New System.Windows.Forms.Label()
        Me.lblOutLetId = New System.Windows.Forms.Label()
        Me.lbl_TotalMaintainnace = New System.Windows.Forms.Label()
        Me.lblTotalTime = New System.Windows.Forms.Label()
        Me.btn_ExportExcel = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.dtp_ReportTo = New System.Windows.Forms.DateTimePicker()
        Me.dtp_ReportFrom = New System.Windows.Forms.DateTimePicker()
        Me.lbl_ReportTo = New System.Windows.Forms.Label()
        Me.lbl_reportFrom = New System.Windows.Forms.Label()
        Me.btn_ExcelReport = New System.Windows.Forms.Button()
        Me.lblTotalHours = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ToolStrip2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.gv_CustomerService, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip2
        '
        Me.ToolStrip2.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_StripNew, Me.ToolStripSeparator9, Me.btn_StripUpdate, Me.ToolStripSeparator10, Me.btn_StripDelete, Me.ToolStripSeparator11, Me.btn_StripSave, Me.ToolStripSeparator14, Me.btn_StripRefresh, Me.ToolStripSeparator16, Me.btn_Keyboard1, Me.ToolStripSeparator1, Me.btn_StripExit})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ToolStrip2.Size = New System.Drawing.Size(1018, 55)
        Me.ToolStrip2.TabIndex = 101010102
        Me.ToolStrip2.TabStop = True
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'btn_StripNew
        '
        Me.btn_StripNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripNew.Image = CType(resources.GetObject("btn_StripNew.Image"), System.Drawing.Image)
        Me.btn_StripNew.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btn_StripNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_StripNew.Name = "btn_StripNew"
        Me.btn_StripNew.Size = New System.Drawing.Size(52, 52)
        Me.btn_StripNew.Tag = My.Resources.ArResources.PrintByCat
        Me.btn_StripNew.Text = "جديد"
        Me.btn_StripNew.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 55)
        '
        'btn_StripUpdate
        '
        Me.btn_StripUpdate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripUpdate.Enabled = False
        Me.btn_StripUpdate.Image = CType(resources.GetObject("btn_StripUpdate.Image"), System.Drawing.Image)
        Me.btn_StripUpdate.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btn_StripUpdate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_StripUpdate.Name = "btn_StripUpdate"
        Me.btn_StripUpdate.Size = New System.Drawing.Size(52, 52)
        Me.btn_StripUpdate.Tag = My.Resources.ArResources.PrintByCat
        Me.btn_StripUpdate.Text = "تعديل"
        Me.btn_StripUpdate.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 55)
        '
        'btn_StripDelete
        '
        Me.btn_StripDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripDelete.Enabled = False
        Me.btn_StripDelete.Image = CType(resources.GetObject("btn_StripDelete.Image"), System.Drawing.Image)
        Me.btn_StripDelete.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btn_StripDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_StripDelete.Name = "btn_StripDelete"
        Me.btn_StripDelete.Size = New System.Drawing.Size(52, 52)
        Me.btn_StripDelete.Tag = My.Resources.ArResources.PrintByCat
        Me.btn_StripDelete.Text = "حذف"
        Me.btn_StripDelete.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 55)
        '
        'btn_StripSave
        '
        Me.btn_StripSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripSave.Enabled = False
        Me.btn_StripSave.Image = CType(resources.GetObject("btn_StripSave.Image"), System.Drawing.Image)
        Me.btn_StripSave.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btn_StripSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_StripSave.Name = "btn_StripSave"
        Me.btn_StripSave.Size = New System.Drawing.Size(52, 52)
        Me.btn_StripSave.Tag = My.Resources.ArResources.PrintByCat
        Me.btn_StripSave.Text = "حفظ"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 55)
        '
        'btn_StripRefresh
        '
        Me.btn_StripRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripRefresh.Image = CType(resources.GetObject("btn_StripRefresh.Image"), System.Drawing.Image)
        Me.btn_StripRefresh.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btn_StripRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_StripRefresh.Name = "btn_StripRefresh"
        Me.btn_StripRefresh.Size = New System.Drawing.Size(52, 52)
        Me.btn_StripRefresh.Tag = My.Resources.ArResources.PrintByCat
        Me.btn_StripRefresh.Text = "تراجع"
        Me.btn_StripRefresh.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(6, 55)
        '
        'btn_Keyboard1
        '
        Me.btn_Keyboard1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_Keyboard1.Image = CType(resources.GetObject("btn_Keyboard1.Image"), System.Drawing.Image)
        Me.btn_Keyboard1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btn_Keyboard1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_Keyboard1.Name = "btn_Keyboard1"
        Me.btn_Keyboard1.Size = New System.Drawing.Size(56, 52)
        Me.btn_Keyboard1.Text = "لوحة المفاتيح"
        Me.btn_Keyboard1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_Keyboard1.ToolTipText = "لوحة المفاتيح"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 55)
        '
        'btn_StripExit
        '
        Me.btn_StripExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripExit.Image = CType(resources.GetObject("btn_StripExit.Image"), System.Drawing.Image)
        Me.btn_StripExit.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btn_StripExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_StripExit.Name = "btn_StripExit"
        Me.btn_StripExit.Size = New System.Drawing.Size(52, 52)
        Me.btn_StripExit.Tag = My.Resources.ArResources.PrintByCat
        Me.btn_StripExit.Text = "خروج"
        Me.btn_StripExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtDuration)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.lbl_maitainaceCost)
        Me.GroupBox1.Controls.Add(Me.txtMaintanceCost)
        Me.GroupBox1.Controls.Add(Me.lbl_Duration)
        Me.GroupBox1.Controls.Add(Me.lblDuration)
        Me.GroupBox1.Controls.Add(Me.lblEndServ)
        Me.GroupBox1.Controls.Add(Me.lblStart)
        Me.GroupBox1.Controls.Add(Me.chk_WithMaintance)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.btn_EndServ)
        Me.GroupBox1.Controls.Add(Me.btn_startServ)
        Me.GroupBox1.Controls.Add(Me.gv_CustomerService)
        Me.GroupBox1.Controls.Add(Me.DtpServiceDate)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtNotes)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.lblBranchId)
        Me.GroupBox1.Controls.Add(Me.lblOutLetId)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 51)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1003, 595)
        Me.GroupBox1.TabIndex = 101010103
        Me.GroupBox1.TabStop = False
        '
        'txtDuration
        '
        Me.txtDuration.Location = New System.Drawing.Point(380, 93)
        Me.txtDuration.Name = "txtDuration"
        Me.txtDuration.Size = New System.Drawing.Size(70, 20)
        Me.txtDuration.TabIndex = 20
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.DtpMaintEndDate)
        Me.GroupBox3.Controls.Add(Me.DtpMaintStartDate)
        Me.GroupBox3.Controls.Add(Me.lbl_MaitanceEndDate)
        Me.GroupBox3.Controls.Add(Me.lbl_MaitanceStartDate)
        Me.GroupBox3.Controls.Add(Me.TxtAnnulMaintence)
        Me.GroupBox3.Controls.Add(Me.lbl_AnnulMaintence)
        Me.GroupBox3.Location = New System.Drawing.Point(79, 15)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox3.Size = New System.Drawing.Size(295, 157)
        Me.GroupBox3.TabIndex = 19
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "قسط صيانة سنوي"
        '
        'DtpMaintEndDate
        '
        Me.DtpMaintEndDate.Enabled = False
        Me.DtpMaintEndDate.Location = New System.Drawing.Point(19, 112)
        Me.DtpMaintEndDate.Name = "DtpMaintEndDate"
        Me.DtpMaintEndDate.Size = New System.Drawing.Size(109, 20)
        Me.DtpMaintEndDate.TabIndex = 10559
        '
        'DtpMaintStartDate
        '
        Me.DtpMaintStartDate.Enabled = False
        Me.DtpMaintStartDate.Location = New System.Drawing.Point(19, 77)
        Me.DtpMaintStartDate.Name = "DtpMaintStartDate"
        Me.DtpMaintStartDate.Size = New System.Drawing.Size(109, 20)
        Me.DtpMaintStartDate.TabIndex = 10558
        '
        'lbl_MaitanceEndDate
        '
        Me.lbl_MaitanceEndDate.AutoSize = True
        Me.lbl_MaitanceEndDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_MaitanceEndDate.Location = New System.Drawing.Point(141, 112)
        Me.lbl_MaitanceEndDate.Name = "lbl_MaitanceEndDate"
        Me.lbl_MaitanceEndDate.Size = New System.Drawing.Size(119, 16)
        Me.lbl_MaitanceEndDate.TabIndex = 10561
        Me.lbl_MaitanceEndDate.Text = "تاريخ نهاية الصيانة"
        '
        'lbl_MaitanceStartDate
        '
        Me.lbl_MaitanceStartDate.AutoSize = True
        Me.lbl_MaitanceStartDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_MaitanceStartDate.Location = New System.Drawing.Point(141, 77)
        Me.lbl_MaitanceStartDate.Name = "lbl_MaitanceStartDate"
        Me.lbl_MaitanceStartDate.Size = New System.Drawing.Size(116, 16)
        Me.lbl_MaitanceStartDate.TabIndex = 10560
        Me.lbl_MaitanceStartDate.Text = "تاريخ بداية الصيانة"
        '
        'TxtAnnulMaintence
        '
        Me.TxtAnnulMaintence.Enabled = False
        Me.TxtAnnulMaintence.Location = New System.Drawing.Point(22, 35)
        Me.TxtAnnulMaintence.Name = "TxtAnnulMaintence"
        Me.TxtAnnulMaintence.Size = New System.Drawing.Size(100, 20)
        Me.TxtAnnulMaintence.TabIndex = 10556
        Me.TxtAnnulMaintence.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_AnnulMaintence
        '
        Me.lbl_AnnulMaintence.AutoSize = True
        Me.lbl_AnnulMaintence.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_AnnulMaintence.Location = New System.Drawing.Point(143, 36)
        Me.lbl_AnnulMaintence.Name = "lbl_AnnulMaintence"
        Me.lbl_AnnulMaintence.Size = New System.Drawing.Size(123, 16)
        Me.lbl_AnnulMaintence.TabIndex = 10557
        Me.lbl_AnnulMaintence.Text = "مبلغ الصيانة السنويه"
        '
        'lbl_maitainaceCost
        '
        Me.lbl_maitainaceCost.AutoSize = True
        Me.lbl_maitainaceCost.Location = New System.Drawing.Point(816, 94)
        Me.lbl_maitainaceCost.Name = "lbl_maitainaceCost"
        Me.lbl_maitainaceCost.Size = New System.Drawing.Size(61, 13)
        Me.lbl_maitainaceCost.TabIndex = 18
        Me.lbl_maitainaceCost.Text = "مبلغ الصيانه"
        '
        'txtMaintanceCost
        '
        Me.txtMaintanceCost.Enabled = False
        Me.txtMaintanceCost.Location = New System.Drawing.Point(704, 94)
        Me.txtMaintanceCost.Name = "txtMaintanceCost"
        Me.txtMaintanceCost.Size = New System.Drawing.Size(100, 20)
        Me.txtMaintanceCost.TabIndex = 17
        Me.txtMaintanceCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_Duration
        '
        Me.lbl_Duration.AutoSize = True
        Me.lbl_Duration.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Duration.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lbl_Duration.Location = New System.Drawing.Point(511, 89)
        Me.lbl_Duration.Name = "lbl_Duration"
        Me.lbl_Duration.Size = New System.Drawing.Size(121, 24)
        Me.lbl_Duration.TabIndex = 16
        Me.lbl_Duration.Text = "الوقت المستغرق"
        '
        'lblDuration
        '
        Me.lblDuration.AutoSize = True
        Me.lblDuration.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDuration.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblDuration.Location = New System.Drawing.Point(456, 89)
        Me.lblDuration.Name = "lblDuration"
        Me.lblDuration.Size = New System.Drawing.Size(60, 24)
        Me.lblDuration.TabIndex = 15
        Me.lblDuration.Text = "00:00"
        '
        'lblEndServ
        '
        Me.lblEndServ.AutoSize = True
        Me.lblEndServ.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEndServ.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblEndServ.Location = New System.Drawing.Point(454, 24)
        Me.lblEndServ.Name = "lblEndServ"
        Me.lblEndServ.Size = New System.Drawing.Size(54, 20)
        Me.lblEndServ.TabIndex = 14
        Me.lblEndServ.Text = "00:00"
        '
        'lblStart
        '
        Me.lblStart.AutoSize = True
        Me.lblStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStart.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblStart.Location = New System.Drawing.Point(611, 24)
        Me.lblStart.Name = "lblStart"
        Me.lblStart.Size = New System.Drawing.Size(44, 16)
        Me.lblStart.TabIndex = 13
        Me.lblStart.Text = "00:00"
        '
        'chk_WithMaintance
        '
        Me.chk_WithMaintance.AutoSize = True
        Me.chk_WithMaintance.Location = New System.Drawing.Point(900, 94)
        Me.chk_WithMaintance.Name = "chk_WithMaintance"
        Me.chk_WithMaintance.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chk_WithMaintance.Size = New System.Drawing.Size(86, 17)
        Me.chk_WithMaintance.TabIndex = 12
        Me.chk_WithMaintance.Text = "شامل الصيانة"
        Me.chk_WithMaintance.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rb_open)
        Me.GroupBox2.Controls.Add(Me.rb_transfer)
        Me.GroupBox2.Controls.Add(Me.rb_done)
        Me.GroupBox2.Location = New System.Drawing.Point(502, 176)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(400, 38)
        Me.GroupBox2.TabIndex = 11
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "حالة الصيانة"
        '
        'rb_open
        '
        Me.rb_open.AutoSize = True
        Me.rb_open.Location = New System.Drawing.Point(78, 19)
        Me.rb_open.Name = "rb_open"
        Me.rb_open.Size = New System.Drawing.Size(57, 17)
        Me.rb_open.TabIndex = 2
        Me.rb_open.TabStop = True
        Me.rb_open.Text = "مفتوحة"
        Me.rb_open.UseVisualStyleBackColor = True
        '
        'rb_transfer
        '
        Me.rb_transfer.AutoSize = True
        Me.rb_transfer.Location = New System.Drawing.Point(141, 19)
        Me.rb_transfer.Name = "rb_transfer"
        Me.rb_transfer.Size = New System.Drawing.Size(88, 17)
        Me.rb_transfer.TabIndex = 1
        Me.rb_transfer.TabStop = True
        Me.rb_transfer.Text = "تحويل الصيانة"
        Me.rb_transfer.UseVisualStyleBackColor = True
        '
        'rb_done
        '
        Me.rb_done.AutoSize = True
        Me.rb_done.Location = New System.Drawing.Point(251, 19)
        Me.rb_done.Name = "rb_done"
        Me.rb_done.Size = New System.Drawing.Size(57, 17)
        Me.rb_done.TabIndex = 0
        Me.rb_done.TabStop = True
        Me.rb_done.Text = "تم الحل"
        Me.rb_done.UseVisualStyleBackColor = True
        '
        'btn_EndServ
        '
        Me.btn_EndServ.Enabled = False
        Me.btn_EndServ.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_EndServ.ForeColor = System.Drawing.SystemColors.Highlight
        Me.btn_EndServ.Location = New System.Drawing.Point(421, 43)
        Me.btn_EndServ.Name = "btn_EndServ"
        Me.btn_EndServ.Size = New System.Drawing.Size(119, 36)
        Me.btn_EndServ.TabIndex = 10
        Me.btn_EndServ.Text = "أنتهاء الخدمة"
        Me.btn_EndServ.UseVisualStyleBackColor = True
        '
        'btn_startServ
        '
        Me.btn_startServ.Enabled = False
        Me.btn_startServ.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_startServ.ForeColor = System.Drawing.SystemColors.Highlight
        Me.btn_startServ.Location = New System.Drawing.Point(578, 43)
        Me.btn_startServ.Name = "btn_startServ"
        Me.btn_startServ.Size = New System.Drawing.Size(125, 36)
        Me.btn_startServ.TabIndex = 9
        Me.btn_startServ.Text = "بداية الخدمة"
        Me.btn_startServ.UseVisualStyleBackColor = True
        '
        'gv_CustomerService
        '
        Me.gv_CustomerService.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gv_CustomerService.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.gv_CustomerService.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gv_CustomerService.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_ID, Me.col_AnnulMaintence, Me.col_MaintStartDate, Me.col_MaitanceEndDate, Me.col_Outlet_ID, Me.col_branch_id, Me.col_ServDate, Me.col_Notes, Me.col_WithMaintance, Me.col_Duration, Me.col_MaintanaceState, Me.Col_MaintanceCost, Me.col_maintID})
        Me.gv_CustomerService.Location = New System.Drawing.Point(8, 218)
        Me.gv_CustomerService.Name = "gv_CustomerService"
        Me.gv_CustomerService.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.gv_CustomerService.Size = New System.Drawing.Size(995, 364)
        Me.gv_CustomerService.TabIndex = 8
        '
        'col_ID
        '
        Me.col_ID.DataPropertyName = "ID"
        Me.col_ID.HeaderText = "التسلسل"
        Me.col_ID.Name = "col_ID"
        Me.col_ID.Width = 50
        '
        'col_AnnulMaintence
        '
        Me.col_AnnulMaintence.DataPropertyName = "AnnulMaintence"
        Me.col_AnnulMaintence.HeaderText = "مبلغ الصيانة السنوية"
        Me.col_AnnulMaintence.Name = "col_AnnulMaintence"
        Me.col_AnnulMaintence.Width = 50
        '
        'col_MaintStartDate
        '
        Me.col_MaintStartDate.DataPropertyName = "MaintStartDate"
        Me.col_MaintStartDate.HeaderText = "للفتره من"
        Me.col_MaintStartDate.Name = "col_MaintStartDate"
        Me.col_MaintStartDate.Visible = False
        '
        'col_MaitanceEndDate
        '
        Me.col_MaitanceEndDate.DataPropertyName = "MaitanceEndDate"
        Me.col_MaitanceEndDate.HeaderText = "للفتره الى"
        Me.col_MaitanceEndDate.Name = "col_MaitanceEndDate"
        Me.col_MaitanceEndDate.Visible = False
        '
        'col_Outlet_ID
        '
        Me.col_Outlet_ID.DataPropertyName = "OutLetId"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.col_Outlet_ID.DefaultCellStyle = DataGridViewCellStyle2
        Me.col_Outlet_ID.HeaderText = "اسم المحل"
        Me.col_Outlet_ID.Name = "col_Outlet_ID"
        Me.col_Outlet_ID.Visible = False
        '
        'col_branch_id
        '
        Me.col_branch_id.DataPropertyName = "BranchId"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.col_branch_id.DefaultCellStyle = DataGridViewCellStyle3
        Me.col_branch_id.HeaderText = "رمز الفرع"
        Me.col_branch_id.Name = "col_branch_id"
        Me.col_branch_id.Visible = False
        '
        'col_ServDate
        '
        Me.col_ServDate.DataPropertyName = "ServiceDate"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Format = "d"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.col_ServDate.DefaultCellStyle = DataGridViewCellStyle4
        Me.col_ServDate.HeaderText = "تاريخ الخدمة"
        Me.col_ServDate.Name = "col_ServDate"
        '
        'col_Notes
        '
        Me.col_Notes.DataPropertyName = "Notes"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.col_Notes.DefaultCellStyle = DataGridViewCellStyle5
        Me.col_Notes.HeaderText = "الملاحظات"
        Me.col_Notes.Name = "col_Notes"
        Me.col_Notes.Width = 400
        '
        'col_WithMaintance
        '
        Me.col_WithMaintance.DataPropertyName = "WithMaintance"
        Me.col_WithMaintance.HeaderText = "شامل الصيانة"
        Me.col_WithMaintance.Name = "col_WithMaintance"
        Me.col_WithMaintance.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.col_WithMaintance.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.col_WithMaintance.Width = 50
        '
        'col_Duration
        '
        Me.col_Duration.DataPropertyName = "Duration"
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.col_Duration.DefaultCellStyle = DataGridViewCellStyle6
        Me.col_Duration.HeaderText = "الوقت المستغرق للخدمة بالدقائق "
        Me.col_Duration.Name = "col_Duration"
        Me.col_Duration.Width = 50
        '
        'col_MaintanaceState
        '
        Me.col_MaintanaceState.DataPropertyName = "MaintanaceState"
        Me.col_MaintanaceState.HeaderText = "حالة الصيانة"
        Me.col_MaintanaceState.Name = "col_MaintanaceState"
        Me.col_MaintanaceState.Width = 50
        '
        'Col_MaintanceCost
        '
        Me.Col_MaintanceCost.DataPropertyName = "MaintanceCost"
        Me.Col_MaintanceCost.HeaderText = "تكلفة الصيانة"
        Me.Col_MaintanceCost.Name = "Col_MaintanceCost"
        Me.Col_MaintanceCost.Width = 50
        '
        'col_maintID
        '
        Me.col_maintID.DataPropertyName = "MaintanaceID"
        Me.col_maintID.HeaderText = "MaintanaceID"
        Me.col_maintID.Name = "col_maintID"
        Me.col_maintID.Visible = False
        '
        'DtpServiceDate
        '
        Me.DtpServiceDate.Location = New System.Drawing.Point(747, 43)
        Me.DtpServiceDate.Name = "DtpServiceDate"
        Me.DtpServiceDate.Size = New System.Drawing.Size(109, 20)
        Me.DtpServiceDate.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(880, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 16)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "تاريخ  الخدمة"
        '
        'txtNotes
        '
        Me.txtNotes.Location = New System.Drawing.Point(380, 127)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtNotes.Size = New System.Drawing.Size(527, 43)
        Me.txtNotes.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(913, 128)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "الملاحظات"
        '
        'lblBranchId
        '
        Me.lblBranchId.AutoSize = True
        Me.lblBranchId.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBranchId.Location = New System.Drawing.Point(770, 16)
        Me.lblBranchId.Name = "lblBranchId"
        Me.lblBranchId.Size = New System.Drawing.Size(86, 16)
        Me.lblBranchId.TabIndex = 3
        Me.lblBranchId.Text = "lblBranchId"
        '
        'lblOutLetId
        '
        Me.lblOutLetId.AutoSize = True
        Me.lblOutLetId.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutLetId.Location = New System.Drawing.Point(893, 16)
        Me.lblOutLetId.Name = "lblOutLetId"
        Me.lblOutLetId.Size = New System.Drawing.Size(71, 16)
        Me.lblOutLetId.TabIndex = 1
        Me.lblOutLetId.Text = "outLetId :"
        '
        'lbl_TotalMaintainnace
        '
        Me.lbl_TotalMaintainnace.AutoSize = True
        Me.lbl_TotalMaintainnace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TotalMaintainnace.Location = New System.Drawing.Point(726, 651)
        Me.lbl_TotalMaintainnace.Name = "lbl_TotalMaintainnace"
        Me.lbl_TotalMaintainnace.Size = New System.Drawing.Size(300, 16)
        Me.lbl_TotalMaintainnace.TabIndex = 101010105
        Me.lbl_TotalMaintainnace.Text = ": مجموع الوقت المستغرق لصيانة العميل بالدقائق     "
        '
        'lblTotalTime
        '
        Me.lblTotalTime.AutoSize = True
        Me.lblTotalTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalTime.Location = New System.Drawing.Point(679, 651)
        Me.lblTotalTime.Name = "lblTotalTime"
        Me.lblTotalTime.Size = New System.Drawing.Size(16, 16)
        Me.lblTotalTime.TabIndex = 12
        Me.lblTotalTime.Text = "0"
        '
        'btn_ExportExcel
        '
        Me.btn_ExportExcel.Location = New System.Drawing.Point(12, 663)
        Me.btn_ExportExcel.Name = "btn_ExportExcel"
        Me.btn_ExportExcel.Size = New System.Drawing.Size(119, 27)
        Me.btn_ExportExcel.TabIndex = 11
        Me.btn_ExportExcel.Text = "التصدير الى أكسل"
        Me.btn_ExportExcel.UseVisualStyleBackColor = True
        Me.btn_ExportExcel.Visible = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.dtp_ReportTo)
        Me.GroupBox4.Controls.Add(Me.dtp_ReportFrom)
        Me.GroupBox4.Controls.Add(Me.lbl_ReportTo)
        Me.GroupBox4.Controls.Add(Me.lbl_reportFrom)
        Me.GroupBox4.Controls.Add(Me.btn_ExcelReport)
        Me.GroupBox4.Location = New System.Drawing.Point(149, 651)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(455, 45)
        Me.GroupBox4.TabIndex = 101010106
        Me.GroupBox4.TabStop = False
        '
        'dtp_ReportTo
        '
        Me.dtp_ReportTo.CustomFormat = "dd/MM/yyyy"
        Me.dtp_ReportTo.Location = New System.Drawing.Point(119, 16)
        Me.dtp_ReportTo.Name = "dtp_ReportTo"
        Me.dtp_ReportTo.Size = New System.Drawing.Size(107, 20)
        Me.dtp_ReportTo.TabIndex = 9
        '
        'dtp_ReportFrom
        '
        Me.dtp_ReportFrom.CustomFormat = "dd/MM/yyyy"
        Me.dtp_ReportFrom.Location = New System.Drawing.Point(322, 16)
        Me.dtp_ReportFrom.Name = "dtp_ReportFrom"
        Me.dtp_ReportFrom.Size = New System.Drawing.Size(101, 20)
        Me.dtp_ReportFrom.TabIndex = 8
        '
        'lbl_ReportTo
        '
        Me.lbl_ReportTo.AutoSize = True
        Me.lbl_ReportTo.Location = New System.Drawing.Point(232, 21)
        Me.lbl_ReportTo.Name = "lbl_ReportTo"
        Me.lbl_ReportTo.Size = New System.Drawing.Size(23, 13)
        Me.lbl_ReportTo.TabIndex = 2
        Me.lbl_ReportTo.Text = "الى"
        '
        'lbl_reportFrom
        '
        Me.lbl_reportFrom.AutoSize = True
        Me.lbl_reportFrom.Location = New System.Drawing.Point(428, 21)
        Me.lbl_reportFrom.Name = "lbl_reportFrom"
        Me.lbl_reportFrom.Size = New System.Drawing.Size(19, 13)
        Me.lbl_reportFrom.TabIndex = 1
        Me.lbl_reportFrom.Text = "من"
        '
        'btn_ExcelReport
        '
        Me.btn_ExcelReport.Location = New System.Drawing.Point(6, 14)
        Me.btn_ExcelReport.Name = "btn_ExcelReport"
        Me.btn_ExcelReport.Size = New System.Drawing.Size(107, 25)
        Me.btn_ExcelReport.TabIndex = 0
        Me.btn_ExcelReport.Text = "التصدير الى اكسل"
        Me.btn_ExcelReport.UseVisualStyleBackColor = True
        '
        'lblTotalHours
        '
        Me.lblTotalHours.AutoSize = True
        Me.lblTotalHours.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalHours.Location = New System.Drawing.Point(679, 678)
        Me.lblTotalHours.Name = "lblTotalHours"
        Me.lblTotalHours.Size = New System.Drawing.Size(16, 16)
        Me.lblTotalHours.TabIndex = 101010107
        Me.lblTotalHours.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(724, 678)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(299, 16)
        Me.Label4.TabIndex = 101010108
        Me.Label4.Text = ": مجموع الوقت المستغرق لصيانة العميل بالساعات   "
        '
        'Frm_AddCustService
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1018, 698)
        Me.Controls.Add(Me.lblTotalHours)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.btn_ExportExcel)
        Me.Controls.Add(Me.lblTotalTime)
        Me.Controls.Add(Me.lbl_TotalMaintainnace)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip2)
        Me.MaximizeBox = False
        Me.Name = "Frm_AddCustService"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "خدمة العملاء"
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.gv_CustomerService, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip2 As ToolStrip
    Friend WithEvents btn_StripNew As ToolStripButton
    Friend WithEvents ToolStripSeparator9 As ToolStripSeparator
    Friend WithEvents btn_StripUpdate As ToolStripButton
    Friend WithEvents ToolStripSeparator10 As ToolStripSeparator
    Friend WithEvents btn_StripDelete As ToolStripButton
    Friend WithEvents ToolStripSeparator11 As ToolStripSeparator
    Friend WithEvents btn_StripSave As ToolStripButton
    Friend WithEvents ToolStripSeparator14 As ToolStripSeparator
    Friend WithEvents btn_StripRefresh As ToolStripButton
    Friend WithEvents ToolStripSeparator16 As ToolStripSeparator
    Friend WithEvents btn_Keyboard1 As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents btn_StripExit As ToolStripButton
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents lblBranchId As Label
    Friend WithEvents lblOutLetId As Label
    Friend WithEvents txtNotes As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents DtpServiceDate As DateTimePicker
    Friend WithEvents Label2 As Label
    Friend WithEvents gv_CustomerService As DataGridView
    Friend WithEvents btn_EndServ As Button
    Friend WithEvents btn_startServ As Button
    Friend WithEvents lbl_TotalMaintainnace As Label
    Friend WithEvents lblTotalTime As Label
    Friend WithEvents btn_ExportExcel As Button
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents rb_done As RadioButton
    Friend WithEvents rb_open As RadioButton
    Friend WithEvents rb_transfer As RadioButton
    Friend WithEvents chk_WithMaintance As CheckBox
    Friend WithEvents lblEndServ As Label
    Friend WithEvents lblStart As Label
    Friend WithEvents lbl_Duration As Label
    Friend WithEvents lblDuration As Label
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents lbl_maitainaceCost As Label
    Friend WithEvents txtMaintanceCost As TextBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents TxtAnnulMaintence As TextBox
    Friend WithEvents lbl_AnnulMaintence As Label
    Friend WithEvents DtpMaintEndDate As DateTimePicker
    Friend WithEvents DtpMaintStartDate As DateTimePicker
    Friend WithEvents lbl_MaitanceEndDate As Label
    Friend WithEvents lbl_MaitanceStartDate As Label
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents btn_ExcelReport As Button
    Friend WithEvents dtp_ReportTo As DateTimePicker
    Friend WithEvents dtp_ReportFrom As DateTimePicker
    Friend WithEvents lbl_ReportTo As Label
    Friend WithEvents lbl_reportFrom As Label
    Friend WithEvents txtDuration As TextBox
    Friend WithEvents lblTotalHours As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents col_ID As DataGridViewTextBoxColumn
    Friend WithEvents col_AnnulMaintence As DataGridViewTextBoxColumn
    Friend WithEvents col_MaintStartDate As DataGridViewTextBoxColumn
    Friend WithEvents col_MaitanceEndDate As DataGridViewTextBoxColumn
    Friend WithEvents col_Outlet_ID As DataGridViewTextBoxColumn
    Friend WithEvents col_branch_id As DataGridViewTextBoxColumn
    Friend WithEvents col_ServDate As DataGridViewTextBoxColumn
    Friend WithEvents col_Notes As DataGridViewTextBoxColumn
    Friend WithEvents col_WithMaintance As DataGridViewCheckBoxColumn
    Friend WithEvents col_Duration As DataGridViewTextBoxColumn
    Friend WithEvents col_MaintanaceState As DataGridViewTextBoxColumn
    Friend WithEvents Col_MaintanceCost As DataGridViewTextBoxColumn
    Friend WithEvents col_maintID As DataGridViewTextBoxColumn
End Class
