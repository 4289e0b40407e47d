<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_ReceiptVoucher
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
        Me.TreeRecVouch = New System.Windows.Forms.TreeView()
        Me.lbl_No = New System.Windows.Forms.Label()
        Me.txtReceiptVouchNo = New System.Windows.Forms.TextBox()
        Me.lbl_EntryDate = New System.Windows.Forms.Label()
        Me.dtpDate = New System.Windows.Forms.DateTimePicker()
        Me.lbl_Customer = New System.Windows.Forms.Label()
        Me.cmbCustomer = New System.Windows.Forms.ComboBox()
        Me.lbl_Amount = New System.Windows.Forms.Label()
        Me.txtValue = New System.Windows.Forms.TextBox()
        Me.lbl_Statment = New System.Windows.Forms.Label()
        Me.txtStatment = New System.Windows.Forms.TextBox()
        Me.btn_Clear = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'TreeRecVouch
        '
        Me.TreeRecVouch.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TreeRecVouch.Location = New System.Drawing.Point(8, 12)
        Me.TreeRecVouch.Size = New System.Drawing.Size(210, 300)
        Me.TreeRecVouch.Name = "TreeRecVouch"
        '
        'lbl_No
        '
        Me.lbl_No.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lbl_No.Location = New System.Drawing.Point(230, 14)
        Me.lbl_No.Size = New System.Drawing.Size(110, 23)
        Me.lbl_No.Text = "No."
        Me.lbl_No.Name = "lbl_No"
        '
        'txtReceiptVouchNo
        '
        Me.txtReceiptVouchNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtReceiptVouchNo.Location = New System.Drawing.Point(345, 12)
        Me.txtReceiptVouchNo.Size = New System.Drawing.Size(220, 24)
        Me.txtReceiptVouchNo.ReadOnly = True
        Me.txtReceiptVouchNo.Name = "txtReceiptVouchNo"
        '
        'lbl_EntryDate
        '
        Me.lbl_EntryDate.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lbl_EntryDate.Location = New System.Drawing.Point(230, 48)
        Me.lbl_EntryDate.Size = New System.Drawing.Size(110, 23)
        Me.lbl_EntryDate.Text = "Date"
        Me.lbl_EntryDate.Name = "lbl_EntryDate"
        '
        'dtpDate
        '
        Me.dtpDate.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpDate.Location = New System.Drawing.Point(345, 46)
        Me.dtpDate.Size = New System.Drawing.Size(220, 24)
        Me.dtpDate.Name = "dtpDate"
        '
        'lbl_Customer
        '
        Me.lbl_Customer.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lbl_Customer.Location = New System.Drawing.Point(230, 82)
        Me.lbl_Customer.Size = New System.Drawing.Size(110, 23)
        Me.lbl_Customer.Text = "Customer"
        Me.lbl_Customer.Name = "lbl_Customer"
        '
        'cmbCustomer
        '
        Me.cmbCustomer.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.cmbCustomer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCustomer.Location = New System.Drawing.Point(345, 80)
        Me.cmbCustomer.Size = New System.Drawing.Size(220, 24)
        Me.cmbCustomer.Name = "cmbCustomer"
        '
        'lbl_Amount
        '
        Me.lbl_Amount.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lbl_Amount.Location = New System.Drawing.Point(230, 116)
        Me.lbl_Amount.Size = New System.Drawing.Size(110, 23)
        Me.lbl_Amount.Text = "Amount"
        Me.lbl_Amount.Name = "lbl_Amount"
        '
        'txtValue
        '
        Me.txtValue.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtValue.Location = New System.Drawing.Point(345, 114)
        Me.txtValue.Size = New System.Drawing.Size(220, 24)
        Me.txtValue.Name = "txtValue"
        '
        'lbl_Statment
        '
        Me.lbl_Statment.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lbl_Statment.Location = New System.Drawing.Point(230, 150)
        Me.lbl_Statment.Size = New System.Drawing.Size(110, 23)
        Me.lbl_Statment.Text = "Statment"
        Me.lbl_Statment.Name = "lbl_Statment"
        '
        'txtStatment
        '
        Me.txtStatment.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtStatment.Location = New System.Drawing.Point(345, 148)
        Me.txtStatment.Size = New System.Drawing.Size(220, 24)
        Me.txtStatment.Name = "txtStatment"
        '
        'btn_Clear
        '
        Me.btn_Clear.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btn_Clear.Location = New System.Drawing.Point(235, 200)
        Me.btn_Clear.Size = New System.Drawing.Size(100, 35)
        Me.btn_Clear.Text = "Clear"
        Me.btn_Clear.UseVisualStyleBackColor = True
        Me.btn_Clear.Name = "btn_Clear"
        '
        'btn_Save
        '
        Me.btn_Save.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btn_Save.Location = New System.Drawing.Point(340, 200)
        Me.btn_Save.Size = New System.Drawing.Size(100, 35)
        Me.btn_Save.Text = "Save"
        Me.btn_Save.UseVisualStyleBackColor = True
        Me.btn_Save.Name = "btn_Save"
        '
        'btn_Close
        '
        Me.btn_Close.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btn_Close.Location = New System.Drawing.Point(445, 200)
        Me.btn_Close.Size = New System.Drawing.Size(100, 35)
        Me.btn_Close.Text = "Close"
        Me.btn_Close.UseVisualStyleBackColor = True
        Me.btn_Close.Name = "btn_Close"
        '
        'frm_ReceiptVoucher
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(570, 325)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Receipt Voucher"
        Me.CancelButton = Me.btn_Close
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.btn_Save)
        Me.Controls.Add(Me.btn_Clear)
        Me.Controls.Add(Me.txtStatment)
        Me.Controls.Add(Me.lbl_Statment)
        Me.Controls.Add(Me.txtValue)
        Me.Controls.Add(Me.lbl_Amount)
        Me.Controls.Add(Me.cmbCustomer)
        Me.Controls.Add(Me.lbl_Customer)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.lbl_EntryDate)
        Me.Controls.Add(Me.txtReceiptVouchNo)
        Me.Controls.Add(Me.lbl_No)
        Me.Controls.Add(Me.TreeRecVouch)
        Me.Name = "frm_ReceiptVoucher"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TreeRecVouch As System.Windows.Forms.TreeView
    Friend WithEvents lbl_No As System.Windows.Forms.Label
    Friend WithEvents txtReceiptVouchNo As System.Windows.Forms.TextBox
    Friend WithEvents lbl_EntryDate As System.Windows.Forms.Label
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_Customer As System.Windows.Forms.Label
    Friend WithEvents cmbCustomer As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Amount As System.Windows.Forms.Label
    Friend WithEvents txtValue As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Statment As System.Windows.Forms.Label
    Friend WithEvents txtStatment As System.Windows.Forms.TextBox
    Friend WithEvents btn_Clear As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents btn_Close As System.Windows.Forms.Button
End Class
