<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_HoldTablesInsert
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
        Me.flpHoldTables = New System.Windows.Forms.FlowLayoutPanel()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.clbSplitLines = New System.Windows.Forms.CheckedListBox()
        Me.SuspendLayout()
        '
        'flpHoldTables
        '
        Me.flpHoldTables.AutoScroll = True
        Me.flpHoldTables.Location = New System.Drawing.Point(8, 8)
        Me.flpHoldTables.Size = New System.Drawing.Size(600, 380)
        Me.flpHoldTables.Name = "flpHoldTables"
        '
        'clbSplitLines
        '
        Me.clbSplitLines.CheckOnClick = True
        Me.clbSplitLines.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.clbSplitLines.Location = New System.Drawing.Point(8, 8)
        Me.clbSplitLines.Size = New System.Drawing.Size(260, 380)
        Me.clbSplitLines.Visible = False
        Me.clbSplitLines.Name = "clbSplitLines"
        '
        'btn_Close
        '
        Me.btn_Close.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btn_Close.Location = New System.Drawing.Point(508, 396)
        Me.btn_Close.Size = New System.Drawing.Size(100, 35)
        Me.btn_Close.Text = "Close"
        Me.btn_Close.UseVisualStyleBackColor = True
        Me.btn_Close.Name = "btn_Close"
        '
        'frm_HoldTablesInsert
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(616, 440)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tables"
        Me.CancelButton = Me.btn_Close
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.flpHoldTables)
        Me.Controls.Add(Me.clbSplitLines)
        Me.Name = "frm_HoldTablesInsert"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents flpHoldTables As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btn_Close As System.Windows.Forms.Button
    Friend WithEvents clbSplitLines As System.Windows.Forms.CheckedListBox
End Class
