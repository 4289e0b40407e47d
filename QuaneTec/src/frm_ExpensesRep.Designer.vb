<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ExpensesRep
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ExpensesRep))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lbl_FromDate = New System.Windows.Forms.Label()
        Me.dtpStartDate = New System.Windows.Forms.DateTimePicker()
        Me.lbl_ToDate = New System.Windows.Forms.Label()
        Me.dtpEndDate = New System.Windows.Forms.DateTimePicker()
        Me.lbl_FromTime = New System.Windows.Forms.Label()
        Me.mtbStartTime = New System.Windows.Forms.MaskedTextBox()
        Me.lbl_ToTime = New System.Windows.Forms.Label()
        Me.mtbEndTime = New System.Windows.Forms.MaskedTextBox()
        Me.lbl_PointNo = New System.Windows.Forms.Label()
        Me.cmbPoint = New System.Windows.Forms.ComboBox()
        Me.lbl_ExpType = New System.Windows.Forms.Label()
        Me.cmbExpType = New System.Windows.Forms.ComboBox()
        Me.lbl_MinExpValue = New System.Windows.Forms.Label()
        Me.txtMinValue = New System.Windows.Forms.TextBox()
        Me.lbl_MaxExpValue = New System.Windows.Forms.Label()
        Me.txtMaxValue = New System.Windows.Forms.TextBox()
        Me.btn_Show = New System.Windows.Forms.Button()
        Me.btn_PrintReport = New System.Windows.Forms.Button()
        Me.btn_DetailsGroup = New System.Windows.Forms.Button()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.lbl_TotalExp = New System.Windows.Forms.Label()
        Me.lblTotalExpValue = New System.Windows.Forms.Label()
        Me.gvExpenses = New System.Windows.Forms.DataGridView()
        Me.GroupBox1.SuspendLayout()
        CType(Me.gvExpenses, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lbl_FromDate)
        Me.GroupBox1.Controls.Add(Me.dtpStartDate)
        Me.GroupBox1.Controls.Add(Me.lbl_ToDate)
        Me.GroupBox1.Controls.Add(Me.dtpEndDate)
        Me.GroupBox1.Controls.Add(Me.lbl_FromTime)
        Me.GroupBox1.Controls.Add(Me.mtbStartTime)
        Me.GroupBox1.Controls.Add(Me.lbl_ToTime)
        Me.GroupBox1.Controls.Add(Me.mtbEndTime)
        Me.GroupBox1.Controls.Add(Me.lbl_PointNo)
        Me.GroupBox1.Controls.Add(Me.cmbPoint)
        Me.GroupBox1.Controls.Add(Me.lbl_ExpType)
        Me.GroupBox1.Controls.Add(Me.cmbExpType)
        Me.GroupBox1.Controls.Add(Me.lbl_MinExpValue)
        Me.GroupBox1.Controls.Add(Me.txtMinValue)
        Me.GroupBox1.Controls.Add(Me.lbl_MaxExpValue)
        Me.GroupBox1.Controls.Add(Me.txtMaxValue)
        Me.GroupBox1.Controls.Add(Me.btn_Show)
        Me.GroupBox1.Controls.Add(Me.btn_PrintReport)
        Me.GroupBox1.Controls.Add(Me.btn_DetailsGroup)
        Me.GroupBox1.Controls.Add(Me.btn_Close)
        Me.GroupBox1.Controls.Add(Me.lbl_TotalExp)
        Me.GroupBox1.Controls.Add(Me.lblTotalExpValue)
        Me.GroupBox1.Controls.Add(Me.gvExpenses)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'lbl_FromDate
        '
        resources.ApplyResources(Me.lbl_FromDate, "lbl_FromDate")
        Me.lbl_FromDate.Name = "lbl_FromDate"
        '
        'dtpStartDate
        '
        Me.dtpStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        resources.ApplyResources(Me.dtpStartDate, "dtpStartDate")
        Me.dtpStartDate.Name = "dtpStartDate"
        Me.dtpStartDate.TabIndex = 2
        '
        'lbl_ToDate
        '
        resources.ApplyResources(Me.lbl_ToDate, "lbl_ToDate")
        Me.lbl_ToDate.Name = "lbl_ToDate"
        '
        'dtpEndDate
        '
        Me.dtpEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        resources.ApplyResources(Me.dtpEndDate, "dtpEndDate")
        Me.dtpEndDate.Name = "dtpEndDate"
        Me.dtpEndDate.TabIndex = 4
        '
        'lbl_FromTime
        '
        resources.ApplyResources(Me.lbl_FromTime, "lbl_FromTime")
        Me.lbl_FromTime.Name = "lbl_FromTime"
        '
        'mtbStartTime
        '
        resources.ApplyResources(Me.mtbStartTime, "mtbStartTime")
        Me.mtbStartTime.Name = "mtbStartTime"
        Me.mtbStartTime.TabIndex = 6
        '
        'lbl_ToTime
        '
        resources.ApplyResources(Me.lbl_ToTime, "lbl_ToTime")
        Me.lbl_ToTime.Name = "lbl_ToTime"
        '
        'mtbEndTime
        '
        resources.ApplyResources(Me.mtbEndTime, "mtbEndTime")
        Me.mtbEndTime.Name = "mtbEndTime"
        Me.mtbEndTime.TabIndex = 8
        '
        'lbl_PointNo
        '
        resources.ApplyResources(Me.lbl_PointNo, "lbl_PointNo")
        Me.lbl_PointNo.Name = "lbl_PointNo"
        '
        'cmbPoint
        '
        Me.cmbPoint.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPoint.FormattingEnabled = True
        resources.ApplyResources(Me.cmbPoint, "cmbPoint")
        Me.cmbPoint.Name = "cmbPoint"
        Me.cmbPoint.TabIndex = 10
        '
        'lbl_ExpType
        '
        resources.ApplyResources(Me.lbl_ExpType, "lbl_ExpType")
        Me.lbl_ExpType.Name = "lbl_ExpType"
        '
        'cmbExpType
        '
        Me.cmbExpType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExpType.FormattingEnabled = True
        resources.ApplyResources(Me.cmbExpType, "cmbExpType")
        Me.cmbExpType.Name = "cmbExpType"
        Me.cmbExpType.TabIndex = 12
        '
        'lbl_MinExpValue
        '
        resources.ApplyResources(Me.lbl_MinExpValue, "lbl_MinExpValue")
        Me.lbl_MinExpValue.Name = "lbl_MinExpValue"
        '
        'txtMinValue
        '
        Me.txtMinValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtMinValue, "txtMinValue")
        Me.txtMinValue.Name = "txtMinValue"
        Me.txtMinValue.TabIndex = 14
        '
        'lbl_MaxExpValue
        '
        resources.ApplyResources(Me.lbl_MaxExpValue, "lbl_MaxExpValue")
        Me.lbl_MaxExpValue.Name = "lbl_MaxExpValue"
        '
        'txtMaxValue
        '
        Me.txtMaxValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtMaxValue, "txtMaxValue")
        Me.txtMaxValue.Name = "txtMaxValue"
        Me.txtMaxValue.TabIndex = 16
        '
        'btn_Show
        '
        Me.btn_Show.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.btn_Show, "btn_Show")
        Me.btn_Show.Name = "btn_Show"
        Me.btn_Show.TabIndex = 17
        '
        'btn_PrintReport
        '
        Me.btn_PrintReport.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.btn_PrintReport, "btn_PrintReport")
        Me.btn_PrintReport.Name = "btn_PrintReport"
        Me.btn_PrintReport.TabIndex = 18
        '
        'btn_DetailsGroup
        '
        Me.btn_DetailsGroup.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.btn_DetailsGroup, "btn_DetailsGroup")
        Me.btn_DetailsGroup.Name = "btn_DetailsGroup"
        Me.btn_DetailsGroup.TabIndex = 19
        '
        'btn_Close
        '
        Me.btn_Close.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.btn_Close, "btn_Close")
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.TabIndex = 20
        '
        'lbl_TotalExp
        '
        resources.ApplyResources(Me.lbl_TotalExp, "lbl_TotalExp")
        Me.lbl_TotalExp.Name = "lbl_TotalExp"
        '
        'lblTotalExpValue
        '
        resources.ApplyResources(Me.lblTotalExpValue, "lblTotalExpValue")
        Me.lblTotalExpValue.Name = "lblTotalExpValue"
        '
        'gvExpenses
        '
        Me.gvExpenses.AllowUserToAddRows = False
        Me.gvExpenses.AllowUserToDeleteRows = False
        Me.gvExpenses.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvExpenses.ReadOnly = True
        Me.gvExpenses.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        resources.ApplyResources(Me.gvExpenses, "gvExpenses")
        Me.gvExpenses.Name = "gvExpenses"
        Me.gvExpenses.TabIndex = 23
        '
        'frm_ExpensesRep
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frm_ExpensesRep"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.gvExpenses, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents lbl_FromDate As Label
    Friend WithEvents dtpStartDate As DateTimePicker
    Friend WithEvents lbl_ToDate As Label
    Friend WithEvents dtpEndDate As DateTimePicker
    Friend WithEvents lbl_FromTime As Label
    Friend WithEvents mtbStartTime As MaskedTextBox
    Friend WithEvents lbl_ToTime As Label
    Friend WithEvents mtbEndTime As MaskedTextBox
    Friend WithEvents lbl_PointNo As Label
    Friend WithEvents cmbPoint As ComboBox
    Friend WithEvents lbl_ExpType As Label
    Friend WithEvents cmbExpType As ComboBox
    Friend WithEvents lbl_MinExpValue As Label
    Friend WithEvents txtMinValue As TextBox
    Friend WithEvents lbl_MaxExpValue As Label
    Friend WithEvents txtMaxValue As TextBox
    Friend WithEvents btn_Show As Button
    Friend WithEvents btn_PrintReport As Button
    Friend WithEvents btn_DetailsGroup As Button
    Friend WithEvents btn_Close As Button
    Friend WithEvents lbl_TotalExp As Label
    Friend WithEvents lblTotalExpValue As Label
    Friend WithEvents gvExpenses As DataGridView
End Class
