<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Drivers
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Drivers))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Cancel = New System.Windows.Forms.Button()
        Me.lbl_ArPassword = New System.Windows.Forms.Label()
        Me.lbl_ArUserName = New System.Windows.Forms.Label()
        Me.cmdUsersName = New System.Windows.Forms.ComboBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.BackgroundImage = CType(resources.GetObject("Button1.BackgroundImage"), System.Drawing.Image)
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(249, 267)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(135, 123)
        Me.Button1.TabIndex = 268
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Cancel
        '
        Me.Cancel.BackColor = System.Drawing.Color.White
        Me.Cancel.BackgroundImage = CType(resources.GetObject("Cancel.BackgroundImage"), System.Drawing.Image)
        Me.Cancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Cancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Cancel.Location = New System.Drawing.Point(390, 267)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(135, 123)
        Me.Cancel.TabIndex = 268
        Me.Cancel.UseVisualStyleBackColor = False
        '
        'lbl_ArPassword
        '
        Me.lbl_ArPassword.AutoSize = True
        Me.lbl_ArPassword.Font = New System.Drawing.Font("Arial Narrow", 11.25!)
        Me.lbl_ArPassword.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbl_ArPassword.Location = New System.Drawing.Point(535, 183)
        Me.lbl_ArPassword.Name = "lbl_ArPassword"
        Me.lbl_ArPassword.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lbl_ArPassword.Size = New System.Drawing.Size(65, 20)
        Me.lbl_ArPassword.TabIndex = 270
        Me.lbl_ArPassword.Text = "كلمة السر  "
        Me.lbl_ArPassword.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ArUserName
        '
        Me.lbl_ArUserName.AutoSize = True
        Me.lbl_ArUserName.Font = New System.Drawing.Font("Arial Narrow", 11.25!)
        Me.lbl_ArUserName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbl_ArUserName.Location = New System.Drawing.Point(531, 147)
        Me.lbl_ArUserName.Name = "lbl_ArUserName"
        Me.lbl_ArUserName.Size = New System.Drawing.Size(75, 20)
        Me.lbl_ArUserName.TabIndex = 272
        Me.lbl_ArUserName.Text = "اسم المستخدم"
        Me.lbl_ArUserName.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmdUsersName
        '
        Me.cmdUsersName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmdUsersName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmdUsersName.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.cmdUsersName.FormattingEnabled = True
        Me.cmdUsersName.Location = New System.Drawing.Point(244, 141)
        Me.cmdUsersName.Name = "cmdUsersName"
        Me.cmdUsersName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdUsersName.Size = New System.Drawing.Size(281, 31)
        Me.cmdUsersName.TabIndex = 269
        '
        'txtPassword
        '
        Me.txtPassword.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.txtPassword.Location = New System.Drawing.Point(244, 181)
        Me.txtPassword.Multiline = False
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPassword.Size = New System.Drawing.Size(281, 27)
        Me.txtPassword.TabIndex = 271
        Me.txtPassword.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Frm_Drivers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(834, 505)
        Me.Controls.Add(Me.lbl_ArPassword)
        Me.Controls.Add(Me.lbl_ArUserName)
        Me.Controls.Add(Me.cmdUsersName)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Drivers"
        Me.Opacity = 0.99R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Frm_CloseDriver"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Cancel As System.Windows.Forms.Button
    Friend WithEvents lbl_ArPassword As System.Windows.Forms.Label
    Friend WithEvents lbl_ArUserName As System.Windows.Forms.Label
    Friend WithEvents cmdUsersName As System.Windows.Forms.ComboBox
    Friend WithEvents txtPassword As TextBox
End Class
