<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_KeypadQuantity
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_KeypadQuantity))
        Me.Button10 = New System.Windows.Forms.Button()
        Me.ok = New System.Windows.Forms.TextBox()
        Me.button0 = New System.Windows.Forms.Button()
        Me.Btn_Backspace = New System.Windows.Forms.Button()
        Me.button7 = New System.Windows.Forms.Button()
        Me.button8 = New System.Windows.Forms.Button()
        Me.button9 = New System.Windows.Forms.Button()
        Me.button4 = New System.Windows.Forms.Button()
        Me.button5 = New System.Windows.Forms.Button()
        Me.button6 = New System.Windows.Forms.Button()
        Me.button3 = New System.Windows.Forms.Button()
        Me.button2 = New System.Windows.Forms.Button()
        Me.button1 = New System.Windows.Forms.Button()
        Me.Cancel = New System.Windows.Forms.Button()
        Me.done = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.White
        Me.Button10.Font = New System.Drawing.Font("Times New Roman", 18.0!)
        Me.Button10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button10.Location = New System.Drawing.Point(77, 245)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(80, 70)
        Me.Button10.TabIndex = 56
        Me.Button10.TabStop = False
        Me.Button10.Text = "."
        Me.Button10.UseVisualStyleBackColor = False
        '
        'ok
        '
        Me.ok.BackColor = System.Drawing.Color.White
        Me.ok.Enabled = False
        Me.ok.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ok.ForeColor = System.Drawing.Color.Green
        Me.ok.Location = New System.Drawing.Point(2, 5)
        Me.ok.Multiline = True
        Me.ok.Name = "ok"
        Me.ok.Size = New System.Drawing.Size(153, 36)
        Me.ok.TabIndex = 55
        Me.ok.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'button0
        '
        Me.button0.BackColor = System.Drawing.Color.White
        Me.button0.Font = New System.Drawing.Font("Times New Roman", 18.0!)
        Me.button0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.button0.Location = New System.Drawing.Point(-1, 245)
        Me.button0.Name = "button0"
        Me.button0.Size = New System.Drawing.Size(80, 70)
        Me.button0.TabIndex = 54
        Me.button0.TabStop = False
        Me.button0.Text = "0"
        Me.button0.UseVisualStyleBackColor = False
        '
        'Btn_Backspace
        '
        Me.Btn_Backspace.BackColor = System.Drawing.Color.White
        Me.Btn_Backspace.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Backspace.ForeColor = System.Drawing.Color.Red
        Me.Btn_Backspace.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Btn_Backspace.Location = New System.Drawing.Point(155, 245)
        Me.Btn_Backspace.Name = "Btn_Backspace"
        Me.Btn_Backspace.Size = New System.Drawing.Size(80, 70)
        Me.Btn_Backspace.TabIndex = 53
        Me.Btn_Backspace.TabStop = False
        Me.Btn_Backspace.Text = "Backspace"
        Me.Btn_Backspace.UseVisualStyleBackColor = False
        '
        'button7
        '
        Me.button7.BackColor = System.Drawing.Color.White
        Me.button7.Font = New System.Drawing.Font("Times New Roman", 18.0!)
        Me.button7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.button7.Location = New System.Drawing.Point(-1, 41)
        Me.button7.Name = "button7"
        Me.button7.Size = New System.Drawing.Size(80, 70)
        Me.button7.TabIndex = 52
        Me.button7.TabStop = False
        Me.button7.Text = "7"
        Me.button7.UseVisualStyleBackColor = False
        '
        'button8
        '
        Me.button8.BackColor = System.Drawing.Color.White
        Me.button8.Font = New System.Drawing.Font("Times New Roman", 18.0!)
        Me.button8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.button8.Location = New System.Drawing.Point(77, 41)
        Me.button8.Name = "button8"
        Me.button8.Size = New System.Drawing.Size(80, 70)
        Me.button8.TabIndex = 51
        Me.button8.TabStop = False
        Me.button8.Text = "8"
        Me.button8.UseVisualStyleBackColor = False
        '
        'button9
        '
        Me.button9.BackColor = System.Drawing.Color.White
        Me.button9.Font = New System.Drawing.Font("Times New Roman", 18.0!)
        Me.button9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.button9.Location = New System.Drawing.Point(155, 41)
        Me.button9.Name = "button9"
        Me.button9.Size = New System.Drawing.Size(80, 70)
        Me.button9.TabIndex = 50
        Me.button9.TabStop = False
        Me.button9.Text = "9"
        Me.button9.UseVisualStyleBackColor = False
        '
        'button4
        '
        Me.button4.BackColor = System.Drawing.Color.White
        Me.button4.Font = New System.Drawing.Font("Times New Roman", 18.0!)
        Me.button4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.button4.Location = New System.Drawing.Point(-1, 109)
        Me.button4.Name = "button4"
        Me.button4.Size = New System.Drawing.Size(80, 70)
        Me.button4.TabIndex = 49
        Me.button4.TabStop = False
        Me.button4.Text = "4"
        Me.button4.UseVisualStyleBackColor = False
        '
        'button5
        '
        Me.button5.BackColor = System.Drawing.Color.White
        Me.button5.Font = New System.Drawing.Font("Times New Roman", 18.0!)
        Me.button5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.button5.Location = New System.Drawing.Point(77, 109)
        Me.button5.Name = "button5"
        Me.button5.Size = New System.Drawing.Size(80, 70)
        Me.button5.TabIndex = 48
        Me.button5.TabStop = False
        Me.button5.Text = "5"
        Me.button5.UseVisualStyleBackColor = False
        '
        'button6
        '
        Me.button6.BackColor = System.Drawing.Color.White
        Me.button6.Font = New System.Drawing.Font("Times New Roman", 18.0!)
        Me.button6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.button6.Location = New System.Drawing.Point(155, 109)
        Me.button6.Name = "button6"
        Me.button6.Size = New System.Drawing.Size(80, 70)
        Me.button6.TabIndex = 47
        Me.button6.TabStop = False
        Me.button6.Text = "6"
        Me.button6.UseVisualStyleBackColor = False
        '
        'button3
        '
        Me.button3.BackColor = System.Drawing.Color.White
        Me.button3.Font = New System.Drawing.Font("Times New Roman", 18.0!)
        Me.button3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.button3.Location = New System.Drawing.Point(155, 177)
        Me.button3.Name = "button3"
        Me.button3.Size = New System.Drawing.Size(80, 70)
        Me.button3.TabIndex = 46
        Me.button3.TabStop = False
        Me.button3.Text = "3"
        Me.button3.UseVisualStyleBackColor = False
        '
        'button2
        '
        Me.button2.BackColor = System.Drawing.Color.White
        Me.button2.Font = New System.Drawing.Font("Times New Roman", 18.0!)
        Me.button2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.button2.Location = New System.Drawing.Point(77, 177)
        Me.button2.Name = "button2"
        Me.button2.Size = New System.Drawing.Size(80, 70)
        Me.button2.TabIndex = 45
        Me.button2.TabStop = False
        Me.button2.Text = "2"
        Me.button2.UseVisualStyleBackColor = False
        '
        'button1
        '
        Me.button1.BackColor = System.Drawing.Color.White
        Me.button1.Font = New System.Drawing.Font("Times New Roman", 18.0!)
        Me.button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.button1.Location = New System.Drawing.Point(-1, 177)
        Me.button1.Name = "button1"
        Me.button1.Size = New System.Drawing.Size(80, 70)
        Me.button1.TabIndex = 44
        Me.button1.TabStop = False
        Me.button1.Text = "1"
        Me.button1.UseVisualStyleBackColor = False
        '
        'Cancel
        '
        Me.Cancel.BackColor = System.Drawing.Color.White
        Me.Cancel.BackgroundImage = CType(resources.GetObject("Cancel.BackgroundImage"), System.Drawing.Image)
        Me.Cancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Cancel.Location = New System.Drawing.Point(155, 4)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(80, 39)
        Me.Cancel.TabIndex = 58
        Me.Cancel.UseVisualStyleBackColor = False
        '
        'done
        '
        Me.done.BackColor = System.Drawing.Color.White
        Me.done.BackgroundImage = CType(resources.GetObject("done.BackgroundImage"), System.Drawing.Image)
        Me.done.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.done.Cursor = System.Windows.Forms.Cursors.Hand
        Me.done.Location = New System.Drawing.Point(-1, 313)
        Me.done.Name = "done"
        Me.done.Size = New System.Drawing.Size(237, 110)
        Me.done.TabIndex = 57
        Me.done.UseVisualStyleBackColor = False
        '
        'frm_KeypadQuantity
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(236, 426)
        Me.Controls.Add(Me.Cancel)
        Me.Controls.Add(Me.done)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.ok)
        Me.Controls.Add(Me.button0)
        Me.Controls.Add(Me.Btn_Backspace)
        Me.Controls.Add(Me.button7)
        Me.Controls.Add(Me.button8)
        Me.Controls.Add(Me.button9)
        Me.Controls.Add(Me.button4)
        Me.Controls.Add(Me.button5)
        Me.Controls.Add(Me.button6)
        Me.Controls.Add(Me.button3)
        Me.Controls.Add(Me.button2)
        Me.Controls.Add(Me.button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(600, 250)
        Me.Name = "frm_KeypadQuantity"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmKeypad"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Cancel As System.Windows.Forms.Button
    Friend WithEvents done As System.Windows.Forms.Button
    Private WithEvents Button10 As System.Windows.Forms.Button
    Private WithEvents ok As System.Windows.Forms.TextBox
    Private WithEvents button0 As System.Windows.Forms.Button
    Private WithEvents Btn_Backspace As System.Windows.Forms.Button
    Private WithEvents button7 As System.Windows.Forms.Button
    Private WithEvents button8 As System.Windows.Forms.Button
    Private WithEvents button9 As System.Windows.Forms.Button
    Private WithEvents button4 As System.Windows.Forms.Button
    Private WithEvents button5 As System.Windows.Forms.Button
    Private WithEvents button6 As System.Windows.Forms.Button
    Private WithEvents button3 As System.Windows.Forms.Button
    Private WithEvents button2 As System.Windows.Forms.Button
    Private WithEvents button1 As System.Windows.Forms.Button
End Class
