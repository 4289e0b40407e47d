<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_PaymentVoucher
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
        Me.lbl_No = New System.Windows.Forms.Label()
        Me.txtPaymentVouchNo = New System.Windows.Forms.TextBox()
        Me.lbl_EntryDate = New System.Windows.Forms.Label()
        Me.dtpDate = New System.Windows.Forms.DateTimePicker()
        Me.lbl_Supplier = New System.Windows.Forms.Label()
        Me.cmbSupplier = New System.Windows.Forms.ComboBox()
        Me.lbl_Amount = New System.Windows.Forms.Label()
        Me.txtValue = New System.Windows.Forms.TextBox()
        Me.lbl_ChequeNo = New System.Windows.Forms.Label()
        Me.txtCheckNo = New System.Windows.Forms.TextBox()
        Me.lbl_CheqDate = New System.Windows.Forms.Label()
        Me.dtpCheckDate = New System.Windows.Forms.DateTimePicker()
        Me.lbl_Statment = New System.Windows.Forms.Label()
        Me.txtStatment = New System.Windows.Forms.TextBox()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl_No
        '
        Me.lbl_No.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lbl_No.Location = New System.Drawing.Point(10, 14)
        Me.lbl_No.Size = New System.Drawing.Size(110, 23)
        Me.lbl_No.Text = "No."
        Me.lbl_No.Name = "lbl_No"
        '
        'txtPaymentVouchNo
        '
        Me.txtPaymentVouchNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtPaymentVouchNo.Location = New System.Drawing.Point(125, 12)
        Me.txtPaymentVouchNo.Size = New System.Drawing.Size(220, 24)
        Me.txtPaymentVouchNo.ReadOnly = True
        Me.txtPaymentVouchNo.Name = "txtPaymentVouchNo"
        '
        'lbl_EntryDate
        '
        Me.lbl_EntryDate.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lbl_EntryDate.Location = New System.Drawing.Point(10, 48)
        Me.lbl_EntryDate.Size = New System.Drawing.Size(110, 23)
        Me.lbl_EntryDate.Text = "Date"
        Me.lbl_EntryDate.Name = "lbl_EntryDate"
        '
        'dtpDate
        '
        Me.dtpDate.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpDate.Location = New System.Drawing.Point(125, 46)
        Me.dtpDate.Size = New System.Drawing.Size(220, 24)
        Me.dtpDate.Name = "dtpDate"
        '
        'lbl_Supplier
        '
        Me.lbl_Supplier.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lbl_Supplier.Location = New System.Drawing.Point(10, 82)
        Me.lbl_Supplier.Size = New System.Drawing.Size(110, 23)
        Me.lbl_Supplier.Text = "Supplier"
        Me.lbl_Supplier.Name = "lbl_Supplier"
        '
        'cmbSupplier
        '
        Me.cmbSupplier.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.cmbSupplier.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSupplier.Location = New System.Drawing.Point(125, 80)
        Me.cmbSupplier.Size = New System.Drawing.Size(220, 24)
        Me.cmbSupplier.Name = "cmbSupplier"
        '
        'lbl_Amount
        '
        Me.lbl_Amount.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lbl_Amount.Location = New System.Drawing.Point(10, 116)
        Me.lbl_Amount.Size = New System.Drawing.Size(110, 23)
        Me.lbl_Amount.Text = "Amount"
        Me.lbl_Amount.Name = "lbl_Amount"
        '
        'txtValue
        '
        Me.txtValue.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtValue.Location = New System.Drawing.Point(125, 114)
        Me.txtValue.Size = New System.Drawing.Size(220, 24)
        Me.txtValue.Name = "txtValue"
        '
        'lbl_ChequeNo
        '
        Me.lbl_ChequeNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lbl_ChequeNo.Location = New System.Drawing.Point(10, 150)
        Me.lbl_ChequeNo.Size = New System.Drawing.Size(110, 23)
        Me.lbl_ChequeNo.Text = "Cheque No."
        Me.lbl_ChequeNo.Name = "lbl_ChequeNo"
        '
        'txtCheckNo
        '
        Me.txtCheckNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtCheckNo.Location = New System.Drawing.Point(125, 148)
        Me.txtCheckNo.Size = New System.Drawing.Size(220, 24)
        Me.txtCheckNo.Name = "txtCheckNo"
        '
        'lbl_CheqDate
        '
        Me.lbl_CheqDate.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lbl_CheqDate.Location = New System.Drawing.Point(10, 184)
        Me.lbl_CheqDate.Size = New System.Drawing.Size(110, 23)
        Me.lbl_CheqDate.Text = "Cheque Date"
        Me.lbl_CheqDate.Name = "lbl_CheqDate"
        '
        'dtpCheckDate
        '
        Me.dtpCheckDate.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.dtpCheckDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpCheckDate.Location = New System.Drawing.Point(125, 182)
        Me.dtpCheckDate.Size = New System.Drawing.Size(220, 24)
        Me.dtpCheckDate.Name = "dtpCheckDate"
        '
        'lbl_Statment
        '
        Me.lbl_Statment.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lbl_Statment.Location = New System.Drawing.Point(10, 218)
        Me.lbl_Statment.Size = New System.Drawing.Size(110, 23)
        Me.lbl_Statment.Text = "Statment"
        Me.lbl_Statment.Name = "lbl_Statment"
        '
        'txtStatment
        '
        Me.txtStatment.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtStatment.Location = New System.Drawing.Point(125, 216)
        Me.txtStatment.Size = New System.Drawing.Size(220, 24)
        Me.txtStatment.Name = "txtStatment"
        '
        'btn_Save
        '
        Me.btn_Save.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btn_Save.Location = New System.Drawing.Point(125, 250)
        Me.btn_Save.Size = New System.Drawing.Size(100, 35)
        Me.btn_Save.Text = "Save"
        Me.btn_Save.UseVisualStyleBackColor = True
        Me.btn_Save.Name = "btn_Save"
        '
        'btn_Close
        '
        Me.btn_Close.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btn_Close.Location = New System.Drawing.Point(230, 250)
        Me.btn_Close.Size = New System.Drawing.Size(100, 35)
        Me.btn_Close.Text = "Close"
        Me.btn_Close.UseVisualStyleBackColor = True
        Me.btn_Close.Name = "btn_Close"
        '
        'frm_PaymentVoucher
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(355, 300)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Payment Voucher"
        Me.CancelButton = Me.btn_Close
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.btn_Save)
        Me.Controls.Add(Me.txtStatment)
        Me.Controls.Add(Me.lbl_Statment)
        Me.Controls.Add(Me.dtpCheckDate)
        Me.Controls.Add(Me.lbl_CheqDate)
        Me.Controls.Add(Me.txtCheckNo)
        Me.Controls.Add(Me.lbl_ChequeNo)
        Me.Controls.Add(Me.txtValue)
        Me.Controls.Add(Me.lbl_Amount)
        Me.Controls.Add(Me.cmbSupplier)
        Me.Controls.Add(Me.lbl_Supplier)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.lbl_EntryDate)
        Me.Controls.Add(Me.txtPaymentVouchNo)
        Me.Controls.Add(Me.lbl_No)
        Me.Name = "frm_PaymentVoucher"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl_No As System.Windows.Forms.Label
    Friend WithEvents txtPaymentVouchNo As System.Windows.Forms.TextBox
    Friend WithEvents lbl_EntryDate As System.Windows.Forms.Label
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_Supplier As System.Windows.Forms.Label
    Friend WithEvents cmbSupplier As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Amount As System.Windows.Forms.Label
    Friend WithEvents txtValue As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ChequeNo As System.Windows.Forms.Label
    Friend WithEvents txtCheckNo As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CheqDate As System.Windows.Forms.Label
    Friend WithEvents dtpCheckDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_Statment As System.Windows.Forms.Label
    Friend WithEvents txtStatment As System.Windows.Forms.TextBox
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents btn_Close As System.Windows.Forms.Button
End Class
