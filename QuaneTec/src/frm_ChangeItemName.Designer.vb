<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ChangeItemName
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ChangeItemName))
        Me.btnInsert = New System.Windows.Forms.Button()
        Me.txt_ItemName = New System.Windows.Forms.RichTextBox()
        Me.btn_KeyBoard1 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnInsert
        '
        Me.btnInsert.BackgroundImage = My.Resources.Resources.Success1
        Me.btnInsert.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnInsert.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInsert.Location = New System.Drawing.Point(0, 141)
        Me.btnInsert.Name = "btnInsert"
        Me.btnInsert.Size = New System.Drawing.Size(90, 45)
        Me.btnInsert.TabIndex = 1
        Me.btnInsert.UseVisualStyleBackColor = True
        '
        'txt_ItemName
        '
        Me.txt_ItemName.Dock = System.Windows.Forms.DockStyle.Top
        Me.txt_ItemName.Location = New System.Drawing.Point(0, 0)
        Me.txt_ItemName.Name = "txt_ItemName"
        Me.txt_ItemName.Size = New System.Drawing.Size(283, 140)
        Me.txt_ItemName.TabIndex = 2
        Me.txt_ItemName.Text = ""
        '
        'btn_KeyBoard1
        '
        Me.btn_KeyBoard1.BackColor = System.Drawing.Color.White
        Me.btn_KeyBoard1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_KeyBoard1.Image = CType(resources.GetObject("btn_KeyBoard1.Image"), System.Drawing.Image)
        Me.btn_KeyBoard1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btn_KeyBoard1.Location = New System.Drawing.Point(93, 141)
        Me.btn_KeyBoard1.Name = "btn_KeyBoard1"
        Me.btn_KeyBoard1.Size = New System.Drawing.Size(93, 45)
        Me.btn_KeyBoard1.TabIndex = 234
        Me.btn_KeyBoard1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_KeyBoard1.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(190, 141)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(93, 45)
        Me.Button1.TabIndex = 234
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.UseVisualStyleBackColor = False
        '
        'frm_ChangeItemName
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(283, 187)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btn_KeyBoard1)
        Me.Controls.Add(Me.txt_ItemName)
        Me.Controls.Add(Me.btnInsert)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(600, 250)
        Me.Name = "frm_ChangeItemName"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnInsert As Button
    Friend WithEvents txt_ItemName As RichTextBox
    Friend WithEvents btn_KeyBoard1 As Button
    Friend WithEvents Button1 As Button
End Class
