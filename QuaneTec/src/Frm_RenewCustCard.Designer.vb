<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_RenewCustCard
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_RenewCustCard))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbl_CardNoRenewed = New System.Windows.Forms.Label()
        Me.btn_NoRenew = New System.Windows.Forms.Button()
        Me.btn_OkRenew = New System.Windows.Forms.Button()
        Me.lbl_CardExpired = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Controls.Add(Me.lbl_CardNoRenewed)
        Me.Panel1.Controls.Add(Me.btn_NoRenew)
        Me.Panel1.Controls.Add(Me.btn_OkRenew)
        Me.Panel1.Controls.Add(Me.lbl_CardExpired)
        Me.Panel1.Name = "Panel1"
        '
        'lbl_CardNoRenewed
        '
        resources.ApplyResources(Me.lbl_CardNoRenewed, "lbl_CardNoRenewed")
        Me.lbl_CardNoRenewed.ForeColor = System.Drawing.Color.Red
        Me.lbl_CardNoRenewed.Name = "lbl_CardNoRenewed"
        '
        'btn_NoRenew
        '
        resources.ApplyResources(Me.btn_NoRenew, "btn_NoRenew")
        Me.btn_NoRenew.ForeColor = System.Drawing.Color.Red
        Me.btn_NoRenew.Name = "btn_NoRenew"
        Me.btn_NoRenew.UseVisualStyleBackColor = True
        '
        'btn_OkRenew
        '
        resources.ApplyResources(Me.btn_OkRenew, "btn_OkRenew")
        Me.btn_OkRenew.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_OkRenew.Name = "btn_OkRenew"
        Me.btn_OkRenew.UseVisualStyleBackColor = True
        '
        'lbl_CardExpired
        '
        resources.ApplyResources(Me.lbl_CardExpired, "lbl_CardExpired")
        Me.lbl_CardExpired.Name = "lbl_CardExpired"
        '
        'Frm_RenewCustCard
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Frm_RenewCustCard"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lbl_CardExpired As System.Windows.Forms.Label
    Friend WithEvents btn_NoRenew As System.Windows.Forms.Button
    Friend WithEvents btn_OkRenew As System.Windows.Forms.Button
    Friend WithEvents lbl_CardNoRenewed As System.Windows.Forms.Label
End Class
