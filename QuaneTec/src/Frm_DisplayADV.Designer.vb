<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_DisplayADV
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_DisplayADV))
        Me.Background_Video = New System.ComponentModel.BackgroundWorker()
        Me.lbl_WelcomeTo = New System.Windows.Forms.Label()
        Me.lblPhone = New System.Windows.Forms.Label()
        Me.media1 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.TimerADV = New System.Windows.Forms.Timer(Me.components)
        Me.lbl_POSSolution = New System.Windows.Forms.Label()
        Me.PicLogo = New System.Windows.Forms.PictureBox()
        Me.lbl_ChangeValueDisplay = New System.Windows.Forms.Label()
        Me.lbl_ChangeDisplay = New System.Windows.Forms.Label()
        CType(Me.media1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Background_Video
        '
        Me.Background_Video.WorkerSupportsCancellation = True
        '
        'lbl_WelcomeTo
        '
        resources.ApplyResources(Me.lbl_WelcomeTo, "lbl_WelcomeTo")
        Me.lbl_WelcomeTo.ForeColor = System.Drawing.Color.Green
        Me.lbl_WelcomeTo.Name = "lbl_WelcomeTo"
        '
        'lblPhone
        '
        resources.ApplyResources(Me.lblPhone, "lblPhone")
        Me.lblPhone.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.lblPhone.Name = "lblPhone"
        '
        'media1
        '
        resources.ApplyResources(Me.media1, "media1")
        Me.media1.Name = "media1"
        Me.media1.OcxState = CType(resources.GetObject("media1.OcxState"), System.Windows.Forms.AxHost.State)
        '
        'TimerADV
        '
        '
        'lbl_POSSolution
        '
        resources.ApplyResources(Me.lbl_POSSolution, "lbl_POSSolution")
        Me.lbl_POSSolution.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.lbl_POSSolution.Name = "lbl_POSSolution"
        '
        'PicLogo
        '
        resources.ApplyResources(Me.PicLogo, "PicLogo")
        Me.PicLogo.Name = "PicLogo"
        Me.PicLogo.TabStop = False
        '
        'lbl_ChangeValueDisplay
        '
        Me.lbl_ChangeValueDisplay.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(29, Byte), Integer))
        resources.ApplyResources(Me.lbl_ChangeValueDisplay, "lbl_ChangeValueDisplay")
        Me.lbl_ChangeValueDisplay.ForeColor = System.Drawing.Color.White
        Me.lbl_ChangeValueDisplay.Name = "lbl_ChangeValueDisplay"
        Me.lbl_ChangeValueDisplay.Tag = "طباعة حسب المجموعة"
        '
        'lbl_ChangeDisplay
        '
        Me.lbl_ChangeDisplay.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(29, Byte), Integer))
        resources.ApplyResources(Me.lbl_ChangeDisplay, "lbl_ChangeDisplay")
        Me.lbl_ChangeDisplay.ForeColor = System.Drawing.Color.White
        Me.lbl_ChangeDisplay.Name = "lbl_ChangeDisplay"
        '
        'Frm_DisplayADV
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.lbl_ChangeValueDisplay)
        Me.Controls.Add(Me.lbl_ChangeDisplay)
        Me.Controls.Add(Me.PicLogo)
        Me.Controls.Add(Me.lbl_POSSolution)
        Me.Controls.Add(Me.media1)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.lbl_WelcomeTo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Frm_DisplayADV"
        CType(Me.media1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Background_Video As System.ComponentModel.BackgroundWorker
    Friend WithEvents lbl_WelcomeTo As Label
    Friend WithEvents lblPhone As Label
    Public WithEvents media1 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents TimerADV As Timer
    Friend WithEvents lbl_POSSolution As Label
    Friend WithEvents PicLogo As PictureBox
    Friend WithEvents lbl_ChangeValueDisplay As Label
    Friend WithEvents lbl_ChangeDisplay As Label
End Class
