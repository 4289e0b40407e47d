<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_DiliveryInsert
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_DiliveryInsert))
        Me.flpDTables = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblTableTotalValue = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'flpDTables
        '
        resources.ApplyResources(Me.flpDTables, "flpDTables")
        Me.flpDTables.Name = "flpDTables"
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
        'frm_DiliveryInsert
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblTableTotalValue)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.flpDTables)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_DiliveryInsert"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents flpDTables As FlowLayoutPanel
    Friend WithEvents lblTableTotalValue As Label
    Friend WithEvents Label1 As Label
End Class
