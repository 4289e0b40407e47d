<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.txt_HttpApi = New System.Windows.Forms.TextBox()
        Me.txt_api_key = New System.Windows.Forms.TextBox()
        Me.txt_FirstName = New System.Windows.Forms.TextBox()
        Me.txt_LastName = New System.Windows.Forms.TextBox()
        Me.txt_Email = New System.Windows.Forms.TextBox()
        Me.txt_PhoneNo = New System.Windows.Forms.TextBox()
        Me.txt_Password = New System.Windows.Forms.TextBox()
        Me.lbl_HttpApi = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbl_PhoneNo = New System.Windows.Forms.Label()
        Me.Lbl_Password = New System.Windows.Forms.Label()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(5, 12)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(361, 340)
        Me.DataGridView1.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 369)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "GET"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(513, 254)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "POST"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'txt_HttpApi
        '
        Me.txt_HttpApi.Enabled = False
        Me.txt_HttpApi.Location = New System.Drawing.Point(426, 35)
        Me.txt_HttpApi.Name = "txt_HttpApi"
        Me.txt_HttpApi.Size = New System.Drawing.Size(235, 20)
        Me.txt_HttpApi.TabIndex = 2
        Me.txt_HttpApi.Text = "https://api.yelo.red/open/admin/customer/add"
        '
        'txt_api_key
        '
        Me.txt_api_key.Enabled = False
        Me.txt_api_key.Location = New System.Drawing.Point(426, 61)
        Me.txt_api_key.Name = "txt_api_key"
        Me.txt_api_key.Size = New System.Drawing.Size(235, 20)
        Me.txt_api_key.TabIndex = 3
        Me.txt_api_key.Text = "YOUR_API_KEY"
        '
        'txt_FirstName
        '
        Me.txt_FirstName.Location = New System.Drawing.Point(426, 87)
        Me.txt_FirstName.Name = "txt_FirstName"
        Me.txt_FirstName.Size = New System.Drawing.Size(235, 20)
        Me.txt_FirstName.TabIndex = 4
        '
        'txt_LastName
        '
        Me.txt_LastName.Location = New System.Drawing.Point(426, 113)
        Me.txt_LastName.Name = "txt_LastName"
        Me.txt_LastName.Size = New System.Drawing.Size(235, 20)
        Me.txt_LastName.TabIndex = 5
        '
        'txt_Email
        '
        Me.txt_Email.Location = New System.Drawing.Point(426, 139)
        Me.txt_Email.Name = "txt_Email"
        Me.txt_Email.Size = New System.Drawing.Size(235, 20)
        Me.txt_Email.TabIndex = 6
        '
        'txt_PhoneNo
        '
        Me.txt_PhoneNo.Location = New System.Drawing.Point(426, 165)
        Me.txt_PhoneNo.Name = "txt_PhoneNo"
        Me.txt_PhoneNo.Size = New System.Drawing.Size(235, 20)
        Me.txt_PhoneNo.TabIndex = 7
        '
        'txt_Password
        '
        Me.txt_Password.Location = New System.Drawing.Point(426, 191)
        Me.txt_Password.Name = "txt_Password"
        Me.txt_Password.Size = New System.Drawing.Size(235, 20)
        Me.txt_Password.TabIndex = 8
        '
        'lbl_HttpApi
        '
        Me.lbl_HttpApi.AutoSize = True
        Me.lbl_HttpApi.Location = New System.Drawing.Point(368, 39)
        Me.lbl_HttpApi.Name = "lbl_HttpApi"
        Me.lbl_HttpApi.Size = New System.Drawing.Size(42, 13)
        Me.lbl_HttpApi.TabIndex = 9
        Me.lbl_HttpApi.Text = "HttpApi"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(368, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "api_key"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(368, 91)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "first_name"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(368, 117)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "last_name"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(368, 143)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "email"
        '
        'lbl_PhoneNo
        '
        Me.lbl_PhoneNo.AutoSize = True
        Me.lbl_PhoneNo.Location = New System.Drawing.Point(368, 169)
        Me.lbl_PhoneNo.Name = "lbl_PhoneNo"
        Me.lbl_PhoneNo.Size = New System.Drawing.Size(55, 13)
        Me.lbl_PhoneNo.TabIndex = 14
        Me.lbl_PhoneNo.Text = "phone_no"
        '
        'Lbl_Password
        '
        Me.Lbl_Password.AutoSize = True
        Me.Lbl_Password.Location = New System.Drawing.Point(368, 198)
        Me.Lbl_Password.Name = "Lbl_Password"
        Me.Lbl_Password.Size = New System.Drawing.Size(52, 13)
        Me.Lbl_Password.TabIndex = 15
        Me.Lbl_Password.Text = "password"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(673, 404)
        Me.Controls.Add(Me.Lbl_Password)
        Me.Controls.Add(Me.lbl_PhoneNo)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbl_HttpApi)
        Me.Controls.Add(Me.txt_Password)
        Me.Controls.Add(Me.txt_PhoneNo)
        Me.Controls.Add(Me.txt_Email)
        Me.Controls.Add(Me.txt_LastName)
        Me.Controls.Add(Me.txt_FirstName)
        Me.Controls.Add(Me.txt_api_key)
        Me.Controls.Add(Me.txt_HttpApi)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Name = "Form1"
        Me.Text = "Form1"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents txt_HttpApi As TextBox
    Friend WithEvents txt_api_key As TextBox
    Friend WithEvents txt_FirstName As TextBox
    Friend WithEvents txt_LastName As TextBox
    Friend WithEvents txt_Email As TextBox
    Friend WithEvents txt_PhoneNo As TextBox
    Friend WithEvents txt_Password As TextBox
    Friend WithEvents lbl_HttpApi As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents lbl_PhoneNo As Label
    Friend WithEvents Lbl_Password As Label
End Class
