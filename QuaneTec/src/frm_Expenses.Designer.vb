<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Expenses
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Expenses))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btn_StripNew = New System.Windows.Forms.ToolStripButton()
        Me.btn_StripUpdate = New System.Windows.Forms.ToolStripButton()
        Me.btn_StripDelete = New System.Windows.Forms.ToolStripButton()
        Me.btn_StripSave = New System.Windows.Forms.ToolStripButton()
        Me.btn_StripRefresh = New System.Windows.Forms.ToolStripButton()
        Me.btn_StripExit = New System.Windows.Forms.ToolStripButton()
        Me.lbl_ExpNo = New System.Windows.Forms.Label()
        Me.txtExpID = New System.Windows.Forms.TextBox()
        Me.lbl_ExpType = New System.Windows.Forms.Label()
        Me.cmbExpType = New System.Windows.Forms.ComboBox()
        Me.lbl_ExpValue = New System.Windows.Forms.Label()
        Me.txtExpValue = New System.Windows.Forms.TextBox()
        Me.lbl_ExpDate = New System.Windows.Forms.Label()
        Me.dtpExpDate = New System.Windows.Forms.DateTimePicker()
        Me.lbl_PointNo = New System.Windows.Forms.Label()
        Me.cmbPoint = New System.Windows.Forms.ComboBox()
        Me.CB_DedOfExp = New System.Windows.Forms.CheckBox()
        Me.lbl_Notes = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.gvExpenses = New System.Windows.Forms.DataGridView()
        Me.GroupBox1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.gvExpenses, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ToolStrip1)
        Me.GroupBox1.Controls.Add(Me.lbl_ExpNo)
        Me.GroupBox1.Controls.Add(Me.txtExpID)
        Me.GroupBox1.Controls.Add(Me.lbl_ExpType)
        Me.GroupBox1.Controls.Add(Me.cmbExpType)
        Me.GroupBox1.Controls.Add(Me.lbl_ExpValue)
        Me.GroupBox1.Controls.Add(Me.txtExpValue)
        Me.GroupBox1.Controls.Add(Me.lbl_ExpDate)
        Me.GroupBox1.Controls.Add(Me.dtpExpDate)
        Me.GroupBox1.Controls.Add(Me.lbl_PointNo)
        Me.GroupBox1.Controls.Add(Me.cmbPoint)
        Me.GroupBox1.Controls.Add(Me.CB_DedOfExp)
        Me.GroupBox1.Controls.Add(Me.lbl_Notes)
        Me.GroupBox1.Controls.Add(Me.txtNotes)
        Me.GroupBox1.Controls.Add(Me.gvExpenses)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_StripNew, Me.btn_StripUpdate, Me.btn_StripDelete, Me.btn_StripSave, Me.btn_StripRefresh, Me.btn_StripExit})
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'btn_StripNew
        '
        Me.btn_StripNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.btn_StripNew, "btn_StripNew")
        Me.btn_StripNew.Name = "btn_StripNew"
        '
        'btn_StripUpdate
        '
        Me.btn_StripUpdate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.btn_StripUpdate, "btn_StripUpdate")
        Me.btn_StripUpdate.Name = "btn_StripUpdate"
        '
        'btn_StripDelete
        '
        Me.btn_StripDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.btn_StripDelete, "btn_StripDelete")
        Me.btn_StripDelete.Name = "btn_StripDelete"
        '
        'btn_StripSave
        '
        Me.btn_StripSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.btn_StripSave, "btn_StripSave")
        Me.btn_StripSave.Name = "btn_StripSave"
        '
        'btn_StripRefresh
        '
        Me.btn_StripRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.btn_StripRefresh, "btn_StripRefresh")
        Me.btn_StripRefresh.Name = "btn_StripRefresh"
        '
        'btn_StripExit
        '
        Me.btn_StripExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.btn_StripExit, "btn_StripExit")
        Me.btn_StripExit.Name = "btn_StripExit"
        '
        'lbl_ExpNo
        '
        resources.ApplyResources(Me.lbl_ExpNo, "lbl_ExpNo")
        Me.lbl_ExpNo.Name = "lbl_ExpNo"
        '
        'txtExpID
        '
        Me.txtExpID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtExpID.ReadOnly = True
        resources.ApplyResources(Me.txtExpID, "txtExpID")
        Me.txtExpID.Name = "txtExpID"
        Me.txtExpID.TabIndex = 9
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
        Me.cmbExpType.TabIndex = 11
        '
        'lbl_ExpValue
        '
        resources.ApplyResources(Me.lbl_ExpValue, "lbl_ExpValue")
        Me.lbl_ExpValue.Name = "lbl_ExpValue"
        '
        'txtExpValue
        '
        Me.txtExpValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtExpValue, "txtExpValue")
        Me.txtExpValue.Name = "txtExpValue"
        Me.txtExpValue.TabIndex = 13
        '
        'lbl_ExpDate
        '
        resources.ApplyResources(Me.lbl_ExpDate, "lbl_ExpDate")
        Me.lbl_ExpDate.Name = "lbl_ExpDate"
        '
        'dtpExpDate
        '
        Me.dtpExpDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        resources.ApplyResources(Me.dtpExpDate, "dtpExpDate")
        Me.dtpExpDate.Name = "dtpExpDate"
        Me.dtpExpDate.TabIndex = 15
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
        Me.cmbPoint.TabIndex = 17
        '
        'CB_DedOfExp
        '
        Me.CB_DedOfExp.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.CB_DedOfExp, "CB_DedOfExp")
        Me.CB_DedOfExp.Name = "CB_DedOfExp"
        Me.CB_DedOfExp.TabIndex = 18
        '
        'lbl_Notes
        '
        resources.ApplyResources(Me.lbl_Notes, "lbl_Notes")
        Me.lbl_Notes.Name = "lbl_Notes"
        '
        'txtNotes
        '
        Me.txtNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtNotes, "txtNotes")
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.TabIndex = 20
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
        Me.gvExpenses.TabIndex = 21
        '
        'frm_Expenses
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frm_Expenses"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.gvExpenses, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents btn_StripNew As ToolStripButton
    Friend WithEvents btn_StripUpdate As ToolStripButton
    Friend WithEvents btn_StripDelete As ToolStripButton
    Friend WithEvents btn_StripSave As ToolStripButton
    Friend WithEvents btn_StripRefresh As ToolStripButton
    Friend WithEvents btn_StripExit As ToolStripButton
    Friend WithEvents lbl_ExpNo As Label
    Friend WithEvents txtExpID As TextBox
    Friend WithEvents lbl_ExpType As Label
    Friend WithEvents cmbExpType As ComboBox
    Friend WithEvents lbl_ExpValue As Label
    Friend WithEvents txtExpValue As TextBox
    Friend WithEvents lbl_ExpDate As Label
    Friend WithEvents dtpExpDate As DateTimePicker
    Friend WithEvents lbl_PointNo As Label
    Friend WithEvents cmbPoint As ComboBox
    Friend WithEvents CB_DedOfExp As CheckBox
    Friend WithEvents lbl_Notes As Label
    Friend WithEvents txtNotes As TextBox
    Friend WithEvents gvExpenses As DataGridView
End Class
