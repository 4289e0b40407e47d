<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ChequeBook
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ChequeBook))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtLastCheckNo = New System.Windows.Forms.TextBox()
        Me.TreeChekBook = New System.Windows.Forms.TreeView()
        Me.lbl_BookReciveDate = New System.Windows.Forms.Label()
        Me.txtAccountNo = New System.Windows.Forms.TextBox()
        Me.lbl_AcountNo = New System.Windows.Forms.Label()
        Me.lbl_Branch = New System.Windows.Forms.Label()
        Me.lbl_Bank = New System.Windows.Forms.Label()
        Me.lbl_ChequeBookNo = New System.Windows.Forms.Label()
        Me.lbl_To = New System.Windows.Forms.Label()
        Me.txtFirstCheckNo = New System.Windows.Forms.TextBox()
        Me.lbl_PaperChekNo = New System.Windows.Forms.Label()
        Me.txtReceiptDate = New System.Windows.Forms.DateTimePicker()
        Me.cmbBankBranch = New System.Windows.Forms.ComboBox()
        Me.cmbBank = New System.Windows.Forms.ComboBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btn_StripNew = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripUpdate = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripExit = New System.Windows.Forms.ToolStripButton()
        Me.txtBookNo = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtLastCheckNo)
        Me.GroupBox1.Controls.Add(Me.TreeChekBook)
        Me.GroupBox1.Controls.Add(Me.lbl_BookReciveDate)
        Me.GroupBox1.Controls.Add(Me.txtAccountNo)
        Me.GroupBox1.Controls.Add(Me.lbl_AcountNo)
        Me.GroupBox1.Controls.Add(Me.lbl_Branch)
        Me.GroupBox1.Controls.Add(Me.lbl_Bank)
        Me.GroupBox1.Controls.Add(Me.lbl_ChequeBookNo)
        Me.GroupBox1.Controls.Add(Me.lbl_To)
        Me.GroupBox1.Controls.Add(Me.txtFirstCheckNo)
        Me.GroupBox1.Controls.Add(Me.lbl_PaperChekNo)
        Me.GroupBox1.Controls.Add(Me.txtReceiptDate)
        Me.GroupBox1.Controls.Add(Me.cmbBankBranch)
        Me.GroupBox1.Controls.Add(Me.cmbBank)
        Me.GroupBox1.Controls.Add(Me.ToolStrip1)
        Me.GroupBox1.Controls.Add(Me.txtBookNo)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'txtLastCheckNo
        '
        Me.txtLastCheckNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtLastCheckNo, "txtLastCheckNo")
        Me.txtLastCheckNo.Name = "txtLastCheckNo"
        '
        'TreeChekBook
        '
        resources.ApplyResources(Me.TreeChekBook, "TreeChekBook")
        Me.TreeChekBook.ImageKey = My.Resources.EnResources.Branch
        Me.TreeChekBook.Name = "TreeChekBook"
        Me.TreeChekBook.SelectedImageKey = My.Resources.EnResources.Branch
        '
        'lbl_BookReciveDate
        '
        resources.ApplyResources(Me.lbl_BookReciveDate, "lbl_BookReciveDate")
        Me.lbl_BookReciveDate.ImageKey = My.Resources.EnResources.Branch
        Me.lbl_BookReciveDate.Name = "lbl_BookReciveDate"
        '
        'txtAccountNo
        '
        Me.txtAccountNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtAccountNo, "txtAccountNo")
        Me.txtAccountNo.Name = "txtAccountNo"
        '
        'lbl_AcountNo
        '
        resources.ApplyResources(Me.lbl_AcountNo, "lbl_AcountNo")
        Me.lbl_AcountNo.ImageKey = My.Resources.EnResources.Branch
        Me.lbl_AcountNo.Name = "lbl_AcountNo"
        '
        'lbl_Branch
        '
        resources.ApplyResources(Me.lbl_Branch, "lbl_Branch")
        Me.lbl_Branch.ImageKey = My.Resources.EnResources.Branch
        Me.lbl_Branch.Name = "lbl_Branch"
        '
        'lbl_Bank
        '
        resources.ApplyResources(Me.lbl_Bank, "lbl_Bank")
        Me.lbl_Bank.ImageKey = My.Resources.EnResources.Branch
        Me.lbl_Bank.Name = "lbl_Bank"
        '
        'lbl_ChequeBookNo
        '
        resources.ApplyResources(Me.lbl_ChequeBookNo, "lbl_ChequeBookNo")
        Me.lbl_ChequeBookNo.ImageKey = My.Resources.EnResources.Branch
        Me.lbl_ChequeBookNo.Name = "lbl_ChequeBookNo"
        '
        'lbl_To
        '
        resources.ApplyResources(Me.lbl_To, "lbl_To")
        Me.lbl_To.ImageKey = My.Resources.EnResources.Branch
        Me.lbl_To.Name = "lbl_To"
        '
        'txtFirstCheckNo
        '
        Me.txtFirstCheckNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtFirstCheckNo, "txtFirstCheckNo")
        Me.txtFirstCheckNo.Name = "txtFirstCheckNo"
        '
        'lbl_PaperChekNo
        '
        resources.ApplyResources(Me.lbl_PaperChekNo, "lbl_PaperChekNo")
        Me.lbl_PaperChekNo.ImageKey = My.Resources.EnResources.Branch
        Me.lbl_PaperChekNo.Name = "lbl_PaperChekNo"
        '
        'txtReceiptDate
        '
        resources.ApplyResources(Me.txtReceiptDate, "txtReceiptDate")
        Me.txtReceiptDate.MinDate = New Date(2010, 1, 1, 0, 0, 0, 0)
        Me.txtReceiptDate.Name = "txtReceiptDate"
        '
        'cmbBankBranch
        '
        Me.cmbBankBranch.FormattingEnabled = True
        resources.ApplyResources(Me.cmbBankBranch, "cmbBankBranch")
        Me.cmbBankBranch.Name = "cmbBankBranch"
        '
        'cmbBank
        '
        Me.cmbBank.FormattingEnabled = True
        resources.ApplyResources(Me.cmbBank, "cmbBank")
        Me.cmbBank.Name = "cmbBank"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_StripNew, Me.ToolStripSeparator1, Me.btn_StripUpdate, Me.ToolStripSeparator2, Me.btn_StripDelete, Me.ToolStripSeparator4, Me.btn_StripSave, Me.ToolStripSeparator6, Me.btn_StripRefresh, Me.ToolStripSeparator8, Me.btn_StripExit})
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'btn_StripNew
        '
        Me.btn_StripNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripNew, "btn_StripNew")
        Me.btn_StripNew.Name = "btn_StripNew"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'btn_StripUpdate
        '
        Me.btn_StripUpdate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripUpdate, "btn_StripUpdate")
        Me.btn_StripUpdate.Name = "btn_StripUpdate"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'btn_StripDelete
        '
        Me.btn_StripDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripDelete, "btn_StripDelete")
        Me.btn_StripDelete.Name = "btn_StripDelete"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'btn_StripSave
        '
        Me.btn_StripSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripSave, "btn_StripSave")
        Me.btn_StripSave.Name = "btn_StripSave"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        '
        'btn_StripRefresh
        '
        Me.btn_StripRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripRefresh, "btn_StripRefresh")
        Me.btn_StripRefresh.Name = "btn_StripRefresh"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        resources.ApplyResources(Me.ToolStripSeparator8, "ToolStripSeparator8")
        '
        'btn_StripExit
        '
        Me.btn_StripExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripExit, "btn_StripExit")
        Me.btn_StripExit.Name = "btn_StripExit"
        '
        'txtBookNo
        '
        Me.txtBookNo.BackColor = System.Drawing.Color.White
        Me.txtBookNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBookNo, "txtBookNo")
        Me.txtBookNo.Name = "txtBookNo"
        '
        'frm_ChequeBook
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "frm_ChequeBook"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents txtLastCheckNo As TextBox
    Friend WithEvents TreeChekBook As TreeView
    Friend WithEvents lbl_BookReciveDate As Label
    Friend WithEvents txtAccountNo As TextBox
    Friend WithEvents lbl_AcountNo As Label
    Friend WithEvents lbl_Branch As Label
    Friend WithEvents lbl_Bank As Label
    Friend WithEvents lbl_ChequeBookNo As Label
    Friend WithEvents lbl_To As Label
    Friend WithEvents txtFirstCheckNo As TextBox
    Friend WithEvents lbl_PaperChekNo As Label
    Friend WithEvents txtReceiptDate As DateTimePicker
    Friend WithEvents cmbBankBranch As ComboBox
    Friend WithEvents cmbBank As ComboBox
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents btn_StripNew As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents btn_StripUpdate As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents btn_StripDelete As ToolStripButton
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents btn_StripSave As ToolStripButton
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents btn_StripRefresh As ToolStripButton
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents btn_StripExit As ToolStripButton
    Friend WithEvents txtBookNo As TextBox
End Class
