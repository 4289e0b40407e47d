<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ReadExcelPath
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ReadExcelPath))
        Me.btn_Read = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.txtPathFile = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'btn_Read
        '
        Me.btn_Read.BackColor = System.Drawing.Color.MediumSlateBlue
        Me.btn_Read.FlatAppearance.BorderSize = 0
        Me.btn_Read.FlatAppearance.MouseDownBackColor = System.Drawing.Color.SlateBlue
        Me.btn_Read.FlatAppearance.MouseOverBackColor = System.Drawing.Color.MediumSlateBlue
        Me.btn_Read.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Read.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btn_Read.ForeColor = System.Drawing.Color.White
        Me.btn_Read.Location = New System.Drawing.Point(236, 62)
        Me.btn_Read.Name = "btn_Read"
        Me.btn_Read.Size = New System.Drawing.Size(105, 50)
        Me.btn_Read.TabIndex = 5
        Me.btn_Read.Text = "Read"
        Me.btn_Read.UseVisualStyleBackColor = False
        '
        'btn_Cancel
        '
        Me.btn_Cancel.BackColor = System.Drawing.Color.MediumSlateBlue
        Me.btn_Cancel.FlatAppearance.BorderSize = 0
        Me.btn_Cancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.SlateBlue
        Me.btn_Cancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.MediumSlateBlue
        Me.btn_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Cancel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btn_Cancel.ForeColor = System.Drawing.Color.White
        Me.btn_Cancel.Location = New System.Drawing.Point(38, 62)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(105, 50)
        Me.btn_Cancel.TabIndex = 4
        Me.btn_Cancel.Text = "Cancel"
        Me.btn_Cancel.UseVisualStyleBackColor = False
        '
        'txtPathFile
        '
        Me.txtPathFile.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.txtPathFile.Location = New System.Drawing.Point(4, 11)
        Me.txtPathFile.Multiline = True
        Me.txtPathFile.Name = "txtPathFile"
        Me.txtPathFile.Size = New System.Drawing.Size(388, 38)
        Me.txtPathFile.TabIndex = 3
        Me.txtPathFile.Text = "Enter Path File Excel ..."
        '
        'frm_ReadExcelPath
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(394, 150)
        Me.Controls.Add(Me.btn_Read)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.txtPathFile)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_ReadExcelPath"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_ReadExcelPath"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btn_Read As Button
    Friend WithEvents btn_Cancel As Button
    Friend WithEvents txtPathFile As TextBox
End Class
