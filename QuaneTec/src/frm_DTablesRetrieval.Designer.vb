<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_DTablesRetrieval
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_DTablesRetrieval))
        Me.cmdCustumerName = New System.Windows.Forms.ComboBox()
        Me.lblTableTotalValue = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.flpHoldTables = New System.Windows.Forms.FlowLayoutPanel()
        Me.cmbBranchCallCenter = New System.Windows.Forms.ComboBox()
        Me.lbl_Customer = New System.Windows.Forms.Label()
        Me.lbl_BranchD = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'cmdCustumerName
        '
        Me.cmdCustumerName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmdCustumerName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        resources.ApplyResources(Me.cmdCustumerName, "cmdCustumerName")
        Me.cmdCustumerName.Name = "cmdCustumerName"
        '
        'lblTableTotalValue
        '
        resources.ApplyResources(Me.lblTableTotalValue, "lblTableTotalValue")
        Me.lblTableTotalValue.Name = "lblTableTotalValue"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'flpHoldTables
        '
        resources.ApplyResources(Me.flpHoldTables, "flpHoldTables")
        Me.flpHoldTables.Name = "flpHoldTables"
        '
        'cmbBranchCallCenter
        '
        Me.cmbBranchCallCenter.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbBranchCallCenter.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        resources.ApplyResources(Me.cmbBranchCallCenter, "cmbBranchCallCenter")
        Me.cmbBranchCallCenter.Name = "cmbBranchCallCenter"
        '
        'lbl_Customer
        '
        resources.ApplyResources(Me.lbl_Customer, "lbl_Customer")
        Me.lbl_Customer.Name = "lbl_Customer"
        '
        'lbl_BranchD
        '
        resources.ApplyResources(Me.lbl_BranchD, "lbl_BranchD")
        Me.lbl_BranchD.Name = "lbl_BranchD"
        '
        'frm_DTablesRetrieval
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lbl_BranchD)
        Me.Controls.Add(Me.lbl_Customer)
        Me.Controls.Add(Me.cmbBranchCallCenter)
        Me.Controls.Add(Me.cmdCustumerName)
        Me.Controls.Add(Me.lblTableTotalValue)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.flpHoldTables)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_DTablesRetrieval"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdCustumerName As System.Windows.Forms.ComboBox
    Friend WithEvents lblTableTotalValue As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents flpHoldTables As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents cmbBranchCallCenter As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Customer As Label
    Friend WithEvents lbl_BranchD As Label
End Class
