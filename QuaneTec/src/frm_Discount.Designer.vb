<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Discount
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Discount))
        Me.lbl_TypeT = New System.Windows.Forms.Label()
        Me.RB_PercentageMark = New System.Windows.Forms.RadioButton()
        Me.GB_DiscOn = New System.Windows.Forms.GroupBox()
        Me.RB_AllItem = New System.Windows.Forms.RadioButton()
        Me.RB_SelectedItem = New System.Windows.Forms.RadioButton()
        Me.RB_Value = New System.Windows.Forms.RadioButton()
        Me.GB_ValueOfPerc = New System.Windows.Forms.GroupBox()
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
        Me.Btn_DoneD = New System.Windows.Forms.Button()
        Me.GB_DiscOn.SuspendLayout()
        Me.GB_ValueOfPerc.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_TypeT
        '
        resources.ApplyResources(Me.lbl_TypeT, "lbl_TypeT")
        Me.lbl_TypeT.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_TypeT.Name = "lbl_TypeT"
        '
        'RB_PercentageMark
        '
        resources.ApplyResources(Me.RB_PercentageMark, "RB_PercentageMark")
        Me.RB_PercentageMark.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RB_PercentageMark.Checked = True
        Me.RB_PercentageMark.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RB_PercentageMark.Name = "RB_PercentageMark"
        Me.RB_PercentageMark.TabStop = True
        Me.RB_PercentageMark.UseVisualStyleBackColor = False
        '
        'GB_DiscOn
        '
        resources.ApplyResources(Me.GB_DiscOn, "GB_DiscOn")
        Me.GB_DiscOn.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GB_DiscOn.Controls.Add(Me.RB_AllItem)
        Me.GB_DiscOn.Controls.Add(Me.RB_SelectedItem)
        Me.GB_DiscOn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_DiscOn.Name = "GB_DiscOn"
        Me.GB_DiscOn.TabStop = False
        '
        'RB_AllItem
        '
        resources.ApplyResources(Me.RB_AllItem, "RB_AllItem")
        Me.RB_AllItem.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RB_AllItem.Checked = True
        Me.RB_AllItem.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RB_AllItem.Name = "RB_AllItem"
        Me.RB_AllItem.TabStop = True
        Me.RB_AllItem.UseVisualStyleBackColor = False
        '
        'RB_SelectedItem
        '
        resources.ApplyResources(Me.RB_SelectedItem, "RB_SelectedItem")
        Me.RB_SelectedItem.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RB_SelectedItem.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RB_SelectedItem.Name = "RB_SelectedItem"
        Me.RB_SelectedItem.UseVisualStyleBackColor = False
        '
        'RB_Value
        '
        resources.ApplyResources(Me.RB_Value, "RB_Value")
        Me.RB_Value.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RB_Value.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RB_Value.Name = "RB_Value"
        Me.RB_Value.UseVisualStyleBackColor = False
        '
        'GB_ValueOfPerc
        '
        resources.ApplyResources(Me.GB_ValueOfPerc, "GB_ValueOfPerc")
        Me.GB_ValueOfPerc.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GB_ValueOfPerc.Controls.Add(Me.RB_PercentageMark)
        Me.GB_ValueOfPerc.Controls.Add(Me.RB_Value)
        Me.GB_ValueOfPerc.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GB_ValueOfPerc.Name = "GB_ValueOfPerc"
        Me.GB_ValueOfPerc.TabStop = False
        '
        'Button10
        '
        resources.ApplyResources(Me.Button10, "Button10")
        Me.Button10.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button10.Name = "Button10"
        Me.Button10.TabStop = False
        Me.Button10.UseVisualStyleBackColor = False
        '
        'ok
        '
        resources.ApplyResources(Me.ok, "ok")
        Me.ok.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ok.ForeColor = System.Drawing.Color.Green
        Me.ok.Name = "ok"
        '
        'button0
        '
        resources.ApplyResources(Me.button0, "button0")
        Me.button0.BackColor = System.Drawing.Color.WhiteSmoke
        Me.button0.Name = "button0"
        Me.button0.TabStop = False
        Me.button0.UseVisualStyleBackColor = False
        '
        'Btn_Backspace
        '
        resources.ApplyResources(Me.Btn_Backspace, "Btn_Backspace")
        Me.Btn_Backspace.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Btn_Backspace.ForeColor = System.Drawing.Color.Red
        Me.Btn_Backspace.Name = "Btn_Backspace"
        Me.Btn_Backspace.TabStop = False
        Me.Btn_Backspace.UseVisualStyleBackColor = False
        '
        'button7
        '
        resources.ApplyResources(Me.button7, "button7")
        Me.button7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.button7.Name = "button7"
        Me.button7.TabStop = False
        Me.button7.UseVisualStyleBackColor = False
        '
        'button8
        '
        resources.ApplyResources(Me.button8, "button8")
        Me.button8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.button8.Name = "button8"
        Me.button8.TabStop = False
        Me.button8.UseVisualStyleBackColor = False
        '
        'button9
        '
        resources.ApplyResources(Me.button9, "button9")
        Me.button9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.button9.Name = "button9"
        Me.button9.TabStop = False
        Me.button9.UseVisualStyleBackColor = False
        '
        'button4
        '
        resources.ApplyResources(Me.button4, "button4")
        Me.button4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.button4.Name = "button4"
        Me.button4.TabStop = False
        Me.button4.UseVisualStyleBackColor = False
        '
        'button5
        '
        resources.ApplyResources(Me.button5, "button5")
        Me.button5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.button5.Name = "button5"
        Me.button5.TabStop = False
        Me.button5.UseVisualStyleBackColor = False
        '
        'button6
        '
        resources.ApplyResources(Me.button6, "button6")
        Me.button6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.button6.Name = "button6"
        Me.button6.TabStop = False
        Me.button6.UseVisualStyleBackColor = False
        '
        'button3
        '
        resources.ApplyResources(Me.button3, "button3")
        Me.button3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.button3.Name = "button3"
        Me.button3.TabStop = False
        Me.button3.UseVisualStyleBackColor = False
        '
        'button2
        '
        resources.ApplyResources(Me.button2, "button2")
        Me.button2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.button2.Name = "button2"
        Me.button2.TabStop = False
        Me.button2.UseVisualStyleBackColor = False
        '
        'button1
        '
        resources.ApplyResources(Me.button1, "button1")
        Me.button1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.button1.Name = "button1"
        Me.button1.TabStop = False
        Me.button1.UseVisualStyleBackColor = False
        '
        'Cancel
        '
        resources.ApplyResources(Me.Cancel, "Cancel")
        Me.Cancel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Cancel.Name = "Cancel"
        Me.Cancel.UseVisualStyleBackColor = False
        '
        'Btn_DoneD
        '
        resources.ApplyResources(Me.Btn_DoneD, "Btn_DoneD")
        Me.Btn_DoneD.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Btn_DoneD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Btn_DoneD.Name = "Btn_DoneD"
        Me.Btn_DoneD.UseVisualStyleBackColor = False
        '
        'frm_Discount
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.lbl_TypeT)
        Me.Controls.Add(Me.GB_DiscOn)
        Me.Controls.Add(Me.Cancel)
        Me.Controls.Add(Me.GB_ValueOfPerc)
        Me.Controls.Add(Me.Btn_DoneD)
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
        Me.Name = "frm_Discount"
        Me.GB_DiscOn.ResumeLayout(False)
        Me.GB_ValueOfPerc.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl_TypeT As Label
    Friend WithEvents RB_PercentageMark As RadioButton
    Friend WithEvents GB_DiscOn As GroupBox
    Friend WithEvents RB_AllItem As RadioButton
    Friend WithEvents RB_SelectedItem As RadioButton
    Friend WithEvents RB_Value As RadioButton
    Friend WithEvents Cancel As Button
    Friend WithEvents GB_ValueOfPerc As GroupBox
    Friend WithEvents Btn_DoneD As Button
    Private WithEvents Button10 As Button
    Private WithEvents ok As TextBox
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
End Class
