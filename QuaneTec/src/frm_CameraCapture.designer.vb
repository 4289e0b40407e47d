<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_CameraCapture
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
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.btn_StartRecording = New System.Windows.Forms.Button()
        Me.WebCameraControl1 = New WebEye.Controls.WinForms.WebCameraControl.WebCameraControl()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.btn_back = New System.Windows.Forms.Button()
        Me.txt_RecordTime = New System.Windows.Forms.TextBox()
        Me.lbl_RecordTime = New System.Windows.Forms.Label()
        Me.PictureBoxShowItem = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBoxShowItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(12, 12)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox1.TabIndex = 0
        '
        'btn_StartRecording
        '
        Me.btn_StartRecording.BackgroundImage = My.Resources.Resources.record_normal_red_98152
        Me.btn_StartRecording.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_StartRecording.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.btn_StartRecording.Location = New System.Drawing.Point(23, 39)
        Me.btn_StartRecording.Name = "btn_StartRecording"
        Me.btn_StartRecording.Size = New System.Drawing.Size(101, 91)
        Me.btn_StartRecording.TabIndex = 1
        Me.btn_StartRecording.UseVisualStyleBackColor = True
        '
        'WebCameraControl1
        '
        Me.WebCameraControl1.Location = New System.Drawing.Point(143, 7)
        Me.WebCameraControl1.Name = "WebCameraControl1"
        Me.WebCameraControl1.Size = New System.Drawing.Size(410, 410)
        Me.WebCameraControl1.TabIndex = 2
        '
        'Timer1
        '
        Me.Timer1.Interval = 90
        '
        'btn_back
        '
        Me.btn_back.BackgroundImage = My.Resources.Resources.green_globe_save_603
        Me.btn_back.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_back.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.btn_back.Location = New System.Drawing.Point(23, 326)
        Me.btn_back.Name = "btn_back"
        Me.btn_back.Size = New System.Drawing.Size(101, 91)
        Me.btn_back.TabIndex = 3
        Me.btn_back.UseVisualStyleBackColor = True
        '
        'txt_RecordTime
        '
        Me.txt_RecordTime.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.txt_RecordTime.Location = New System.Drawing.Point(12, 136)
        Me.txt_RecordTime.Name = "txt_RecordTime"
        Me.txt_RecordTime.Size = New System.Drawing.Size(121, 30)
        Me.txt_RecordTime.TabIndex = 4
        Me.txt_RecordTime.Text = "03:00"
        Me.txt_RecordTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_RecordTime
        '
        Me.lbl_RecordTime.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.lbl_RecordTime.Location = New System.Drawing.Point(12, 173)
        Me.lbl_RecordTime.Name = "lbl_RecordTime"
        Me.lbl_RecordTime.Size = New System.Drawing.Size(121, 23)
        Me.lbl_RecordTime.TabIndex = 5
        Me.lbl_RecordTime.Text = "00:00"
        Me.lbl_RecordTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBoxShowItem
        '
        Me.PictureBoxShowItem.Location = New System.Drawing.Point(16, 205)
        Me.PictureBoxShowItem.Name = "PictureBoxShowItem"
        Me.PictureBoxShowItem.Size = New System.Drawing.Size(110, 110)
        Me.PictureBoxShowItem.TabIndex = 6
        Me.PictureBoxShowItem.TabStop = False
        '
        'frm_CameraCapture
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(563, 429)
        Me.Controls.Add(Me.PictureBoxShowItem)
        Me.Controls.Add(Me.lbl_RecordTime)
        Me.Controls.Add(Me.txt_RecordTime)
        Me.Controls.Add(Me.btn_back)
        Me.Controls.Add(Me.WebCameraControl1)
        Me.Controls.Add(Me.btn_StartRecording)
        Me.Controls.Add(Me.ComboBox1)
        Me.Name = "frm_CameraCapture"
        Me.Text = "frm_CameraCapture"
        CType(Me.PictureBoxShowItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents btn_StartRecording As Button
    Friend WithEvents WebCameraControl1 As WebEye.Controls.WinForms.WebCameraControl.WebCameraControl
    Friend WithEvents Timer1 As Timer
    Friend WithEvents btn_back As Button
    Friend WithEvents txt_RecordTime As TextBox
    Friend WithEvents lbl_RecordTime As Label
    Friend WithEvents PictureBoxShowItem As PictureBox
End Class
