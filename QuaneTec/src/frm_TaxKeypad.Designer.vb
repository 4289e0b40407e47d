<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_TaxKeypad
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
        Me.btnTaxPer0 = New System.Windows.Forms.Button()
        Me.btnTaxPer16 = New System.Windows.Forms.Button()
        Me.btnTaxPer4 = New System.Windows.Forms.Button()
        Me.btnTaxPer8 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnTaxPer0
        '
        Me.btnTaxPer0.BackColor = System.Drawing.Color.White
        Me.btnTaxPer0.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnTaxPer0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTaxPer0.Font = New System.Drawing.Font("Tahoma", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTaxPer0.Location = New System.Drawing.Point(-1, 1)
        Me.btnTaxPer0.Name = "btnTaxPer0"
        Me.btnTaxPer0.Size = New System.Drawing.Size(237, 64)
        Me.btnTaxPer0.TabIndex = 58
        Me.btnTaxPer0.Text = "0 %"
        Me.btnTaxPer0.UseVisualStyleBackColor = False
        '
        'btnTaxPer16
        '
        Me.btnTaxPer16.BackColor = System.Drawing.Color.White
        Me.btnTaxPer16.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnTaxPer16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTaxPer16.Font = New System.Drawing.Font("Tahoma", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTaxPer16.Location = New System.Drawing.Point(-1, 211)
        Me.btnTaxPer16.Name = "btnTaxPer16"
        Me.btnTaxPer16.Size = New System.Drawing.Size(237, 64)
        Me.btnTaxPer16.TabIndex = 57
        Me.btnTaxPer16.Text = "16 %"
        Me.btnTaxPer16.UseVisualStyleBackColor = False
        '
        'btnTaxPer4
        '
        Me.btnTaxPer4.BackColor = System.Drawing.Color.White
        Me.btnTaxPer4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnTaxPer4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTaxPer4.Font = New System.Drawing.Font("Tahoma", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTaxPer4.Location = New System.Drawing.Point(-1, 71)
        Me.btnTaxPer4.Name = "btnTaxPer4"
        Me.btnTaxPer4.Size = New System.Drawing.Size(237, 64)
        Me.btnTaxPer4.TabIndex = 59
        Me.btnTaxPer4.Text = "4 %"
        Me.btnTaxPer4.UseVisualStyleBackColor = False
        '
        'btnTaxPer8
        '
        Me.btnTaxPer8.BackColor = System.Drawing.Color.White
        Me.btnTaxPer8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnTaxPer8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTaxPer8.Font = New System.Drawing.Font("Tahoma", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTaxPer8.Location = New System.Drawing.Point(-1, 141)
        Me.btnTaxPer8.Name = "btnTaxPer8"
        Me.btnTaxPer8.Size = New System.Drawing.Size(237, 64)
        Me.btnTaxPer8.TabIndex = 60
        Me.btnTaxPer8.Text = "8 %"
        Me.btnTaxPer8.UseVisualStyleBackColor = False
        '
        'frm_TaxKeypad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(236, 276)
        Me.Controls.Add(Me.btnTaxPer8)
        Me.Controls.Add(Me.btnTaxPer4)
        Me.Controls.Add(Me.btnTaxPer0)
        Me.Controls.Add(Me.btnTaxPer16)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(600, 250)
        Me.Name = "frm_TaxKeypad"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmKeypad"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnTaxPer16 As Button
    Friend WithEvents btnTaxPer0 As Button
    Friend WithEvents btnTaxPer4 As Button
    Friend WithEvents btnTaxPer8 As Button
End Class
