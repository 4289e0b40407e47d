<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_CustomerGroup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_CustomerGroup))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lbl_BranchD = New System.Windows.Forms.Label()
        Me.cmbBranches = New System.Windows.Forms.ComboBox()
        Me.TreeCustomerGroup = New System.Windows.Forms.TreeView()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.btn_StripNew = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripUpdate = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripExit = New System.Windows.Forms.ToolStripButton()
        Me.CB_IsSyriaCust = New System.Windows.Forms.CheckBox()
        Me.lbl_StopSale = New System.Windows.Forms.Label()
        Me.txtCustGNameEng = New System.Windows.Forms.TextBox()
        Me.lbl_EnCatName = New System.Windows.Forms.Label()
        Me.lbl_Per = New System.Windows.Forms.Label()
        Me.lbl_CatDiscount = New System.Windows.Forms.Label()
        Me.lbl_CatNo = New System.Windows.Forms.Label()
        Me.txtCustGNo = New System.Windows.Forms.TextBox()
        Me.txtGroupDiscount = New System.Windows.Forms.TextBox()
        Me.lbl_CatStatus = New System.Windows.Forms.Label()
        Me.cmbCustGstatus = New System.Windows.Forms.ComboBox()
        Me.txtCustGName = New System.Windows.Forms.TextBox()
        Me.lbl_ArCatName = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.GroupBox1.Controls.Add(Me.lbl_BranchD)
        Me.GroupBox1.Controls.Add(Me.cmbBranches)
        Me.GroupBox1.Controls.Add(Me.TreeCustomerGroup)
        Me.GroupBox1.Controls.Add(Me.ToolStrip2)
        Me.GroupBox1.Controls.Add(Me.CB_IsSyriaCust)
        Me.GroupBox1.Controls.Add(Me.lbl_StopSale)
        Me.GroupBox1.Controls.Add(Me.txtCustGNameEng)
        Me.GroupBox1.Controls.Add(Me.lbl_EnCatName)
        Me.GroupBox1.Controls.Add(Me.lbl_Per)
        Me.GroupBox1.Controls.Add(Me.lbl_CatDiscount)
        Me.GroupBox1.Controls.Add(Me.lbl_CatNo)
        Me.GroupBox1.Controls.Add(Me.txtCustGNo)
        Me.GroupBox1.Controls.Add(Me.txtGroupDiscount)
        Me.GroupBox1.Controls.Add(Me.lbl_CatStatus)
        Me.GroupBox1.Controls.Add(Me.cmbCustGstatus)
        Me.GroupBox1.Controls.Add(Me.txtCustGName)
        Me.GroupBox1.Controls.Add(Me.lbl_ArCatName)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'lbl_BranchD
        '
        resources.ApplyResources(Me.lbl_BranchD, "lbl_BranchD")
        Me.lbl_BranchD.Name = "lbl_BranchD"
        '
        'cmbBranches
        '
        resources.ApplyResources(Me.cmbBranches, "cmbBranches")
        Me.cmbBranches.FormattingEnabled = True
        Me.cmbBranches.Name = "cmbBranches"
        '
        'TreeCustomerGroup
        '
        resources.ApplyResources(Me.TreeCustomerGroup, "TreeCustomerGroup")
        Me.TreeCustomerGroup.ImageKey = My.Resources.ArResources.Thursday
        Me.TreeCustomerGroup.Name = "TreeCustomerGroup"
        Me.TreeCustomerGroup.SelectedImageKey = My.Resources.ArResources.Thursday
        '
        'ToolStrip2
        '
        resources.ApplyResources(Me.ToolStrip2, "ToolStrip2")
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_StripNew, Me.ToolStripSeparator1, Me.btn_StripUpdate, Me.ToolStripSeparator2, Me.btn_StripDelete, Me.ToolStripSeparator12, Me.btn_StripSave, Me.ToolStripSeparator13, Me.btn_StripRefresh, Me.ToolStripSeparator15, Me.btn_StripExit})
        Me.ToolStrip2.Name = "ToolStrip2"
        '
        'btn_StripNew
        '
        resources.ApplyResources(Me.btn_StripNew, "btn_StripNew")
        Me.btn_StripNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripNew.Name = "btn_StripNew"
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
        '
        'ToolStripSeparator12
        '
        resources.ApplyResources(Me.ToolStripSeparator12, "ToolStripSeparator12")
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        '
        'btn_StripSave
        '
        resources.ApplyResources(Me.btn_StripSave, "btn_StripSave")
        Me.btn_StripSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripSave.Name = "btn_StripSave"
        '
        'ToolStripSeparator13
        '
        resources.ApplyResources(Me.ToolStripSeparator13, "ToolStripSeparator13")
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        '
        'btn_StripRefresh
        '
        resources.ApplyResources(Me.btn_StripRefresh, "btn_StripRefresh")
        Me.btn_StripRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripRefresh.Name = "btn_StripRefresh"
        '
        'ToolStripSeparator15
        '
        resources.ApplyResources(Me.ToolStripSeparator15, "ToolStripSeparator15")
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        '
        'btn_StripExit
        '
        resources.ApplyResources(Me.btn_StripExit, "btn_StripExit")
        Me.btn_StripExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripExit.Name = "btn_StripExit"
        '
        'CB_IsSyriaCust
        '
        resources.ApplyResources(Me.CB_IsSyriaCust, "CB_IsSyriaCust")
        Me.CB_IsSyriaCust.ImageKey = My.Resources.ArResources.Thursday
        Me.CB_IsSyriaCust.Name = "CB_IsSyriaCust"
        Me.CB_IsSyriaCust.UseVisualStyleBackColor = True
        '
        'lbl_StopSale
        '
        resources.ApplyResources(Me.lbl_StopSale, "lbl_StopSale")
        Me.lbl_StopSale.ImageKey = My.Resources.ArResources.Thursday
        Me.lbl_StopSale.Name = "lbl_StopSale"
        '
        'txtCustGNameEng
        '
        resources.ApplyResources(Me.txtCustGNameEng, "txtCustGNameEng")
        Me.txtCustGNameEng.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustGNameEng.Name = "txtCustGNameEng"
        '
        'lbl_EnCatName
        '
        resources.ApplyResources(Me.lbl_EnCatName, "lbl_EnCatName")
        Me.lbl_EnCatName.ImageKey = My.Resources.ArResources.Thursday
        Me.lbl_EnCatName.Name = "lbl_EnCatName"
        '
        'lbl_Per
        '
        resources.ApplyResources(Me.lbl_Per, "lbl_Per")
        Me.lbl_Per.ImageKey = My.Resources.ArResources.Thursday
        Me.lbl_Per.Name = "lbl_Per"
        '
        'lbl_CatDiscount
        '
        resources.ApplyResources(Me.lbl_CatDiscount, "lbl_CatDiscount")
        Me.lbl_CatDiscount.ImageKey = My.Resources.ArResources.Thursday
        Me.lbl_CatDiscount.Name = "lbl_CatDiscount"
        '
        'lbl_CatNo
        '
        resources.ApplyResources(Me.lbl_CatNo, "lbl_CatNo")
        Me.lbl_CatNo.ImageKey = My.Resources.ArResources.Thursday
        Me.lbl_CatNo.Name = "lbl_CatNo"
        '
        'txtCustGNo
        '
        resources.ApplyResources(Me.txtCustGNo, "txtCustGNo")
        Me.txtCustGNo.BackColor = System.Drawing.Color.White
        Me.txtCustGNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustGNo.Name = "txtCustGNo"
        '
        'txtGroupDiscount
        '
        resources.ApplyResources(Me.txtGroupDiscount, "txtGroupDiscount")
        Me.txtGroupDiscount.BackColor = System.Drawing.Color.White
        Me.txtGroupDiscount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGroupDiscount.Name = "txtGroupDiscount"
        '
        'lbl_CatStatus
        '
        resources.ApplyResources(Me.lbl_CatStatus, "lbl_CatStatus")
        Me.lbl_CatStatus.ImageKey = My.Resources.ArResources.Thursday
        Me.lbl_CatStatus.Name = "lbl_CatStatus"
        '
        'cmbCustGstatus
        '
        resources.ApplyResources(Me.cmbCustGstatus, "cmbCustGstatus")
        Me.cmbCustGstatus.FormattingEnabled = True
        Me.cmbCustGstatus.Name = "cmbCustGstatus"
        '
        'txtCustGName
        '
        resources.ApplyResources(Me.txtCustGName, "txtCustGName")
        Me.txtCustGName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustGName.Name = "txtCustGName"
        '
        'lbl_ArCatName
        '
        resources.ApplyResources(Me.lbl_ArCatName, "lbl_ArCatName")
        Me.lbl_ArCatName.ImageKey = My.Resources.ArResources.Thursday
        Me.lbl_ArCatName.Name = "lbl_ArCatName"
        '
        'frm_CustomerGroup
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frm_CustomerGroup"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_CatDiscount As System.Windows.Forms.Label
    Friend WithEvents txtCustGNo As System.Windows.Forms.TextBox
    Friend WithEvents txtGroupDiscount As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CatStatus As System.Windows.Forms.Label
    Friend WithEvents TreeCustomerGroup As System.Windows.Forms.TreeView
    Friend WithEvents cmbCustGstatus As System.Windows.Forms.ComboBox
    Friend WithEvents txtCustGName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ArCatName As System.Windows.Forms.Label
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents btn_StripNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn_StripUpdate As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn_StripDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents lbl_CatNo As System.Windows.Forms.Label
    Friend WithEvents lbl_Per As System.Windows.Forms.Label
    Friend WithEvents txtCustGNameEng As System.Windows.Forms.TextBox
    Friend WithEvents lbl_EnCatName As System.Windows.Forms.Label
    Friend WithEvents CB_IsSyriaCust As CheckBox
    Friend WithEvents lbl_StopSale As Label
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents lbl_BranchD As Label
    Friend WithEvents cmbBranches As ComboBox
End Class
