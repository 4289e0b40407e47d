<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_license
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_license))
        Me.lbl_linces = New System.Windows.Forms.Label()
        Me.btn_Ok = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl_linces
        '
        Me.lbl_linces.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_linces.Location = New System.Drawing.Point(12, 9)
        Me.lbl_linces.Name = "lbl_linces"
        Me.lbl_linces.Size = New System.Drawing.Size(843, 478)
        Me.lbl_linces.TabIndex = 0
        Me.lbl_linces.Text = "linces"
        Me.lbl_linces.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_Ok
        '
        Me.btn_Ok.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Ok.Location = New System.Drawing.Point(351, 480)
        Me.btn_Ok.Name = "btn_Ok"
        Me.btn_Ok.Size = New System.Drawing.Size(134, 33)
        Me.btn_Ok.TabIndex = 1
        Me.btn_Ok.Text = "موافق"
        Me.btn_Ok.UseVisualStyleBackColor = True
        '
        'Frm_license
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(867, 520)
        Me.Controls.Add(Me.btn_Ok)
        Me.Controls.Add(Me.lbl_linces)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_license"
        Me.Text = "MASS POS"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lbl_linces As Label
    Friend WithEvents btn_Ok As Button
End Class
