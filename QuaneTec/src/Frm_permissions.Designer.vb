<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_permissions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_permissions))
        Me.lbl_EmpGroup = New System.Windows.Forms.Label()
        Me.cmbUserType = New System.Windows.Forms.ComboBox()
        Me.TreeUser = New System.Windows.Forms.TreeView()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btn_StripNew = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripUpdate = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_Delete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripExit = New System.Windows.Forms.ToolStripButton()
        Me.lbl_ProgramScreens = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CB_Password = New System.Windows.Forms.CheckBox()
        Me.CB_Active = New System.Windows.Forms.CheckBox()
        Me.txtActiveG_IDd = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CB_Delete = New System.Windows.Forms.CheckBox()
        Me.CB_Show = New System.Windows.Forms.CheckBox()
        Me.CB_Edit = New System.Windows.Forms.CheckBox()
        Me.CB_New = New System.Windows.Forms.CheckBox()
        Me.Btn_RecommendedSetting = New System.Windows.Forms.Button()
        Me.Btn_SaveDefault = New System.Windows.Forms.Button()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_EmpGroup
        '
        resources.ApplyResources(Me.lbl_EmpGroup, "lbl_EmpGroup")
        Me.lbl_EmpGroup.Name = "lbl_EmpGroup"
        '
        'cmbUserType
        '
        resources.ApplyResources(Me.cmbUserType, "cmbUserType")
        Me.cmbUserType.FormattingEnabled = True
        Me.cmbUserType.Name = "cmbUserType"
        '
        'TreeUser
        '
        resources.ApplyResources(Me.TreeUser, "TreeUser")
        Me.TreeUser.Name = "TreeUser"
        Me.TreeUser.Nodes.AddRange(New System.Windows.Forms.TreeNode() {CType(resources.GetObject("TreeUser.Nodes"), System.Windows.Forms.TreeNode)})
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_StripNew, Me.ToolStripSeparator1, Me.btn_StripUpdate, Me.ToolStripSeparator2, Me.btn_Delete, Me.ToolStripSeparator3, Me.ToolStripSeparator4, Me.btn_StripSave, Me.ToolStripSeparator5, Me.ToolStripSeparator6, Me.btn_StripRefresh, Me.ToolStripSeparator7, Me.ToolStripSeparator8, Me.btn_StripExit})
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
        'btn_Delete
        '
        Me.btn_Delete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_Delete, "btn_Delete")
        Me.btn_Delete.Name = "btn_Delete"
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
        'lbl_ProgramScreens
        '
        resources.ApplyResources(Me.lbl_ProgramScreens, "lbl_ProgramScreens")
        Me.lbl_ProgramScreens.Name = "lbl_ProgramScreens"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CB_Password)
        Me.GroupBox1.Controls.Add(Me.CB_Active)
        Me.GroupBox1.Controls.Add(Me.txtActiveG_IDd)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'CB_Password
        '
        resources.ApplyResources(Me.CB_Password, "CB_Password")
        Me.CB_Password.Checked = True
        Me.CB_Password.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_Password.Name = "CB_Password"
        Me.CB_Password.UseVisualStyleBackColor = True
        '
        'CB_Active
        '
        resources.ApplyResources(Me.CB_Active, "CB_Active")
        Me.CB_Active.Checked = True
        Me.CB_Active.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_Active.Name = "CB_Active"
        Me.CB_Active.UseVisualStyleBackColor = True
        '
        'txtActiveG_IDd
        '
        Me.txtActiveG_IDd.BackColor = System.Drawing.Color.White
        Me.txtActiveG_IDd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtActiveG_IDd, "txtActiveG_IDd")
        Me.txtActiveG_IDd.Name = "txtActiveG_IDd"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CB_Delete)
        Me.GroupBox2.Controls.Add(Me.CB_Show)
        Me.GroupBox2.Controls.Add(Me.CB_Edit)
        Me.GroupBox2.Controls.Add(Me.CB_New)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'CB_Delete
        '
        resources.ApplyResources(Me.CB_Delete, "CB_Delete")
        Me.CB_Delete.Checked = True
        Me.CB_Delete.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_Delete.Name = "CB_Delete"
        Me.CB_Delete.UseVisualStyleBackColor = True
        '
        'CB_Show
        '
        resources.ApplyResources(Me.CB_Show, "CB_Show")
        Me.CB_Show.Checked = True
        Me.CB_Show.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_Show.Name = "CB_Show"
        Me.CB_Show.UseVisualStyleBackColor = True
        '
        'CB_Edit
        '
        resources.ApplyResources(Me.CB_Edit, "CB_Edit")
        Me.CB_Edit.Checked = True
        Me.CB_Edit.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_Edit.Name = "CB_Edit"
        Me.CB_Edit.UseVisualStyleBackColor = True
        '
        'CB_New
        '
        resources.ApplyResources(Me.CB_New, "CB_New")
        Me.CB_New.Checked = True
        Me.CB_New.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_New.Name = "CB_New"
        Me.CB_New.UseVisualStyleBackColor = True
        '
        'Btn_RecommendedSetting
        '
        resources.ApplyResources(Me.Btn_RecommendedSetting, "Btn_RecommendedSetting")
        Me.Btn_RecommendedSetting.Name = "Btn_RecommendedSetting"
        Me.Btn_RecommendedSetting.UseVisualStyleBackColor = True
        '
        'Btn_SaveDefault
        '
        resources.ApplyResources(Me.Btn_SaveDefault, "Btn_SaveDefault")
        Me.Btn_SaveDefault.Name = "Btn_SaveDefault"
        Me.Btn_SaveDefault.UseVisualStyleBackColor = True
        '
        'Frm_permissions
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TreeUser)
        Me.Controls.Add(Me.Btn_RecommendedSetting)
        Me.Controls.Add(Me.Btn_SaveDefault)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lbl_ProgramScreens)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.lbl_EmpGroup)
        Me.Controls.Add(Me.cmbUserType)
        Me.Name = "Frm_permissions"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl_EmpGroup As Label
    Friend WithEvents cmbUserType As ComboBox
    Friend WithEvents TreeUser As TreeView
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents btn_StripNew As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents btn_StripUpdate As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents btn_Delete As ToolStripButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents btn_StripSave As ToolStripButton
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents btn_StripRefresh As ToolStripButton
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents btn_StripExit As ToolStripButton
    Friend WithEvents lbl_ProgramScreens As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents CB_Password As CheckBox
    Friend WithEvents CB_Active As CheckBox
    Friend WithEvents txtActiveG_IDd As TextBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents CB_Delete As CheckBox
    Friend WithEvents CB_Show As CheckBox
    Friend WithEvents CB_Edit As CheckBox
    Friend WithEvents CB_New As CheckBox
    Friend WithEvents Btn_RecommendedSetting As Button
    Friend WithEvents Btn_SaveDefault As Button
End Class
