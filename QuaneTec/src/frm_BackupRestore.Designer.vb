<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_BackupRestore
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_BackupRestore))
        Me.lbl_DBName = New System.Windows.Forms.Label()
        Me.lbl_ServerName = New System.Windows.Forms.Label()
        Me.CB_sqlServerInformation = New System.Windows.Forms.GroupBox()
        Me.lblDataBaseName = New System.Windows.Forms.Label()
        Me.lblServerName = New System.Windows.Forms.Label()
        Me.btn_backup = New System.Windows.Forms.Button()
        Me.btn_restore = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.CB_sqlServerInformation.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_DBName
        '
        resources.ApplyResources(Me.lbl_DBName, "lbl_DBName")
        Me.lbl_DBName.ImageKey = My.Resources.FrMessagesResources.Pleaseentercustomername
        Me.lbl_DBName.Name = "lbl_DBName"
        '
        'lbl_ServerName
        '
        resources.ApplyResources(Me.lbl_ServerName, "lbl_ServerName")
        Me.lbl_ServerName.ImageKey = My.Resources.FrMessagesResources.Pleaseentercustomername
        Me.lbl_ServerName.Name = "lbl_ServerName"
        '
        'CB_sqlServerInformation
        '
        resources.ApplyResources(Me.CB_sqlServerInformation, "CB_sqlServerInformation")
        Me.CB_sqlServerInformation.Controls.Add(Me.lblDataBaseName)
        Me.CB_sqlServerInformation.Controls.Add(Me.lblServerName)
        Me.CB_sqlServerInformation.Controls.Add(Me.lbl_ServerName)
        Me.CB_sqlServerInformation.Controls.Add(Me.lbl_DBName)
        Me.CB_sqlServerInformation.Name = "CB_sqlServerInformation"
        Me.CB_sqlServerInformation.TabStop = False
        '
        'lblDataBaseName
        '
        resources.ApplyResources(Me.lblDataBaseName, "lblDataBaseName")
        Me.lblDataBaseName.ImageKey = My.Resources.FrMessagesResources.Pleaseentercustomername
        Me.lblDataBaseName.Name = "lblDataBaseName"
        '
        'lblServerName
        '
        resources.ApplyResources(Me.lblServerName, "lblServerName")
        Me.lblServerName.ImageKey = My.Resources.FrMessagesResources.Pleaseentercustomername
        Me.lblServerName.Name = "lblServerName"
        '
        'btn_backup
        '
        resources.ApplyResources(Me.btn_backup, "btn_backup")
        Me.btn_backup.ImageKey = My.Resources.FrMessagesResources.Pleaseentercustomername
        Me.btn_backup.Name = "btn_backup"
        Me.btn_backup.UseVisualStyleBackColor = True
        '
        'btn_restore
        '
        resources.ApplyResources(Me.btn_restore, "btn_restore")
        Me.btn_restore.ImageKey = My.Resources.FrMessagesResources.Pleaseentercustomername
        Me.btn_restore.Name = "btn_restore"
        Me.btn_restore.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        resources.ApplyResources(Me.ProgressBar1, "ProgressBar1")
        Me.ProgressBar1.Name = "ProgressBar1"
        '
        'OpenFileDialog1
        '
        resources.ApplyResources(Me.OpenFileDialog1, "OpenFileDialog1")
        Me.OpenFileDialog1.Title = My.Resources.FrMessagesResources.Pleaseentercustomername
        '
        'SaveFileDialog1
        '
        resources.ApplyResources(Me.SaveFileDialog1, "SaveFileDialog1")
        Me.SaveFileDialog1.Title = My.Resources.FrMessagesResources.Pleaseentercustomername
        '
        'Timer1
        '
        '
        'frm_BackupRestore
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.btn_restore)
        Me.Controls.Add(Me.btn_backup)
        Me.Controls.Add(Me.CB_sqlServerInformation)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_BackupRestore"
        Me.CB_sqlServerInformation.ResumeLayout(False)
        Me.CB_sqlServerInformation.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_DBName As System.Windows.Forms.Label
    Friend WithEvents lbl_ServerName As System.Windows.Forms.Label
    Friend WithEvents CB_sqlServerInformation As System.Windows.Forms.GroupBox
    Friend WithEvents btn_backup As System.Windows.Forms.Button
    Friend WithEvents btn_restore As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lblDataBaseName As Label
    Friend WithEvents lblServerName As Label
End Class
