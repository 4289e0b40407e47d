<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_DelaySplash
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_DelaySplash))
        Me.dtpDriver = New System.Windows.Forms.DateTimePicker()
        Me.Cancel = New System.Windows.Forms.Button()
        Me.done = New System.Windows.Forms.Button()
        Me.Button0 = New System.Windows.Forms.Button()
        Me.Btn_Backspace = New System.Windows.Forms.Button()
        Me.button7 = New System.Windows.Forms.Button()
        Me.button8 = New System.Windows.Forms.Button()
        Me.button9 = New System.Windows.Forms.Button()
        Me.button4 = New System.Windows.Forms.Button()
        Me.button5 = New System.Windows.Forms.Button()
        Me.button6 = New System.Windows.Forms.Button()
        Me.button3 = New System.Windows.Forms.Button()
        Me.button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ok = New System.Windows.Forms.MaskedTextBox()
        Me.SuspendLayout()
        '
        'dtpDriver
        '
        Me.dtpDriver.Checked = False
        Me.dtpDriver.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.dtpDriver, "dtpDriver")
        Me.dtpDriver.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDriver.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        Me.dtpDriver.MinDate = New Date(2012, 1, 1, 0, 0, 0, 0)
        Me.dtpDriver.Name = "dtpDriver"
        '
        'Cancel
        '
        Me.Cancel.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Cancel, "Cancel")
        Me.Cancel.Name = "Cancel"
        Me.Cancel.UseVisualStyleBackColor = False
        '
        'done
        '
        Me.done.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.done, "done")
        Me.done.Cursor = System.Windows.Forms.Cursors.Hand
        Me.done.Name = "done"
        Me.done.UseVisualStyleBackColor = False
        '
        'Button0
        '
        Me.Button0.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button0, "Button0")
        Me.Button0.Name = "Button0"
        Me.Button0.TabStop = False
        Me.Button0.UseVisualStyleBackColor = False
        '
        'Btn_Backspace
        '
        Me.Btn_Backspace.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Btn_Backspace, "Btn_Backspace")
        Me.Btn_Backspace.ForeColor = System.Drawing.Color.Red
        Me.Btn_Backspace.Name = "Btn_Backspace"
        Me.Btn_Backspace.TabStop = False
        Me.Btn_Backspace.UseVisualStyleBackColor = False
        '
        'button7
        '
        Me.button7.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.button7, "button7")
        Me.button7.Name = "button7"
        Me.button7.TabStop = False
        Me.button7.UseVisualStyleBackColor = False
        '
        'button8
        '
        Me.button8.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.button8, "button8")
        Me.button8.Name = "button8"
        Me.button8.TabStop = False
        Me.button8.UseVisualStyleBackColor = False
        '
        'button9
        '
        Me.button9.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.button9, "button9")
        Me.button9.Name = "button9"
        Me.button9.TabStop = False
        Me.button9.UseVisualStyleBackColor = False
        '
        'button4
        '
        Me.button4.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.button4, "button4")
        Me.button4.Name = "button4"
        Me.button4.TabStop = False
        Me.button4.UseVisualStyleBackColor = False
        '
        'button5
        '
        Me.button5.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.button5, "button5")
        Me.button5.Name = "button5"
        Me.button5.TabStop = False
        Me.button5.UseVisualStyleBackColor = False
        '
        'button6
        '
        Me.button6.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.button6, "button6")
        Me.button6.Name = "button6"
        Me.button6.TabStop = False
        Me.button6.UseVisualStyleBackColor = False
        '
        'button3
        '
        Me.button3.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.button3, "button3")
        Me.button3.Name = "button3"
        Me.button3.TabStop = False
        Me.button3.UseVisualStyleBackColor = False
        '
        'button2
        '
        Me.button2.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.button2, "button2")
        Me.button2.Name = "button2"
        Me.button2.TabStop = False
        Me.button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        Me.Button1.TabStop = False
        Me.Button1.UseVisualStyleBackColor = False
        '
        'ok
        '
        Me.ok.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.ok, "ok")
        Me.ok.Name = "ok"
        Me.ok.ValidatingType = GetType(Date)
        '
        'Frm_DelaySplash
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ok)
        Me.Controls.Add(Me.Cancel)
        Me.Controls.Add(Me.done)
        Me.Controls.Add(Me.Button0)
        Me.Controls.Add(Me.Btn_Backspace)
        Me.Controls.Add(Me.button7)
        Me.Controls.Add(Me.button8)
        Me.Controls.Add(Me.button9)
        Me.Controls.Add(Me.button4)
        Me.Controls.Add(Me.button5)
        Me.Controls.Add(Me.button6)
        Me.Controls.Add(Me.button3)
        Me.Controls.Add(Me.button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.dtpDriver)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_DelaySplash"
        Me.Opacity = 0.99R
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dtpDriver As System.Windows.Forms.DateTimePicker
    Friend WithEvents Cancel As System.Windows.Forms.Button
    Friend WithEvents done As System.Windows.Forms.Button
    Private WithEvents Button0 As System.Windows.Forms.Button
    Private WithEvents Btn_Backspace As System.Windows.Forms.Button
    Private WithEvents button7 As System.Windows.Forms.Button
    Private WithEvents button8 As System.Windows.Forms.Button
    Private WithEvents button9 As System.Windows.Forms.Button
    Private WithEvents button4 As System.Windows.Forms.Button
    Private WithEvents button5 As System.Windows.Forms.Button
    Private WithEvents button6 As System.Windows.Forms.Button
    Private WithEvents button3 As System.Windows.Forms.Button
    Private WithEvents button2 As System.Windows.Forms.Button
    Private WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ok As System.Windows.Forms.MaskedTextBox
End Class
