<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_BankBranch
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_BankBranch))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lbl_EnBranchName = New System.Windows.Forms.Label()
        Me.TreeBankBransh = New System.Windows.Forms.TreeView()
        Me.txtBankBranchEName = New System.Windows.Forms.TextBox()
        Me.txtBankBranchAName = New System.Windows.Forms.TextBox()
        Me.lbl_ArBranchName = New System.Windows.Forms.Label()
        Me.lbl_BranchNo = New System.Windows.Forms.Label()
        Me.txtFax = New System.Windows.Forms.TextBox()
        Me.lbl_BranchFax = New System.Windows.Forms.Label()
        Me.lbl_BranchTel = New System.Windows.Forms.Label()
        Me.txtTel = New System.Windows.Forms.TextBox()
        Me.lbl_BranchAddress = New System.Windows.Forms.Label()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btn_StripNew = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripUpdate = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripExit = New System.Windows.Forms.ToolStripButton()
        Me.cmbBank = New System.Windows.Forms.ComboBox()
        Me.lbl_MasterBank = New System.Windows.Forms.Label()
        Me.txtBankBranchNo = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lbl_EnBranchName)
        Me.GroupBox1.Controls.Add(Me.TreeBankBransh)
        Me.GroupBox1.Controls.Add(Me.txtBankBranchEName)
        Me.GroupBox1.Controls.Add(Me.txtBankBranchAName)
        Me.GroupBox1.Controls.Add(Me.lbl_ArBranchName)
        Me.GroupBox1.Controls.Add(Me.lbl_BranchNo)
        Me.GroupBox1.Controls.Add(Me.txtFax)
        Me.GroupBox1.Controls.Add(Me.lbl_BranchFax)
        Me.GroupBox1.Controls.Add(Me.lbl_BranchTel)
        Me.GroupBox1.Controls.Add(Me.txtTel)
        Me.GroupBox1.Controls.Add(Me.lbl_BranchAddress)
        Me.GroupBox1.Controls.Add(Me.txtAddress)
        Me.GroupBox1.Controls.Add(Me.ToolStrip1)
        Me.GroupBox1.Controls.Add(Me.cmbBank)
        Me.GroupBox1.Controls.Add(Me.lbl_MasterBank)
        Me.GroupBox1.Controls.Add(Me.txtBankBranchNo)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'lbl_EnBranchName
        '
        Me.lbl_EnBranchName.ImageKey = My.Resources.ArResources.BankBranch
        resources.ApplyResources(Me.lbl_EnBranchName, "lbl_EnBranchName")
        Me.lbl_EnBranchName.Name = "lbl_EnBranchName"
        '
        'TreeBankBransh
        '
        Me.TreeBankBransh.ImageKey = My.Resources.ArResources.BankBranch
        resources.ApplyResources(Me.TreeBankBransh, "TreeBankBransh")
        Me.TreeBankBransh.Name = "TreeBankBransh"
        Me.TreeBankBransh.SelectedImageKey = My.Resources.ArResources.BankBranch
        '
        'txtBankBranchEName
        '
        Me.txtBankBranchEName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBankBranchEName, "txtBankBranchEName")
        Me.txtBankBranchEName.Name = "txtBankBranchEName"
        '
        'txtBankBranchAName
        '
        Me.txtBankBranchAName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBankBranchAName, "txtBankBranchAName")
        Me.txtBankBranchAName.Name = "txtBankBranchAName"
        '
        'lbl_ArBranchName
        '
        Me.lbl_ArBranchName.ImageKey = My.Resources.ArResources.BankBranch
        resources.ApplyResources(Me.lbl_ArBranchName, "lbl_ArBranchName")
        Me.lbl_ArBranchName.Name = "lbl_ArBranchName"
        '
        'lbl_BranchNo
        '
        Me.lbl_BranchNo.ImageKey = My.Resources.ArResources.BankBranch
        resources.ApplyResources(Me.lbl_BranchNo, "lbl_BranchNo")
        Me.lbl_BranchNo.Name = "lbl_BranchNo"
        '
        'txtFax
        '
        Me.txtFax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtFax, "txtFax")
        Me.txtFax.Name = "txtFax"
        '
        'lbl_BranchFax
        '
        Me.lbl_BranchFax.ImageKey = My.Resources.ArResources.BankBranch
        resources.ApplyResources(Me.lbl_BranchFax, "lbl_BranchFax")
        Me.lbl_BranchFax.Name = "lbl_BranchFax"
        '
        'lbl_BranchTel
        '
        Me.lbl_BranchTel.ImageKey = My.Resources.ArResources.BankBranch
        resources.ApplyResources(Me.lbl_BranchTel, "lbl_BranchTel")
        Me.lbl_BranchTel.Name = "lbl_BranchTel"
        '
        'txtTel
        '
        Me.txtTel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtTel, "txtTel")
        Me.txtTel.Name = "txtTel"
        '
        'lbl_BranchAddress
        '
        Me.lbl_BranchAddress.ImageKey = My.Resources.ArResources.BankBranch
        resources.ApplyResources(Me.lbl_BranchAddress, "lbl_BranchAddress")
        Me.lbl_BranchAddress.Name = "lbl_BranchAddress"
        '
        'txtAddress
        '
        Me.txtAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtAddress, "txtAddress")
        Me.txtAddress.Name = "txtAddress"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_StripNew, Me.ToolStripSeparator1, Me.btn_StripUpdate, Me.ToolStripSeparator2, Me.btn_StripDelete, Me.ToolStripSeparator3, Me.ToolStripSeparator4, Me.btn_StripSave, Me.ToolStripSeparator5, Me.ToolStripSeparator6, Me.btn_StripRefresh, Me.ToolStripSeparator7, Me.ToolStripSeparator8, Me.btn_StripExit})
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
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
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
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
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
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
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
        'cmbBank
        '
        resources.ApplyResources(Me.cmbBank, "cmbBank")
        Me.cmbBank.FormattingEnabled = True
        Me.cmbBank.Name = "cmbBank"
        '
        'lbl_MasterBank
        '
        Me.lbl_MasterBank.ImageKey = My.Resources.ArResources.BankBranch
        resources.ApplyResources(Me.lbl_MasterBank, "lbl_MasterBank")
        Me.lbl_MasterBank.Name = "lbl_MasterBank"
        '
        'txtBankBranchNo
        '
        Me.txtBankBranchNo.BackColor = System.Drawing.Color.White
        Me.txtBankBranchNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBankBranchNo, "txtBankBranchNo")
        Me.txtBankBranchNo.Name = "txtBankBranchNo"
        Me.txtBankBranchNo.ReadOnly = True
        '
        'frm_BankBranch
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frm_BankBranch"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As Windows.Forms.GroupBox
    Friend WithEvents lbl_EnBranchName As Windows.Forms.Label
    Friend WithEvents TreeBankBransh As Windows.Forms.TreeView
    Friend WithEvents txtBankBranchEName As Windows.Forms.TextBox
    Friend WithEvents txtBankBranchAName As Windows.Forms.TextBox
    Friend WithEvents lbl_ArBranchName As Windows.Forms.Label
    Friend WithEvents lbl_BranchNo As Windows.Forms.Label
    Friend WithEvents txtFax As Windows.Forms.TextBox
    Friend WithEvents lbl_BranchFax As Windows.Forms.Label
    Friend WithEvents lbl_BranchTel As Windows.Forms.Label
    Friend WithEvents txtTel As Windows.Forms.TextBox
    Friend WithEvents lbl_BranchAddress As Windows.Forms.Label
    Friend WithEvents txtAddress As Windows.Forms.TextBox
    Friend WithEvents ToolStrip1 As Windows.Forms.ToolStrip
    Friend WithEvents btn_StripNew As Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripUpdate As Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripDelete As Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripSave As Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripRefresh As Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator8 As Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripExit As Windows.Forms.ToolStripButton
    Friend WithEvents cmbBank As Windows.Forms.ComboBox
    Friend WithEvents lbl_MasterBank As Windows.Forms.Label
    Friend WithEvents txtBankBranchNo As Windows.Forms.TextBox
End Class
