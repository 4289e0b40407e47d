<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm_ReceivablesSales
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
        Me.btn_ReceiptVoucher = New System.Windows.Forms.Button()
        Me.btn_CreditCustomer = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btn_ReceiptVoucher
        '
        Me.btn_ReceiptVoucher.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btn_ReceiptVoucher.Location = New System.Drawing.Point(10, 10)
        Me.btn_ReceiptVoucher.Size = New System.Drawing.Size(200, 50)
        Me.btn_ReceiptVoucher.Text = "Receipt Voucher"
        Me.btn_ReceiptVoucher.UseVisualStyleBackColor = True
        Me.btn_ReceiptVoucher.Name = "btn_ReceiptVoucher"
        '
        'btn_CreditCustomer
        '
        Me.btn_CreditCustomer.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btn_CreditCustomer.Location = New System.Drawing.Point(10, 66)
        Me.btn_CreditCustomer.Size = New System.Drawing.Size(200, 50)
        Me.btn_CreditCustomer.Text = "Customer Credit"
        Me.btn_CreditCustomer.UseVisualStyleBackColor = True
        Me.btn_CreditCustomer.Name = "btn_CreditCustomer"
        '
        'Frm_ReceivablesSales
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(220, 126)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Receivables"
        Me.Controls.Add(Me.btn_CreditCustomer)
        Me.Controls.Add(Me.btn_ReceiptVoucher)
        Me.Name = "Frm_ReceivablesSales"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btn_ReceiptVoucher As System.Windows.Forms.Button
    Friend WithEvents btn_CreditCustomer As System.Windows.Forms.Button
End Class
