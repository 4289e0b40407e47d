<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_Password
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
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.button7 = New System.Windows.Forms.Button()
        Me.button8 = New System.Windows.Forms.Button()
        Me.button9 = New System.Windows.Forms.Button()
        Me.button4 = New System.Windows.Forms.Button()
        Me.button5 = New System.Windows.Forms.Button()
        Me.button6 = New System.Windows.Forms.Button()
        Me.button1 = New System.Windows.Forms.Button()
        Me.button2 = New System.Windows.Forms.Button()
        Me.button3 = New System.Windows.Forms.Button()
        Me.button0 = New System.Windows.Forms.Button()
        Me.Btn_Backspace = New System.Windows.Forms.Button()
        Me.done = New System.Windows.Forms.Button()
        Me.Cancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtPassword
        '
        Me.txtPassword.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Bold)
        Me.txtPassword.Location = New System.Drawing.Point(5, 8)
        Me.txtPassword.Size = New System.Drawing.Size(214, 33)
        Me.txtPassword.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPassword.UseSystemPasswordChar = True
        Me.txtPassword.Name = "txtPassword"
        '
        'button7
        '
        Me.button7.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Bold)
        Me.button7.Location = New System.Drawing.Point(5, 50)
        Me.button7.Size = New System.Drawing.Size(70, 60)
        Me.button7.Text = "7"
        Me.button7.UseVisualStyleBackColor = True
        Me.button7.Name = "button7"
        '
        'button8
        '
        Me.button8.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Bold)
        Me.button8.Location = New System.Drawing.Point(77, 50)
        Me.button8.Size = New System.Drawing.Size(70, 60)
        Me.button8.Text = "8"
        Me.button8.UseVisualStyleBackColor = True
        Me.button8.Name = "button8"
        '
        'button9
        '
        Me.button9.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Bold)
        Me.button9.Location = New System.Drawing.Point(149, 50)
        Me.button9.Size = New System.Drawing.Size(70, 60)
        Me.button9.Text = "9"
        Me.button9.UseVisualStyleBackColor = True
        Me.button9.Name = "button9"
        '
        'button4
        '
        Me.button4.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Bold)
        Me.button4.Location = New System.Drawing.Point(5, 112)
        Me.button4.Size = New System.Drawing.Size(70, 60)
        Me.button4.Text = "4"
        Me.button4.UseVisualStyleBackColor = True
        Me.button4.Name = "button4"
        '
        'button5
        '
        Me.button5.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Bold)
        Me.button5.Location = New System.Drawing.Point(77, 112)
        Me.button5.Size = New System.Drawing.Size(70, 60)
        Me.button5.Text = "5"
        Me.button5.UseVisualStyleBackColor = True
        Me.button5.Name = "button5"
        '
        'button6
        '
        Me.button6.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Bold)
        Me.button6.Location = New System.Drawing.Point(149, 112)
        Me.button6.Size = New System.Drawing.Size(70, 60)
        Me.button6.Text = "6"
        Me.button6.UseVisualStyleBackColor = True
        Me.button6.Name = "button6"
        '
        'button1
        '
        Me.button1.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Bold)
        Me.button1.Location = New System.Drawing.Point(5, 174)
        Me.button1.Size = New System.Drawing.Size(70, 60)
        Me.button1.Text = "1"
        Me.button1.UseVisualStyleBackColor = True
        Me.button1.Name = "button1"
        '
        'button2
        '
        Me.button2.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Bold)
        Me.button2.Location = New System.Drawing.Point(77, 174)
        Me.button2.Size = New System.Drawing.Size(70, 60)
        Me.button2.Text = "2"
        Me.button2.UseVisualStyleBackColor = True
        Me.button2.Name = "button2"
        '
        'button3
        '
        Me.button3.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Bold)
        Me.button3.Location = New System.Drawing.Point(149, 174)
        Me.button3.Size = New System.Drawing.Size(70, 60)
        Me.button3.Text = "3"
        Me.button3.UseVisualStyleBackColor = True
        Me.button3.Name = "button3"
        '
        'button0
        '
        Me.button0.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Bold)
        Me.button0.Location = New System.Drawing.Point(5, 236)
        Me.button0.Size = New System.Drawing.Size(70, 60)
        Me.button0.Text = "0"
        Me.button0.UseVisualStyleBackColor = True
        Me.button0.Name = "button0"
        '
        'Btn_Backspace
        '
        Me.Btn_Backspace.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Bold)
        Me.Btn_Backspace.Location = New System.Drawing.Point(149, 236)
        Me.Btn_Backspace.Size = New System.Drawing.Size(70, 60)
        Me.Btn_Backspace.Text = "<"
        Me.Btn_Backspace.UseVisualStyleBackColor = True
        Me.Btn_Backspace.Name = "Btn_Backspace"
        '
        'done
        '
        Me.done.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Bold)
        Me.done.Location = New System.Drawing.Point(5, 300)
        Me.done.Size = New System.Drawing.Size(106, 50)
        Me.done.Text = "OK"
        Me.done.UseVisualStyleBackColor = True
        Me.done.Name = "done"
        '
        'Cancel
        '
        Me.Cancel.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Bold)
        Me.Cancel.Location = New System.Drawing.Point(113, 300)
        Me.Cancel.Size = New System.Drawing.Size(106, 50)
        Me.Cancel.Text = "X"
        Me.Cancel.UseVisualStyleBackColor = True
        Me.Cancel.Name = "Cancel"
        '
        'frm_Password
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(224, 355)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.AcceptButton = Me.done
        Me.CancelButton = Me.Cancel
        Me.Controls.Add(Me.Cancel)
        Me.Controls.Add(Me.done)
        Me.Controls.Add(Me.Btn_Backspace)
        Me.Controls.Add(Me.button0)
        Me.Controls.Add(Me.button3)
        Me.Controls.Add(Me.button2)
        Me.Controls.Add(Me.button1)
        Me.Controls.Add(Me.button6)
        Me.Controls.Add(Me.button5)
        Me.Controls.Add(Me.button4)
        Me.Controls.Add(Me.button9)
        Me.Controls.Add(Me.button8)
        Me.Controls.Add(Me.button7)
        Me.Controls.Add(Me.txtPassword)
        Me.Name = "frm_Password"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents button7 As System.Windows.Forms.Button
    Friend WithEvents button8 As System.Windows.Forms.Button
    Friend WithEvents button9 As System.Windows.Forms.Button
    Friend WithEvents button4 As System.Windows.Forms.Button
    Friend WithEvents button5 As System.Windows.Forms.Button
    Friend WithEvents button6 As System.Windows.Forms.Button
    Friend WithEvents button1 As System.Windows.Forms.Button
    Friend WithEvents button2 As System.Windows.Forms.Button
    Friend WithEvents button3 As System.Windows.Forms.Button
    Friend WithEvents button0 As System.Windows.Forms.Button
    Friend WithEvents Btn_Backspace As System.Windows.Forms.Button
    Friend WithEvents done As System.Windows.Forms.Button
    Friend WithEvents Cancel As System.Windows.Forms.Button
End Class
