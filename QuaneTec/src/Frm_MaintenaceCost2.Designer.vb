<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_MaintenaceCost2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_MaintenaceCost2))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblBranchId = New System.Windows.Forms.Label()
        Me.lblOutLetId = New System.Windows.Forms.Label()
        Me.dg_MaintenaceCost = New System.Windows.Forms.DataGridView()
        Me.col_RecievedAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_DateRecievedAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_notes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_BranchId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_OutLetId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtnotes = New System.Windows.Forms.TextBox()
        Me.dtpReceivedAmount = New System.Windows.Forms.DateTimePicker()
        Me.txtReceivedAmount = New System.Windows.Forms.TextBox()
        Me.lbl_notes = New System.Windows.Forms.Label()
        Me.lbl_ReceivedDate = New System.Windows.Forms.Label()
        Me.lbl_ReceivedAmount = New System.Windows.Forms.Label()
        Me.lblTotalAmountServ = New System.Windows.Forms.Label()
        Me.lbl_TotalAmountServ = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btn_StripNew = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripUpdate = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripExit = New System.Windows.Forms.ToolStripButton()
        Me.lblTotalReceived = New System.Windows.Forms.Label()
        Me.lbl_totalReceived = New System.Windows.Forms.Label()
        Me.lblRemaining = New System.Windows.Forms.Label()
        Me.lbl_Remaining = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dg_MaintenaceCost, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblBranchId)
        Me.GroupBox1.Controls.Add(Me.lblOutLetId)
        Me.GroupBox1.Controls.Add(Me.dg_MaintenaceCost)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.lblTotalAmountServ)
        Me.GroupBox1.Controls.Add(Me.lbl_TotalAmountServ)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 58)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(884, 456)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'lblBranchId
        '
        Me.lblBranchId.AutoSize = True
        Me.lblBranchId.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBranchId.Location = New System.Drawing.Point(523, 31)
        Me.lblBranchId.Name = "lblBranchId"
        Me.lblBranchId.Size = New System.Drawing.Size(100, 20)
        Me.lblBranchId.TabIndex = 5
        Me.lblBranchId.Text = "lblBranchId"
        '
        'lblOutLetId
        '
        Me.lblOutLetId.AutoSize = True
        Me.lblOutLetId.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutLetId.Location = New System.Drawing.Point(766, 31)
        Me.lblOutLetId.Name = "lblOutLetId"
        Me.lblOutLetId.Size = New System.Drawing.Size(98, 20)
        Me.lblOutLetId.TabIndex = 4
        Me.lblOutLetId.Text = "lblOutLetId"
        '
        'dg_MaintenaceCost
        '
        Me.dg_MaintenaceCost.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dg_MaintenaceCost.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_MaintenaceCost.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_RecievedAmount, Me.col_DateRecievedAmount, Me.col_notes, Me.col_BranchId, Me.col_OutLetId, Me.Col_ID})
        Me.dg_MaintenaceCost.Location = New System.Drawing.Point(289, 269)
        Me.dg_MaintenaceCost.Name = "dg_MaintenaceCost"
        Me.dg_MaintenaceCost.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.dg_MaintenaceCost.Size = New System.Drawing.Size(595, 171)
        Me.dg_MaintenaceCost.TabIndex = 3
        '
        'col_RecievedAmount
        '
        Me.col_RecievedAmount.DataPropertyName = "RecievedAmount"
        Me.col_RecievedAmount.HeaderText = "تسديد العميل"
        Me.col_RecievedAmount.Name = "col_RecievedAmount"
        Me.col_RecievedAmount.Width = 150
        '
        'col_DateRecievedAmount
        '
        Me.col_DateRecievedAmount.DataPropertyName = "DateRecievedAmount"
        Me.col_DateRecievedAmount.HeaderText = "تاريخ التسديد"
        Me.col_DateRecievedAmount.Name = "col_DateRecievedAmount"
        Me.col_DateRecievedAmount.Width = 150
        '
        'col_notes
        '
        Me.col_notes.DataPropertyName = "Notes"
        Me.col_notes.HeaderText = "الملاحظات"
        Me.col_notes.Name = "col_notes"
        Me.col_notes.Width = 200
        '
        'col_BranchId
        '
        Me.col_BranchId.DataPropertyName = "BranchId"
        Me.col_BranchId.HeaderText = "BranchId"
        Me.col_BranchId.Name = "col_BranchId"
        Me.col_BranchId.Visible = False
        '
        'col_OutLetId
        '
        Me.col_OutLetId.DataPropertyName = "OutLetId"
        Me.col_OutLetId.HeaderText = "OutLetId"
        Me.col_OutLetId.Name = "col_OutLetId"
        Me.col_OutLetId.Visible = False
        '
        'Col_ID
        '
        Me.Col_ID.DataPropertyName = "ID"
        Me.Col_ID.HeaderText = "ID"
        Me.Col_ID.Name = "Col_ID"
        Me.Col_ID.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtnotes)
        Me.GroupBox2.Controls.Add(Me.dtpReceivedAmount)
        Me.GroupBox2.Controls.Add(Me.txtReceivedAmount)
        Me.GroupBox2.Controls.Add(Me.lbl_notes)
        Me.GroupBox2.Controls.Add(Me.lbl_ReceivedDate)
        Me.GroupBox2.Controls.Add(Me.lbl_ReceivedAmount)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(293, 73)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(585, 181)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "تسديدات العميل"
        '
        'txtnotes
        '
        Me.txtnotes.Location = New System.Drawing.Point(6, 106)
        Me.txtnotes.Multiline = True
        Me.txtnotes.Name = "txtnotes"
        Me.txtnotes.Size = New System.Drawing.Size(471, 54)
        Me.txtnotes.TabIndex = 5
        '
        'dtpReceivedAmount
        '
        Me.dtpReceivedAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpReceivedAmount.Location = New System.Drawing.Point(359, 62)
        Me.dtpReceivedAmount.Name = "dtpReceivedAmount"
        Me.dtpReceivedAmount.Size = New System.Drawing.Size(118, 26)
        Me.dtpReceivedAmount.TabIndex = 4
        '
        'txtReceivedAmount
        '
        Me.txtReceivedAmount.Location = New System.Drawing.Point(359, 25)
        Me.txtReceivedAmount.Name = "txtReceivedAmount"
        Me.txtReceivedAmount.Size = New System.Drawing.Size(118, 26)
        Me.txtReceivedAmount.TabIndex = 3
        '
        'lbl_notes
        '
        Me.lbl_notes.AutoSize = True
        Me.lbl_notes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_notes.Location = New System.Drawing.Point(498, 106)
        Me.lbl_notes.Name = "lbl_notes"
        Me.lbl_notes.Size = New System.Drawing.Size(73, 16)
        Me.lbl_notes.TabIndex = 2
        Me.lbl_notes.Text = "الملاحظات :"
        '
        'lbl_ReceivedDate
        '
        Me.lbl_ReceivedDate.AutoSize = True
        Me.lbl_ReceivedDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ReceivedDate.Location = New System.Drawing.Point(498, 62)
        Me.lbl_ReceivedDate.Name = "lbl_ReceivedDate"
        Me.lbl_ReceivedDate.Size = New System.Drawing.Size(93, 16)
        Me.lbl_ReceivedDate.TabIndex = 1
        Me.lbl_ReceivedDate.Text = "تاريخ التسديد :"
        '
        'lbl_ReceivedAmount
        '
        Me.lbl_ReceivedAmount.AutoSize = True
        Me.lbl_ReceivedAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ReceivedAmount.Location = New System.Drawing.Point(498, 31)
        Me.lbl_ReceivedAmount.Name = "lbl_ReceivedAmount"
        Me.lbl_ReceivedAmount.Size = New System.Drawing.Size(90, 16)
        Me.lbl_ReceivedAmount.TabIndex = 0
        Me.lbl_ReceivedAmount.Text = "المبلغ المسدد :"
        '
        'lblTotalAmountServ
        '
        Me.lblTotalAmountServ.AutoSize = True
        Me.lblTotalAmountServ.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalAmountServ.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblTotalAmountServ.Location = New System.Drawing.Point(14, 116)
        Me.lblTotalAmountServ.Name = "lblTotalAmountServ"
        Me.lblTotalAmountServ.Size = New System.Drawing.Size(54, 20)
        Me.lblTotalAmountServ.TabIndex = 1
        Me.lblTotalAmountServ.Text = "00.00"
        '
        'lbl_TotalAmountServ
        '
        Me.lbl_TotalAmountServ.AutoSize = True
        Me.lbl_TotalAmountServ.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TotalAmountServ.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lbl_TotalAmountServ.Location = New System.Drawing.Point(74, 116)
        Me.lbl_TotalAmountServ.Name = "lbl_TotalAmountServ"
        Me.lbl_TotalAmountServ.Size = New System.Drawing.Size(213, 20)
        Me.lbl_TotalAmountServ.TabIndex = 0
        Me.lbl_TotalAmountServ.Text = ": مجموع الصيانة السابقه للعميل   "
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_StripNew, Me.ToolStripSeparator1, Me.btn_StripUpdate, Me.ToolStripSeparator2, Me.btn_StripDelete, Me.ToolStripSeparator3, Me.btn_StripSave, Me.ToolStripSeparator6, Me.btn_StripRefresh, Me.ToolStripSeparator8, Me.btn_StripExit})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ToolStrip1.Size = New System.Drawing.Size(905, 55)
        Me.ToolStrip1.TabIndex = 3
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btn_StripNew
        '
        Me.btn_StripNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripNew.Image = CType(resources.GetObject("btn_StripNew.Image"), System.Drawing.Image)
        Me.btn_StripNew.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btn_StripNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_StripNew.Name = "btn_StripNew"
        Me.btn_StripNew.Size = New System.Drawing.Size(52, 52)
        Me.btn_StripNew.Tag = "1"
        Me.btn_StripNew.Text = "جديد"
        Me.btn_StripNew.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 55)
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
        Me.btn_StripUpdate.Tag = "2"
        Me.btn_StripUpdate.Text = "تعديل"
        Me.btn_StripUpdate.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 55)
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
        Me.btn_StripDelete.Tag = "3"
        Me.btn_StripDelete.Text = "حذف"
        Me.btn_StripDelete.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 55)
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
        Me.btn_StripSave.Tag = "0"
        Me.btn_StripSave.Text = "حفظ"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 55)
        '
        'btn_StripRefresh
        '
        Me.btn_StripRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripRefresh.Image = CType(resources.GetObject("btn_StripRefresh.Image"), System.Drawing.Image)
        Me.btn_StripRefresh.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btn_StripRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_StripRefresh.Name = "btn_StripRefresh"
        Me.btn_StripRefresh.Size = New System.Drawing.Size(52, 52)
        Me.btn_StripRefresh.Tag = "4"
        Me.btn_StripRefresh.Text = "تراجع"
        Me.btn_StripRefresh.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 55)
        '
        'btn_StripExit
        '
        Me.btn_StripExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripExit.Image = CType(resources.GetObject("btn_StripExit.Image"), System.Drawing.Image)
        Me.btn_StripExit.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btn_StripExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_StripExit.Name = "btn_StripExit"
        Me.btn_StripExit.Size = New System.Drawing.Size(52, 52)
        Me.btn_StripExit.Tag = "5"
        Me.btn_StripExit.Text = "خروج"
        Me.btn_StripExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblTotalReceived
        '
        Me.lblTotalReceived.AutoSize = True
        Me.lblTotalReceived.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalReceived.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblTotalReceived.Location = New System.Drawing.Point(551, 517)
        Me.lblTotalReceived.Name = "lblTotalReceived"
        Me.lblTotalReceived.Size = New System.Drawing.Size(54, 20)
        Me.lblTotalReceived.TabIndex = 5
        Me.lblTotalReceived.Text = "00.00"
        '
        'lbl_totalReceived
        '
        Me.lbl_totalReceived.AutoSize = True
        Me.lbl_totalReceived.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_totalReceived.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lbl_totalReceived.Location = New System.Drawing.Point(611, 517)
        Me.lbl_totalReceived.Name = "lbl_totalReceived"
        Me.lbl_totalReceived.Size = New System.Drawing.Size(168, 20)
        Me.lbl_totalReceived.TabIndex = 4
        Me.lbl_totalReceived.Text = ": مجموع تسديدات العميل   "
        '
        'lblRemaining
        '
        Me.lblRemaining.AutoSize = True
        Me.lblRemaining.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemaining.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblRemaining.Location = New System.Drawing.Point(23, 517)
        Me.lblRemaining.Name = "lblRemaining"
        Me.lblRemaining.Size = New System.Drawing.Size(54, 20)
        Me.lblRemaining.TabIndex = 7
        Me.lblRemaining.Text = "00.00"
        '
        'lbl_Remaining
        '
        Me.lbl_Remaining.AutoSize = True
        Me.lbl_Remaining.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Remaining.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lbl_Remaining.Location = New System.Drawing.Point(83, 517)
        Me.lbl_Remaining.Name = "lbl_Remaining"
        Me.lbl_Remaining.Size = New System.Drawing.Size(60, 20)
        Me.lbl_Remaining.TabIndex = 6
        Me.lbl_Remaining.Text = ": المتبقي"
        '
        'Frm_MaintenaceCost2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(905, 545)
        Me.Controls.Add(Me.lblRemaining)
        Me.Controls.Add(Me.lbl_Remaining)
        Me.Controls.Add(Me.lblTotalReceived)
        Me.Controls.Add(Me.lbl_totalReceived)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MinimizeBox = False
        Me.Name = "Frm_MaintenaceCost2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تسديدات العميل"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dg_MaintenaceCost, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents lblTotalAmountServ As Label
    Friend WithEvents lbl_TotalAmountServ As Label
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents btn_StripNew As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents btn_StripUpdate As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents btn_StripDelete As ToolStripButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents btn_StripSave As ToolStripButton
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents btn_StripRefresh As ToolStripButton
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents btn_StripExit As ToolStripButton
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents txtnotes As TextBox
    Friend WithEvents dtpReceivedAmount As DateTimePicker
    Friend WithEvents txtReceivedAmount As TextBox
    Friend WithEvents lbl_notes As Label
    Friend WithEvents lbl_ReceivedDate As Label
    Friend WithEvents lbl_ReceivedAmount As Label
    Friend WithEvents dg_MaintenaceCost As DataGridView
    Friend WithEvents lblTotalReceived As Label
    Friend WithEvents lbl_totalReceived As Label
    Friend WithEvents lblRemaining As Label
    Friend WithEvents lbl_Remaining As Label
    Friend WithEvents lblOutLetId As Label
    Friend WithEvents lblBranchId As Label
    Friend WithEvents col_RecievedAmount As DataGridViewTextBoxColumn
    Friend WithEvents col_DateRecievedAmount As DataGridViewTextBoxColumn
    Friend WithEvents col_notes As DataGridViewTextBoxColumn
    Friend WithEvents col_BranchId As DataGridViewTextBoxColumn
    Friend WithEvents col_OutLetId As DataGridViewTextBoxColumn
    Friend WithEvents Col_ID As DataGridViewTextBoxColumn
End Class
