<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_SetDatabaseConnection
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
        Me.lbl_ServerName = New System.Windows.Forms.Label()
        Me.txtServerName = New System.Windows.Forms.TextBox()
        Me.lbl_Password = New System.Windows.Forms.Label()
        Me.txtServerPassword = New System.Windows.Forms.TextBox()
        Me.lbl_DBName = New System.Windows.Forms.Label()
        Me.txtDBName = New System.Windows.Forms.TextBox()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl_ServerName
        '
        Me.lbl_ServerName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lbl_ServerName.Location = New System.Drawing.Point(10, 14)
        Me.lbl_ServerName.Size = New System.Drawing.Size(110, 23)
        Me.lbl_ServerName.Text = "Server"
        Me.lbl_ServerName.Name = "lbl_ServerName"
        '
        'txtServerName
        '
        Me.txtServerName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtServerName.Location = New System.Drawing.Point(125, 12)
        Me.txtServerName.Size = New System.Drawing.Size(220, 24)
        Me.txtServerName.Name = "txtServerName"
        '
        'lbl_Password
        '
        Me.lbl_Password.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lbl_Password.Location = New System.Drawing.Point(10, 48)
        Me.lbl_Password.Size = New System.Drawing.Size(110, 23)
        Me.lbl_Password.Text = "Password"
        Me.lbl_Password.Name = "lbl_Password"
        '
        'txtServerPassword
        '
        Me.txtServerPassword.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtServerPassword.Location = New System.Drawing.Point(125, 46)
        Me.txtServerPassword.Size = New System.Drawing.Size(220, 24)
        Me.txtServerPassword.UseSystemPasswordChar = True
        Me.txtServerPassword.Name = "txtServerPassword"
        '
        'lbl_DBName
        '
        Me.lbl_DBName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lbl_DBName.Location = New System.Drawing.Point(10, 82)
        Me.lbl_DBName.Size = New System.Drawing.Size(110, 23)
        Me.lbl_DBName.Text = "Database"
        Me.lbl_DBName.Name = "lbl_DBName"
        '
        'txtDBName
        '
        Me.txtDBName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtDBName.Location = New System.Drawing.Point(125, 80)
        Me.txtDBName.Size = New System.Drawing.Size(220, 24)
        Me.txtDBName.Name = "txtDBName"
        '
        'btn_Save
        '
        Me.btn_Save.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btn_Save.Location = New System.Drawing.Point(125, 116)
        Me.btn_Save.Size = New System.Drawing.Size(100, 35)
        Me.btn_Save.Text = "Save"
        Me.btn_Save.UseVisualStyleBackColor = True
        Me.btn_Save.Name = "btn_Save"
        '
        'btn_Close
        '
        Me.btn_Close.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btn_Close.Location = New System.Drawing.Point(230, 116)
        Me.btn_Close.Size = New System.Drawing.Size(100, 35)
        Me.btn_Close.Text = "Close"
        Me.btn_Close.UseVisualStyleBackColor = True
        Me.btn_Close.Name = "btn_Close"
        '
        'frm_SetDatabaseConnection
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(345, 160)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Database Connection"
        Me.CancelButton = Me.btn_Close
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.btn_Save)
        Me.Controls.Add(Me.txtDBName)
        Me.Controls.Add(Me.lbl_DBName)
        Me.Controls.Add(Me.txtServerPassword)
        Me.Controls.Add(Me.lbl_Password)
        Me.Controls.Add(Me.txtServerName)
        Me.Controls.Add(Me.lbl_ServerName)
        Me.Name = "frm_SetDatabaseConnection"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl_ServerName As System.Windows.Forms.Label
    Friend WithEvents txtServerName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Password As System.Windows.Forms.Label
    Friend WithEvents txtServerPassword As System.Windows.Forms.TextBox
    Friend WithEvents lbl_DBName As System.Windows.Forms.Label
    Friend WithEvents txtDBName As System.Windows.Forms.TextBox
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents btn_Close As System.Windows.Forms.Button
End Class
