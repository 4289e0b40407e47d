<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Payment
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Payment))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbl_ZipCode = New System.Windows.Forms.Label()
        Me.txtZipCode = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_year = New System.Windows.Forms.Label()
        Me.lbl_month = New System.Windows.Forms.Label()
        Me.lblSlash = New System.Windows.Forms.Label()
        Me.txtYear = New System.Windows.Forms.TextBox()
        Me.txtMonth = New System.Windows.Forms.TextBox()
        Me.btn_KeyBoard1 = New System.Windows.Forms.Button()
        Me.chk_AutoFill = New System.Windows.Forms.CheckBox()
        Me.lbl_transaction = New System.Windows.Forms.Label()
        Me.GB_Amount = New System.Windows.Forms.GroupBox()
        Me.RB_350 = New System.Windows.Forms.RadioButton()
        Me.RB_100 = New System.Windows.Forms.RadioButton()
        Me.RB_35 = New System.Windows.Forms.RadioButton()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btn_Transaction = New System.Windows.Forms.Button()
        Me.Txt_FullName = New System.Windows.Forms.TextBox()
        Me.lbl_FullName = New System.Windows.Forms.Label()
        Me.lbl_Last3digit = New System.Windows.Forms.Label()
        Me.lbl_CVV2 = New System.Windows.Forms.Label()
        Me.Txt_Cvv2 = New System.Windows.Forms.TextBox()
        Me.lbl_ExpirationDate = New System.Windows.Forms.Label()
        Me.Txt_CardNo = New System.Windows.Forms.TextBox()
        Me.lbl_SixDigit = New System.Windows.Forms.Label()
        Me.lbl_CardNumber = New System.Windows.Forms.Label()
        Me.RB_PayPal = New System.Windows.Forms.RadioButton()
        Me.RB_CreditCard = New System.Windows.Forms.RadioButton()
        Me.TimerPayment = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        Me.GB_Amount.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lbl_ZipCode)
        Me.Panel1.Controls.Add(Me.txtZipCode)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.lbl_year)
        Me.Panel1.Controls.Add(Me.lbl_month)
        Me.Panel1.Controls.Add(Me.lblSlash)
        Me.Panel1.Controls.Add(Me.txtYear)
        Me.Panel1.Controls.Add(Me.txtMonth)
        Me.Panel1.Controls.Add(Me.btn_KeyBoard1)
        Me.Panel1.Controls.Add(Me.chk_AutoFill)
        Me.Panel1.Controls.Add(Me.lbl_transaction)
        Me.Panel1.Controls.Add(Me.GB_Amount)
        Me.Panel1.Controls.Add(Me.PictureBox3)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.btn_Transaction)
        Me.Panel1.Controls.Add(Me.Txt_FullName)
        Me.Panel1.Controls.Add(Me.lbl_FullName)
        Me.Panel1.Controls.Add(Me.lbl_Last3digit)
        Me.Panel1.Controls.Add(Me.lbl_CVV2)
        Me.Panel1.Controls.Add(Me.Txt_Cvv2)
        Me.Panel1.Controls.Add(Me.lbl_ExpirationDate)
        Me.Panel1.Controls.Add(Me.Txt_CardNo)
        Me.Panel1.Controls.Add(Me.lbl_SixDigit)
        Me.Panel1.Controls.Add(Me.lbl_CardNumber)
        Me.Panel1.Controls.Add(Me.RB_PayPal)
        Me.Panel1.Controls.Add(Me.RB_CreditCard)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'lbl_ZipCode
        '
        resources.ApplyResources(Me.lbl_ZipCode, "lbl_ZipCode")
        Me.lbl_ZipCode.Name = "lbl_ZipCode"
        '
        'txtZipCode
        '
        resources.ApplyResources(Me.txtZipCode, "txtZipCode")
        Me.txtZipCode.Name = "txtZipCode"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'lbl_year
        '
        resources.ApplyResources(Me.lbl_year, "lbl_year")
        Me.lbl_year.Name = "lbl_year"
        '
        'lbl_month
        '
        resources.ApplyResources(Me.lbl_month, "lbl_month")
        Me.lbl_month.Name = "lbl_month"
        '
        'lblSlash
        '
        resources.ApplyResources(Me.lblSlash, "lblSlash")
        Me.lblSlash.Name = "lblSlash"
        '
        'txtYear
        '
        resources.ApplyResources(Me.txtYear, "txtYear")
        Me.txtYear.Name = "txtYear"
        '
        'txtMonth
        '
        resources.ApplyResources(Me.txtMonth, "txtMonth")
        Me.txtMonth.Name = "txtMonth"
        '
        'btn_KeyBoard1
        '
        Me.btn_KeyBoard1.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btn_KeyBoard1, "btn_KeyBoard1")
        Me.btn_KeyBoard1.Name = "btn_KeyBoard1"
        Me.btn_KeyBoard1.UseVisualStyleBackColor = False
        '
        'chk_AutoFill
        '
        resources.ApplyResources(Me.chk_AutoFill, "chk_AutoFill")
        Me.chk_AutoFill.Name = "chk_AutoFill"
        Me.chk_AutoFill.UseVisualStyleBackColor = True
        '
        'lbl_transaction
        '
        resources.ApplyResources(Me.lbl_transaction, "lbl_transaction")
        Me.lbl_transaction.Name = "lbl_transaction"
        '
        'GB_Amount
        '
        Me.GB_Amount.Controls.Add(Me.RB_350)
        Me.GB_Amount.Controls.Add(Me.RB_100)
        Me.GB_Amount.Controls.Add(Me.RB_35)
        resources.ApplyResources(Me.GB_Amount, "GB_Amount")
        Me.GB_Amount.Name = "GB_Amount"
        Me.GB_Amount.TabStop = False
        '
        'RB_350
        '
        resources.ApplyResources(Me.RB_350, "RB_350")
        Me.RB_350.Name = "RB_350"
        Me.RB_350.TabStop = True
        Me.RB_350.UseVisualStyleBackColor = True
        '
        'RB_100
        '
        resources.ApplyResources(Me.RB_100, "RB_100")
        Me.RB_100.Name = "RB_100"
        Me.RB_100.TabStop = True
        Me.RB_100.UseVisualStyleBackColor = True
        '
        'RB_35
        '
        resources.ApplyResources(Me.RB_35, "RB_35")
        Me.RB_35.Name = "RB_35"
        Me.RB_35.TabStop = True
        Me.RB_35.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        resources.ApplyResources(Me.PictureBox3, "PictureBox3")
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        resources.ApplyResources(Me.PictureBox2, "PictureBox2")
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'btn_Transaction
        '
        Me.btn_Transaction.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.btn_Transaction, "btn_Transaction")
        Me.btn_Transaction.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn_Transaction.Name = "btn_Transaction"
        Me.btn_Transaction.UseVisualStyleBackColor = False
        '
        'Txt_FullName
        '
        resources.ApplyResources(Me.Txt_FullName, "Txt_FullName")
        Me.Txt_FullName.Name = "Txt_FullName"
        '
        'lbl_FullName
        '
        resources.ApplyResources(Me.lbl_FullName, "lbl_FullName")
        Me.lbl_FullName.Name = "lbl_FullName"
        '
        'lbl_Last3digit
        '
        resources.ApplyResources(Me.lbl_Last3digit, "lbl_Last3digit")
        Me.lbl_Last3digit.Name = "lbl_Last3digit"
        '
        'lbl_CVV2
        '
        resources.ApplyResources(Me.lbl_CVV2, "lbl_CVV2")
        Me.lbl_CVV2.Name = "lbl_CVV2"
        '
        'Txt_Cvv2
        '
        resources.ApplyResources(Me.Txt_Cvv2, "Txt_Cvv2")
        Me.Txt_Cvv2.Name = "Txt_Cvv2"
        '
        'lbl_ExpirationDate
        '
        resources.ApplyResources(Me.lbl_ExpirationDate, "lbl_ExpirationDate")
        Me.lbl_ExpirationDate.Name = "lbl_ExpirationDate"
        '
        'Txt_CardNo
        '
        resources.ApplyResources(Me.Txt_CardNo, "Txt_CardNo")
        Me.Txt_CardNo.Name = "Txt_CardNo"
        '
        'lbl_SixDigit
        '
        resources.ApplyResources(Me.lbl_SixDigit, "lbl_SixDigit")
        Me.lbl_SixDigit.Name = "lbl_SixDigit"
        '
        'lbl_CardNumber
        '
        resources.ApplyResources(Me.lbl_CardNumber, "lbl_CardNumber")
        Me.lbl_CardNumber.Name = "lbl_CardNumber"
        '
        'RB_PayPal
        '
        resources.ApplyResources(Me.RB_PayPal, "RB_PayPal")
        Me.RB_PayPal.Name = "RB_PayPal"
        Me.RB_PayPal.TabStop = True
        Me.RB_PayPal.UseVisualStyleBackColor = True
        '
        'RB_CreditCard
        '
        resources.ApplyResources(Me.RB_CreditCard, "RB_CreditCard")
        Me.RB_CreditCard.Name = "RB_CreditCard"
        Me.RB_CreditCard.TabStop = True
        Me.RB_CreditCard.UseVisualStyleBackColor = True
        '
        'TimerPayment
        '
        Me.TimerPayment.Interval = 1000
        '
        'frm_Payment
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frm_Payment"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GB_Amount.ResumeLayout(False)
        Me.GB_Amount.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents RB_PayPal As RadioButton
    Friend WithEvents RB_CreditCard As RadioButton
    Friend WithEvents btn_Transaction As Button
    Friend WithEvents Txt_FullName As TextBox
    Friend WithEvents lbl_FullName As Label
    Friend WithEvents lbl_Last3digit As Label
    Friend WithEvents lbl_CVV2 As Label
    Friend WithEvents Txt_Cvv2 As TextBox
    Friend WithEvents lblSlash As Label
    Friend WithEvents lbl_ExpirationDate As Label
    Friend WithEvents Txt_CardNo As TextBox
    Friend WithEvents lbl_SixDigit As Label
    Friend WithEvents lbl_CardNumber As Label
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents GB_Amount As GroupBox
    Friend WithEvents RB_350 As RadioButton
    Friend WithEvents RB_100 As RadioButton
    Friend WithEvents RB_35 As RadioButton
    Friend WithEvents lbl_transaction As Label
    Friend WithEvents chk_AutoFill As CheckBox
    Friend WithEvents btn_KeyBoard1 As Button
    Friend WithEvents txtYear As TextBox
    Friend WithEvents txtMonth As TextBox
    Friend WithEvents lbl_year As Label
    Friend WithEvents lbl_month As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents lbl_ZipCode As Label
    Friend WithEvents txtZipCode As TextBox
    Friend WithEvents TimerPayment As Timer
End Class
