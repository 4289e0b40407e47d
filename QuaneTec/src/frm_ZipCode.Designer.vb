<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_ZipCode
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
        Me.gvZipCode = New System.Windows.Forms.DataGridView()
        Me.lblZipCode = New System.Windows.Forms.Label()
        Me.txtZipCode = New System.Windows.Forms.TextBox()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.btn_Delete = New System.Windows.Forms.Button()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.lbl_Region = New System.Windows.Forms.Label()
        Me.cmbRegion = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'gvZipCode
        '
        Me.gvZipCode.AllowUserToAddRows = False
        Me.gvZipCode.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvZipCode.Location = New System.Drawing.Point(8, 40)
        Me.gvZipCode.Size = New System.Drawing.Size(300, 218)
        Me.gvZipCode.ReadOnly = True
        Me.gvZipCode.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gvZipCode.Name = "gvZipCode"
        '
        'lbl_Region
        '
        Me.lbl_Region.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lbl_Region.Location = New System.Drawing.Point(8, 10)
        Me.lbl_Region.Size = New System.Drawing.Size(80, 23)
        Me.lbl_Region.Text = "Region"
        Me.lbl_Region.Name = "lbl_Region"
        '
        'cmbRegion
        '
        Me.cmbRegion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRegion.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.cmbRegion.Location = New System.Drawing.Point(93, 8)
        Me.cmbRegion.Size = New System.Drawing.Size(215, 24)
        Me.cmbRegion.Name = "cmbRegion"
        '
        'lblZipCode
        '
        Me.lblZipCode.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblZipCode.Location = New System.Drawing.Point(8, 268)
        Me.lblZipCode.Size = New System.Drawing.Size(80, 23)
        Me.lblZipCode.Text = "Zip code"
        Me.lblZipCode.Name = "lblZipCode"
        '
        'txtZipCode
        '
        Me.txtZipCode.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtZipCode.Location = New System.Drawing.Point(93, 266)
        Me.txtZipCode.Size = New System.Drawing.Size(215, 24)
        Me.txtZipCode.Name = "txtZipCode"
        '
        'btn_Save
        '
        Me.btn_Save.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btn_Save.Location = New System.Drawing.Point(8, 300)
        Me.btn_Save.Size = New System.Drawing.Size(100, 35)
        Me.btn_Save.Text = "Save"
        Me.btn_Save.UseVisualStyleBackColor = True
        Me.btn_Save.Name = "btn_Save"
        '
        'btn_Delete
        '
        Me.btn_Delete.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btn_Delete.Location = New System.Drawing.Point(113, 300)
        Me.btn_Delete.Size = New System.Drawing.Size(100, 35)
        Me.btn_Delete.Text = "Delete"
        Me.btn_Delete.UseVisualStyleBackColor = True
        Me.btn_Delete.Name = "btn_Delete"
        '
        'btn_Close
        '
        Me.btn_Close.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btn_Close.Location = New System.Drawing.Point(218, 300)
        Me.btn_Close.Size = New System.Drawing.Size(90, 35)
        Me.btn_Close.Text = "Close"
        Me.btn_Close.UseVisualStyleBackColor = True
        Me.btn_Close.Name = "btn_Close"
        '
        'frm_ZipCode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(316, 345)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Zip Codes"
        Me.CancelButton = Me.btn_Close
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.btn_Delete)
        Me.Controls.Add(Me.btn_Save)
        Me.Controls.Add(Me.txtZipCode)
        Me.Controls.Add(Me.lblZipCode)
        Me.Controls.Add(Me.gvZipCode)
        Me.Controls.Add(Me.cmbRegion)
        Me.Controls.Add(Me.lbl_Region)
        Me.Name = "frm_ZipCode"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents gvZipCode As System.Windows.Forms.DataGridView
    Friend WithEvents lblZipCode As System.Windows.Forms.Label
    Friend WithEvents txtZipCode As System.Windows.Forms.TextBox
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents btn_Delete As System.Windows.Forms.Button
    Friend WithEvents btn_Close As System.Windows.Forms.Button
    Friend WithEvents lbl_Region As System.Windows.Forms.Label
    Friend WithEvents cmbRegion As System.Windows.Forms.ComboBox
End Class
