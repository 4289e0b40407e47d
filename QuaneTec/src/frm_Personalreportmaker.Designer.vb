<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_Personalreportmaker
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Personalreportmaker))
        Dim DataGridViewCellStyle1 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Me.GV_Employee = New System.Windows.Forms.DataGridView()
        Me.Col_Code = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_TimeIn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TimeOut = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_WorkHoureNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Btn_ScheduleEmp = New System.Windows.Forms.Button()
        Me.CB_PrintEmp = New System.Windows.Forms.CheckBox()
        Me.MaskedTextBox2 = New System.Windows.Forms.MaskedTextBox()
        Me.MaskedTextBox1 = New System.Windows.Forms.MaskedTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl_ToDate = New System.Windows.Forms.Label()
        Me.lbl_FromDate = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.TreeActiveGroup = New System.Windows.Forms.TreeView()
        Me.lbl_EmpNo = New System.Windows.Forms.Label()
        Me.txtReceiptVouchNo = New System.Windows.Forms.TextBox()
        Me.Btn_PrintScheduleEmp = New System.Windows.Forms.Button()
        CType(Me.GV_Employee, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GV_Employee
        '
        resources.ApplyResources(Me.GV_Employee, "GV_Employee")
        Me.GV_Employee.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GV_Employee.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_Code, Me.Col_Date, Me.Col_TimeIn, Me.TimeOut, Me.Col_WorkHoureNo})
        Me.GV_Employee.Name = "GV_Employee"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GV_Employee.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.GV_Employee.RowsDefaultCellStyle = DataGridViewCellStyle2
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Col_Code.DefaultCellStyle = DataGridViewCellStyle3
        resources.ApplyResources(Me.Col_Code, "Col_Code")
        Me.Col_Code.Name = "Col_Code"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Col_Date.DefaultCellStyle = DataGridViewCellStyle4
        resources.ApplyResources(Me.Col_Date, "Col_Date")
        Me.Col_Date.Name = "Col_Date"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Col_TimeIn.DefaultCellStyle = DataGridViewCellStyle5
        resources.ApplyResources(Me.Col_TimeIn, "Col_TimeIn")
        Me.Col_TimeIn.Name = "Col_TimeIn"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.TimeOut.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.TimeOut, "TimeOut")
        Me.TimeOut.Name = "TimeOut"
        resources.ApplyResources(Me.Col_WorkHoureNo, "Col_WorkHoureNo")
        Me.Col_WorkHoureNo.Name = "Col_WorkHoureNo"
        '
        'Btn_ScheduleEmp
        '
        resources.ApplyResources(Me.Btn_ScheduleEmp, "Btn_ScheduleEmp")
        Me.Btn_ScheduleEmp.Name = "Btn_ScheduleEmp"
        Me.Btn_ScheduleEmp.UseVisualStyleBackColor = True
        '
        'CB_PrintEmp
        '
        resources.ApplyResources(Me.CB_PrintEmp, "CB_PrintEmp")
        Me.CB_PrintEmp.Checked = True
        Me.CB_PrintEmp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_PrintEmp.Name = "CB_PrintEmp"
        Me.CB_PrintEmp.UseVisualStyleBackColor = True
        '
        'MaskedTextBox2
        '
        resources.ApplyResources(Me.MaskedTextBox2, "MaskedTextBox2")
        Me.MaskedTextBox2.Name = "MaskedTextBox2"
        Me.MaskedTextBox2.ValidatingType = GetType(Date)
        '
        'MaskedTextBox1
        '
        resources.ApplyResources(Me.MaskedTextBox1, "MaskedTextBox1")
        Me.MaskedTextBox1.Name = "MaskedTextBox1"
        Me.MaskedTextBox1.ValidatingType = GetType(Date)
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'lbl_ToDate
        '
        resources.ApplyResources(Me.lbl_ToDate, "lbl_ToDate")
        Me.lbl_ToDate.Name = "lbl_ToDate"
        '
        'lbl_FromDate
        '
        resources.ApplyResources(Me.lbl_FromDate, "lbl_FromDate")
        Me.lbl_FromDate.Name = "lbl_FromDate"
        '
        'ComboBox2
        '
        resources.ApplyResources(Me.ComboBox2, "ComboBox2")
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {resources.GetString("ComboBox2.Items"), resources.GetString("ComboBox2.Items1")})
        Me.ComboBox2.Name = "ComboBox2"
        '
        'TreeActiveGroup
        '
        resources.ApplyResources(Me.TreeActiveGroup, "TreeActiveGroup")
        Me.TreeActiveGroup.Name = "TreeActiveGroup"
        '
        'lbl_EmpNo
        '
        resources.ApplyResources(Me.lbl_EmpNo, "lbl_EmpNo")
        Me.lbl_EmpNo.Name = "lbl_EmpNo"
        '
        'txtReceiptVouchNo
        '
        resources.ApplyResources(Me.txtReceiptVouchNo, "txtReceiptVouchNo")
        Me.txtReceiptVouchNo.BackColor = System.Drawing.Color.White
        Me.txtReceiptVouchNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReceiptVouchNo.Name = "txtReceiptVouchNo"
        '
        'Btn_PrintScheduleEmp
        '
        resources.ApplyResources(Me.Btn_PrintScheduleEmp, "Btn_PrintScheduleEmp")
        Me.Btn_PrintScheduleEmp.Name = "Btn_PrintScheduleEmp"
        Me.Btn_PrintScheduleEmp.UseVisualStyleBackColor = True
        '
        'frm_Personalreportmaker
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Btn_PrintScheduleEmp)
        Me.Controls.Add(Me.txtReceiptVouchNo)
        Me.Controls.Add(Me.lbl_EmpNo)
        Me.Controls.Add(Me.CB_PrintEmp)
        Me.Controls.Add(Me.MaskedTextBox2)
        Me.Controls.Add(Me.MaskedTextBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbl_ToDate)
        Me.Controls.Add(Me.lbl_FromDate)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.TreeActiveGroup)
        Me.Controls.Add(Me.GV_Employee)
        Me.Controls.Add(Me.Btn_ScheduleEmp)
        Me.Name = "frm_Personalreportmaker"
        CType(Me.GV_Employee, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GV_Employee As DataGridView
    Friend WithEvents Btn_ScheduleEmp As Button
    Friend WithEvents CB_PrintEmp As CheckBox
    Friend WithEvents MaskedTextBox2 As MaskedTextBox
    Friend WithEvents MaskedTextBox1 As MaskedTextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents lbl_ToDate As Label
    Friend WithEvents lbl_FromDate As Label
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents TreeActiveGroup As TreeView
    Friend WithEvents lbl_EmpNo As Label
    Friend WithEvents txtReceiptVouchNo As TextBox
    Friend WithEvents Btn_PrintScheduleEmp As Button
    Friend WithEvents Col_Code As DataGridViewTextBoxColumn
    Friend WithEvents Col_Date As DataGridViewTextBoxColumn
    Friend WithEvents Col_TimeIn As DataGridViewTextBoxColumn
    Friend WithEvents TimeOut As DataGridViewTextBoxColumn
    Friend WithEvents Col_WorkHoureNo As DataGridViewTextBoxColumn
End Class
