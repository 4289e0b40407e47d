<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_BackupSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_BackupSettings))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lbl_SelectYourBack = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.txt_transferserver = New System.Windows.Forms.TextBox()
        Me.lbl_backupserver = New System.Windows.Forms.Label()
        Me.btnClearAccPath = New System.Windows.Forms.Button()
        Me.btnOpenAccPath = New System.Windows.Forms.Button()
        Me.txtBackupPathAcc = New System.Windows.Forms.TextBox()
        Me.btnOpenPath = New System.Windows.Forms.Button()
        Me.lbl_BackupPathAcc = New System.Windows.Forms.Label()
        Me.txtBackupPath = New System.Windows.Forms.TextBox()
        Me.lbl_BackupPath = New System.Windows.Forms.Label()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.btn_Next = New System.Windows.Forms.Button()
        Me.btn_Back7 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.lbl_SelectYourBack)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.txt_transferserver)
        Me.GroupBox1.Controls.Add(Me.lbl_backupserver)
        Me.GroupBox1.Controls.Add(Me.btnClearAccPath)
        Me.GroupBox1.Controls.Add(Me.btnOpenAccPath)
        Me.GroupBox1.Controls.Add(Me.txtBackupPathAcc)
        Me.GroupBox1.Controls.Add(Me.btnOpenPath)
        Me.GroupBox1.Controls.Add(Me.lbl_BackupPathAcc)
        Me.GroupBox1.Controls.Add(Me.txtBackupPath)
        Me.GroupBox1.Controls.Add(Me.lbl_BackupPath)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'lbl_SelectYourBack
        '
        resources.ApplyResources(Me.lbl_SelectYourBack, "lbl_SelectYourBack")
        Me.lbl_SelectYourBack.ImageKey = My.Resources.ArResources.PayBack
        Me.lbl_SelectYourBack.Name = "lbl_SelectYourBack"
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.Control
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'txt_transferserver
        '
        resources.ApplyResources(Me.txt_transferserver, "txt_transferserver")
        Me.txt_transferserver.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_transferserver.Name = "txt_transferserver"
        '
        'lbl_backupserver
        '
        resources.ApplyResources(Me.lbl_backupserver, "lbl_backupserver")
        Me.lbl_backupserver.ImageKey = My.Resources.ArResources.PayBack
        Me.lbl_backupserver.Name = "lbl_backupserver"
        '
        'btnClearAccPath
        '
        resources.ApplyResources(Me.btnClearAccPath, "btnClearAccPath")
        Me.btnClearAccPath.ImageKey = My.Resources.ArResources.PayBack
        Me.btnClearAccPath.Name = "btnClearAccPath"
        Me.btnClearAccPath.UseVisualStyleBackColor = True
        '
        'btnOpenAccPath
        '
        resources.ApplyResources(Me.btnOpenAccPath, "btnOpenAccPath")
        Me.btnOpenAccPath.ImageKey = My.Resources.ArResources.PayBack
        Me.btnOpenAccPath.Name = "btnOpenAccPath"
        Me.btnOpenAccPath.UseVisualStyleBackColor = True
        '
        'txtBackupPathAcc
        '
        resources.ApplyResources(Me.txtBackupPathAcc, "txtBackupPathAcc")
        Me.txtBackupPathAcc.BackColor = System.Drawing.Color.Azure
        Me.txtBackupPathAcc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBackupPathAcc.Name = "txtBackupPathAcc"
        Me.txtBackupPathAcc.ReadOnly = True
        '
        'btnOpenPath
        '
        resources.ApplyResources(Me.btnOpenPath, "btnOpenPath")
        Me.btnOpenPath.ImageKey = My.Resources.ArResources.PayBack
        Me.btnOpenPath.Name = "btnOpenPath"
        Me.btnOpenPath.UseVisualStyleBackColor = True
        '
        'lbl_BackupPathAcc
        '
        resources.ApplyResources(Me.lbl_BackupPathAcc, "lbl_BackupPathAcc")
        Me.lbl_BackupPathAcc.ImageKey = My.Resources.ArResources.PayBack
        Me.lbl_BackupPathAcc.Name = "lbl_BackupPathAcc"
        '
        'txtBackupPath
        '
        resources.ApplyResources(Me.txtBackupPath, "txtBackupPath")
        Me.txtBackupPath.BackColor = System.Drawing.Color.Azure
        Me.txtBackupPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBackupPath.Name = "txtBackupPath"
        Me.txtBackupPath.ReadOnly = True
        '
        'lbl_BackupPath
        '
        resources.ApplyResources(Me.lbl_BackupPath, "lbl_BackupPath")
        Me.lbl_BackupPath.ImageKey = My.Resources.ArResources.PayBack
        Me.lbl_BackupPath.Name = "lbl_BackupPath"
        '
        'SaveFileDialog1
        '
        resources.ApplyResources(Me.SaveFileDialog1, "SaveFileDialog1")
        Me.SaveFileDialog1.Title = My.Resources.ArResources.PayBack
        '
        'btn_Next
        '
        resources.ApplyResources(Me.btn_Next, "btn_Next")
        Me.btn_Next.Name = "btn_Next"
        Me.btn_Next.UseVisualStyleBackColor = True
        '
        'btn_Back7
        '
        resources.ApplyResources(Me.btn_Back7, "btn_Back7")
        Me.btn_Back7.Name = "btn_Back7"
        Me.btn_Back7.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Controls.Add(Me.btn_Back7)
        Me.GroupBox2.Controls.Add(Me.btn_Next)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'frm_BackupSettings
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_BackupSettings"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents btnClearAccPath As Button
    Friend WithEvents btnOpenAccPath As Button
    Friend WithEvents txtBackupPathAcc As TextBox
    Friend WithEvents btnOpenPath As Button
    Friend WithEvents lbl_BackupPathAcc As Label
    Friend WithEvents txtBackupPath As TextBox
    Friend WithEvents lbl_BackupPath As Label
    Friend WithEvents txt_transferserver As TextBox
    Friend WithEvents lbl_backupserver As Label
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents lbl_SelectYourBack As Label
    Friend WithEvents btn_Next As Button
    Friend WithEvents btn_Back7 As Button
    Friend WithEvents GroupBox2 As GroupBox
End Class
