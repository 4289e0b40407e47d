<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_Rental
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Rental))
        Me.DG_Payment = New System.Windows.Forms.DataGridView()
        Me.Col_Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_No = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_PaymentValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_PaymentDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ContractValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Case = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Type = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DG_Custmer = New System.Windows.Forms.DataGridView()
        Me.Col_No1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_CustName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Phone = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Address = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbl_Change = New System.Windows.Forms.Label()
        Me.txt_sub = New System.Windows.Forms.TextBox()
        Me.lbl_Payed = New System.Windows.Forms.Label()
        Me.txt_paymment = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Btn_ReceiptVoucher = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Btn_Save = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lbl_CustPaymentType = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.lbl_ContractValue = New System.Windows.Forms.Label()
        Me.txt_TotalP = New System.Windows.Forms.TextBox()
        Me.DateTimePicker3 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.lbl_ToDate = New System.Windows.Forms.Label()
        Me.lbl_ContractDate = New System.Windows.Forms.Label()
        Me.lbl_Address = New System.Windows.Forms.Label()
        Me.lbl_Number = New System.Windows.Forms.Label()
        Me.lbl_Name = New System.Windows.Forms.Label()
        Me.lbl_Phone = New System.Windows.Forms.Label()
        Me.txt_phone = New System.Windows.Forms.TextBox()
        Me.txt_adress = New System.Windows.Forms.TextBox()
        Me.txt_No = New System.Windows.Forms.TextBox()
        Me.txt_name = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button_New = New System.Windows.Forms.Button()
        CType(Me.DG_Payment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DG_Custmer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DG_Payment
        '
        Me.DG_Payment.AllowUserToAddRows = False
        Me.DG_Payment.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG_Payment.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_Id, Me.Col_No, Me.Col_PaymentValue, Me.Col_PaymentDate, Me.Col_ContractValue, Me.Col_Case, Me.Col_Type})
        resources.ApplyResources(Me.DG_Payment, "DG_Payment")
        Me.DG_Payment.MultiSelect = False
        Me.DG_Payment.Name = "DG_Payment"
        Me.DG_Payment.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DG_Payment.ShowEditingIcon = False
        '
        'Col_Id
        '
        Me.Col_Id.DataPropertyName = "No"
        resources.ApplyResources(Me.Col_Id, "Col_Id")
        Me.Col_Id.Name = "Col_Id"
        '
        'Col_No
        '
        Me.Col_No.DataPropertyName = "ID"
        resources.ApplyResources(Me.Col_No, "Col_No")
        Me.Col_No.Name = "Col_No"
        '
        'Col_PaymentValue
        '
        Me.Col_PaymentValue.DataPropertyName = "P_value"
        resources.ApplyResources(Me.Col_PaymentValue, "Col_PaymentValue")
        Me.Col_PaymentValue.Name = "Col_PaymentValue"
        '
        'Col_PaymentDate
        '
        Me.Col_PaymentDate.DataPropertyName = "P_Date"
        resources.ApplyResources(Me.Col_PaymentDate, "Col_PaymentDate")
        Me.Col_PaymentDate.Name = "Col_PaymentDate"
        '
        'Col_ContractValue
        '
        Me.Col_ContractValue.DataPropertyName = "P_Total"
        resources.ApplyResources(Me.Col_ContractValue, "Col_ContractValue")
        Me.Col_ContractValue.Name = "Col_ContractValue"
        '
        'Col_Case
        '
        Me.Col_Case.DataPropertyName = "P_statuse"
        resources.ApplyResources(Me.Col_Case, "Col_Case")
        Me.Col_Case.Name = "Col_Case"
        '
        'Col_Type
        '
        Me.Col_Type.DataPropertyName = "P_type"
        resources.ApplyResources(Me.Col_Type, "Col_Type")
        Me.Col_Type.Name = "Col_Type"
        '
        'DG_Custmer
        '
        Me.DG_Custmer.AllowUserToAddRows = False
        Me.DG_Custmer.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG_Custmer.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_No1, Me.Col_CustName, Me.Col_Phone, Me.Col_Address})
        resources.ApplyResources(Me.DG_Custmer, "DG_Custmer")
        Me.DG_Custmer.Name = "DG_Custmer"
        Me.DG_Custmer.ReadOnly = True
        Me.DG_Custmer.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Col_No1
        '
        Me.Col_No1.DataPropertyName = "Cust_ID"
        resources.ApplyResources(Me.Col_No1, "Col_No1")
        Me.Col_No1.Name = "Col_No1"
        Me.Col_No1.ReadOnly = True
        '
        'Col_CustName
        '
        Me.Col_CustName.DataPropertyName = "Cust_Name"
        resources.ApplyResources(Me.Col_CustName, "Col_CustName")
        Me.Col_CustName.Name = "Col_CustName"
        Me.Col_CustName.ReadOnly = True
        '
        'Col_Phone
        '
        Me.Col_Phone.DataPropertyName = "Cust_Phone"
        resources.ApplyResources(Me.Col_Phone, "Col_Phone")
        Me.Col_Phone.Name = "Col_Phone"
        Me.Col_Phone.ReadOnly = True
        '
        'Col_Address
        '
        Me.Col_Address.DataPropertyName = "Cust_Address"
        resources.ApplyResources(Me.Col_Address, "Col_Address")
        Me.Col_Address.Name = "Col_Address"
        Me.Col_Address.ReadOnly = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lbl_Change)
        Me.Panel1.Controls.Add(Me.txt_sub)
        Me.Panel1.Controls.Add(Me.lbl_Payed)
        Me.Panel1.Controls.Add(Me.txt_paymment)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Btn_ReceiptVoucher)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.ComboBox2)
        Me.Panel1.Controls.Add(Me.Btn_Save)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.lbl_CustPaymentType)
        Me.Panel1.Controls.Add(Me.ComboBox1)
        Me.Panel1.Controls.Add(Me.lbl_ContractValue)
        Me.Panel1.Controls.Add(Me.txt_TotalP)
        Me.Panel1.Controls.Add(Me.DateTimePicker3)
        Me.Panel1.Controls.Add(Me.DateTimePicker1)
        Me.Panel1.Controls.Add(Me.lbl_ToDate)
        Me.Panel1.Controls.Add(Me.lbl_ContractDate)
        Me.Panel1.Controls.Add(Me.lbl_Address)
        Me.Panel1.Controls.Add(Me.lbl_Number)
        Me.Panel1.Controls.Add(Me.lbl_Name)
        Me.Panel1.Controls.Add(Me.lbl_Phone)
        Me.Panel1.Controls.Add(Me.txt_phone)
        Me.Panel1.Controls.Add(Me.txt_adress)
        Me.Panel1.Controls.Add(Me.txt_No)
        Me.Panel1.Controls.Add(Me.txt_name)
        Me.Panel1.Controls.Add(Me.DG_Payment)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'lbl_Change
        '
        resources.ApplyResources(Me.lbl_Change, "lbl_Change")
        Me.lbl_Change.Name = "lbl_Change"
        '
        'txt_sub
        '
        Me.txt_sub.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_sub, "txt_sub")
        Me.txt_sub.Name = "txt_sub"
        '
        'lbl_Payed
        '
        resources.ApplyResources(Me.lbl_Payed, "lbl_Payed")
        Me.lbl_Payed.Name = "lbl_Payed"
        '
        'txt_paymment
        '
        Me.txt_paymment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_paymment, "txt_paymment")
        Me.txt_paymment.Name = "txt_paymment"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'Btn_ReceiptVoucher
        '
        resources.ApplyResources(Me.Btn_ReceiptVoucher, "Btn_ReceiptVoucher")
        Me.Btn_ReceiptVoucher.Name = "Btn_ReceiptVoucher"
        Me.Btn_ReceiptVoucher.UseVisualStyleBackColor = True
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {resources.GetString("ComboBox2.Items"), resources.GetString("ComboBox2.Items1"), resources.GetString("ComboBox2.Items2"), resources.GetString("ComboBox2.Items3"), resources.GetString("ComboBox2.Items4"), resources.GetString("ComboBox2.Items5"), resources.GetString("ComboBox2.Items6"), resources.GetString("ComboBox2.Items7"), resources.GetString("ComboBox2.Items8"), resources.GetString("ComboBox2.Items9"), resources.GetString("ComboBox2.Items10"), resources.GetString("ComboBox2.Items11"), resources.GetString("ComboBox2.Items12"), resources.GetString("ComboBox2.Items13"), resources.GetString("ComboBox2.Items14"), resources.GetString("ComboBox2.Items15"), resources.GetString("ComboBox2.Items16"), resources.GetString("ComboBox2.Items17"), resources.GetString("ComboBox2.Items18"), resources.GetString("ComboBox2.Items19")})
        resources.ApplyResources(Me.ComboBox2, "ComboBox2")
        Me.ComboBox2.Name = "ComboBox2"
        '
        'Btn_Save
        '
        resources.ApplyResources(Me.Btn_Save, "Btn_Save")
        Me.Btn_Save.Name = "Btn_Save"
        Me.Btn_Save.UseVisualStyleBackColor = True
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'lbl_CustPaymentType
        '
        resources.ApplyResources(Me.lbl_CustPaymentType, "lbl_CustPaymentType")
        Me.lbl_CustPaymentType.Name = "lbl_CustPaymentType"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {resources.GetString("ComboBox1.Items"), resources.GetString("ComboBox1.Items1")})
        resources.ApplyResources(Me.ComboBox1, "ComboBox1")
        Me.ComboBox1.Name = "ComboBox1"
        '
        'lbl_ContractValue
        '
        resources.ApplyResources(Me.lbl_ContractValue, "lbl_ContractValue")
        Me.lbl_ContractValue.Name = "lbl_ContractValue"
        '
        'txt_TotalP
        '
        Me.txt_TotalP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_TotalP, "txt_TotalP")
        Me.txt_TotalP.Name = "txt_TotalP"
        '
        'DateTimePicker3
        '
        Me.DateTimePicker3.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.DateTimePicker3, "DateTimePicker3")
        Me.DateTimePicker3.Name = "DateTimePicker3"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.DateTimePicker1, "DateTimePicker1")
        Me.DateTimePicker1.Name = "DateTimePicker1"
        '
        'lbl_ToDate
        '
        resources.ApplyResources(Me.lbl_ToDate, "lbl_ToDate")
        Me.lbl_ToDate.Name = "lbl_ToDate"
        '
        'lbl_ContractDate
        '
        resources.ApplyResources(Me.lbl_ContractDate, "lbl_ContractDate")
        Me.lbl_ContractDate.Name = "lbl_ContractDate"
        '
        'lbl_Address
        '
        resources.ApplyResources(Me.lbl_Address, "lbl_Address")
        Me.lbl_Address.Name = "lbl_Address"
        '
        'lbl_Number
        '
        resources.ApplyResources(Me.lbl_Number, "lbl_Number")
        Me.lbl_Number.Name = "lbl_Number"
        '
        'lbl_Name
        '
        resources.ApplyResources(Me.lbl_Name, "lbl_Name")
        Me.lbl_Name.Name = "lbl_Name"
        '
        'lbl_Phone
        '
        resources.ApplyResources(Me.lbl_Phone, "lbl_Phone")
        Me.lbl_Phone.Name = "lbl_Phone"
        '
        'txt_phone
        '
        Me.txt_phone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_phone, "txt_phone")
        Me.txt_phone.Name = "txt_phone"
        '
        'txt_adress
        '
        Me.txt_adress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_adress, "txt_adress")
        Me.txt_adress.Name = "txt_adress"
        '
        'txt_No
        '
        Me.txt_No.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_No, "txt_No")
        Me.txt_No.Name = "txt_No"
        '
        'txt_name
        '
        Me.txt_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_name, "txt_name")
        Me.txt_name.Name = "txt_name"
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.Name = "TextBox1"
        '
        'Button_New
        '
        resources.ApplyResources(Me.Button_New, "Button_New")
        Me.Button_New.Name = "Button_New"
        Me.Button_New.UseVisualStyleBackColor = True
        '
        'frm_Rental
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Button_New)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.DG_Custmer)
        Me.Name = "frm_Rental"
        CType(Me.DG_Payment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DG_Custmer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents DG_Payment As DataGridView
    Friend WithEvents DG_Custmer As DataGridView
    Friend WithEvents Panel1 As Panel
    Friend WithEvents txt_TotalP As TextBox
    Friend WithEvents DateTimePicker3 As DateTimePicker
    Friend WithEvents DateTimePicker1 As DateTimePicker
    Friend WithEvents lbl_ToDate As Label
    Friend WithEvents lbl_ContractDate As Label
    Friend WithEvents lbl_Address As Label
    Friend WithEvents lbl_Number As Label
    Friend WithEvents lbl_Name As Label
    Friend WithEvents lbl_Phone As Label
    Friend WithEvents txt_phone As TextBox
    Friend WithEvents txt_adress As TextBox
    Friend WithEvents txt_No As TextBox
    Friend WithEvents txt_name As TextBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Button_New As Button
    Friend WithEvents Label10 As Label
    Friend WithEvents lbl_CustPaymentType As Label
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents lbl_ContractValue As Label
    Friend WithEvents Btn_Save As Button
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Btn_ReceiptVoucher As Button
    Friend WithEvents Label13 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents lbl_Change As Label
    Friend WithEvents txt_sub As TextBox
    Friend WithEvents lbl_Payed As Label
    Friend WithEvents txt_paymment As TextBox
    Friend WithEvents Col_No1 As DataGridViewTextBoxColumn
    Friend WithEvents Col_CustName As DataGridViewTextBoxColumn
    Friend WithEvents Col_Phone As DataGridViewTextBoxColumn
    Friend WithEvents Col_Address As DataGridViewTextBoxColumn
    Friend WithEvents Col_Id As DataGridViewTextBoxColumn
    Friend WithEvents Col_No As DataGridViewTextBoxColumn
    Friend WithEvents Col_PaymentValue As DataGridViewTextBoxColumn
    Friend WithEvents Col_PaymentDate As DataGridViewTextBoxColumn
    Friend WithEvents Col_ContractValue As DataGridViewTextBoxColumn
    Friend WithEvents Col_Case As DataGridViewTextBoxColumn
    Friend WithEvents Col_Type As DataGridViewTextBoxColumn
End Class
