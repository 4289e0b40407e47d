<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_MainCategory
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_MainCategory))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lbl_BranchD = New System.Windows.Forms.Label()
        Me.cmbBranches = New System.Windows.Forms.ComboBox()
        Me.TreeMainCategory = New System.Windows.Forms.TreeView()
        Me.lbl_MainCatEnName = New System.Windows.Forms.Label()
        Me.lbl_MainCatArName = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btn_StripNew = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripUpdate = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripExit = New System.Windows.Forms.ToolStripButton()
        Me.txtCatEDesc = New System.Windows.Forms.TextBox()
        Me.txtCatADesc = New System.Windows.Forms.TextBox()
        Me.lbl_MainCatCatNo = New System.Windows.Forms.Label()
        Me.txtCatNo = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.lbl_BranchD)
        Me.GroupBox1.Controls.Add(Me.cmbBranches)
        Me.GroupBox1.Controls.Add(Me.TreeMainCategory)
        Me.GroupBox1.Controls.Add(Me.lbl_MainCatEnName)
        Me.GroupBox1.Controls.Add(Me.lbl_MainCatArName)
        Me.GroupBox1.Controls.Add(Me.ToolStrip1)
        Me.GroupBox1.Controls.Add(Me.txtCatEDesc)
        Me.GroupBox1.Controls.Add(Me.txtCatADesc)
        Me.GroupBox1.Controls.Add(Me.lbl_MainCatCatNo)
        Me.GroupBox1.Controls.Add(Me.txtCatNo)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBox1, resources.GetString("GroupBox1.ToolTip"))
        '
        'lbl_BranchD
        '
        resources.ApplyResources(Me.lbl_BranchD, "lbl_BranchD")
        Me.lbl_BranchD.Name = "lbl_BranchD"
        Me.ToolTip1.SetToolTip(Me.lbl_BranchD, resources.GetString("lbl_BranchD.ToolTip"))
        '
        'cmbBranches
        '
        resources.ApplyResources(Me.cmbBranches, "cmbBranches")
        Me.cmbBranches.FormattingEnabled = True
        Me.cmbBranches.Name = "cmbBranches"
        Me.ToolTip1.SetToolTip(Me.cmbBranches, resources.GetString("cmbBranches.ToolTip"))
        '
        'TreeMainCategory
        '
        resources.ApplyResources(Me.TreeMainCategory, "TreeMainCategory")
        Me.TreeMainCategory.Name = "TreeMainCategory"
        Me.ToolTip1.SetToolTip(Me.TreeMainCategory, resources.GetString("TreeMainCategory.ToolTip"))
        '
        'lbl_MainCatEnName
        '
        resources.ApplyResources(Me.lbl_MainCatEnName, "lbl_MainCatEnName")
        Me.lbl_MainCatEnName.Name = "lbl_MainCatEnName"
        Me.ToolTip1.SetToolTip(Me.lbl_MainCatEnName, resources.GetString("lbl_MainCatEnName.ToolTip"))
        '
        'lbl_MainCatArName
        '
        resources.ApplyResources(Me.lbl_MainCatArName, "lbl_MainCatArName")
        Me.lbl_MainCatArName.Name = "lbl_MainCatArName"
        Me.ToolTip1.SetToolTip(Me.lbl_MainCatArName, resources.GetString("lbl_MainCatArName.ToolTip"))
        '
        'ToolStrip1
        '
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_StripNew, Me.ToolStripSeparator1, Me.btn_StripUpdate, Me.ToolStripSeparator2, Me.btn_StripDelete, Me.ToolStripSeparator3, Me.btn_StripSave, Me.ToolStripSeparator6, Me.btn_StripRefresh, Me.ToolStripSeparator8, Me.btn_StripExit})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolTip1.SetToolTip(Me.ToolStrip1, resources.GetString("ToolStrip1.ToolTip"))
        '
        'btn_StripNew
        '
        resources.ApplyResources(Me.btn_StripNew, "btn_StripNew")
        Me.btn_StripNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripNew.Name = "btn_StripNew"
        Me.btn_StripNew.Tag = "1"
        '
        'ToolStripSeparator1
        '
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'btn_StripUpdate
        '
        resources.ApplyResources(Me.btn_StripUpdate, "btn_StripUpdate")
        Me.btn_StripUpdate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripUpdate.Name = "btn_StripUpdate"
        Me.btn_StripUpdate.Tag = "2"
        '
        'ToolStripSeparator2
        '
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'btn_StripDelete
        '
        resources.ApplyResources(Me.btn_StripDelete, "btn_StripDelete")
        Me.btn_StripDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripDelete.Name = "btn_StripDelete"
        Me.btn_StripDelete.Tag = "3"
        '
        'ToolStripSeparator3
        '
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'btn_StripSave
        '
        resources.ApplyResources(Me.btn_StripSave, "btn_StripSave")
        Me.btn_StripSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripSave.Name = "btn_StripSave"
        Me.btn_StripSave.Tag = "0"
        '
        'ToolStripSeparator6
        '
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        '
        'btn_StripRefresh
        '
        resources.ApplyResources(Me.btn_StripRefresh, "btn_StripRefresh")
        Me.btn_StripRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripRefresh.Name = "btn_StripRefresh"
        Me.btn_StripRefresh.Tag = "4"
        '
        'ToolStripSeparator8
        '
        resources.ApplyResources(Me.ToolStripSeparator8, "ToolStripSeparator8")
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        '
        'btn_StripExit
        '
        resources.ApplyResources(Me.btn_StripExit, "btn_StripExit")
        Me.btn_StripExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripExit.Name = "btn_StripExit"
        Me.btn_StripExit.Tag = "5"
        '
        'txtCatEDesc
        '
        resources.ApplyResources(Me.txtCatEDesc, "txtCatEDesc")
        Me.txtCatEDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCatEDesc.Name = "txtCatEDesc"
        Me.ToolTip1.SetToolTip(Me.txtCatEDesc, resources.GetString("txtCatEDesc.ToolTip"))
        '
        'txtCatADesc
        '
        resources.ApplyResources(Me.txtCatADesc, "txtCatADesc")
        Me.txtCatADesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCatADesc.Name = "txtCatADesc"
        Me.ToolTip1.SetToolTip(Me.txtCatADesc, resources.GetString("txtCatADesc.ToolTip"))
        '
        'lbl_MainCatCatNo
        '
        resources.ApplyResources(Me.lbl_MainCatCatNo, "lbl_MainCatCatNo")
        Me.lbl_MainCatCatNo.Name = "lbl_MainCatCatNo"
        Me.ToolTip1.SetToolTip(Me.lbl_MainCatCatNo, resources.GetString("lbl_MainCatCatNo.ToolTip"))
        '
        'txtCatNo
        '
        resources.ApplyResources(Me.txtCatNo, "txtCatNo")
        Me.txtCatNo.BackColor = System.Drawing.Color.White
        Me.txtCatNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCatNo.Name = "txtCatNo"
        Me.ToolTip1.SetToolTip(Me.txtCatNo, resources.GetString("txtCatNo.ToolTip"))
        '
        '$this
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frm_MainCategory"
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TreeMainCategory As System.Windows.Forms.TreeView
    Friend WithEvents txtCatEDesc As System.Windows.Forms.TextBox
    Friend WithEvents txtCatADesc As System.Windows.Forms.TextBox
    Friend WithEvents lbl_MainCatCatNo As System.Windows.Forms.Label
    Friend WithEvents txtCatNo As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btn_StripNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripUpdate As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents lbl_MainCatEnName As System.Windows.Forms.Label
    Friend WithEvents lbl_MainCatArName As System.Windows.Forms.Label
    Friend WithEvents lbl_BranchD As System.Windows.Forms.Label
    Friend WithEvents cmbBranches As System.Windows.Forms.ComboBox
End Class
