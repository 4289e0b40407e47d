<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_SelectedInvoice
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
        Me.gvInvoice = New System.Windows.Forms.DataGridView()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'gvInvoice
        '
        Me.gvInvoice.AllowUserToAddRows = False
        Me.gvInvoice.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvInvoice.Location = New System.Drawing.Point(8, 8)
        Me.gvInvoice.Size = New System.Drawing.Size(600, 330)
        Me.gvInvoice.ReadOnly = True
        Me.gvInvoice.Name = "gvInvoice"
        '
        'btn_Close
        '
        Me.btn_Close.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btn_Close.Location = New System.Drawing.Point(508, 346)
        Me.btn_Close.Size = New System.Drawing.Size(100, 35)
        Me.btn_Close.Text = "Close"
        Me.btn_Close.UseVisualStyleBackColor = True
        Me.btn_Close.Name = "btn_Close"
        '
        'frm_SelectedInvoice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(616, 390)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Invoice"
        Me.CancelButton = Me.btn_Close
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.gvInvoice)
        Me.Name = "frm_SelectedInvoice"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents gvInvoice As System.Windows.Forms.DataGridView
    Friend WithEvents btn_Close As System.Windows.Forms.Button
End Class
