<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_CreditCustomer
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_CreditCustomer))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DataGridCredit = New System.Windows.Forms.DataGridView()
        Me.Invoice_No = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_SellDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sell_Time = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_CustomerName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_PaymentValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Cashier = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Company_No = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Comp_AName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Comp_EName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Comp_Address = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridReceiptV = New System.Windows.Forms.DataGridView()
        Me.Col_ReceiptDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.User_Full_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_CustName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Deposite = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Col_Statment = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ReceiptVoucherVal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_PayType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CheckDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ChkStatus_Desc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FirstUser = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Receipt_Voucher_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.dtpTo = New System.Windows.Forms.DateTimePicker()
        Me.CombCustomer = New System.Windows.Forms.ComboBox()
        Me.lbl_CustName = New System.Windows.Forms.Label()
        Me.lbl_FromDate = New System.Windows.Forms.Label()
        Me.lbl_ToDate = New System.Windows.Forms.Label()
        Me.lbl_TotalCreditSales = New System.Windows.Forms.Label()
        Me.lblTotalCredit = New System.Windows.Forms.Label()
        Me.lblTotalDeposite = New System.Windows.Forms.Label()
        Me.lbl_TotalDeposite = New System.Windows.Forms.Label()
        Me.lbl_ToDate1 = New System.Windows.Forms.Label()
        Me.lbl_FromDate1 = New System.Windows.Forms.Label()
        Me.dtpDepositeTo = New System.Windows.Forms.DateTimePicker()
        Me.dtpDepositeFrom = New System.Windows.Forms.DateTimePicker()
        Me.GB_CreditCust = New System.Windows.Forms.GroupBox()
        Me.txt_SearchCusuomr = New System.Windows.Forms.TextBox()
        Me.GB_Deposite = New System.Windows.Forms.GroupBox()
        Me.lbl_CrediteAmount = New System.Windows.Forms.Label()
        Me.lblCAmmount = New System.Windows.Forms.Label()
        Me.btn_CreditReport = New System.Windows.Forms.Button()
        Me.btn_DepositReport = New System.Windows.Forms.Button()
        Me.btn_StatmentOfAccount = New System.Windows.Forms.Button()
        Me.CB_ShowAllCustomers = New System.Windows.Forms.CheckBox()
        Me.Btn_CreditReportA4 = New System.Windows.Forms.Button()
        Me.btn_RceiptV = New System.Windows.Forms.Button()
        Me.btn_AmaarThmm = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CB_ShowAllPaymentsType = New System.Windows.Forms.CheckBox()
        CType(Me.DataGridCredit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridReceiptV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GB_CreditCust.SuspendLayout()
        Me.GB_Deposite.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridCredit
        '
        resources.ApplyResources(Me.DataGridCredit, "DataGridCredit")
        Me.DataGridCredit.AllowUserToAddRows = False
        Me.DataGridCredit.AllowUserToDeleteRows = False
        Me.DataGridCredit.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridCredit.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DataGridCredit.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridCredit.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Invoice_No, Me.Col_SellDate, Me.Sell_Time, Me.Col_CustomerName, Me.Col_PaymentValue, Me.Col_Cashier, Me.Company_No, Me.Comp_AName, Me.Comp_EName, Me.Comp_Address})
        Me.DataGridCredit.Name = "DataGridCredit"
        Me.DataGridCredit.ReadOnly = True
        Me.DataGridCredit.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Invoice_No
        '
        Me.Invoice_No.DataPropertyName = "Invoice_No"
        resources.ApplyResources(Me.Invoice_No, "Invoice_No")
        Me.Invoice_No.Name = "Invoice_No"
        Me.Invoice_No.ReadOnly = True
        '
        'Col_SellDate
        '
        Me.Col_SellDate.DataPropertyName = "Date"
        resources.ApplyResources(Me.Col_SellDate, "Col_SellDate")
        Me.Col_SellDate.Name = "Col_SellDate"
        Me.Col_SellDate.ReadOnly = True
        '
        'Sell_Time
        '
        Me.Sell_Time.DataPropertyName = "Time"
        resources.ApplyResources(Me.Sell_Time, "Sell_Time")
        Me.Sell_Time.Name = "Sell_Time"
        Me.Sell_Time.ReadOnly = True
        '
        'Col_CustomerName
        '
        Me.Col_CustomerName.DataPropertyName = "Cust_Name"
        resources.ApplyResources(Me.Col_CustomerName, "Col_CustomerName")
        Me.Col_CustomerName.Name = "Col_CustomerName"
        Me.Col_CustomerName.ReadOnly = True
        '
        'Col_PaymentValue
        '
        Me.Col_PaymentValue.DataPropertyName = "Payment_Value"
        DataGridViewCellStyle1.Format = "N2"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.Col_PaymentValue.DefaultCellStyle = DataGridViewCellStyle1
        resources.ApplyResources(Me.Col_PaymentValue, "Col_PaymentValue")
        Me.Col_PaymentValue.Name = "Col_PaymentValue"
        Me.Col_PaymentValue.ReadOnly = True
        '
        'Col_Cashier
        '
        Me.Col_Cashier.DataPropertyName = "Cashier"
        resources.ApplyResources(Me.Col_Cashier, "Col_Cashier")
        Me.Col_Cashier.Name = "Col_Cashier"
        Me.Col_Cashier.ReadOnly = True
        '
        'Company_No
        '
        Me.Company_No.DataPropertyName = "Company_No"
        resources.ApplyResources(Me.Company_No, "Company_No")
        Me.Company_No.Name = "Company_No"
        Me.Company_No.ReadOnly = True
        '
        'Comp_AName
        '
        Me.Comp_AName.DataPropertyName = "Comp_AName"
        resources.ApplyResources(Me.Comp_AName, "Comp_AName")
        Me.Comp_AName.Name = "Comp_AName"
        Me.Comp_AName.ReadOnly = True
        '
        'Comp_EName
        '
        Me.Comp_EName.DataPropertyName = "Comp_EName"
        resources.ApplyResources(Me.Comp_EName, "Comp_EName")
        Me.Comp_EName.Name = "Comp_EName"
        Me.Comp_EName.ReadOnly = True
        '
        'Comp_Address
        '
        Me.Comp_Address.DataPropertyName = "Comp_Address"
        resources.ApplyResources(Me.Comp_Address, "Comp_Address")
        Me.Comp_Address.Name = "Comp_Address"
        Me.Comp_Address.ReadOnly = True
        '
        'DataGridReceiptV
        '
        resources.ApplyResources(Me.DataGridReceiptV, "DataGridReceiptV")
        Me.DataGridReceiptV.AllowUserToAddRows = False
        Me.DataGridReceiptV.AllowUserToDeleteRows = False
        Me.DataGridReceiptV.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridReceiptV.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DataGridReceiptV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridReceiptV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_ReceiptDate, Me.User_Full_Name, Me.Col_CustName, Me.Deposite, Me.Col_Statment, Me.Col_ReceiptVoucherVal, Me.Col_PayType, Me.CheckDate, Me.ChkStatus_Desc, Me.FirstUser, Me.Receipt_Voucher_ID})
        Me.DataGridReceiptV.Name = "DataGridReceiptV"
        Me.DataGridReceiptV.ReadOnly = True
        Me.DataGridReceiptV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Col_ReceiptDate
        '
        Me.Col_ReceiptDate.DataPropertyName = "ReceiptDate"
        resources.ApplyResources(Me.Col_ReceiptDate, "Col_ReceiptDate")
        Me.Col_ReceiptDate.Name = "Col_ReceiptDate"
        Me.Col_ReceiptDate.ReadOnly = True
        '
        'User_Full_Name
        '
        Me.User_Full_Name.DataPropertyName = "User_Full_Name"
        resources.ApplyResources(Me.User_Full_Name, "User_Full_Name")
        Me.User_Full_Name.Name = "User_Full_Name"
        Me.User_Full_Name.ReadOnly = True
        '
        'Col_CustName
        '
        Me.Col_CustName.DataPropertyName = "Cust_Name"
        resources.ApplyResources(Me.Col_CustName, "Col_CustName")
        Me.Col_CustName.Name = "Col_CustName"
        Me.Col_CustName.ReadOnly = True
        '
        'Deposite
        '
        Me.Deposite.DataPropertyName = "Deposite"
        resources.ApplyResources(Me.Deposite, "Deposite")
        Me.Deposite.Name = "Deposite"
        Me.Deposite.ReadOnly = True
        Me.Deposite.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Deposite.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Col_Statment
        '
        Me.Col_Statment.DataPropertyName = "Statment"
        resources.ApplyResources(Me.Col_Statment, "Col_Statment")
        Me.Col_Statment.Name = "Col_Statment"
        Me.Col_Statment.ReadOnly = True
        '
        'Col_ReceiptVoucherVal
        '
        Me.Col_ReceiptVoucherVal.DataPropertyName = "Receipt_Voucher_Val"
        resources.ApplyResources(Me.Col_ReceiptVoucherVal, "Col_ReceiptVoucherVal")
        Me.Col_ReceiptVoucherVal.Name = "Col_ReceiptVoucherVal"
        Me.Col_ReceiptVoucherVal.ReadOnly = True
        '
        'Col_PayType
        '
        Me.Col_PayType.DataPropertyName = "EDesc"
        resources.ApplyResources(Me.Col_PayType, "Col_PayType")
        Me.Col_PayType.Name = "Col_PayType"
        Me.Col_PayType.ReadOnly = True
        '
        'CheckDate
        '
        Me.CheckDate.DataPropertyName = "CheckDate"
        resources.ApplyResources(Me.CheckDate, "CheckDate")
        Me.CheckDate.Name = "CheckDate"
        Me.CheckDate.ReadOnly = True
        '
        'ChkStatus_Desc
        '
        Me.ChkStatus_Desc.DataPropertyName = "ChkStatus_Desc"
        resources.ApplyResources(Me.ChkStatus_Desc, "ChkStatus_Desc")
        Me.ChkStatus_Desc.Name = "ChkStatus_Desc"
        Me.ChkStatus_Desc.ReadOnly = True
        '
        'FirstUser
        '
        Me.FirstUser.DataPropertyName = "FirstUser"
        resources.ApplyResources(Me.FirstUser, "FirstUser")
        Me.FirstUser.Name = "FirstUser"
        Me.FirstUser.ReadOnly = True
        Me.FirstUser.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FirstUser.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Receipt_Voucher_ID
        '
        Me.Receipt_Voucher_ID.DataPropertyName = "Receipt_Voucher_ID"
        resources.ApplyResources(Me.Receipt_Voucher_ID, "Receipt_Voucher_ID")
        Me.Receipt_Voucher_ID.Name = "Receipt_Voucher_ID"
        Me.Receipt_Voucher_ID.ReadOnly = True
        '
        'dtpFrom
        '
        resources.ApplyResources(Me.dtpFrom, "dtpFrom")
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFrom.Name = "dtpFrom"
        '
        'dtpTo
        '
        resources.ApplyResources(Me.dtpTo, "dtpTo")
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpTo.Name = "dtpTo"
        '
        'CombCustomer
        '
        resources.ApplyResources(Me.CombCustomer, "CombCustomer")
        Me.CombCustomer.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CombCustomer.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CombCustomer.FormattingEnabled = True
        Me.CombCustomer.Name = "CombCustomer"
        '
        'lbl_CustName
        '
        resources.ApplyResources(Me.lbl_CustName, "lbl_CustName")
        Me.lbl_CustName.Name = "lbl_CustName"
        '
        'lbl_FromDate
        '
        resources.ApplyResources(Me.lbl_FromDate, "lbl_FromDate")
        Me.lbl_FromDate.Name = "lbl_FromDate"
        '
        'lbl_ToDate
        '
        resources.ApplyResources(Me.lbl_ToDate, "lbl_ToDate")
        Me.lbl_ToDate.Name = "lbl_ToDate"
        '
        'lbl_TotalCreditSales
        '
        resources.ApplyResources(Me.lbl_TotalCreditSales, "lbl_TotalCreditSales")
        Me.lbl_TotalCreditSales.Name = "lbl_TotalCreditSales"
        '
        'lblTotalCredit
        '
        resources.ApplyResources(Me.lblTotalCredit, "lblTotalCredit")
        Me.lblTotalCredit.Name = "lblTotalCredit"
        '
        'lblTotalDeposite
        '
        resources.ApplyResources(Me.lblTotalDeposite, "lblTotalDeposite")
        Me.lblTotalDeposite.Name = "lblTotalDeposite"
        '
        'lbl_TotalDeposite
        '
        resources.ApplyResources(Me.lbl_TotalDeposite, "lbl_TotalDeposite")
        Me.lbl_TotalDeposite.Name = "lbl_TotalDeposite"
        '
        'lbl_ToDate1
        '
        resources.ApplyResources(Me.lbl_ToDate1, "lbl_ToDate1")
        Me.lbl_ToDate1.Name = "lbl_ToDate1"
        '
        'lbl_FromDate1
        '
        resources.ApplyResources(Me.lbl_FromDate1, "lbl_FromDate1")
        Me.lbl_FromDate1.Name = "lbl_FromDate1"
        '
        'dtpDepositeTo
        '
        resources.ApplyResources(Me.dtpDepositeTo, "dtpDepositeTo")
        Me.dtpDepositeTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDepositeTo.Name = "dtpDepositeTo"
        '
        'dtpDepositeFrom
        '
        resources.ApplyResources(Me.dtpDepositeFrom, "dtpDepositeFrom")
        Me.dtpDepositeFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDepositeFrom.Name = "dtpDepositeFrom"
        '
        'GB_CreditCust
        '
        resources.ApplyResources(Me.GB_CreditCust, "GB_CreditCust")
        Me.GB_CreditCust.Controls.Add(Me.txt_SearchCusuomr)
        Me.GB_CreditCust.Controls.Add(Me.lbl_ToDate)
        Me.GB_CreditCust.Controls.Add(Me.CombCustomer)
        Me.GB_CreditCust.Controls.Add(Me.dtpTo)
        Me.GB_CreditCust.Controls.Add(Me.lbl_FromDate)
        Me.GB_CreditCust.Controls.Add(Me.dtpFrom)
        Me.GB_CreditCust.Controls.Add(Me.lbl_CustName)
        Me.GB_CreditCust.Name = "GB_CreditCust"
        Me.GB_CreditCust.TabStop = False
        '
        'txt_SearchCusuomr
        '
        resources.ApplyResources(Me.txt_SearchCusuomr, "txt_SearchCusuomr")
        Me.txt_SearchCusuomr.Name = "txt_SearchCusuomr"
        '
        'GB_Deposite
        '
        resources.ApplyResources(Me.GB_Deposite, "GB_Deposite")
        Me.GB_Deposite.Controls.Add(Me.lbl_ToDate1)
        Me.GB_Deposite.Controls.Add(Me.dtpDepositeTo)
        Me.GB_Deposite.Controls.Add(Me.dtpDepositeFrom)
        Me.GB_Deposite.Controls.Add(Me.lbl_FromDate1)
        Me.GB_Deposite.Name = "GB_Deposite"
        Me.GB_Deposite.TabStop = False
        '
        'lbl_CrediteAmount
        '
        resources.ApplyResources(Me.lbl_CrediteAmount, "lbl_CrediteAmount")
        Me.lbl_CrediteAmount.Name = "lbl_CrediteAmount"
        '
        'lblCAmmount
        '
        resources.ApplyResources(Me.lblCAmmount, "lblCAmmount")
        Me.lblCAmmount.Name = "lblCAmmount"
        '
        'btn_CreditReport
        '
        resources.ApplyResources(Me.btn_CreditReport, "btn_CreditReport")
        Me.btn_CreditReport.Name = "btn_CreditReport"
        Me.btn_CreditReport.UseVisualStyleBackColor = True
        '
        'btn_DepositReport
        '
        resources.ApplyResources(Me.btn_DepositReport, "btn_DepositReport")
        Me.btn_DepositReport.Name = "btn_DepositReport"
        Me.btn_DepositReport.UseVisualStyleBackColor = True
        '
        'btn_StatmentOfAccount
        '
        resources.ApplyResources(Me.btn_StatmentOfAccount, "btn_StatmentOfAccount")
        Me.btn_StatmentOfAccount.Name = "btn_StatmentOfAccount"
        Me.btn_StatmentOfAccount.UseVisualStyleBackColor = True
        '
        'CB_ShowAllCustomers
        '
        resources.ApplyResources(Me.CB_ShowAllCustomers, "CB_ShowAllCustomers")
        Me.CB_ShowAllCustomers.Name = "CB_ShowAllCustomers"
        Me.CB_ShowAllCustomers.UseVisualStyleBackColor = True
        '
        'Btn_CreditReportA4
        '
        resources.ApplyResources(Me.Btn_CreditReportA4, "Btn_CreditReportA4")
        Me.Btn_CreditReportA4.Name = "Btn_CreditReportA4"
        Me.Btn_CreditReportA4.UseVisualStyleBackColor = True
        '
        'btn_RceiptV
        '
        resources.ApplyResources(Me.btn_RceiptV, "btn_RceiptV")
        Me.btn_RceiptV.Name = "btn_RceiptV"
        Me.btn_RceiptV.UseVisualStyleBackColor = True
        '
        'btn_AmaarThmm
        '
        resources.ApplyResources(Me.btn_AmaarThmm, "btn_AmaarThmm")
        Me.btn_AmaarThmm.Name = "btn_AmaarThmm"
        Me.btn_AmaarThmm.UseVisualStyleBackColor = True
        '
        'ContextMenuStrip1
        '
        resources.ApplyResources(Me.ContextMenuStrip1, "ContextMenuStrip1")
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        '
        'CB_ShowAllPaymentsType
        '
        resources.ApplyResources(Me.CB_ShowAllPaymentsType, "CB_ShowAllPaymentsType")
        Me.CB_ShowAllPaymentsType.Name = "CB_ShowAllPaymentsType"
        Me.CB_ShowAllPaymentsType.UseVisualStyleBackColor = True
        '
        'frm_CreditCustomer
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Controls.Add(Me.CB_ShowAllPaymentsType)
        Me.Controls.Add(Me.btn_AmaarThmm)
        Me.Controls.Add(Me.btn_RceiptV)
        Me.Controls.Add(Me.CB_ShowAllCustomers)
        Me.Controls.Add(Me.btn_StatmentOfAccount)
        Me.Controls.Add(Me.btn_DepositReport)
        Me.Controls.Add(Me.Btn_CreditReportA4)
        Me.Controls.Add(Me.btn_CreditReport)
        Me.Controls.Add(Me.lblCAmmount)
        Me.Controls.Add(Me.GB_Deposite)
        Me.Controls.Add(Me.lbl_CrediteAmount)
        Me.Controls.Add(Me.GB_CreditCust)
        Me.Controls.Add(Me.lblTotalDeposite)
        Me.Controls.Add(Me.lbl_TotalDeposite)
        Me.Controls.Add(Me.lblTotalCredit)
        Me.Controls.Add(Me.lbl_TotalCreditSales)
        Me.Controls.Add(Me.DataGridReceiptV)
        Me.Controls.Add(Me.DataGridCredit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frm_CreditCustomer"
        CType(Me.DataGridCredit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridReceiptV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GB_CreditCust.ResumeLayout(False)
        Me.GB_CreditCust.PerformLayout()
        Me.GB_Deposite.ResumeLayout(False)
        Me.GB_Deposite.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents DataGridCredit As DataGridView
    Friend WithEvents DataGridReceiptV As DataGridView
    Friend WithEvents dtpFrom As DateTimePicker
    Friend WithEvents dtpTo As DateTimePicker
    Friend WithEvents CombCustomer As ComboBox
    Friend WithEvents lbl_CustName As Label
    Friend WithEvents lbl_FromDate As Label
    Friend WithEvents lbl_ToDate As Label
    Friend WithEvents lbl_TotalCreditSales As Label
    Friend WithEvents lblTotalCredit As Label
    Friend WithEvents lblTotalDeposite As Label
    Friend WithEvents lbl_TotalDeposite As Label
    Friend WithEvents lbl_ToDate1 As Label
    Friend WithEvents lbl_FromDate1 As Label
    Friend WithEvents dtpDepositeTo As DateTimePicker
    Friend WithEvents dtpDepositeFrom As DateTimePicker
    Friend WithEvents GB_CreditCust As GroupBox
    Friend WithEvents GB_Deposite As GroupBox
    Friend WithEvents lbl_CrediteAmount As Label
    Friend WithEvents lblCAmmount As Label
    Friend WithEvents btn_CreditReport As Button
    Friend WithEvents btn_DepositReport As Button
    Friend WithEvents btn_StatmentOfAccount As Button
    Friend WithEvents CB_ShowAllCustomers As CheckBox
    Friend WithEvents Button1 As Button

    Friend WithEvents Btn_CreditReportA4 As Button
    Friend WithEvents Col_ReceiptDate As DataGridViewTextBoxColumn
    Friend WithEvents User_Full_Name As DataGridViewTextBoxColumn
    Friend WithEvents Col_CustName As DataGridViewTextBoxColumn
    Friend WithEvents Deposite As DataGridViewCheckBoxColumn
    Friend WithEvents Col_Statment As DataGridViewTextBoxColumn
    Friend WithEvents Col_ReceiptVoucherVal As DataGridViewTextBoxColumn
    Friend WithEvents Col_PayType As DataGridViewTextBoxColumn
    Friend WithEvents CheckDate As DataGridViewTextBoxColumn
    Friend WithEvents ChkStatus_Desc As DataGridViewTextBoxColumn
    Friend WithEvents FirstUser As DataGridViewCheckBoxColumn
    Friend WithEvents Receipt_Voucher_ID As DataGridViewTextBoxColumn
    Friend WithEvents btn_RceiptV As Button
    Friend WithEvents btn_AmaarThmm As Button
    Friend WithEvents txt_SearchCusuomr As TextBox
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents Invoice_No As DataGridViewTextBoxColumn
    Friend WithEvents Col_SellDate As DataGridViewTextBoxColumn
    Friend WithEvents Sell_Time As DataGridViewTextBoxColumn
    Friend WithEvents Col_CustomerName As DataGridViewTextBoxColumn
    Friend WithEvents Col_PaymentValue As DataGridViewTextBoxColumn
    Friend WithEvents Col_Cashier As DataGridViewTextBoxColumn
    Friend WithEvents Company_No As DataGridViewTextBoxColumn
    Friend WithEvents Comp_AName As DataGridViewTextBoxColumn
    Friend WithEvents Comp_EName As DataGridViewTextBoxColumn
    Friend WithEvents Comp_Address As DataGridViewTextBoxColumn
    Friend WithEvents CB_ShowAllPaymentsType As CheckBox
End Class
