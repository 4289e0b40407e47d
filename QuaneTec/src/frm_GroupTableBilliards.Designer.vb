<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_GroupTableBilliards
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_GroupTableBilliards))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.treeGroupsTables = New System.Windows.Forms.TreeView()
        Me.txtTableNameGroup = New System.Windows.Forms.TextBox()
        Me.lbl_TableNameGroup = New System.Windows.Forms.Label()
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
        Me.btn_StripSearch = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripExit = New System.Windows.Forms.ToolStripButton()
        Me.txtBarcodeTableGroup = New System.Windows.Forms.TextBox()
        Me.Btn_OpenImg = New System.Windows.Forms.Button()
        Me.lbl_TableBarcode = New System.Windows.Forms.Label()
        Me.txtGroupNo = New System.Windows.Forms.TextBox()
        Me.lbl_TableImg = New System.Windows.Forms.Label()
        Me.lbl_GroupNo = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.GroupBox1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.treeGroupsTables)
        Me.GroupBox1.Controls.Add(Me.txtTableNameGroup)
        Me.GroupBox1.Controls.Add(Me.lbl_TableNameGroup)
        Me.GroupBox1.Controls.Add(Me.ToolStrip1)
        Me.GroupBox1.Controls.Add(Me.txtBarcodeTableGroup)
        Me.GroupBox1.Controls.Add(Me.Btn_OpenImg)
        Me.GroupBox1.Controls.Add(Me.lbl_TableBarcode)
        Me.GroupBox1.Controls.Add(Me.txtGroupNo)
        Me.GroupBox1.Controls.Add(Me.lbl_TableImg)
        Me.GroupBox1.Controls.Add(Me.lbl_GroupNo)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'treeGroupsTables
        '
        resources.ApplyResources(Me.treeGroupsTables, "treeGroupsTables")
        Me.treeGroupsTables.Name = "treeGroupsTables"
        '
        'txtTableNameGroup
        '
        Me.txtTableNameGroup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtTableNameGroup, "txtTableNameGroup")
        Me.txtTableNameGroup.Name = "txtTableNameGroup"
        Me.txtTableNameGroup.Tag = "1"
        '
        'lbl_TableNameGroup
        '
        resources.ApplyResources(Me.lbl_TableNameGroup, "lbl_TableNameGroup")
        Me.lbl_TableNameGroup.Name = "lbl_TableNameGroup"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_StripNew, Me.ToolStripSeparator1, Me.btn_StripUpdate, Me.ToolStripSeparator2, Me.btn_StripDelete, Me.ToolStripSeparator4, Me.btn_StripSave, Me.ToolStripSeparator6, Me.btn_StripRefresh, Me.btn_StripSearch, Me.ToolStripSeparator7, Me.btn_StripExit})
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
        'btn_StripSearch
        '
        resources.ApplyResources(Me.btn_StripSearch, "btn_StripSearch")
        Me.btn_StripSearch.BackColor = System.Drawing.SystemColors.Control
        Me.btn_StripSearch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripSearch.Image = My.Resources.Resources.Searchs
        Me.btn_StripSearch.Name = "btn_StripSearch"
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
        'txtBarcodeTableGroup
        '
        Me.txtBarcodeTableGroup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBarcodeTableGroup, "txtBarcodeTableGroup")
        Me.txtBarcodeTableGroup.Name = "txtBarcodeTableGroup"
        Me.txtBarcodeTableGroup.Tag = "1"
        '
        'Btn_OpenImg
        '
        resources.ApplyResources(Me.Btn_OpenImg, "Btn_OpenImg")
        Me.Btn_OpenImg.Name = "Btn_OpenImg"
        Me.Btn_OpenImg.Tag = "1"
        Me.Btn_OpenImg.UseVisualStyleBackColor = True
        '
        'lbl_TableBarcode
        '
        resources.ApplyResources(Me.lbl_TableBarcode, "lbl_TableBarcode")
        Me.lbl_TableBarcode.Name = "lbl_TableBarcode"
        '
        'txtGroupNo
        '
        Me.txtGroupNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtGroupNo, "txtGroupNo")
        Me.txtGroupNo.Name = "txtGroupNo"
        Me.txtGroupNo.Tag = "2"
        '
        'lbl_TableImg
        '
        resources.ApplyResources(Me.lbl_TableImg, "lbl_TableImg")
        Me.lbl_TableImg.Name = "lbl_TableImg"
        '
        'lbl_GroupNo
        '
        resources.ApplyResources(Me.lbl_GroupNo, "lbl_GroupNo")
        Me.lbl_GroupNo.Name = "lbl_GroupNo"
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'frm_GroupTableBilliards
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frm_GroupTableBilliards"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents treeGroupsTables As System.Windows.Forms.TreeView
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btn_StripNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripUpdate As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btn_StripSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtTableNameGroup As System.Windows.Forms.TextBox
    Friend WithEvents lbl_TableNameGroup As System.Windows.Forms.Label
    Friend WithEvents Btn_OpenImg As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_TableImg As System.Windows.Forms.Label
    Friend WithEvents txtBarcodeTableGroup As System.Windows.Forms.TextBox
    Friend WithEvents lbl_TableBarcode As System.Windows.Forms.Label
    Friend WithEvents txtGroupNo As System.Windows.Forms.TextBox
    Friend WithEvents lbl_GroupNo As System.Windows.Forms.Label

End Class
