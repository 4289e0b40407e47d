<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_TaxInfo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_TaxInfo))
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.lbl_ArName = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btn_StripNew = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripUpdate = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripDelete = New System.Windows.Forms.ToolStripButton()
        Me.btn_StripSave = New System.Windows.Forms.ToolStripButton()
        Me.btn_StripRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_Keyboard1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripExit = New System.Windows.Forms.ToolStripButton()
        Me.lbl_EnName = New System.Windows.Forms.Label()
        Me.lbl_TaxID = New System.Windows.Forms.Label()
        Me.TreeTax = New System.Windows.Forms.TreeView()
        Me.txtTAXEnDesc = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lbl_Per = New System.Windows.Forms.Label()
        Me.lbl_EtlafTaxPer = New System.Windows.Forms.Label()
        Me.txtTAXPerc = New System.Windows.Forms.TextBox()
        Me.CB_Active = New System.Windows.Forms.CheckBox()
        Me.txtTaxNo = New System.Windows.Forms.TextBox()
        Me.txtTaxARDesc = New System.Windows.Forms.TextBox()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        '
        'lbl_ArName
        '
        resources.ApplyResources(Me.lbl_ArName, "lbl_ArName")
        Me.lbl_ArName.Name = "lbl_ArName"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_StripNew, Me.ToolStripSeparator1, Me.btn_StripUpdate, Me.ToolStripSeparator2, Me.btn_StripDelete, Me.ToolStripSeparator4, Me.btn_StripSave, Me.ToolStripSeparator5, Me.btn_StripRefresh, Me.ToolStripSeparator8, Me.btn_Keyboard1, Me.ToolStripSeparator7, Me.btn_StripExit})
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
        'btn_StripSave
        '
        Me.btn_StripSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripSave, "btn_StripSave")
        Me.btn_StripSave.Name = "btn_StripSave"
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
        'btn_Keyboard1
        '
        Me.btn_Keyboard1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_Keyboard1, "btn_Keyboard1")
        Me.btn_Keyboard1.Name = "btn_Keyboard1"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        '
        'btn_StripExit
        '
        Me.btn_StripExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripExit, "btn_StripExit")
        Me.btn_StripExit.Name = "btn_StripExit"
        '
        'lbl_EnName
        '
        resources.ApplyResources(Me.lbl_EnName, "lbl_EnName")
        Me.lbl_EnName.Name = "lbl_EnName"
        '
        'lbl_TaxID
        '
        resources.ApplyResources(Me.lbl_TaxID, "lbl_TaxID")
        Me.lbl_TaxID.Name = "lbl_TaxID"
        '
        'TreeTax
        '
        resources.ApplyResources(Me.TreeTax, "TreeTax")
        Me.TreeTax.Name = "TreeTax"
        '
        'txtTAXEnDesc
        '
        resources.ApplyResources(Me.txtTAXEnDesc, "txtTAXEnDesc")
        Me.txtTAXEnDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTAXEnDesc.Name = "txtTAXEnDesc"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.GroupBox1.Controls.Add(Me.TreeTax)
        Me.GroupBox1.Controls.Add(Me.lbl_Per)
        Me.GroupBox1.Controls.Add(Me.lbl_EtlafTaxPer)
        Me.GroupBox1.Controls.Add(Me.txtTAXPerc)
        Me.GroupBox1.Controls.Add(Me.lbl_ArName)
        Me.GroupBox1.Controls.Add(Me.CB_Active)
        Me.GroupBox1.Controls.Add(Me.lbl_EnName)
        Me.GroupBox1.Controls.Add(Me.lbl_TaxID)
        Me.GroupBox1.Controls.Add(Me.txtTAXEnDesc)
        Me.GroupBox1.Controls.Add(Me.txtTaxNo)
        Me.GroupBox1.Controls.Add(Me.txtTaxARDesc)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'lbl_Per
        '
        resources.ApplyResources(Me.lbl_Per, "lbl_Per")
        Me.lbl_Per.Name = "lbl_Per"
        '
        'lbl_EtlafTaxPer
        '
        resources.ApplyResources(Me.lbl_EtlafTaxPer, "lbl_EtlafTaxPer")
        Me.lbl_EtlafTaxPer.Name = "lbl_EtlafTaxPer"
        '
        'txtTAXPerc
        '
        resources.ApplyResources(Me.txtTAXPerc, "txtTAXPerc")
        Me.txtTAXPerc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTAXPerc.Name = "txtTAXPerc"
        '
        'CB_Active
        '
        resources.ApplyResources(Me.CB_Active, "CB_Active")
        Me.CB_Active.Checked = True
        Me.CB_Active.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_Active.Name = "CB_Active"
        Me.CB_Active.UseVisualStyleBackColor = True
        '
        'txtTaxNo
        '
        resources.ApplyResources(Me.txtTaxNo, "txtTaxNo")
        Me.txtTaxNo.BackColor = System.Drawing.Color.White
        Me.txtTaxNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxNo.Name = "txtTaxNo"
        Me.txtTaxNo.ReadOnly = True
        '
        'txtTaxARDesc
        '
        resources.ApplyResources(Me.txtTaxARDesc, "txtTaxARDesc")
        Me.txtTaxARDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxARDesc.Name = "txtTaxARDesc"
        '
        'frm_TaxInfo
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frm_TaxInfo"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents lbl_ArName As Label
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents lbl_EnName As Label
    Friend WithEvents lbl_TaxID As Label
    Friend WithEvents TreeTax As TreeView
    Friend WithEvents txtTAXEnDesc As TextBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents lbl_Per As Label
    Friend WithEvents lbl_EtlafTaxPer As Label
    Friend WithEvents txtTAXPerc As TextBox
    Friend WithEvents CB_Active As CheckBox
    Friend WithEvents txtTaxNo As TextBox
    Friend WithEvents txtTaxARDesc As TextBox
    Friend WithEvents btn_StripNew As ToolStripButton
    Friend WithEvents btn_StripUpdate As ToolStripButton
    Friend WithEvents btn_StripDelete As ToolStripButton
    Friend WithEvents btn_StripSave As ToolStripButton
    Friend WithEvents btn_StripRefresh As ToolStripButton
    Friend WithEvents btn_StripExit As ToolStripButton
    Friend WithEvents btn_Keyboard1 As ToolStripButton
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
End Class
