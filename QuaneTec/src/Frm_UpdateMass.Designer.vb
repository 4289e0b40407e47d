<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_UpdateMass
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_UpdateMass))
        Me.lbl_UpdateMassMsg = New System.Windows.Forms.Label()
        Me.btn_okUpdate = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl_UpdateMassMsg
        '
        resources.ApplyResources(Me.lbl_UpdateMassMsg, "lbl_UpdateMassMsg")
        Me.lbl_UpdateMassMsg.Name = "lbl_UpdateMassMsg"
        '
        'btn_okUpdate
        '
        resources.ApplyResources(Me.btn_okUpdate, "btn_okUpdate")
        Me.btn_okUpdate.Name = "btn_okUpdate"
        Me.btn_okUpdate.UseVisualStyleBackColor = True
        '
        'Frm_UpdateMass
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btn_okUpdate)
        Me.Controls.Add(Me.lbl_UpdateMassMsg)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "Frm_UpdateMass"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lbl_UpdateMassMsg As System.Windows.Forms.Label
    Friend WithEvents btn_okUpdate As System.Windows.Forms.Button
End Class
