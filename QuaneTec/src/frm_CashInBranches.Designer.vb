<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_CashInBranches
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_CashInBranches))
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Btn_Refresh = New System.Windows.Forms.Button()
        Me.GV_CashInBranch = New System.Windows.Forms.DataGridView()
        Me.CS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_BranchName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Value = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.mtbStartTime = New System.Windows.Forms.MaskedTextBox()
        Me.dtpStartDate = New System.Windows.Forms.DateTimePicker()
        Me.mtbEndTime = New System.Windows.Forms.MaskedTextBox()
        Me.dtpEndDate = New System.Windows.Forms.DateTimePicker()
        CType(Me.GV_CashInBranch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Btn_Refresh
        '
        resources.ApplyResources(Me.Btn_Refresh, "Btn_Refresh")
        Me.Btn_Refresh.Name = "Btn_Refresh"
        Me.Btn_Refresh.UseVisualStyleBackColor = True
        '
        'GV_CashInBranch
        '
        resources.ApplyResources(Me.GV_CashInBranch, "GV_CashInBranch")
        Me.GV_CashInBranch.AllowUserToAddRows = False
        Me.GV_CashInBranch.AllowUserToDeleteRows = False
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GV_CashInBranch.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        Me.GV_CashInBranch.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GV_CashInBranch.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.GV_CashInBranch.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GV_CashInBranch.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CS, Me.Col_BranchName, Me.Col_Value})
        Me.GV_CashInBranch.Name = "GV_CashInBranch"
        Me.GV_CashInBranch.ReadOnly = True
        '
        'CS
        '
        resources.ApplyResources(Me.CS, "CS")
        Me.CS.Name = "CS"
        Me.CS.ReadOnly = True
        '
        'Col_BranchName
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Col_BranchName.DefaultCellStyle = DataGridViewCellStyle11
        resources.ApplyResources(Me.Col_BranchName, "Col_BranchName")
        Me.Col_BranchName.Name = "Col_BranchName"
        Me.Col_BranchName.ReadOnly = True
        '
        'Col_Value
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Col_Value.DefaultCellStyle = DataGridViewCellStyle12
        resources.ApplyResources(Me.Col_Value, "Col_Value")
        Me.Col_Value.Name = "Col_Value"
        Me.Col_Value.ReadOnly = True
        '
        'mtbStartTime
        '
        resources.ApplyResources(Me.mtbStartTime, "mtbStartTime")
        Me.mtbStartTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.mtbStartTime.Name = "mtbStartTime"
        Me.mtbStartTime.ValidatingType = GetType(Date)
        '
        'dtpStartDate
        '
        resources.ApplyResources(Me.dtpStartDate, "dtpStartDate")
        Me.dtpStartDate.Checked = False
        Me.dtpStartDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.dtpStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpStartDate.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        Me.dtpStartDate.MinDate = New Date(2012, 1, 1, 0, 0, 0, 0)
        Me.dtpStartDate.Name = "dtpStartDate"
        '
        'mtbEndTime
        '
        resources.ApplyResources(Me.mtbEndTime, "mtbEndTime")
        Me.mtbEndTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.mtbEndTime.Name = "mtbEndTime"
        Me.mtbEndTime.ValidatingType = GetType(Date)
        '
        'dtpEndDate
        '
        resources.ApplyResources(Me.dtpEndDate, "dtpEndDate")
        Me.dtpEndDate.Checked = False
        Me.dtpEndDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.dtpEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpEndDate.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        Me.dtpEndDate.MinDate = New Date(2012, 1, 1, 0, 0, 0, 0)
        Me.dtpEndDate.Name = "dtpEndDate"
        '
        'frm_CashInBranches
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Controls.Add(Me.mtbEndTime)
        Me.Controls.Add(Me.dtpEndDate)
        Me.Controls.Add(Me.mtbStartTime)
        Me.Controls.Add(Me.dtpStartDate)
        Me.Controls.Add(Me.GV_CashInBranch)
        Me.Controls.Add(Me.Btn_Refresh)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frm_CashInBranches"
        CType(Me.GV_CashInBranch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_Refresh As Button
    Friend WithEvents GV_CashInBranch As DataGridView
    Friend WithEvents CS As DataGridViewTextBoxColumn
    Friend WithEvents Col_BranchName As DataGridViewTextBoxColumn
    Friend WithEvents Col_Value As DataGridViewTextBoxColumn
    Friend WithEvents mtbStartTime As MaskedTextBox
    Friend WithEvents dtpStartDate As DateTimePicker
    Friend WithEvents mtbEndTime As MaskedTextBox
    Friend WithEvents dtpEndDate As DateTimePicker
End Class
