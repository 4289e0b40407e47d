<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ConvertCurrency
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ConvertCurrency))
        Me.Btn_CurReturn2 = New System.Windows.Forms.Button()
        Me.cmbCoinItem = New System.Windows.Forms.ComboBox()
        Me.txtTotalConvert = New System.Windows.Forms.TextBox()
        Me.txtChange = New System.Windows.Forms.TextBox()
        Me.lbl_ValueAfterChange = New System.Windows.Forms.Label()
        Me.lbl_ReturnInLocalMoney = New System.Windows.Forms.Label()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.txtValuepaid = New System.Windows.Forms.TextBox()
        Me.button0 = New System.Windows.Forms.Button()
        Me.Btn_CurReturn1 = New System.Windows.Forms.Button()
        Me.button7 = New System.Windows.Forms.Button()
        Me.button8 = New System.Windows.Forms.Button()
        Me.button9 = New System.Windows.Forms.Button()
        Me.button4 = New System.Windows.Forms.Button()
        Me.button5 = New System.Windows.Forms.Button()
        Me.button6 = New System.Windows.Forms.Button()
        Me.button3 = New System.Windows.Forms.Button()
        Me.button2 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.lbl_JD = New System.Windows.Forms.Label()
        Me.ll_PayedCurrency = New System.Windows.Forms.LinkLabel()
        Me.lbl_OrderedValue = New System.Windows.Forms.Label()
        Me.txtRequiredValue = New System.Windows.Forms.TextBox()
        Me.btnDone = New System.Windows.Forms.Button()
        Me.lbl_PayedCurrency = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Btn_CurReturn2
        '
        resources.ApplyResources(Me.Btn_CurReturn2, "Btn_CurReturn2")
        Me.Btn_CurReturn2.Name = "Btn_CurReturn2"
        Me.Btn_CurReturn2.UseVisualStyleBackColor = True
        '
        'cmbCoinItem
        '
        resources.ApplyResources(Me.cmbCoinItem, "cmbCoinItem")
        Me.cmbCoinItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCoinItem.FormattingEnabled = True
        Me.cmbCoinItem.Name = "cmbCoinItem"
        '
        'txtTotalConvert
        '
        resources.ApplyResources(Me.txtTotalConvert, "txtTotalConvert")
        Me.txtTotalConvert.Name = "txtTotalConvert"
        '
        'txtChange
        '
        resources.ApplyResources(Me.txtChange, "txtChange")
        Me.txtChange.Name = "txtChange"
        '
        'lbl_ValueAfterChange
        '
        resources.ApplyResources(Me.lbl_ValueAfterChange, "lbl_ValueAfterChange")
        Me.lbl_ValueAfterChange.Name = "lbl_ValueAfterChange"
        '
        'lbl_ReturnInLocalMoney
        '
        resources.ApplyResources(Me.lbl_ReturnInLocalMoney, "lbl_ReturnInLocalMoney")
        Me.lbl_ReturnInLocalMoney.Name = "lbl_ReturnInLocalMoney"
        '
        'Button10
        '
        resources.ApplyResources(Me.Button10, "Button10")
        Me.Button10.BackColor = System.Drawing.Color.White
        Me.Button10.Name = "Button10"
        Me.Button10.TabStop = False
        Me.Button10.UseVisualStyleBackColor = False
        '
        'txtValuepaid
        '
        resources.ApplyResources(Me.txtValuepaid, "txtValuepaid")
        Me.txtValuepaid.BackColor = System.Drawing.Color.White
        Me.txtValuepaid.ForeColor = System.Drawing.Color.Green
        Me.txtValuepaid.Name = "txtValuepaid"
        '
        'button0
        '
        resources.ApplyResources(Me.button0, "button0")
        Me.button0.BackColor = System.Drawing.Color.White
        Me.button0.Name = "button0"
        Me.button0.TabStop = False
        Me.button0.UseVisualStyleBackColor = False
        '
        'Btn_CurReturn1
        '
        resources.ApplyResources(Me.Btn_CurReturn1, "Btn_CurReturn1")
        Me.Btn_CurReturn1.BackColor = System.Drawing.Color.White
        Me.Btn_CurReturn1.ForeColor = System.Drawing.Color.Red
        Me.Btn_CurReturn1.Name = "Btn_CurReturn1"
        Me.Btn_CurReturn1.TabStop = False
        Me.Btn_CurReturn1.UseVisualStyleBackColor = False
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
        'Button11
        '
        resources.ApplyResources(Me.Button11, "Button11")
        Me.Button11.BackColor = System.Drawing.Color.White
        Me.Button11.Name = "Button11"
        Me.Button11.TabStop = False
        Me.Button11.UseVisualStyleBackColor = False
        '
        'lbl_JD
        '
        resources.ApplyResources(Me.lbl_JD, "lbl_JD")
        Me.lbl_JD.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.lbl_JD.ForeColor = System.Drawing.Color.Black
        Me.lbl_JD.Name = "lbl_JD"
        '
        'll_PayedCurrency
        '
        resources.ApplyResources(Me.ll_PayedCurrency, "ll_PayedCurrency")
        Me.ll_PayedCurrency.Name = "ll_PayedCurrency"
        Me.ll_PayedCurrency.TabStop = True
        '
        'lbl_OrderedValue
        '
        resources.ApplyResources(Me.lbl_OrderedValue, "lbl_OrderedValue")
        Me.lbl_OrderedValue.Name = "lbl_OrderedValue"
        '
        'txtRequiredValue
        '
        resources.ApplyResources(Me.txtRequiredValue, "txtRequiredValue")
        Me.txtRequiredValue.Name = "txtRequiredValue"
        '
        'btnDone
        '
        resources.ApplyResources(Me.btnDone, "btnDone")
        Me.btnDone.BackColor = System.Drawing.Color.White
        Me.btnDone.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDone.Name = "btnDone"
        Me.btnDone.UseVisualStyleBackColor = False
        '
        'lbl_PayedCurrency
        '
        resources.ApplyResources(Me.lbl_PayedCurrency, "lbl_PayedCurrency")
        Me.lbl_PayedCurrency.Name = "lbl_PayedCurrency"
        '
        'frm_ConvertCurrency
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ControlBox = False
        Me.Controls.Add(Me.lbl_PayedCurrency)
        Me.Controls.Add(Me.txtRequiredValue)
        Me.Controls.Add(Me.lbl_OrderedValue)
        Me.Controls.Add(Me.ll_PayedCurrency)
        Me.Controls.Add(Me.lbl_JD)
        Me.Controls.Add(Me.btnDone)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.txtValuepaid)
        Me.Controls.Add(Me.button0)
        Me.Controls.Add(Me.Btn_CurReturn1)
        Me.Controls.Add(Me.button7)
        Me.Controls.Add(Me.button8)
        Me.Controls.Add(Me.button9)
        Me.Controls.Add(Me.button4)
        Me.Controls.Add(Me.button5)
        Me.Controls.Add(Me.button6)
        Me.Controls.Add(Me.button3)
        Me.Controls.Add(Me.button2)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.lbl_ReturnInLocalMoney)
        Me.Controls.Add(Me.lbl_ValueAfterChange)
        Me.Controls.Add(Me.txtChange)
        Me.Controls.Add(Me.txtTotalConvert)
        Me.Controls.Add(Me.Btn_CurReturn2)
        Me.Controls.Add(Me.cmbCoinItem)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "frm_ConvertCurrency"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Btn_CurReturn2 As Button
    Friend WithEvents cmbCoinItem As ComboBox
    Friend WithEvents txtTotalConvert As TextBox
    Friend WithEvents txtChange As TextBox
    Friend WithEvents lbl_ValueAfterChange As Label
    Friend WithEvents lbl_ReturnInLocalMoney As Label
    Private WithEvents Button10 As Button
    Private WithEvents txtValuepaid As TextBox
    Private WithEvents button0 As Button
    Private WithEvents Btn_CurReturn1 As Button
    Private WithEvents button7 As Button
    Private WithEvents button8 As Button
    Private WithEvents button9 As Button
    Private WithEvents button4 As Button
    Private WithEvents button5 As Button
    Private WithEvents button6 As Button
    Private WithEvents button3 As Button
    Private WithEvents button2 As Button
    Private WithEvents Button11 As Button
    Friend WithEvents btnDone As Button
    Friend WithEvents lbl_JD As Label
    Friend WithEvents ll_PayedCurrency As LinkLabel
    Friend WithEvents lbl_OrderedValue As Label
    Friend WithEvents txtRequiredValue As TextBox
    Friend WithEvents lbl_PayedCurrency As Label
End Class
