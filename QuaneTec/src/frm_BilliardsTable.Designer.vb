<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_BilliardsTable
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_BilliardsTable))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GB_TabelsInfo = New System.Windows.Forms.GroupBox()
        Me.dgvDetails = New System.Windows.Forms.DataGridView()
        Me.R_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_RTableNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_RName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_RTableBarcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_RImagePath = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_RRoomID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_RIsPerHour = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_RIsConnectedToPort = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_RCodeOpenTable = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_RCodeCloseTable = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btn_StripNew = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripUpdate = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripExit = New System.Windows.Forms.ToolStripButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.GB_TabelsInfo.SuspendLayout()
        CType(Me.dgvDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GB_TabelsInfo)
        Me.GroupBox1.Controls.Add(Me.ToolStrip1)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'GB_TabelsInfo
        '
        Me.GB_TabelsInfo.Controls.Add(Me.dgvDetails)
        resources.ApplyResources(Me.GB_TabelsInfo, "GB_TabelsInfo")
        Me.GB_TabelsInfo.ForeColor = System.Drawing.Color.Black
        Me.GB_TabelsInfo.Name = "GB_TabelsInfo"
        Me.GB_TabelsInfo.TabStop = False
        '
        'dgvDetails
        '
        Me.dgvDetails.AllowUserToAddRows = False
        Me.dgvDetails.AllowUserToDeleteRows = False
        Me.dgvDetails.AllowUserToOrderColumns = True
        Me.dgvDetails.AllowUserToResizeColumns = False
        Me.dgvDetails.AllowUserToResizeRows = False
        Me.dgvDetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDetails.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.R_ID, Me.Col_RTableNumber, Me.Col_RName, Me.Col_RTableBarcode, Me.Col_RImagePath, Me.Col_RRoomID, Me.Col_RIsPerHour, Me.Col_RIsConnectedToPort, Me.Col_RCodeOpenTable, Me.Col_RCodeCloseTable})
        resources.ApplyResources(Me.dgvDetails, "dgvDetails")
        Me.dgvDetails.Name = "dgvDetails"
        Me.dgvDetails.ReadOnly = True
        Me.dgvDetails.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgvDetails.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToDisplayedHeaders
        Me.dgvDetails.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'R_ID
        '
        Me.R_ID.DataPropertyName = "R_ID"
        resources.ApplyResources(Me.R_ID, "R_ID")
        Me.R_ID.Name = "R_ID"
        Me.R_ID.ReadOnly = True
        '
        'Col_RTableNumber
        '
        Me.Col_RTableNumber.DataPropertyName = "R_TableNumber"
        resources.ApplyResources(Me.Col_RTableNumber, "Col_RTableNumber")
        Me.Col_RTableNumber.Name = "Col_RTableNumber"
        Me.Col_RTableNumber.ReadOnly = True
        '
        'Col_RName
        '
        Me.Col_RName.DataPropertyName = "R_Name"
        Me.Col_RName.FillWeight = 150.0!
        resources.ApplyResources(Me.Col_RName, "Col_RName")
        Me.Col_RName.Name = "Col_RName"
        Me.Col_RName.ReadOnly = True
        '
        'Col_RTableBarcode
        '
        Me.Col_RTableBarcode.DataPropertyName = "R_TableBarcode"
        resources.ApplyResources(Me.Col_RTableBarcode, "Col_RTableBarcode")
        Me.Col_RTableBarcode.Name = "Col_RTableBarcode"
        Me.Col_RTableBarcode.ReadOnly = True
        '
        'Col_RImagePath
        '
        Me.Col_RImagePath.DataPropertyName = "R_ImagePath"
        resources.ApplyResources(Me.Col_RImagePath, "Col_RImagePath")
        Me.Col_RImagePath.Name = "Col_RImagePath"
        Me.Col_RImagePath.ReadOnly = True
        '
        'Col_RRoomID
        '
        Me.Col_RRoomID.DataPropertyName = "R_RoomID"
        resources.ApplyResources(Me.Col_RRoomID, "Col_RRoomID")
        Me.Col_RRoomID.Name = "Col_RRoomID"
        Me.Col_RRoomID.ReadOnly = True
        '
        'Col_RIsPerHour
        '
        Me.Col_RIsPerHour.DataPropertyName = "R_IsPerHour"
        resources.ApplyResources(Me.Col_RIsPerHour, "Col_RIsPerHour")
        Me.Col_RIsPerHour.Name = "Col_RIsPerHour"
        Me.Col_RIsPerHour.ReadOnly = True
        '
        'Col_RIsConnectedToPort
        '
        Me.Col_RIsConnectedToPort.DataPropertyName = "R_IsConnectedToPort"
        resources.ApplyResources(Me.Col_RIsConnectedToPort, "Col_RIsConnectedToPort")
        Me.Col_RIsConnectedToPort.Name = "Col_RIsConnectedToPort"
        Me.Col_RIsConnectedToPort.ReadOnly = True
        '
        'Col_RCodeOpenTable
        '
        Me.Col_RCodeOpenTable.DataPropertyName = "R_CodeOpenTable"
        resources.ApplyResources(Me.Col_RCodeOpenTable, "Col_RCodeOpenTable")
        Me.Col_RCodeOpenTable.Name = "Col_RCodeOpenTable"
        Me.Col_RCodeOpenTable.ReadOnly = True
        '
        'Col_RCodeCloseTable
        '
        Me.Col_RCodeCloseTable.DataPropertyName = "R_CodeCloseTable"
        resources.ApplyResources(Me.Col_RCodeCloseTable, "Col_RCodeCloseTable")
        Me.Col_RCodeCloseTable.Name = "Col_RCodeCloseTable"
        Me.Col_RCodeCloseTable.ReadOnly = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_StripNew, Me.ToolStripSeparator1, Me.btn_StripUpdate, Me.ToolStripSeparator2, Me.btn_StripDelete, Me.ToolStripSeparator4, Me.btn_StripSave, Me.ToolStripSeparator5, Me.btn_StripRefresh, Me.ToolStripSeparator8, Me.btn_StripExit})
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'btn_StripNew
        '
        Me.btn_StripNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripNew, "btn_StripNew")
        Me.btn_StripNew.Name = "btn_StripNew"
        Me.btn_StripNew.Tag = "1"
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
        Me.btn_StripUpdate.Tag = "2"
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
        Me.btn_StripDelete.Tag = "3"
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
        Me.btn_StripSave.Tag = "0"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        '
        'btn_StripRefresh
        '
        Me.btn_StripRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripRefresh, "btn_StripRefresh")
        Me.btn_StripRefresh.Name = "btn_StripRefresh"
        Me.btn_StripRefresh.Tag = "4"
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
        Me.btn_StripExit.Tag = "5"
        '
        'frm_BilliardsTable
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frm_BilliardsTable"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GB_TabelsInfo.ResumeLayout(False)
        CType(Me.dgvDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents GB_TabelsInfo As GroupBox
    Friend WithEvents dgvDetails As DataGridView
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents btn_StripNew As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents btn_StripUpdate As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents btn_StripDelete As ToolStripButton
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents btn_StripSave As ToolStripButton
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents btn_StripRefresh As ToolStripButton
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents btn_StripExit As ToolStripButton
    Friend WithEvents R_ID As DataGridViewTextBoxColumn
    Friend WithEvents Col_RTableNumber As DataGridViewTextBoxColumn
    Friend WithEvents Col_RName As DataGridViewTextBoxColumn
    Friend WithEvents Col_RTableBarcode As DataGridViewTextBoxColumn
    Friend WithEvents Col_RImagePath As DataGridViewTextBoxColumn
    Friend WithEvents Col_RRoomID As DataGridViewTextBoxColumn
    Friend WithEvents Col_RIsPerHour As DataGridViewTextBoxColumn
    Friend WithEvents Col_RIsConnectedToPort As DataGridViewTextBoxColumn
    Friend WithEvents Col_RCodeOpenTable As DataGridViewTextBoxColumn
    Friend WithEvents Col_RCodeCloseTable As DataGridViewTextBoxColumn
End Class
