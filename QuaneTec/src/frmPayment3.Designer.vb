<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmPayment3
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
        Me.lbl_Supplier = New System.Windows.Forms.Label()
        Me.cmbSuppliersNames = New System.Windows.Forms.ComboBox()
        Me.lblVoucherType = New System.Windows.Forms.Label()
        Me.cmbVoucherType = New System.Windows.Forms.ComboBox()
        Me.lbl_PaymentType = New System.Windows.Forms.Label()
        Me.cmbPayType = New System.Windows.Forms.ComboBox()
        Me.lbl_Store = New System.Windows.Forms.Label()
        Me.cmbStore = New System.Windows.Forms.ComboBox()
        Me.lbl_ToStore = New System.Windows.Forms.Label()
        Me.cmbToStore = New System.Windows.Forms.ComboBox()
        Me.lbl_SuppInvNo = New System.Windows.Forms.Label()
        Me.txtSupplierInvoiceNumber = New System.Windows.Forms.TextBox()
        Me.lbl_ChequeNo = New System.Windows.Forms.Label()
        Me.txtChequeNo = New System.Windows.Forms.TextBox()
        Me.lbl_Notes = New System.Windows.Forms.Label()
        Me.txtNote = New System.Windows.Forms.TextBox()
        Me.btn_Done = New System.Windows.Forms.Button()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl_Supplier
        '
        Me.lbl_Supplier.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lbl_Supplier.Location = New System.Drawing.Point(10, 14)
        Me.lbl_Supplier.Size = New System.Drawing.Size(110, 23)
        Me.lbl_Supplier.Text = "Supplier"
        Me.lbl_Supplier.Name = "lbl_Supplier"
        '
        'cmbSuppliersNames
        '
        Me.cmbSuppliersNames.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.cmbSuppliersNames.Location = New System.Drawing.Point(125, 12)
        Me.cmbSuppliersNames.Size = New System.Drawing.Size(220, 24)
        Me.cmbSuppliersNames.Name = "cmbSuppliersNames"
        '
        'lblVoucherType
        '
        Me.lblVoucherType.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblVoucherType.Location = New System.Drawing.Point(10, 48)
        Me.lblVoucherType.Size = New System.Drawing.Size(110, 23)
        Me.lblVoucherType.Text = "Voucher"
        Me.lblVoucherType.Name = "lblVoucherType"
        '
        'cmbVoucherType
        '
        Me.cmbVoucherType.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.cmbVoucherType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVoucherType.Location = New System.Drawing.Point(125, 46)
        Me.cmbVoucherType.Size = New System.Drawing.Size(220, 24)
        Me.cmbVoucherType.Name = "cmbVoucherType"
        '
        'lbl_PaymentType
        '
        Me.lbl_PaymentType.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lbl_PaymentType.Location = New System.Drawing.Point(10, 82)
        Me.lbl_PaymentType.Size = New System.Drawing.Size(110, 23)
        Me.lbl_PaymentType.Text = "Payment"
        Me.lbl_PaymentType.Name = "lbl_PaymentType"
        '
        'cmbPayType
        '
        Me.cmbPayType.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.cmbPayType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPayType.Location = New System.Drawing.Point(125, 80)
        Me.cmbPayType.Size = New System.Drawing.Size(220, 24)
        Me.cmbPayType.Name = "cmbPayType"
        '
        'lbl_Store
        '
        Me.lbl_Store.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lbl_Store.Location = New System.Drawing.Point(10, 116)
        Me.lbl_Store.Size = New System.Drawing.Size(110, 23)
        Me.lbl_Store.Text = "Store"
        Me.lbl_Store.Name = "lbl_Store"
        '
        'cmbStore
        '
        Me.cmbStore.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.cmbStore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStore.Location = New System.Drawing.Point(125, 114)
        Me.cmbStore.Size = New System.Drawing.Size(220, 24)
        Me.cmbStore.Name = "cmbStore"
        '
        'lbl_ToStore
        '
        Me.lbl_ToStore.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lbl_ToStore.Location = New System.Drawing.Point(10, 150)
        Me.lbl_ToStore.Size = New System.Drawing.Size(110, 23)
        Me.lbl_ToStore.Text = "To store"
        Me.lbl_ToStore.Name = "lbl_ToStore"
        '
        'cmbToStore
        '
        Me.cmbToStore.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.cmbToStore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbToStore.Location = New System.Drawing.Point(125, 148)
        Me.cmbToStore.Size = New System.Drawing.Size(220, 24)
        Me.cmbToStore.Name = "cmbToStore"
        '
        'lbl_SuppInvNo
        '
        Me.lbl_SuppInvNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lbl_SuppInvNo.Location = New System.Drawing.Point(10, 184)
        Me.lbl_SuppInvNo.Size = New System.Drawing.Size(110, 23)
        Me.lbl_SuppInvNo.Text = "Supplier invoice"
        Me.lbl_SuppInvNo.Name = "lbl_SuppInvNo"
        '
        'txtSupplierInvoiceNumber
        '
        Me.txtSupplierInvoiceNumber.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtSupplierInvoiceNumber.Location = New System.Drawing.Point(125, 182)
        Me.txtSupplierInvoiceNumber.Size = New System.Drawing.Size(220, 24)
        Me.txtSupplierInvoiceNumber.Name = "txtSupplierInvoiceNumber"
        '
        'lbl_ChequeNo
        '
        Me.lbl_ChequeNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lbl_ChequeNo.Location = New System.Drawing.Point(10, 218)
        Me.lbl_ChequeNo.Size = New System.Drawing.Size(110, 23)
        Me.lbl_ChequeNo.Text = "Cheque No."
        Me.lbl_ChequeNo.Name = "lbl_ChequeNo"
        '
        'txtChequeNo
        '
        Me.txtChequeNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtChequeNo.Location = New System.Drawing.Point(125, 216)
        Me.txtChequeNo.Size = New System.Drawing.Size(220, 24)
        Me.txtChequeNo.Name = "txtChequeNo"
        '
        'lbl_Notes
        '
        Me.lbl_Notes.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lbl_Notes.Location = New System.Drawing.Point(10, 252)
        Me.lbl_Notes.Size = New System.Drawing.Size(110, 23)
        Me.lbl_Notes.Text = "Notes"
        Me.lbl_Notes.Name = "lbl_Notes"
        '
        'txtNote
        '
        Me.txtNote.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtNote.Location = New System.Drawing.Point(125, 250)
        Me.txtNote.Size = New System.Drawing.Size(220, 24)
        Me.txtNote.Name = "txtNote"
        '
        'btn_Done
        '
        Me.btn_Done.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btn_Done.Location = New System.Drawing.Point(125, 286)
        Me.btn_Done.Size = New System.Drawing.Size(100, 35)
        Me.btn_Done.Text = "Done"
        Me.btn_Done.UseVisualStyleBackColor = True
        Me.btn_Done.Name = "btn_Done"
        '
        'btn_Close
        '
        Me.btn_Close.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btn_Close.Location = New System.Drawing.Point(230, 286)
        Me.btn_Close.Size = New System.Drawing.Size(100, 35)
        Me.btn_Close.Text = "Close"
        Me.btn_Close.UseVisualStyleBackColor = True
        Me.btn_Close.Name = "btn_Close"
        '
        'frmPayment3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(345, 330)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Payment"
        Me.CancelButton = Me.btn_Close
        Me.AcceptButton = Me.btn_Done
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.btn_Done)
        Me.Controls.Add(Me.txtNote)
        Me.Controls.Add(Me.lbl_Notes)
        Me.Controls.Add(Me.txtChequeNo)
        Me.Controls.Add(Me.lbl_ChequeNo)
        Me.Controls.Add(Me.txtSupplierInvoiceNumber)
        Me.Controls.Add(Me.lbl_SuppInvNo)
        Me.Controls.Add(Me.cmbToStore)
        Me.Controls.Add(Me.lbl_ToStore)
        Me.Controls.Add(Me.cmbStore)
        Me.Controls.Add(Me.lbl_Store)
        Me.Controls.Add(Me.cmbPayType)
        Me.Controls.Add(Me.lbl_PaymentType)
        Me.Controls.Add(Me.cmbVoucherType)
        Me.Controls.Add(Me.lblVoucherType)
        Me.Controls.Add(Me.cmbSuppliersNames)
        Me.Controls.Add(Me.lbl_Supplier)
        Me.Name = "frmPayment3"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl_Supplier As System.Windows.Forms.Label
    Friend WithEvents cmbSuppliersNames As System.Windows.Forms.ComboBox
    Friend WithEvents lblVoucherType As System.Windows.Forms.Label
    Friend WithEvents cmbVoucherType As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_PaymentType As System.Windows.Forms.Label
    Friend WithEvents cmbPayType As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Store As System.Windows.Forms.Label
    Friend WithEvents cmbStore As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_ToStore As System.Windows.Forms.Label
    Friend WithEvents cmbToStore As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_SuppInvNo As System.Windows.Forms.Label
    Friend WithEvents txtSupplierInvoiceNumber As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ChequeNo As System.Windows.Forms.Label
    Friend WithEvents txtChequeNo As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Notes As System.Windows.Forms.Label
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents btn_Done As System.Windows.Forms.Button
    Friend WithEvents btn_Close As System.Windows.Forms.Button
End Class
