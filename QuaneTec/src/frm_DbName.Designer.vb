<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_DbName
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_DbName))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lbl_wait = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lbl_DbNameSetting = New System.Windows.Forms.Label()
        Me.lblServerName = New System.Windows.Forms.Label()
        Me.txt_DBName = New System.Windows.Forms.TextBox()
        Me.lbl_EnterDBName = New System.Windows.Forms.Label()
        Me.lbl_ServerName = New System.Windows.Forms.Label()
        Me.btn_Back7 = New System.Windows.Forms.Button()
        Me.btn_Next = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lbl_wait)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.lbl_DbNameSetting)
        Me.GroupBox1.Controls.Add(Me.lblServerName)
        Me.GroupBox1.Controls.Add(Me.txt_DBName)
        Me.GroupBox1.Controls.Add(Me.lbl_EnterDBName)
        Me.GroupBox1.Controls.Add(Me.lbl_ServerName)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'lbl_wait
        '
        resources.ApplyResources(Me.lbl_wait, "lbl_wait")
        Me.lbl_wait.ForeColor = System.Drawing.Color.Red
        Me.lbl_wait.Name = "lbl_wait"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'lbl_DbNameSetting
        '
        resources.ApplyResources(Me.lbl_DbNameSetting, "lbl_DbNameSetting")
        Me.lbl_DbNameSetting.Name = "lbl_DbNameSetting"
        '
        'lblServerName
        '
        resources.ApplyResources(Me.lblServerName, "lblServerName")
        Me.lblServerName.Name = "lblServerName"
        Me.lblServerName.Tag = ""
        '
        'txt_DBName
        '
        resources.ApplyResources(Me.txt_DBName, "txt_DBName")
        Me.txt_DBName.Name = "txt_DBName"
        '
        'lbl_EnterDBName
        '
        resources.ApplyResources(Me.lbl_EnterDBName, "lbl_EnterDBName")
        Me.lbl_EnterDBName.Name = "lbl_EnterDBName"
        '
        'lbl_ServerName
        '
        resources.ApplyResources(Me.lbl_ServerName, "lbl_ServerName")
        Me.lbl_ServerName.Name = "lbl_ServerName"
        '
        'btn_Back7
        '
        resources.ApplyResources(Me.btn_Back7, "btn_Back7")
        Me.btn_Back7.Name = "btn_Back7"
        Me.btn_Back7.UseVisualStyleBackColor = True
        '
        'btn_Next
        '
        resources.ApplyResources(Me.btn_Next, "btn_Next")
        Me.btn_Next.Name = "btn_Next"
        Me.btn_Next.UseVisualStyleBackColor = True
        '
        'frm_DbName
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btn_Back7)
        Me.Controls.Add(Me.btn_Next)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_DbName"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents lbl_ServerName As Label
    Friend WithEvents txt_DBName As TextBox
    Friend WithEvents lbl_EnterDBName As Label
    Friend WithEvents btn_Back7 As Button
    Friend WithEvents btn_Next As Button
    Friend WithEvents lblServerName As Label
    Friend WithEvents lbl_DbNameSetting As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents lbl_wait As Label
End Class
