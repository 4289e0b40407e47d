<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ScaleSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ScaleSettings))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btn_StripNew = New System.Windows.Forms.ToolStripButton()
        Me.btn_StripUpdate = New System.Windows.Forms.ToolStripButton()
        Me.btn_StripDelete = New System.Windows.Forms.ToolStripButton()
        Me.btn_StripSave = New System.Windows.Forms.ToolStripButton()
        Me.btn_StripRefresh = New System.Windows.Forms.ToolStripButton()
        Me.btn_StripExit = New System.Windows.Forms.ToolStripButton()
        Me.lbl_ScaleKey = New System.Windows.Forms.Label()
        Me.txtClassType = New System.Windows.Forms.TextBox()
        Me.lbl_ScaleName = New System.Windows.Forms.Label()
        Me.txtScaleName = New System.Windows.Forms.TextBox()
        Me.CB_ScaleWeight = New System.Windows.Forms.CheckBox()
        Me.CB_ScalePrice = New System.Windows.Forms.CheckBox()
        Me.lbl_ScaleModel = New System.Windows.Forms.Label()
        Me.nudScaleModel = New System.Windows.Forms.NumericUpDown()
        Me.lbl_ConversionFactor = New System.Windows.Forms.Label()
        Me.txtConversionFactor = New System.Windows.Forms.TextBox()
        Me.lbl_ExportPlace = New System.Windows.Forms.Label()
        Me.txtExportPath = New System.Windows.Forms.TextBox()
        Me.lbl_ScaleRun = New System.Windows.Forms.Label()
        Me.txtRunPath = New System.Windows.Forms.TextBox()
        Me.chkHideFirstRow = New System.Windows.Forms.CheckBox()
        Me.gvScales = New System.Windows.Forms.DataGridView()
        Me.GroupBox1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.nudScaleModel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvScales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ToolStrip1)
        Me.GroupBox1.Controls.Add(Me.lbl_ScaleKey)
        Me.GroupBox1.Controls.Add(Me.txtClassType)
        Me.GroupBox1.Controls.Add(Me.lbl_ScaleName)
        Me.GroupBox1.Controls.Add(Me.txtScaleName)
        Me.GroupBox1.Controls.Add(Me.CB_ScaleWeight)
        Me.GroupBox1.Controls.Add(Me.CB_ScalePrice)
        Me.GroupBox1.Controls.Add(Me.lbl_ScaleModel)
        Me.GroupBox1.Controls.Add(Me.nudScaleModel)
        Me.GroupBox1.Controls.Add(Me.lbl_ConversionFactor)
        Me.GroupBox1.Controls.Add(Me.txtConversionFactor)
        Me.GroupBox1.Controls.Add(Me.lbl_ExportPlace)
        Me.GroupBox1.Controls.Add(Me.txtExportPath)
        Me.GroupBox1.Controls.Add(Me.lbl_ScaleRun)
        Me.GroupBox1.Controls.Add(Me.txtRunPath)
        Me.GroupBox1.Controls.Add(Me.chkHideFirstRow)
        Me.GroupBox1.Controls.Add(Me.gvScales)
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
        'lbl_ScaleKey
        '
        resources.ApplyResources(Me.lbl_ScaleKey, "lbl_ScaleKey")
        Me.lbl_ScaleKey.Name = "lbl_ScaleKey"
        '
        'txtClassType
        '
        Me.txtClassType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtClassType, "txtClassType")
        Me.txtClassType.Name = "txtClassType"
        Me.txtClassType.TabIndex = 9
        '
        'lbl_ScaleName
        '
        resources.ApplyResources(Me.lbl_ScaleName, "lbl_ScaleName")
        Me.lbl_ScaleName.Name = "lbl_ScaleName"
        '
        'txtScaleName
        '
        Me.txtScaleName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtScaleName, "txtScaleName")
        Me.txtScaleName.Name = "txtScaleName"
        Me.txtScaleName.TabIndex = 11
        '
        'CB_ScaleWeight
        '
        Me.CB_ScaleWeight.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.CB_ScaleWeight, "CB_ScaleWeight")
        Me.CB_ScaleWeight.Name = "CB_ScaleWeight"
        Me.CB_ScaleWeight.TabIndex = 12
        '
        'CB_ScalePrice
        '
        Me.CB_ScalePrice.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.CB_ScalePrice, "CB_ScalePrice")
        Me.CB_ScalePrice.Name = "CB_ScalePrice"
        Me.CB_ScalePrice.TabIndex = 13
        '
        'lbl_ScaleModel
        '
        resources.ApplyResources(Me.lbl_ScaleModel, "lbl_ScaleModel")
        Me.lbl_ScaleModel.Name = "lbl_ScaleModel"
        '
        'nudScaleModel
        '
        Me.nudScaleModel.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        resources.ApplyResources(Me.nudScaleModel, "nudScaleModel")
        Me.nudScaleModel.Name = "nudScaleModel"
        Me.nudScaleModel.TabIndex = 15
        '
        'lbl_ConversionFactor
        '
        resources.ApplyResources(Me.lbl_ConversionFactor, "lbl_ConversionFactor")
        Me.lbl_ConversionFactor.Name = "lbl_ConversionFactor"
        '
        'txtConversionFactor
        '
        Me.txtConversionFactor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtConversionFactor, "txtConversionFactor")
        Me.txtConversionFactor.Name = "txtConversionFactor"
        Me.txtConversionFactor.TabIndex = 17
        '
        'lbl_ExportPlace
        '
        resources.ApplyResources(Me.lbl_ExportPlace, "lbl_ExportPlace")
        Me.lbl_ExportPlace.Name = "lbl_ExportPlace"
        '
        'txtExportPath
        '
        Me.txtExportPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtExportPath, "txtExportPath")
        Me.txtExportPath.Name = "txtExportPath"
        Me.txtExportPath.TabIndex = 19
        '
        'lbl_ScaleRun
        '
        resources.ApplyResources(Me.lbl_ScaleRun, "lbl_ScaleRun")
        Me.lbl_ScaleRun.Name = "lbl_ScaleRun"
        '
        'txtRunPath
        '
        Me.txtRunPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtRunPath, "txtRunPath")
        Me.txtRunPath.Name = "txtRunPath"
        Me.txtRunPath.TabIndex = 21
        '
        'chkHideFirstRow
        '
        Me.chkHideFirstRow.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.chkHideFirstRow, "chkHideFirstRow")
        Me.chkHideFirstRow.Name = "chkHideFirstRow"
        Me.chkHideFirstRow.TabIndex = 22
        '
        'gvScales
        '
        Me.gvScales.AllowUserToAddRows = False
        Me.gvScales.AllowUserToDeleteRows = False
        Me.gvScales.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvScales.ReadOnly = True
        Me.gvScales.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        resources.ApplyResources(Me.gvScales, "gvScales")
        Me.gvScales.Name = "gvScales"
        Me.gvScales.TabIndex = 23
        '
        'frm_ScaleSettings
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frm_ScaleSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.gvScales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudScaleModel, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents lbl_ScaleKey As Label
    Friend WithEvents txtClassType As TextBox
    Friend WithEvents lbl_ScaleName As Label
    Friend WithEvents txtScaleName As TextBox
    Friend WithEvents CB_ScaleWeight As CheckBox
    Friend WithEvents CB_ScalePrice As CheckBox
    Friend WithEvents lbl_ScaleModel As Label
    Friend WithEvents nudScaleModel As NumericUpDown
    Friend WithEvents lbl_ConversionFactor As Label
    Friend WithEvents txtConversionFactor As TextBox
    Friend WithEvents lbl_ExportPlace As Label
    Friend WithEvents txtExportPath As TextBox
    Friend WithEvents lbl_ScaleRun As Label
    Friend WithEvents txtRunPath As TextBox
    Friend WithEvents chkHideFirstRow As CheckBox
    Friend WithEvents gvScales As DataGridView
End Class
