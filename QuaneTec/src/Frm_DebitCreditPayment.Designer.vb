<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_DebitCreditPayment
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_DebitCreditPayment))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblAmount = New System.Windows.Forms.Label()
        Me.lbl_DebitAmount = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lbl_waiting = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtYear = New System.Windows.Forms.TextBox()
        Me.lblBackSlash = New System.Windows.Forms.Label()
        Me.txtMotnth = New System.Windows.Forms.TextBox()
        Me.txtBilling = New System.Windows.Forms.TextBox()
        Me.lbl_Billing = New System.Windows.Forms.Label()
        Me.txtZipCode = New System.Windows.Forms.TextBox()
        Me.lbl_ZipCode = New System.Windows.Forms.Label()
        Me.txtCVV2 = New System.Windows.Forms.TextBox()
        Me.lbl_CVV2 = New System.Windows.Forms.Label()
        Me.txtFullName = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtExpiration = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCardNo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn_Retry = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.btn_OK = New System.Windows.Forms.Button()
        Me.lblResponseCode = New System.Windows.Forms.Label()
        Me.TimerPayment = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblAmount)
        Me.GroupBox1.Controls.Add(Me.lbl_DebitAmount)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'lblAmount
        '
        Me.lblAmount.BackColor = System.Drawing.Color.DarkSlateGray
        resources.ApplyResources(Me.lblAmount, "lblAmount")
        Me.lblAmount.ForeColor = System.Drawing.Color.Lime
        Me.lblAmount.Name = "lblAmount"
        '
        'lbl_DebitAmount
        '
        resources.ApplyResources(Me.lbl_DebitAmount, "lbl_DebitAmount")
        Me.lbl_DebitAmount.Name = "lbl_DebitAmount"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lbl_waiting)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'lbl_waiting
        '
        resources.ApplyResources(Me.lbl_waiting, "lbl_waiting")
        Me.lbl_waiting.Name = "lbl_waiting"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtYear)
        Me.GroupBox3.Controls.Add(Me.lblBackSlash)
        Me.GroupBox3.Controls.Add(Me.txtMotnth)
        Me.GroupBox3.Controls.Add(Me.txtBilling)
        Me.GroupBox3.Controls.Add(Me.lbl_Billing)
        Me.GroupBox3.Controls.Add(Me.txtZipCode)
        Me.GroupBox3.Controls.Add(Me.lbl_ZipCode)
        Me.GroupBox3.Controls.Add(Me.txtCVV2)
        Me.GroupBox3.Controls.Add(Me.lbl_CVV2)
        Me.GroupBox3.Controls.Add(Me.txtFullName)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.txtExpiration)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.txtCardNo)
        Me.GroupBox3.Controls.Add(Me.Label1)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'txtYear
        '
        resources.ApplyResources(Me.txtYear, "txtYear")
        Me.txtYear.Name = "txtYear"
        Me.txtYear.TabStop = False
        '
        'lblBackSlash
        '
        resources.ApplyResources(Me.lblBackSlash, "lblBackSlash")
        Me.lblBackSlash.Name = "lblBackSlash"
        '
        'txtMotnth
        '
        resources.ApplyResources(Me.txtMotnth, "txtMotnth")
        Me.txtMotnth.Name = "txtMotnth"
        Me.txtMotnth.TabStop = False
        '
        'txtBilling
        '
        Me.txtBilling.BackColor = System.Drawing.SystemColors.HighlightText
        resources.ApplyResources(Me.txtBilling, "txtBilling")
        Me.txtBilling.Name = "txtBilling"
        Me.txtBilling.TabStop = False
        '
        'lbl_Billing
        '
        resources.ApplyResources(Me.lbl_Billing, "lbl_Billing")
        Me.lbl_Billing.Name = "lbl_Billing"
        '
        'txtZipCode
        '
        Me.txtZipCode.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.txtZipCode, "txtZipCode")
        Me.txtZipCode.Name = "txtZipCode"
        Me.txtZipCode.TabStop = False
        '
        'lbl_ZipCode
        '
        resources.ApplyResources(Me.lbl_ZipCode, "lbl_ZipCode")
        Me.lbl_ZipCode.Name = "lbl_ZipCode"
        '
        'txtCVV2
        '
        Me.txtCVV2.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        resources.ApplyResources(Me.txtCVV2, "txtCVV2")
        Me.txtCVV2.Name = "txtCVV2"
        Me.txtCVV2.TabStop = False
        '
        'lbl_CVV2
        '
        resources.ApplyResources(Me.lbl_CVV2, "lbl_CVV2")
        Me.lbl_CVV2.Name = "lbl_CVV2"
        '
        'txtFullName
        '
        Me.txtFullName.BackColor = System.Drawing.SystemColors.HighlightText
        resources.ApplyResources(Me.txtFullName, "txtFullName")
        Me.txtFullName.Name = "txtFullName"
        Me.txtFullName.TabStop = False
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'txtExpiration
        '
        resources.ApplyResources(Me.txtExpiration, "txtExpiration")
        Me.txtExpiration.Name = "txtExpiration"
        Me.txtExpiration.TabStop = False
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'txtCardNo
        '
        Me.txtCardNo.BackColor = System.Drawing.SystemColors.HighlightText
        resources.ApplyResources(Me.txtCardNo, "txtCardNo")
        Me.txtCardNo.Name = "txtCardNo"
        Me.txtCardNo.TabStop = False
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'btn_Retry
        '
        resources.ApplyResources(Me.btn_Retry, "btn_Retry")
        Me.btn_Retry.Name = "btn_Retry"
        Me.btn_Retry.TabStop = False
        Me.btn_Retry.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        resources.ApplyResources(Me.btn_Cancel, "btn_Cancel")
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.TabStop = False
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'btn_OK
        '
        resources.ApplyResources(Me.btn_OK, "btn_OK")
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.TabStop = False
        Me.btn_OK.UseVisualStyleBackColor = True
        '
        'lblResponseCode
        '
        resources.ApplyResources(Me.lblResponseCode, "lblResponseCode")
        Me.lblResponseCode.Name = "lblResponseCode"
        '
        'TimerPayment
        '
        Me.TimerPayment.Interval = 1000
        '
        'Frm_DebitCreditPayment
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblResponseCode)
        Me.Controls.Add(Me.btn_OK)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_Retry)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_DebitCreditPayment"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents lbl_DebitAmount As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_waiting As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCardNo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFullName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtExpiration As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btn_Retry As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents btn_OK As System.Windows.Forms.Button
    Friend WithEvents txtBilling As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Billing As System.Windows.Forms.Label
    Friend WithEvents txtZipCode As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ZipCode As System.Windows.Forms.Label
    Friend WithEvents txtCVV2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CVV2 As System.Windows.Forms.Label
    Friend WithEvents lblResponseCode As System.Windows.Forms.Label
    Friend WithEvents txtYear As TextBox
    Friend WithEvents lblBackSlash As Label
    Friend WithEvents txtMotnth As TextBox
    Friend WithEvents TimerPayment As Timer
End Class
