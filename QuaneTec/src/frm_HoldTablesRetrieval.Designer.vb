<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_HoldTablesRetrieval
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_HoldTablesRetrieval))
        Me.flpHoldTables = New System.Windows.Forms.FlowLayoutPanel()
        Me.cmdCustumerName = New System.Windows.Forms.ComboBox()
        Me.FooterLayout = New System.Windows.Forms.FlowLayoutPanel()
        Me.lbl_Total = New System.Windows.Forms.Label()
        Me.lblTotalValue = New System.Windows.Forms.Label()
        Me.btnRefresh12 = New System.Windows.Forms.Button()
        Me.TimerOrderInScreen = New System.Windows.Forms.Timer(Me.components)
        Me.FooterLayout.SuspendLayout()
        Me.SuspendLayout()
        '
        'flpHoldTables
        '
        resources.ApplyResources(Me.flpHoldTables, "flpHoldTables")
        Me.flpHoldTables.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.flpHoldTables.Name = "flpHoldTables"
        '
        'cmdCustumerName
        '
        resources.ApplyResources(Me.cmdCustumerName, "cmdCustumerName")
        Me.cmdCustumerName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmdCustumerName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmdCustumerName.Name = "cmdCustumerName"
        '
        'FooterLayout
        '
        resources.ApplyResources(Me.FooterLayout, "FooterLayout")
        Me.FooterLayout.Controls.Add(Me.lbl_Total)
        Me.FooterLayout.Controls.Add(Me.lblTotalValue)
        Me.FooterLayout.Controls.Add(Me.btnRefresh12)
        Me.FooterLayout.Name = "FooterLayout"
        '
        'lbl_Total
        '
        resources.ApplyResources(Me.lbl_Total, "lbl_Total")
        Me.lbl_Total.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_Total.Name = "lbl_Total"
        '
        'lblTotalValue
        '
        resources.ApplyResources(Me.lblTotalValue, "lblTotalValue")
        Me.lblTotalValue.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTotalValue.Name = "lblTotalValue"
        '
        'btnRefresh12
        '
        resources.ApplyResources(Me.btnRefresh12, "btnRefresh12")
        Me.btnRefresh12.BackColor = System.Drawing.Color.White
        Me.btnRefresh12.BackgroundImage = My.Resources.Resources.transfer
        Me.btnRefresh12.FlatAppearance.BorderSize = 0
        Me.btnRefresh12.ImageKey = My.Resources.EnResources.Trans
        Me.btnRefresh12.Name = "btnRefresh12"
        Me.btnRefresh12.UseVisualStyleBackColor = False
        '
        'TimerOrderInScreen
        '
        Me.TimerOrderInScreen.Interval = 1000
        '
        'frm_HoldTablesRetrieval
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Controls.Add(Me.FooterLayout)
        Me.Controls.Add(Me.flpHoldTables)
        Me.Controls.Add(Me.cmdCustumerName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_HoldTablesRetrieval"
        Me.FooterLayout.ResumeLayout(False)
        Me.FooterLayout.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents flpHoldTables As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents cmdCustumerName As ComboBox
    Friend WithEvents FooterLayout As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lbl_Total As System.Windows.Forms.Label
    Friend WithEvents lblTotalValue As System.Windows.Forms.Label
    Friend WithEvents TimerOrderInScreen As Timer
    Friend WithEvents btnRefresh12 As Button
End Class
