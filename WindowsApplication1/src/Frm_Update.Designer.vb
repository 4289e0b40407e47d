<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Update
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Update))
        Me.Prog_Trans = New System.Windows.Forms.ProgressBar()
        Me.lbl_Update = New System.Windows.Forms.Label()
        Me.Timer_Update = New System.Windows.Forms.Timer(Me.components)
        Me.lbl_Time = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lnk_FrameWork = New System.Windows.Forms.LinkLabel()
        Me.Link_UpdateWin = New System.Windows.Forms.LinkLabel()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Prog_Trans
        '
        Me.Prog_Trans.Location = New System.Drawing.Point(12, 247)
        Me.Prog_Trans.Name = "Prog_Trans"
        Me.Prog_Trans.Size = New System.Drawing.Size(538, 23)
        Me.Prog_Trans.Step = 20
        Me.Prog_Trans.TabIndex = 10
        Me.Prog_Trans.Value = 1
        '
        'lbl_Update
        '
        Me.lbl_Update.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Update.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_Update.Location = New System.Drawing.Point(88, 273)
        Me.lbl_Update.Name = "lbl_Update"
        Me.lbl_Update.Size = New System.Drawing.Size(363, 32)
        Me.lbl_Update.TabIndex = 12
        Me.lbl_Update.Text = "Data Sent Successfully"
        Me.lbl_Update.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_Update.Visible = False
        '
        'Timer_Update
        '
        '
        'lbl_Time
        '
        Me.lbl_Time.AutoSize = True
        Me.lbl_Time.Location = New System.Drawing.Point(32, 280)
        Me.lbl_Time.Name = "lbl_Time"
        Me.lbl_Time.Size = New System.Drawing.Size(13, 13)
        Me.lbl_Time.TabIndex = 13
        Me.lbl_Time.Text = "1"
        Me.lbl_Time.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(2, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(568, 238)
        Me.PictureBox1.TabIndex = 14
        Me.PictureBox1.TabStop = False
        '
        'lnk_FrameWork
        '
        Me.lnk_FrameWork.AutoSize = True
        Me.lnk_FrameWork.Location = New System.Drawing.Point(51, 285)
        Me.lnk_FrameWork.Name = "lnk_FrameWork"
        Me.lnk_FrameWork.Size = New System.Drawing.Size(31, 13)
        Me.lnk_FrameWork.TabIndex = 15
        Me.lnk_FrameWork.TabStop = True
        Me.lnk_FrameWork.Text = "4.6.1"
        Me.lnk_FrameWork.Visible = False
        '
        'Link_UpdateWin
        '
        Me.Link_UpdateWin.AutoSize = True
        Me.Link_UpdateWin.Location = New System.Drawing.Point(457, 285)
        Me.Link_UpdateWin.Name = "Link_UpdateWin"
        Me.Link_UpdateWin.Size = New System.Drawing.Size(101, 13)
        Me.Link_UpdateWin.TabIndex = 16
        Me.Link_UpdateWin.TabStop = True
        Me.Link_UpdateWin.Text = "Update Windows 7 "
        Me.Link_UpdateWin.Visible = False
        '
        'Frm_Update
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(571, 308)
        Me.ControlBox = False
        Me.Controls.Add(Me.Link_UpdateWin)
        Me.Controls.Add(Me.lnk_FrameWork)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.lbl_Time)
        Me.Controls.Add(Me.lbl_Update)
        Me.Controls.Add(Me.Prog_Trans)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_Update"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MASS POS for support please call +15555550100"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Prog_Trans As System.Windows.Forms.ProgressBar
    Friend WithEvents lbl_Update As System.Windows.Forms.Label
    Friend WithEvents Timer_Update As System.Windows.Forms.Timer
    Friend WithEvents lbl_Time As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lnk_FrameWork As System.Windows.Forms.LinkLabel
    Friend WithEvents Link_UpdateWin As System.Windows.Forms.LinkLabel
End Class
