<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_UserCashDawaer
    Inherits System.Windows.Forms.Form

    'MDIChild overrides dispose to clean up the component list.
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

    'Required by the MDIChild Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the MDIChild Form Designer
    'It can be modified using the MDIChild Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_UserCashDawaer))
        Me.cmdCashier = New System.Windows.Forms.ComboBox()
        Me.dtpStartDate = New System.Windows.Forms.DateTimePicker()
        Me.lbl_FromDate1 = New System.Windows.Forms.Label()
        Me.dtpEndDate = New System.Windows.Forms.DateTimePicker()
        Me.mtbEndTime = New System.Windows.Forms.MaskedTextBox()
        Me.mtbStartTime = New System.Windows.Forms.MaskedTextBox()
        Me.lbl_ToHour = New System.Windows.Forms.Label()
        Me.lbl_FromHour = New System.Windows.Forms.Label()
        Me.lbl_ToDate1 = New System.Windows.Forms.Label()
        Me.CB_ByShift = New System.Windows.Forms.CheckBox()
        Me.DGVCashInformation = New System.Windows.Forms.DataGridView()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_NUM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_UserLoginName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ActionTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lbl_CountOpenCash = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbl_Casher = New System.Windows.Forms.Label()
        CType(Me.DGVCashInformation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdCashier
        '
        Me.cmdCashier.FormattingEnabled = True
        resources.ApplyResources(Me.cmdCashier, "cmdCashier")
        Me.cmdCashier.Name = "cmdCashier"
        '
        'dtpStartDate
        '
        Me.dtpStartDate.Checked = False
        Me.dtpStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        resources.ApplyResources(Me.dtpStartDate, "dtpStartDate")
        Me.dtpStartDate.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        Me.dtpStartDate.MinDate = New Date(2012, 1, 1, 0, 0, 0, 0)
        Me.dtpStartDate.Name = "dtpStartDate"
        '
        'lbl_FromDate1
        '
        resources.ApplyResources(Me.lbl_FromDate1, "lbl_FromDate1")
        Me.lbl_FromDate1.Name = "lbl_FromDate1"
        '
        'dtpEndDate
        '
        Me.dtpEndDate.Checked = False
        Me.dtpEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        resources.ApplyResources(Me.dtpEndDate, "dtpEndDate")
        Me.dtpEndDate.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        Me.dtpEndDate.MinDate = New Date(2012, 1, 1, 0, 0, 0, 0)
        Me.dtpEndDate.Name = "dtpEndDate"
        '
        'mtbEndTime
        '
        resources.ApplyResources(Me.mtbEndTime, "mtbEndTime")
        Me.mtbEndTime.Name = "mtbEndTime"
        Me.mtbEndTime.ValidatingType = GetType(Date)
        '
        'mtbStartTime
        '
        resources.ApplyResources(Me.mtbStartTime, "mtbStartTime")
        Me.mtbStartTime.Name = "mtbStartTime"
        Me.mtbStartTime.ValidatingType = GetType(Date)
        '
        'lbl_ToHour
        '
        resources.ApplyResources(Me.lbl_ToHour, "lbl_ToHour")
        Me.lbl_ToHour.Name = "lbl_ToHour"
        '
        'lbl_FromHour
        '
        resources.ApplyResources(Me.lbl_FromHour, "lbl_FromHour")
        Me.lbl_FromHour.Name = "lbl_FromHour"
        '
        'lbl_ToDate1
        '
        resources.ApplyResources(Me.lbl_ToDate1, "lbl_ToDate1")
        Me.lbl_ToDate1.Name = "lbl_ToDate1"
        '
        'CB_ByShift
        '
        resources.ApplyResources(Me.CB_ByShift, "CB_ByShift")
        Me.CB_ByShift.Name = "CB_ByShift"
        Me.CB_ByShift.UseVisualStyleBackColor = True
        '
        'DGVCashInformation
        '
        Me.DGVCashInformation.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DGVCashInformation.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVCashInformation.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.Col_NUM, Me.Col_UserLoginName, Me.Col_ActionTime})
        Me.DGVCashInformation.GridColor = System.Drawing.SystemColors.ActiveCaption
        resources.ApplyResources(Me.DGVCashInformation, "DGVCashInformation")
        Me.DGVCashInformation.MultiSelect = False
        Me.DGVCashInformation.Name = "DGVCashInformation"
        Me.DGVCashInformation.ReadOnly = True
        Me.DGVCashInformation.RowHeadersVisible = False
        Me.DGVCashInformation.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        resources.ApplyResources(Me.ID, "ID")
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        '
        'Col_NUM
        '
        Me.Col_NUM.DataPropertyName = "NUM"
        resources.ApplyResources(Me.Col_NUM, "Col_NUM")
        Me.Col_NUM.Name = "Col_NUM"
        Me.Col_NUM.ReadOnly = True
        '
        'Col_UserLoginName
        '
        Me.Col_UserLoginName.DataPropertyName = "User_Login_Name"
        resources.ApplyResources(Me.Col_UserLoginName, "Col_UserLoginName")
        Me.Col_UserLoginName.Name = "Col_UserLoginName"
        Me.Col_UserLoginName.ReadOnly = True
        '
        'Col_ActionTime
        '
        Me.Col_ActionTime.DataPropertyName = "Action_Time"
        resources.ApplyResources(Me.Col_ActionTime, "Col_ActionTime")
        Me.Col_ActionTime.Name = "Col_ActionTime"
        Me.Col_ActionTime.ReadOnly = True
        '
        'lbl_CountOpenCash
        '
        resources.ApplyResources(Me.lbl_CountOpenCash, "lbl_CountOpenCash")
        Me.lbl_CountOpenCash.Name = "lbl_CountOpenCash"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'lbl_Casher
        '
        resources.ApplyResources(Me.lbl_Casher, "lbl_Casher")
        Me.lbl_Casher.Name = "lbl_Casher"
        '
        'frm_UserCashDawaer
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbl_CountOpenCash)
        Me.Controls.Add(Me.DGVCashInformation)
        Me.Controls.Add(Me.CB_ByShift)
        Me.Controls.Add(Me.cmdCashier)
        Me.Controls.Add(Me.dtpStartDate)
        Me.Controls.Add(Me.lbl_Casher)
        Me.Controls.Add(Me.lbl_FromDate1)
        Me.Controls.Add(Me.dtpEndDate)
        Me.Controls.Add(Me.mtbEndTime)
        Me.Controls.Add(Me.mtbStartTime)
        Me.Controls.Add(Me.lbl_ToHour)
        Me.Controls.Add(Me.lbl_FromHour)
        Me.Controls.Add(Me.lbl_ToDate1)
        Me.Name = "frm_UserCashDawaer"
        CType(Me.DGVCashInformation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cmdCashier As System.Windows.Forms.ComboBox
    Friend WithEvents dtpStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_FromDate1 As System.Windows.Forms.Label
    Friend WithEvents dtpEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents mtbEndTime As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mtbStartTime As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lbl_ToHour As System.Windows.Forms.Label
    Friend WithEvents lbl_FromHour As System.Windows.Forms.Label
    Friend WithEvents lbl_ToDate1 As System.Windows.Forms.Label
    Friend WithEvents CB_ByShift As System.Windows.Forms.CheckBox
    Friend WithEvents DGVCashInformation As System.Windows.Forms.DataGridView
    Friend WithEvents lbl_CountOpenCash As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_NUM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_UserLoginName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_ActionTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lbl_Casher As System.Windows.Forms.Label
    Friend WithEvents ErrorProviderTime As System.Windows.Forms.ErrorProvider
End Class
