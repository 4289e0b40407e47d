<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_Units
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
        Me.gvUnits = New System.Windows.Forms.DataGridView()
        Me.lbl_No = New System.Windows.Forms.Label()
        Me.txtUnitNo = New System.Windows.Forms.TextBox()
        Me.lbl_ArName = New System.Windows.Forms.Label()
        Me.txtUnitADesc = New System.Windows.Forms.TextBox()
        Me.lbl_EnName = New System.Windows.Forms.Label()
        Me.txtUnitEDesc = New System.Windows.Forms.TextBox()
        Me.btn_Clear = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.btn_Delete = New System.Windows.Forms.Button()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'gvUnits
        '
        Me.gvUnits.AllowUserToAddRows = False
        Me.gvUnits.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvUnits.Location = New System.Drawing.Point(8, 8)
        Me.gvUnits.Size = New System.Drawing.Size(330, 250)
        Me.gvUnits.ReadOnly = True
        Me.gvUnits.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gvUnits.Name = "gvUnits"
        '
        'lbl_No
        '
        Me.lbl_No.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lbl_No.Location = New System.Drawing.Point(8, 268)
        Me.lbl_No.Size = New System.Drawing.Size(100, 23)
        Me.lbl_No.Text = "No."
        Me.lbl_No.Name = "lbl_No"
        '
        'txtUnitNo
        '
        Me.txtUnitNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtUnitNo.Location = New System.Drawing.Point(113, 266)
        Me.txtUnitNo.Size = New System.Drawing.Size(225, 24)
        Me.txtUnitNo.ReadOnly = True
        Me.txtUnitNo.Name = "txtUnitNo"
        '
        'lbl_ArName
        '
        Me.lbl_ArName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lbl_ArName.Location = New System.Drawing.Point(8, 302)
        Me.lbl_ArName.Size = New System.Drawing.Size(100, 23)
        Me.lbl_ArName.Text = "Arabic name"
        Me.lbl_ArName.Name = "lbl_ArName"
        '
        'txtUnitADesc
        '
        Me.txtUnitADesc.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtUnitADesc.Location = New System.Drawing.Point(113, 300)
        Me.txtUnitADesc.Size = New System.Drawing.Size(225, 24)
        Me.txtUnitADesc.Name = "txtUnitADesc"
        '
        'lbl_EnName
        '
        Me.lbl_EnName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lbl_EnName.Location = New System.Drawing.Point(8, 336)
        Me.lbl_EnName.Size = New System.Drawing.Size(100, 23)
        Me.lbl_EnName.Text = "English name"
        Me.lbl_EnName.Name = "lbl_EnName"
        '
        'txtUnitEDesc
        '
        Me.txtUnitEDesc.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtUnitEDesc.Location = New System.Drawing.Point(113, 334)
        Me.txtUnitEDesc.Size = New System.Drawing.Size(225, 24)
        Me.txtUnitEDesc.Name = "txtUnitEDesc"
        '
        'btn_Clear
        '
        Me.btn_Clear.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btn_Clear.Location = New System.Drawing.Point(8, 370)
        Me.btn_Clear.Size = New System.Drawing.Size(80, 35)
        Me.btn_Clear.Text = "New"
        Me.btn_Clear.UseVisualStyleBackColor = True
        Me.btn_Clear.Name = "btn_Clear"
        '
        'btn_Save
        '
        Me.btn_Save.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btn_Save.Location = New System.Drawing.Point(92, 370)
        Me.btn_Save.Size = New System.Drawing.Size(80, 35)
        Me.btn_Save.Text = "Save"
        Me.btn_Save.UseVisualStyleBackColor = True
        Me.btn_Save.Name = "btn_Save"
        '
        'btn_Delete
        '
        Me.btn_Delete.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btn_Delete.Location = New System.Drawing.Point(176, 370)
        Me.btn_Delete.Size = New System.Drawing.Size(80, 35)
        Me.btn_Delete.Text = "Delete"
        Me.btn_Delete.UseVisualStyleBackColor = True
        Me.btn_Delete.Name = "btn_Delete"
        '
        'btn_Close
        '
        Me.btn_Close.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btn_Close.Location = New System.Drawing.Point(260, 370)
        Me.btn_Close.Size = New System.Drawing.Size(80, 35)
        Me.btn_Close.Text = "Close"
        Me.btn_Close.UseVisualStyleBackColor = True
        Me.btn_Close.Name = "btn_Close"
        '
        'frm_Units
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(346, 415)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Units"
        Me.CancelButton = Me.btn_Close
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.btn_Delete)
        Me.Controls.Add(Me.btn_Save)
        Me.Controls.Add(Me.btn_Clear)
        Me.Controls.Add(Me.txtUnitEDesc)
        Me.Controls.Add(Me.lbl_EnName)
        Me.Controls.Add(Me.txtUnitADesc)
        Me.Controls.Add(Me.lbl_ArName)
        Me.Controls.Add(Me.txtUnitNo)
        Me.Controls.Add(Me.lbl_No)
        Me.Controls.Add(Me.gvUnits)
        Me.Name = "frm_Units"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents gvUnits As System.Windows.Forms.DataGridView
    Friend WithEvents lbl_No As System.Windows.Forms.Label
    Friend WithEvents txtUnitNo As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ArName As System.Windows.Forms.Label
    Friend WithEvents txtUnitADesc As System.Windows.Forms.TextBox
    Friend WithEvents lbl_EnName As System.Windows.Forms.Label
    Friend WithEvents txtUnitEDesc As System.Windows.Forms.TextBox
    Friend WithEvents btn_Clear As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents btn_Delete As System.Windows.Forms.Button
    Friend WithEvents btn_Close As System.Windows.Forms.Button
End Class
