<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_ContractGroup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ContractGroup))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TreeCustomerGroup = New System.Windows.Forms.TreeView()
        Me.txtCustGNameEng = New System.Windows.Forms.TextBox()
        Me.lbl_GroupNameEn = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.btn_StripNew = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripUpdate = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripExit = New System.Windows.Forms.ToolStripButton()
        Me.lbl_GroupDisc = New System.Windows.Forms.Label()
        Me.lbl_GroupNo = New System.Windows.Forms.Label()
        Me.txtCustGNo = New System.Windows.Forms.TextBox()
        Me.txtGroupDiscount = New System.Windows.Forms.TextBox()
        Me.lbl_GroupCase = New System.Windows.Forms.Label()
        Me.cmbCustGstatus = New System.Windows.Forms.ComboBox()
        Me.txtCustGName = New System.Windows.Forms.TextBox()
        Me.lbl_GroupNameAr = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.TreeCustomerGroup)
        Me.GroupBox1.Controls.Add(Me.txtCustGNameEng)
        Me.GroupBox1.Controls.Add(Me.lbl_GroupNameEn)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.ToolStrip2)
        Me.GroupBox1.Controls.Add(Me.lbl_GroupDisc)
        Me.GroupBox1.Controls.Add(Me.lbl_GroupNo)
        Me.GroupBox1.Controls.Add(Me.txtCustGNo)
        Me.GroupBox1.Controls.Add(Me.txtGroupDiscount)
        Me.GroupBox1.Controls.Add(Me.lbl_GroupCase)
        Me.GroupBox1.Controls.Add(Me.cmbCustGstatus)
        Me.GroupBox1.Controls.Add(Me.txtCustGName)
        Me.GroupBox1.Controls.Add(Me.lbl_GroupNameAr)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'TreeCustomerGroup
        '
        resources.ApplyResources(Me.TreeCustomerGroup, "TreeCustomerGroup")
        Me.TreeCustomerGroup.ImageKey = My.Resources.ArResources.PartPrecision
        Me.TreeCustomerGroup.Name = "TreeCustomerGroup"
        Me.TreeCustomerGroup.SelectedImageKey = My.Resources.ArResources.PartPrecision
        '
        'txtCustGNameEng
        '
        Me.txtCustGNameEng.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCustGNameEng, "txtCustGNameEng")
        Me.txtCustGNameEng.Name = "txtCustGNameEng"
        '
        'lbl_GroupNameEn
        '
        Me.lbl_GroupNameEn.ImageKey = My.Resources.ArResources.PartPrecision
        resources.ApplyResources(Me.lbl_GroupNameEn, "lbl_GroupNameEn")
        Me.lbl_GroupNameEn.Name = "lbl_GroupNameEn"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ImageKey = My.Resources.ArResources.PartPrecision
        Me.Label8.Name = "Label8"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_StripNew, Me.ToolStripSeparator9, Me.btn_StripUpdate, Me.ToolStripSeparator10, Me.btn_StripDelete, Me.ToolStripSeparator12, Me.btn_StripSave, Me.ToolStripSeparator14, Me.btn_StripRefresh, Me.ToolStripSeparator15, Me.btn_StripExit})
        resources.ApplyResources(Me.ToolStrip2, "ToolStrip2")
        Me.ToolStrip2.Name = "ToolStrip2"
        '
        'btn_StripNew
        '
        Me.btn_StripNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripNew, "btn_StripNew")
        Me.btn_StripNew.Name = "btn_StripNew"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        resources.ApplyResources(Me.ToolStripSeparator9, "ToolStripSeparator9")
        '
        'btn_StripUpdate
        '
        Me.btn_StripUpdate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripUpdate, "btn_StripUpdate")
        Me.btn_StripUpdate.Name = "btn_StripUpdate"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        resources.ApplyResources(Me.ToolStripSeparator10, "ToolStripSeparator10")
        '
        'btn_StripDelete
        '
        Me.btn_StripDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripDelete, "btn_StripDelete")
        Me.btn_StripDelete.Name = "btn_StripDelete"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        resources.ApplyResources(Me.ToolStripSeparator12, "ToolStripSeparator12")
        '
        'btn_StripSave
        '
        Me.btn_StripSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripSave, "btn_StripSave")
        Me.btn_StripSave.Name = "btn_StripSave"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        resources.ApplyResources(Me.ToolStripSeparator14, "ToolStripSeparator14")
        '
        'btn_StripRefresh
        '
        Me.btn_StripRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripRefresh, "btn_StripRefresh")
        Me.btn_StripRefresh.Name = "btn_StripRefresh"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        resources.ApplyResources(Me.ToolStripSeparator15, "ToolStripSeparator15")
        '
        'btn_StripExit
        '
        Me.btn_StripExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripExit, "btn_StripExit")
        Me.btn_StripExit.Name = "btn_StripExit"
        '
        'lbl_GroupDisc
        '
        Me.lbl_GroupDisc.ImageKey = My.Resources.ArResources.PartPrecision
        resources.ApplyResources(Me.lbl_GroupDisc, "lbl_GroupDisc")
        Me.lbl_GroupDisc.Name = "lbl_GroupDisc"
        '
        'lbl_GroupNo
        '
        Me.lbl_GroupNo.ImageKey = My.Resources.ArResources.PartPrecision
        resources.ApplyResources(Me.lbl_GroupNo, "lbl_GroupNo")
        Me.lbl_GroupNo.Name = "lbl_GroupNo"
        '
        'txtCustGNo
        '
        Me.txtCustGNo.BackColor = System.Drawing.Color.White
        Me.txtCustGNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCustGNo, "txtCustGNo")
        Me.txtCustGNo.Name = "txtCustGNo"
        '
        'txtGroupDiscount
        '
        Me.txtGroupDiscount.BackColor = System.Drawing.Color.White
        Me.txtGroupDiscount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtGroupDiscount, "txtGroupDiscount")
        Me.txtGroupDiscount.Name = "txtGroupDiscount"
        '
        'lbl_GroupCase
        '
        Me.lbl_GroupCase.ImageKey = My.Resources.ArResources.PartPrecision
        resources.ApplyResources(Me.lbl_GroupCase, "lbl_GroupCase")
        Me.lbl_GroupCase.Name = "lbl_GroupCase"
        '
        'cmbCustGstatus
        '
        Me.cmbCustGstatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbCustGstatus, "cmbCustGstatus")
        Me.cmbCustGstatus.FormattingEnabled = True
        Me.cmbCustGstatus.Name = "cmbCustGstatus"
        '
        'txtCustGName
        '
        Me.txtCustGName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCustGName, "txtCustGName")
        Me.txtCustGName.Name = "txtCustGName"
        '
        'lbl_GroupNameAr
        '
        Me.lbl_GroupNameAr.ImageKey = My.Resources.ArResources.PartPrecision
        resources.ApplyResources(Me.lbl_GroupNameAr, "lbl_GroupNameAr")
        Me.lbl_GroupNameAr.Name = "lbl_GroupNameAr"
        '
        'frm_ContractGroup
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frm_ContractGroup"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_GroupDisc As System.Windows.Forms.Label
    Friend WithEvents txtCustGNo As System.Windows.Forms.TextBox
    Friend WithEvents txtGroupDiscount As System.Windows.Forms.TextBox
    Friend WithEvents lbl_GroupCase As System.Windows.Forms.Label
    Friend WithEvents TreeCustomerGroup As System.Windows.Forms.TreeView
    Friend WithEvents cmbCustGstatus As System.Windows.Forms.ComboBox
    Friend WithEvents txtCustGName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_GroupNameAr As System.Windows.Forms.Label
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents btn_StripNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripUpdate As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents lbl_GroupNo As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtCustGNameEng As System.Windows.Forms.TextBox
    Friend WithEvents lbl_GroupNameEn As System.Windows.Forms.Label
End Class
