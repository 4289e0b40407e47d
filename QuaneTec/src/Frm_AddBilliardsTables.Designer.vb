<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_AddBilliardsTables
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_AddBilliardsTables))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmbGroupNo = New System.Windows.Forms.ComboBox()
        Me.CB_ByMaxTableGroup = New System.Windows.Forms.CheckBox()
        Me.txtCloseCodeLight = New System.Windows.Forms.TextBox()
        Me.lbl_CloseLightCode = New System.Windows.Forms.Label()
        Me.txtCodeOpenLight = New System.Windows.Forms.TextBox()
        Me.lbl_OpenLightCode = New System.Windows.Forms.Label()
        Me.CB_IsConnectLight = New System.Windows.Forms.CheckBox()
        Me.CB_IsPreHour = New System.Windows.Forms.CheckBox()
        Me.lbl_GroupNo = New System.Windows.Forms.Label()
        Me.btnOpenImage = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lbl_TableImage = New System.Windows.Forms.Label()
        Me.txtBarcodeTable = New System.Windows.Forms.TextBox()
        Me.lbl_TableBarcode = New System.Windows.Forms.Label()
        Me.txtTableName = New System.Windows.Forms.TextBox()
        Me.lbl_TableName = New System.Windows.Forms.Label()
        Me.txtTableNo = New System.Windows.Forms.TextBox()
        Me.lbl_TableNo = New System.Windows.Forms.Label()
        Me.txtRepeatTable = New System.Windows.Forms.TextBox()
        Me.lbl_CountOfAddTable = New System.Windows.Forms.Label()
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
        Me.btn_StripSearch = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripExit = New System.Windows.Forms.ToolStripButton()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.ToolStrip1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Controls.Add(Me.cmbGroupNo)
        Me.GroupBox2.Controls.Add(Me.CB_ByMaxTableGroup)
        Me.GroupBox2.Controls.Add(Me.txtCloseCodeLight)
        Me.GroupBox2.Controls.Add(Me.lbl_CloseLightCode)
        Me.GroupBox2.Controls.Add(Me.txtCodeOpenLight)
        Me.GroupBox2.Controls.Add(Me.lbl_OpenLightCode)
        Me.GroupBox2.Controls.Add(Me.CB_IsConnectLight)
        Me.GroupBox2.Controls.Add(Me.CB_IsPreHour)
        Me.GroupBox2.Controls.Add(Me.lbl_GroupNo)
        Me.GroupBox2.Controls.Add(Me.btnOpenImage)
        Me.GroupBox2.Controls.Add(Me.PictureBox1)
        Me.GroupBox2.Controls.Add(Me.lbl_TableImage)
        Me.GroupBox2.Controls.Add(Me.txtBarcodeTable)
        Me.GroupBox2.Controls.Add(Me.lbl_TableBarcode)
        Me.GroupBox2.Controls.Add(Me.txtTableName)
        Me.GroupBox2.Controls.Add(Me.lbl_TableName)
        Me.GroupBox2.Controls.Add(Me.txtTableNo)
        Me.GroupBox2.Controls.Add(Me.lbl_TableNo)
        Me.GroupBox2.Controls.Add(Me.txtRepeatTable)
        Me.GroupBox2.Controls.Add(Me.lbl_CountOfAddTable)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'cmbGroupNo
        '
        resources.ApplyResources(Me.cmbGroupNo, "cmbGroupNo")
        Me.cmbGroupNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGroupNo.FormattingEnabled = True
        Me.cmbGroupNo.Name = "cmbGroupNo"
        '
        'CB_ByMaxTableGroup
        '
        resources.ApplyResources(Me.CB_ByMaxTableGroup, "CB_ByMaxTableGroup")
        Me.CB_ByMaxTableGroup.ImageKey = My.Resources.ArResources.IsConnectLight
        Me.CB_ByMaxTableGroup.Name = "CB_ByMaxTableGroup"
        Me.CB_ByMaxTableGroup.UseVisualStyleBackColor = True
        '
        'txtCloseCodeLight
        '
        resources.ApplyResources(Me.txtCloseCodeLight, "txtCloseCodeLight")
        Me.txtCloseCodeLight.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCloseCodeLight.Name = "txtCloseCodeLight"
        Me.txtCloseCodeLight.Tag = "2"
        '
        'lbl_CloseLightCode
        '
        resources.ApplyResources(Me.lbl_CloseLightCode, "lbl_CloseLightCode")
        Me.lbl_CloseLightCode.ImageKey = My.Resources.ArResources.IsConnectLight
        Me.lbl_CloseLightCode.Name = "lbl_CloseLightCode"
        '
        'txtCodeOpenLight
        '
        resources.ApplyResources(Me.txtCodeOpenLight, "txtCodeOpenLight")
        Me.txtCodeOpenLight.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCodeOpenLight.Name = "txtCodeOpenLight"
        Me.txtCodeOpenLight.Tag = "2"
        '
        'lbl_OpenLightCode
        '
        resources.ApplyResources(Me.lbl_OpenLightCode, "lbl_OpenLightCode")
        Me.lbl_OpenLightCode.ImageKey = My.Resources.ArResources.IsConnectLight
        Me.lbl_OpenLightCode.Name = "lbl_OpenLightCode"
        '
        'CB_IsConnectLight
        '
        resources.ApplyResources(Me.CB_IsConnectLight, "CB_IsConnectLight")
        Me.CB_IsConnectLight.ImageKey = My.Resources.ArResources.IsConnectLight
        Me.CB_IsConnectLight.Name = "CB_IsConnectLight"
        Me.CB_IsConnectLight.UseVisualStyleBackColor = True
        '
        'CB_IsPreHour
        '
        resources.ApplyResources(Me.CB_IsPreHour, "CB_IsPreHour")
        Me.CB_IsPreHour.ImageKey = My.Resources.ArResources.IsConnectLight
        Me.CB_IsPreHour.Name = "CB_IsPreHour"
        Me.CB_IsPreHour.UseVisualStyleBackColor = True
        '
        'lbl_GroupNo
        '
        resources.ApplyResources(Me.lbl_GroupNo, "lbl_GroupNo")
        Me.lbl_GroupNo.ImageKey = My.Resources.ArResources.IsConnectLight
        Me.lbl_GroupNo.Name = "lbl_GroupNo"
        '
        'btnOpenImage
        '
        resources.ApplyResources(Me.btnOpenImage, "btnOpenImage")
        Me.btnOpenImage.ImageKey = My.Resources.ArResources.IsConnectLight
        Me.btnOpenImage.Name = "btnOpenImage"
        Me.btnOpenImage.Tag = "1"
        Me.btnOpenImage.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'lbl_TableImage
        '
        resources.ApplyResources(Me.lbl_TableImage, "lbl_TableImage")
        Me.lbl_TableImage.ImageKey = My.Resources.ArResources.IsConnectLight
        Me.lbl_TableImage.Name = "lbl_TableImage"
        '
        'txtBarcodeTable
        '
        resources.ApplyResources(Me.txtBarcodeTable, "txtBarcodeTable")
        Me.txtBarcodeTable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBarcodeTable.Name = "txtBarcodeTable"
        Me.txtBarcodeTable.Tag = "1"
        '
        'lbl_TableBarcode
        '
        resources.ApplyResources(Me.lbl_TableBarcode, "lbl_TableBarcode")
        Me.lbl_TableBarcode.ImageKey = My.Resources.ArResources.IsConnectLight
        Me.lbl_TableBarcode.Name = "lbl_TableBarcode"
        '
        'txtTableName
        '
        resources.ApplyResources(Me.txtTableName, "txtTableName")
        Me.txtTableName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTableName.Name = "txtTableName"
        Me.txtTableName.Tag = "1"
        '
        'lbl_TableName
        '
        resources.ApplyResources(Me.lbl_TableName, "lbl_TableName")
        Me.lbl_TableName.ImageKey = My.Resources.ArResources.IsConnectLight
        Me.lbl_TableName.Name = "lbl_TableName"
        '
        'txtTableNo
        '
        resources.ApplyResources(Me.txtTableNo, "txtTableNo")
        Me.txtTableNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTableNo.Name = "txtTableNo"
        Me.txtTableNo.Tag = "1"
        '
        'lbl_TableNo
        '
        resources.ApplyResources(Me.lbl_TableNo, "lbl_TableNo")
        Me.lbl_TableNo.ImageKey = My.Resources.ArResources.IsConnectLight
        Me.lbl_TableNo.Name = "lbl_TableNo"
        '
        'txtRepeatTable
        '
        resources.ApplyResources(Me.txtRepeatTable, "txtRepeatTable")
        Me.txtRepeatTable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRepeatTable.Name = "txtRepeatTable"
        Me.txtRepeatTable.Tag = "1"
        '
        'lbl_CountOfAddTable
        '
        resources.ApplyResources(Me.lbl_CountOfAddTable, "lbl_CountOfAddTable")
        Me.lbl_CountOfAddTable.ImageKey = My.Resources.ArResources.IsConnectLight
        Me.lbl_CountOfAddTable.Name = "lbl_CountOfAddTable"
        '
        'ToolStrip1
        '
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_StripNew, Me.ToolStripSeparator1, Me.btn_StripUpdate, Me.ToolStripSeparator2, Me.btn_StripDelete, Me.ToolStripSeparator3, Me.ToolStripSeparator4, Me.btn_StripSave, Me.ToolStripSeparator5, Me.ToolStripSeparator6, Me.btn_StripRefresh, Me.ToolStripSeparator7, Me.btn_StripSearch, Me.ToolStripSeparator9, Me.ToolStripSeparator8, Me.btn_StripExit})
        Me.ToolStrip1.Name = "ToolStrip1"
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
        'ToolStripSeparator3
        '
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'ToolStripSeparator4
        '
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'btn_StripSave
        '
        resources.ApplyResources(Me.btn_StripSave, "btn_StripSave")
        Me.btn_StripSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripSave.Name = "btn_StripSave"
        '
        'ToolStripSeparator5
        '
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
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
        '
        'ToolStripSeparator7
        '
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        '
        'btn_StripSearch
        '
        resources.ApplyResources(Me.btn_StripSearch, "btn_StripSearch")
        Me.btn_StripSearch.BackColor = System.Drawing.SystemColors.Control
        Me.btn_StripSearch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripSearch.Image = My.Resources.Resources.Searchs
        Me.btn_StripSearch.Name = "btn_StripSearch"
        '
        'ToolStripSeparator9
        '
        resources.ApplyResources(Me.ToolStripSeparator9, "ToolStripSeparator9")
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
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
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.OpenFileDialog1.Filter = "Image Files|*.jpg;*.jpeg;*.png;*.bmp;*.gif|All Files|*.*"
        Me.OpenFileDialog1.Title = ""
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "Image Files|*.jpg;*.jpeg;*.png;*.bmp;*.gif|All Files|*.*"
        Me.SaveFileDialog1.Title = ""
        '
        'Frm_AddBilliardsTables
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_AddBilliardsTables"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents btn_StripNew As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents btn_StripUpdate As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents btn_StripDelete As ToolStripButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents btn_StripSave As ToolStripButton
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents btn_StripRefresh As ToolStripButton
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents btn_StripExit As ToolStripButton
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents lbl_CountOfAddTable As Label
    Friend WithEvents txtRepeatTable As TextBox
    Friend WithEvents txtTableNo As TextBox
    Friend WithEvents lbl_TableNo As Label
    Friend WithEvents txtTableName As TextBox
    Friend WithEvents lbl_TableName As Label
    Friend WithEvents txtBarcodeTable As TextBox
    Friend WithEvents lbl_TableBarcode As Label
    Friend WithEvents lbl_TableImage As Label
    Friend WithEvents btnOpenImage As Button
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents lbl_GroupNo As Label
    Friend WithEvents CB_IsPreHour As CheckBox
    Friend WithEvents CB_IsConnectLight As CheckBox
    Friend WithEvents txtCodeOpenLight As TextBox
    Friend WithEvents lbl_OpenLightCode As Label
    Friend WithEvents txtCloseCodeLight As TextBox
    Friend WithEvents lbl_CloseLightCode As Label
    Friend WithEvents CB_ByMaxTableGroup As CheckBox
    Friend WithEvents cmbGroupNo As ComboBox
    Friend WithEvents btn_StripSearch As ToolStripButton
    Friend WithEvents ToolStripSeparator9 As ToolStripSeparator
End Class
