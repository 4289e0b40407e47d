<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_TryConnnction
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_TryConnnction))
        Me.Btn_Exit1 = New System.Windows.Forms.Button()
        Me.Btn_Retry = New System.Windows.Forms.Button()
        Me.lbl_ErrorConn = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Btn_Exit1
        '
        resources.ApplyResources(Me.Btn_Exit1, "Btn_Exit1")
        Me.Btn_Exit1.Name = "Btn_Exit1"
        Me.Btn_Exit1.UseVisualStyleBackColor = True
        '
        'Btn_Retry
        '
        resources.ApplyResources(Me.Btn_Retry, "Btn_Retry")
        Me.Btn_Retry.Name = "Btn_Retry"
        Me.Btn_Retry.UseVisualStyleBackColor = True
        '
        'lbl_ErrorConn
        '
        resources.ApplyResources(Me.lbl_ErrorConn, "lbl_ErrorConn")
        Me.lbl_ErrorConn.Name = "lbl_ErrorConn"
        '
        'frm_TryConnnction
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lbl_ErrorConn)
        Me.Controls.Add(Me.Btn_Exit1)
        Me.Controls.Add(Me.Btn_Retry)
        Me.Name = "frm_TryConnnction"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Btn_Exit1 As Button
    Friend WithEvents Btn_Retry As Button
    Friend WithEvents lbl_ErrorConn As Label
End Class
