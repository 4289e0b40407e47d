<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Attendance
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Attendance))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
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
        Me.DtpServiceDate = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.rb_open = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rb_transfer = New System.Windows.Forms.RadioButton()
        Me.rb_done = New System.Windows.Forms.RadioButton()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.txtNotes)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.DtpServiceDate)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.ToolStrip2)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(971, 481)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'ToolStrip2
        '
        Me.ToolStrip2.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_StripNew, Me.ToolStripSeparator9, Me.btn_StripUpdate, Me.ToolStripSeparator10, Me.btn_StripDelete, Me.ToolStripSeparator11, Me.btn_StripSave, Me.ToolStripSeparator14, Me.btn_StripRefresh, Me.ToolStripSeparator16, Me.btn_Keyboard1, Me.ToolStripSeparator1, Me.btn_StripExit})
        Me.ToolStrip2.Location = New System.Drawing.Point(3, 16)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ToolStrip2.Size = New System.Drawing.Size(965, 55)
        Me.ToolStrip2.TabIndex = 101010103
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
        'DtpServiceDate
        '
        Me.DtpServiceDate.Location = New System.Drawing.Point(415, 77)
        Me.DtpServiceDate.Name = "DtpServiceDate"
        Me.DtpServiceDate.Size = New System.Drawing.Size(109, 20)
        Me.DtpServiceDate.TabIndex = 101010105
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(548, 81)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 16)
        Me.Label2.TabIndex = 101010104
        Me.Label2.Text = "تاريخ  المهمة"
        '
        'rb_open
        '
        Me.rb_open.AutoSize = True
        Me.rb_open.Location = New System.Drawing.Point(50, 19)
        Me.rb_open.Name = "rb_open"
        Me.rb_open.Size = New System.Drawing.Size(73, 17)
        Me.rb_open.TabIndex = 2
        Me.rb_open.TabStop = True
        Me.rb_open.Text = "قيد الاجراء"
        Me.rb_open.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rb_open)
        Me.GroupBox2.Controls.Add(Me.rb_transfer)
        Me.GroupBox2.Controls.Add(Me.rb_done)
        Me.GroupBox2.Location = New System.Drawing.Point(129, 152)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox2.Size = New System.Drawing.Size(400, 38)
        Me.GroupBox2.TabIndex = 101010108
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "حالة المهمة"
        '
        'rb_transfer
        '
        Me.rb_transfer.AutoSize = True
        Me.rb_transfer.Location = New System.Drawing.Point(141, 19)
        Me.rb_transfer.Name = "rb_transfer"
        Me.rb_transfer.Size = New System.Drawing.Size(83, 17)
        Me.rb_transfer.TabIndex = 1
        Me.rb_transfer.TabStop = True
        Me.rb_transfer.Text = "تحويل المهمة"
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
        'txtNotes
        '
        Me.txtNotes.Location = New System.Drawing.Point(7, 103)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtNotes.Size = New System.Drawing.Size(527, 43)
        Me.txtNotes.TabIndex = 101010107
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(540, 104)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 16)
        Me.Label1.TabIndex = 101010106
        Me.Label1.Text = "التفاصيل"
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(765, 74)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(200, 401)
        Me.GroupBox3.TabIndex = 101010109
        Me.GroupBox3.TabStop = False
        '
        'Frm_Attendance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(988, 494)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Frm_Attendance"
        Me.Text = "Frm_Attendance"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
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
    Friend WithEvents DtpServiceDate As DateTimePicker
    Friend WithEvents Label2 As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents rb_open As RadioButton
    Friend WithEvents rb_transfer As RadioButton
    Friend WithEvents rb_done As RadioButton
    Friend WithEvents txtNotes As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents GroupBox3 As GroupBox
End Class
