<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Login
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
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Login))
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.btn_CheckOut = New System.Windows.Forms.Button()
        Me.btn_CheckIn = New System.Windows.Forms.Button()
        Me.cmdUsersName = New System.Windows.Forms.ComboBox()
        Me.lblTime = New System.Windows.Forms.Label()
        Me.TimerDateTime = New System.Windows.Forms.Timer(Me.components)
        Me.lblDate = New System.Windows.Forms.Label()
        Me.lbl_AboutComp1 = New System.Windows.Forms.Label()
        Me.lblRemainderDay = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lbl_ArUserName = New System.Windows.Forms.Label()
        Me.lbl_ArPassword = New System.Windows.Forms.Label()
        Me.cmbserver = New System.Windows.Forms.ComboBox()
        Me.cmbdatabase = New System.Windows.Forms.ComboBox()
        Me.pbLoginLogo = New System.Windows.Forms.PictureBox()
        Me.lblActiveCode = New System.Windows.Forms.Label()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.PrgWorker = New System.Windows.Forms.ProgressBar()
        Me.lbl_BackupData = New System.Windows.Forms.Label()
        Me.lbl_ExcelFile = New System.Windows.Forms.Label()
        Me.btn_CloseHidden = New System.Windows.Forms.Button()
        Me.btn_Login = New System.Windows.Forms.Button()
        Me.btn_CancelLog = New System.Windows.Forms.Button()
        Me.lbl_Linces = New System.Windows.Forms.LinkLabel()
        Me.Timer_TransferData = New System.Windows.Forms.Timer(Me.components)
        Me.lbl_TransData = New System.Windows.Forms.Label()
        Me.BackWorkCopy = New System.ComponentModel.BackgroundWorker()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.btn_TransToCloud = New System.Windows.Forms.Button()
        Me.btn_Exit1 = New System.Windows.Forms.Button()
        Me.lbl_hintPwd = New System.Windows.Forms.Label()
        Me.btn_TranningMass = New System.Windows.Forms.Button()
        Me.btn_KeyBoard1 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TimerRunJobAutoDelete = New System.Windows.Forms.Timer(Me.components)
        CType(Me.pbLoginLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtPassword
        '
        resources.ApplyResources(Me.txtPassword, "txtPassword")
        Me.txtPassword.Name = "txtPassword"
        '
        'btn_CheckOut
        '
        Me.btn_CheckOut.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btn_CheckOut, "btn_CheckOut")
        Me.btn_CheckOut.Name = "btn_CheckOut"
        '
        'btn_CheckIn
        '
        resources.ApplyResources(Me.btn_CheckIn, "btn_CheckIn")
        Me.btn_CheckIn.Name = "btn_CheckIn"
        '
        'cmdUsersName
        '
        Me.cmdUsersName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmdUsersName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        resources.ApplyResources(Me.cmdUsersName, "cmdUsersName")
        Me.cmdUsersName.FormattingEnabled = True
        Me.cmdUsersName.Name = "cmdUsersName"
        '
        'lblTime
        '
        resources.ApplyResources(Me.lblTime, "lblTime")
        Me.lblTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTime.Name = "lblTime"
        '
        'TimerDateTime
        '
        Me.TimerDateTime.Enabled = True
        Me.TimerDateTime.Interval = 150
        '
        'lblDate
        '
        resources.ApplyResources(Me.lblDate, "lblDate")
        Me.lblDate.Name = "lblDate"
        '
        'lbl_AboutComp1
        '
        resources.ApplyResources(Me.lbl_AboutComp1, "lbl_AboutComp1")
        Me.lbl_AboutComp1.Name = "lbl_AboutComp1"
        Me.lbl_AboutComp1.Tag = "+15550100100"
        '
        'lblRemainderDay
        '
        resources.ApplyResources(Me.lblRemainderDay, "lblRemainderDay")
        Me.lblRemainderDay.Name = "lblRemainderDay"
        '
        'Button1
        '
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'lbl_ArUserName
        '
        resources.ApplyResources(Me.lbl_ArUserName, "lbl_ArUserName")
        Me.lbl_ArUserName.Name = "lbl_ArUserName"
        '
        'lbl_ArPassword
        '
        resources.ApplyResources(Me.lbl_ArPassword, "lbl_ArPassword")
        Me.lbl_ArPassword.Name = "lbl_ArPassword"
        '
        'cmbserver
        '
        Me.cmbserver.FormattingEnabled = True
        resources.ApplyResources(Me.cmbserver, "cmbserver")
        Me.cmbserver.Name = "cmbserver"
        '
        'cmbdatabase
        '
        Me.cmbdatabase.FormattingEnabled = True
        resources.ApplyResources(Me.cmbdatabase, "cmbdatabase")
        Me.cmbdatabase.Name = "cmbdatabase"
        '
        'pbLoginLogo
        '
        resources.ApplyResources(Me.pbLoginLogo, "pbLoginLogo")
        Me.pbLoginLogo.Name = "pbLoginLogo"
        Me.pbLoginLogo.TabStop = False
        '
        'lblActiveCode
        '
        resources.ApplyResources(Me.lblActiveCode, "lblActiveCode")
        Me.lblActiveCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblActiveCode.Name = "lblActiveCode"
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'PrgWorker
        '
        Me.PrgWorker.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.PrgWorker.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        resources.ApplyResources(Me.PrgWorker, "PrgWorker")
        Me.PrgWorker.Minimum = 1
        Me.PrgWorker.Name = "PrgWorker"
        Me.PrgWorker.Value = 1
        '
        'lbl_BackupData
        '
        Me.lbl_BackupData.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lbl_BackupData, "lbl_BackupData")
        Me.lbl_BackupData.Name = "lbl_BackupData"
        '
        'lbl_ExcelFile
        '
        resources.ApplyResources(Me.lbl_ExcelFile, "lbl_ExcelFile")
        Me.lbl_ExcelFile.Name = "lbl_ExcelFile"
        '
        'btn_CloseHidden
        '
        Me.btn_CloseHidden.BackColor = System.Drawing.SystemColors.ButtonHighlight
        resources.ApplyResources(Me.btn_CloseHidden, "btn_CloseHidden")
        Me.btn_CloseHidden.Name = "btn_CloseHidden"
        Me.btn_CloseHidden.UseVisualStyleBackColor = False
        '
        'btn_Login
        '
        resources.ApplyResources(Me.btn_Login, "btn_Login")
        Me.btn_Login.Name = "btn_Login"
        Me.btn_Login.UseCompatibleTextRendering = True
        '
        'btn_CancelLog
        '
        Me.btn_CancelLog.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btn_CancelLog, "btn_CancelLog")
        Me.btn_CancelLog.Name = "btn_CancelLog"
        Me.btn_CancelLog.UseCompatibleTextRendering = True
        '
        'lbl_Linces
        '
        resources.ApplyResources(Me.lbl_Linces, "lbl_Linces")
        Me.lbl_Linces.Name = "lbl_Linces"
        Me.lbl_Linces.TabStop = True
        '
        'Timer_TransferData
        '
        Me.Timer_TransferData.Interval = 150
        '
        'lbl_TransData
        '
        resources.ApplyResources(Me.lbl_TransData, "lbl_TransData")
        Me.lbl_TransData.Name = "lbl_TransData"
        '
        'BackWorkCopy
        '
        '
        'lblVersion
        '
        resources.ApplyResources(Me.lblVersion, "lblVersion")
        Me.lblVersion.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblVersion.Name = "lblVersion"
        '
        'btn_TransToCloud
        '
        resources.ApplyResources(Me.btn_TransToCloud, "btn_TransToCloud")
        Me.btn_TransToCloud.Name = "btn_TransToCloud"
        Me.btn_TransToCloud.UseCompatibleTextRendering = True
        '
        'btn_Exit1
        '
        resources.ApplyResources(Me.btn_Exit1, "btn_Exit1")
        Me.btn_Exit1.Name = "btn_Exit1"
        Me.btn_Exit1.UseCompatibleTextRendering = True
        '
        'lbl_hintPwd
        '
        resources.ApplyResources(Me.lbl_hintPwd, "lbl_hintPwd")
        Me.lbl_hintPwd.ForeColor = System.Drawing.Color.Red
        Me.lbl_hintPwd.Name = "lbl_hintPwd"
        '
        'btn_TranningMass
        '
        resources.ApplyResources(Me.btn_TranningMass, "btn_TranningMass")
        Me.btn_TranningMass.Name = "btn_TranningMass"
        Me.btn_TranningMass.UseCompatibleTextRendering = True
        '
        'btn_KeyBoard1
        '
        resources.ApplyResources(Me.btn_KeyBoard1, "btn_KeyBoard1")
        Me.btn_KeyBoard1.Name = "btn_KeyBoard1"
        Me.btn_KeyBoard1.UseCompatibleTextRendering = True
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'TimerRunJobAutoDelete
        '
        Me.TimerRunJobAutoDelete.Enabled = True
        Me.TimerRunJobAutoDelete.Interval = 60000
        '
        'frm_Login
        '
        Me.AcceptButton = Me.btn_Login
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.CancelButton = Me.btn_CancelLog
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btn_KeyBoard1)
        Me.Controls.Add(Me.btn_TranningMass)
        Me.Controls.Add(Me.lbl_hintPwd)
        Me.Controls.Add(Me.btn_TransToCloud)
        Me.Controls.Add(Me.btn_Exit1)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lbl_Linces)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.lbl_TransData)
        Me.Controls.Add(Me.btn_CloseHidden)
        Me.Controls.Add(Me.lbl_ExcelFile)
        Me.Controls.Add(Me.lbl_BackupData)
        Me.Controls.Add(Me.PrgWorker)
        Me.Controls.Add(Me.lblActiveCode)
        Me.Controls.Add(Me.cmbdatabase)
        Me.Controls.Add(Me.cmbserver)
        Me.Controls.Add(Me.lbl_ArPassword)
        Me.Controls.Add(Me.lbl_ArUserName)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.lblRemainderDay)
        Me.Controls.Add(Me.lbl_AboutComp1)
        Me.Controls.Add(Me.lblTime)
        Me.Controls.Add(Me.cmdUsersName)
        Me.Controls.Add(Me.pbLoginLogo)
        Me.Controls.Add(Me.btn_CheckOut)
        Me.Controls.Add(Me.btn_CheckIn)
        Me.Controls.Add(Me.btn_CancelLog)
        Me.Controls.Add(Me.btn_Login)
        Me.Controls.Add(Me.txtPassword)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Login"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        CType(Me.pbLoginLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_CheckOut As Button
    Friend WithEvents btn_CheckIn As Button
    Friend WithEvents pbLoginLogo As PictureBox
    Friend WithEvents cmdUsersName As ComboBox
    Friend WithEvents lblTime As Label
    Friend WithEvents TimerDateTime As Timer
    Friend WithEvents lblDate As Label
    Friend WithEvents lbl_AboutComp1 As Label
    Friend WithEvents lblRemainderDay As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents lbl_ArUserName As Label
    Friend WithEvents lbl_ArPassword As Label
    Friend WithEvents cmbserver As ComboBox
    Friend WithEvents cmbdatabase As ComboBox
    Friend WithEvents lblActiveCode As Label
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents PrgWorker As ProgressBar
    Friend WithEvents lbl_BackupData As Label
    Friend WithEvents lbl_ExcelFile As Label
    Friend WithEvents btn_CloseHidden As Button
    Friend WithEvents btn_Login As Button
    Friend WithEvents btn_CancelLog As Button
    Friend WithEvents lbl_Linces As LinkLabel
    Friend WithEvents Timer_TransferData As Timer
    Friend WithEvents lbl_TransData As Label
    Friend WithEvents BackWorkCopy As System.ComponentModel.BackgroundWorker
    Friend WithEvents btn_TransToCloud As Button
    Friend WithEvents btn_Exit1 As Button
    Friend WithEvents lbl_hintPwd As Label
    Friend WithEvents btn_TranningMass As Button
    Friend WithEvents btn_KeyBoard1 As Button
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents lblVersion As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents TimerRunJobAutoDelete As Timer
End Class
