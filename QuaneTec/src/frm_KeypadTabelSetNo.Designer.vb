<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_KeypadTabelSetNo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_KeypadTabelSetNo))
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
        Me.cmdCashier = New System.Windows.Forms.ComboBox()
        Me.done = New System.Windows.Forms.Button()
        Me.Btn_Cancel = New System.Windows.Forms.Button()
        Me.ok = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'button0
        '
        resources.ApplyResources(Me.button0, "button0")
        Me.button0.BackColor = System.Drawing.Color.White
        Me.button0.Name = "button0"
        Me.button0.TabStop = False
        Me.button0.UseVisualStyleBackColor = False
        '
        'Btn_Backspace
        '
        resources.ApplyResources(Me.Btn_Backspace, "Btn_Backspace")
        Me.Btn_Backspace.BackColor = System.Drawing.Color.White
        Me.Btn_Backspace.ForeColor = System.Drawing.Color.Red
        Me.Btn_Backspace.Name = "Btn_Backspace"
        Me.Btn_Backspace.TabStop = False
        Me.Btn_Backspace.UseVisualStyleBackColor = False
        '
        'button7
        '
        resources.ApplyResources(Me.button7, "button7")
        Me.button7.BackColor = System.Drawing.Color.White
        Me.button7.Name = "button7"
        Me.button7.TabStop = False
        Me.button7.UseVisualStyleBackColor = False
        '
        'button8
        '
        resources.ApplyResources(Me.button8, "button8")
        Me.button8.BackColor = System.Drawing.Color.White
        Me.button8.Name = "button8"
        Me.button8.TabStop = False
        Me.button8.UseVisualStyleBackColor = False
        '
        'button9
        '
        resources.ApplyResources(Me.button9, "button9")
        Me.button9.BackColor = System.Drawing.Color.White
        Me.button9.Name = "button9"
        Me.button9.TabStop = False
        Me.button9.UseVisualStyleBackColor = False
        '
        'button4
        '
        resources.ApplyResources(Me.button4, "button4")
        Me.button4.BackColor = System.Drawing.Color.White
        Me.button4.Name = "button4"
        Me.button4.TabStop = False
        Me.button4.UseVisualStyleBackColor = False
        '
        'button5
        '
        resources.ApplyResources(Me.button5, "button5")
        Me.button5.BackColor = System.Drawing.Color.White
        Me.button5.Name = "button5"
        Me.button5.TabStop = False
        Me.button5.UseVisualStyleBackColor = False
        '
        'button6
        '
        resources.ApplyResources(Me.button6, "button6")
        Me.button6.BackColor = System.Drawing.Color.White
        Me.button6.Name = "button6"
        Me.button6.TabStop = False
        Me.button6.UseVisualStyleBackColor = False
        '
        'button3
        '
        resources.ApplyResources(Me.button3, "button3")
        Me.button3.BackColor = System.Drawing.Color.White
        Me.button3.Name = "button3"
        Me.button3.TabStop = False
        Me.button3.UseVisualStyleBackColor = False
        '
        'button2
        '
        resources.ApplyResources(Me.button2, "button2")
        Me.button2.BackColor = System.Drawing.Color.White
        Me.button2.Name = "button2"
        Me.button2.TabStop = False
        Me.button2.UseVisualStyleBackColor = False
        '
        'button1
        '
        resources.ApplyResources(Me.button1, "button1")
        Me.button1.BackColor = System.Drawing.Color.White
        Me.button1.Name = "button1"
        Me.button1.TabStop = False
        Me.button1.UseVisualStyleBackColor = False
        '
        'cmdCashier
        '
        resources.ApplyResources(Me.cmdCashier, "cmdCashier")
        Me.cmdCashier.FormattingEnabled = True
        Me.cmdCashier.Name = "cmdCashier"
        '
        'done
        '
        resources.ApplyResources(Me.done, "done")
        Me.done.BackColor = System.Drawing.Color.White
        Me.done.Cursor = System.Windows.Forms.Cursors.Hand
        Me.done.Name = "done"
        Me.done.UseVisualStyleBackColor = False
        '
        'Btn_Cancel
        '
        resources.ApplyResources(Me.Btn_Cancel, "Btn_Cancel")
        Me.Btn_Cancel.BackColor = System.Drawing.Color.White
        Me.Btn_Cancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Btn_Cancel.Name = "Btn_Cancel"
        Me.Btn_Cancel.UseVisualStyleBackColor = False
        '
        'ok
        '
        resources.ApplyResources(Me.ok, "ok")
        Me.ok.BackColor = System.Drawing.Color.White
        Me.ok.ForeColor = System.Drawing.Color.Green
        Me.ok.Name = "ok"
        '
        'frm_KeypadTabelSetNo
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.Controls.Add(Me.Btn_Cancel)
        Me.Controls.Add(Me.ok)
        Me.Controls.Add(Me.cmdCashier)
        Me.Controls.Add(Me.done)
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
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_KeypadTabelSetNo"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents done As Button
    Private WithEvents button0 As Button
    Private WithEvents Btn_Backspace As Button
    Private WithEvents button7 As Button
    Private WithEvents button8 As Button
    Private WithEvents button9 As Button
    Private WithEvents button4 As Button
    Private WithEvents button5 As Button
    Private WithEvents button6 As Button
    Private WithEvents button3 As Button
    Private WithEvents button2 As Button
    Private WithEvents button1 As Button
    Friend WithEvents cmdCashier As ComboBox
    Friend WithEvents Btn_Cancel As Button
    Private WithEvents ok As TextBox
End Class
