<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_CreditSuplier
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_CreditSuplier))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GV_SupInfo = New System.Windows.Forms.DataGridView()
        Me.Col_No = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_VoucherType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Time = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_SuppName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_PaymentValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_InvNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Cash = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_StatusID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GV_ReceiptV = New System.Windows.Forms.DataGridView()
        Me.Col_PayDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_PayTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_PayValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_SupName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Deposite = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Col_CashierName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_PayType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_CheqDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_CheckStatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_FirstUser = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Col_PayVouchID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Statment = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.dtpTo = New System.Windows.Forms.DateTimePicker()
        Me.cmbSupplierName = New System.Windows.Forms.ComboBox()
        Me.lbl_SupName = New System.Windows.Forms.Label()
        Me.From = New System.Windows.Forms.Label()
        Me.lbl_Tto = New System.Windows.Forms.Label()
        Me.lbl_TotalCredit = New System.Windows.Forms.Label()
        Me.lblTotalCredit = New System.Windows.Forms.Label()
        Me.lblTotalDeposite = New System.Windows.Forms.Label()
        Me.lbl_To = New System.Windows.Forms.Label()
        Me.lbl_From = New System.Windows.Forms.Label()
        Me.dtpDepositeTo = New System.Windows.Forms.DateTimePicker()
        Me.dtpDepositeFrom = New System.Windows.Forms.DateTimePicker()
        Me.GB_CreditSup = New System.Windows.Forms.GroupBox()
        Me.txt_Supplier = New System.Windows.Forms.TextBox()
        Me.GB_Deposite = New System.Windows.Forms.GroupBox()
        Me.lbl_CreditAmount = New System.Windows.Forms.Label()
        Me.lblCAmmount = New System.Windows.Forms.Label()
        Me.Btn_CreditReport = New System.Windows.Forms.Button()
        Me.Btn_DepositReport = New System.Windows.Forms.Button()
        Me.CB_ShowExtSupp = New System.Windows.Forms.CheckBox()
        Me.btn_StatmentOfAccount = New System.Windows.Forms.Button()
        Me.lbl_TotalDeposite = New System.Windows.Forms.Label()
        Me.lbl_AllCreditAmount = New System.Windows.Forms.Label()
        Me.lblAllCreditAmount = New System.Windows.Forms.Label()
        Me.lblAllTotalDeposite = New System.Windows.Forms.Label()
        Me.lbl_AllTotalDeposite = New System.Windows.Forms.Label()
        Me.lblAllCAmmount = New System.Windows.Forms.Label()
        Me.lbl_AllTotalCredit = New System.Windows.Forms.Label()
        Me.btn_KeyBoard1 = New System.Windows.Forms.Button()
        CType(Me.GV_SupInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GV_ReceiptV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GB_CreditSup.SuspendLayout()
        Me.GB_Deposite.SuspendLayout()
        Me.SuspendLayout()
        '
        'GV_SupInfo
        '
        resources.ApplyResources(Me.GV_SupInfo, "GV_SupInfo")
        Me.GV_SupInfo.AllowUserToAddRows = False
        Me.GV_SupInfo.AllowUserToDeleteRows = False
        Me.GV_SupInfo.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.GV_SupInfo.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.GV_SupInfo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GV_SupInfo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_No, Me.Col_VoucherType, Me.Col_Date, Me.Col_Time, Me.Col_SuppName, Me.Col_PaymentValue, Me.Col_InvNo, Me.Col_Cash, Me.Col_StatusID})
        Me.GV_SupInfo.Name = "GV_SupInfo"
        Me.GV_SupInfo.ReadOnly = True
        Me.GV_SupInfo.RowHeadersVisible = False
        Me.GV_SupInfo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Col_No
        '
        Me.Col_No.DataPropertyName = "Purchase_No"
        resources.ApplyResources(Me.Col_No, "Col_No")
        Me.Col_No.Name = "Col_No"
        Me.Col_No.ReadOnly = True
        Me.Col_No.ToolTipText = My.Resources.ArResources.CreditSup
        '
        'Col_VoucherType
        '
        Me.Col_VoucherType.DataPropertyName = "PurchaseType"
        resources.ApplyResources(Me.Col_VoucherType, "Col_VoucherType")
        Me.Col_VoucherType.Name = "Col_VoucherType"
        Me.Col_VoucherType.ReadOnly = True
        '
        'Col_Date
        '
        Me.Col_Date.DataPropertyName = "Date"
        resources.ApplyResources(Me.Col_Date, "Col_Date")
        Me.Col_Date.Name = "Col_Date"
        Me.Col_Date.ReadOnly = True
        Me.Col_Date.ToolTipText = My.Resources.ArResources.CreditSup
        '
        'Col_Time
        '
        Me.Col_Time.DataPropertyName = "Time"
        resources.ApplyResources(Me.Col_Time, "Col_Time")
        Me.Col_Time.Name = "Col_Time"
        Me.Col_Time.ReadOnly = True
        Me.Col_Time.ToolTipText = My.Resources.ArResources.CreditSup
        '
        'Col_SuppName
        '
        Me.Col_SuppName.DataPropertyName = "Sup_Name"
        resources.ApplyResources(Me.Col_SuppName, "Col_SuppName")
        Me.Col_SuppName.Name = "Col_SuppName"
        Me.Col_SuppName.ReadOnly = True
        Me.Col_SuppName.ToolTipText = My.Resources.ArResources.CreditSup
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
        Me.Col_PaymentValue.ToolTipText = My.Resources.ArResources.CreditSup
        '
        'Col_InvNo
        '
        Me.Col_InvNo.DataPropertyName = "SupplierInvoiceNumber"
        resources.ApplyResources(Me.Col_InvNo, "Col_InvNo")
        Me.Col_InvNo.Name = "Col_InvNo"
        Me.Col_InvNo.ReadOnly = True
        Me.Col_InvNo.ToolTipText = My.Resources.ArResources.CreditSup
        '
        'Col_Cash
        '
        Me.Col_Cash.DataPropertyName = "Cashier"
        resources.ApplyResources(Me.Col_Cash, "Col_Cash")
        Me.Col_Cash.Name = "Col_Cash"
        Me.Col_Cash.ReadOnly = True
        Me.Col_Cash.ToolTipText = My.Resources.ArResources.CreditSup
        '
        'Col_StatusID
        '
        Me.Col_StatusID.DataPropertyName = "StatusID"
        resources.ApplyResources(Me.Col_StatusID, "Col_StatusID")
        Me.Col_StatusID.Name = "Col_StatusID"
        Me.Col_StatusID.ReadOnly = True
        '
        'GV_ReceiptV
        '
        resources.ApplyResources(Me.GV_ReceiptV, "GV_ReceiptV")
        Me.GV_ReceiptV.AllowUserToAddRows = False
        Me.GV_ReceiptV.AllowUserToDeleteRows = False
        Me.GV_ReceiptV.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.GV_ReceiptV.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.GV_ReceiptV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GV_ReceiptV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_PayDate, Me.Col_PayTime, Me.Col_PayValue, Me.Col_SupName, Me.Col_Deposite, Me.Col_CashierName, Me.Col_PayType, Me.Col_CheqDate, Me.Col_CheckStatus, Me.Col_FirstUser, Me.Col_PayVouchID, Me.Col_Statment})
        Me.GV_ReceiptV.Name = "GV_ReceiptV"
        Me.GV_ReceiptV.ReadOnly = True
        Me.GV_ReceiptV.RowHeadersVisible = False
        Me.GV_ReceiptV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Col_PayDate
        '
        Me.Col_PayDate.DataPropertyName = "PaymentDate"
        resources.ApplyResources(Me.Col_PayDate, "Col_PayDate")
        Me.Col_PayDate.Name = "Col_PayDate"
        Me.Col_PayDate.ReadOnly = True
        Me.Col_PayDate.ToolTipText = My.Resources.ArResources.CreditSup
        '
        'Col_PayTime
        '
        Me.Col_PayTime.DataPropertyName = "Pymnt_Time"
        DataGridViewCellStyle2.Format = "t"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.Col_PayTime.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.Col_PayTime, "Col_PayTime")
        Me.Col_PayTime.Name = "Col_PayTime"
        Me.Col_PayTime.ReadOnly = True
        Me.Col_PayTime.ToolTipText = My.Resources.ArResources.CreditSup
        '
        'Col_PayValue
        '
        Me.Col_PayValue.DataPropertyName = "Pymnt_Vouch_Val"
        resources.ApplyResources(Me.Col_PayValue, "Col_PayValue")
        Me.Col_PayValue.Name = "Col_PayValue"
        Me.Col_PayValue.ReadOnly = True
        Me.Col_PayValue.ToolTipText = My.Resources.ArResources.CreditSup
        '
        'Col_SupName
        '
        Me.Col_SupName.DataPropertyName = "Sup_Name"
        resources.ApplyResources(Me.Col_SupName, "Col_SupName")
        Me.Col_SupName.Name = "Col_SupName"
        Me.Col_SupName.ReadOnly = True
        Me.Col_SupName.ToolTipText = My.Resources.ArResources.CreditSup
        '
        'Col_Deposite
        '
        Me.Col_Deposite.DataPropertyName = "Deposite"
        resources.ApplyResources(Me.Col_Deposite, "Col_Deposite")
        Me.Col_Deposite.Name = "Col_Deposite"
        Me.Col_Deposite.ReadOnly = True
        Me.Col_Deposite.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Col_Deposite.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Col_Deposite.ToolTipText = My.Resources.ArResources.CreditSup
        '
        'Col_CashierName
        '
        Me.Col_CashierName.DataPropertyName = "User_Full_Name"
        resources.ApplyResources(Me.Col_CashierName, "Col_CashierName")
        Me.Col_CashierName.Name = "Col_CashierName"
        Me.Col_CashierName.ReadOnly = True
        Me.Col_CashierName.ToolTipText = My.Resources.ArResources.CreditSup
        '
        'Col_PayType
        '
        Me.Col_PayType.DataPropertyName = "EDesc"
        resources.ApplyResources(Me.Col_PayType, "Col_PayType")
        Me.Col_PayType.Name = "Col_PayType"
        Me.Col_PayType.ReadOnly = True
        Me.Col_PayType.ToolTipText = My.Resources.ArResources.CreditSup
        '
        'Col_CheqDate
        '
        Me.Col_CheqDate.DataPropertyName = "CheckDate"
        resources.ApplyResources(Me.Col_CheqDate, "Col_CheqDate")
        Me.Col_CheqDate.Name = "Col_CheqDate"
        Me.Col_CheqDate.ReadOnly = True
        Me.Col_CheqDate.ToolTipText = My.Resources.ArResources.CreditSup
        '
        'Col_CheckStatus
        '
        Me.Col_CheckStatus.DataPropertyName = "ChkStatus_Desc"
        resources.ApplyResources(Me.Col_CheckStatus, "Col_CheckStatus")
        Me.Col_CheckStatus.Name = "Col_CheckStatus"
        Me.Col_CheckStatus.ReadOnly = True
        Me.Col_CheckStatus.ToolTipText = My.Resources.ArResources.CreditSup
        '
        'Col_FirstUser
        '
        Me.Col_FirstUser.DataPropertyName = "FirstUser"
        resources.ApplyResources(Me.Col_FirstUser, "Col_FirstUser")
        Me.Col_FirstUser.Name = "Col_FirstUser"
        Me.Col_FirstUser.ReadOnly = True
        Me.Col_FirstUser.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Col_FirstUser.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Col_FirstUser.ToolTipText = My.Resources.ArResources.CreditSup
        '
        'Col_PayVouchID
        '
        Me.Col_PayVouchID.DataPropertyName = "Pymnt_Vouch_ID"
        resources.ApplyResources(Me.Col_PayVouchID, "Col_PayVouchID")
        Me.Col_PayVouchID.Name = "Col_PayVouchID"
        Me.Col_PayVouchID.ReadOnly = True
        Me.Col_PayVouchID.ToolTipText = My.Resources.ArResources.CreditSup
        '
        'Col_Statment
        '
        Me.Col_Statment.DataPropertyName = "Statment"
        resources.ApplyResources(Me.Col_Statment, "Col_Statment")
        Me.Col_Statment.Name = "Col_Statment"
        Me.Col_Statment.ReadOnly = True
        Me.Col_Statment.ToolTipText = My.Resources.ArResources.CreditSup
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
        'cmbSupplierName
        '
        resources.ApplyResources(Me.cmbSupplierName, "cmbSupplierName")
        Me.cmbSupplierName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbSupplierName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbSupplierName.FormattingEnabled = True
        Me.cmbSupplierName.Name = "cmbSupplierName"
        '
        'lbl_SupName
        '
        resources.ApplyResources(Me.lbl_SupName, "lbl_SupName")
        Me.lbl_SupName.ImageKey = My.Resources.ArResources.CreditSup
        Me.lbl_SupName.Name = "lbl_SupName"
        '
        'From
        '
        resources.ApplyResources(Me.From, "From")
        Me.From.ImageKey = My.Resources.ArResources.CreditSup
        Me.From.Name = "From"
        '
        'lbl_Tto
        '
        resources.ApplyResources(Me.lbl_Tto, "lbl_Tto")
        Me.lbl_Tto.ImageKey = My.Resources.ArResources.CreditSup
        Me.lbl_Tto.Name = "lbl_Tto"
        '
        'lbl_TotalCredit
        '
        resources.ApplyResources(Me.lbl_TotalCredit, "lbl_TotalCredit")
        Me.lbl_TotalCredit.ImageKey = My.Resources.ArResources.CreditSup
        Me.lbl_TotalCredit.Name = "lbl_TotalCredit"
        '
        'lblTotalCredit
        '
        resources.ApplyResources(Me.lblTotalCredit, "lblTotalCredit")
        Me.lblTotalCredit.ImageKey = My.Resources.ArResources.CreditSup
        Me.lblTotalCredit.Name = "lblTotalCredit"
        '
        'lblTotalDeposite
        '
        resources.ApplyResources(Me.lblTotalDeposite, "lblTotalDeposite")
        Me.lblTotalDeposite.ImageKey = My.Resources.ArResources.CreditSup
        Me.lblTotalDeposite.Name = "lblTotalDeposite"
        '
        'lbl_To
        '
        resources.ApplyResources(Me.lbl_To, "lbl_To")
        Me.lbl_To.ImageKey = My.Resources.ArResources.CreditSup
        Me.lbl_To.Name = "lbl_To"
        '
        'lbl_From
        '
        resources.ApplyResources(Me.lbl_From, "lbl_From")
        Me.lbl_From.ImageKey = My.Resources.ArResources.CreditSup
        Me.lbl_From.Name = "lbl_From"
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
        'GB_CreditSup
        '
        resources.ApplyResources(Me.GB_CreditSup, "GB_CreditSup")
        Me.GB_CreditSup.Controls.Add(Me.txt_Supplier)
        Me.GB_CreditSup.Controls.Add(Me.lbl_Tto)
        Me.GB_CreditSup.Controls.Add(Me.cmbSupplierName)
        Me.GB_CreditSup.Controls.Add(Me.dtpTo)
        Me.GB_CreditSup.Controls.Add(Me.dtpFrom)
        Me.GB_CreditSup.Controls.Add(Me.lbl_SupName)
        Me.GB_CreditSup.Controls.Add(Me.From)
        Me.GB_CreditSup.Name = "GB_CreditSup"
        Me.GB_CreditSup.TabStop = False
        '
        'txt_Supplier
        '
        resources.ApplyResources(Me.txt_Supplier, "txt_Supplier")
        Me.txt_Supplier.Name = "txt_Supplier"
        '
        'GB_Deposite
        '
        resources.ApplyResources(Me.GB_Deposite, "GB_Deposite")
        Me.GB_Deposite.Controls.Add(Me.lbl_To)
        Me.GB_Deposite.Controls.Add(Me.dtpDepositeTo)
        Me.GB_Deposite.Controls.Add(Me.dtpDepositeFrom)
        Me.GB_Deposite.Controls.Add(Me.lbl_From)
        Me.GB_Deposite.Name = "GB_Deposite"
        Me.GB_Deposite.TabStop = False
        '
        'lbl_CreditAmount
        '
        resources.ApplyResources(Me.lbl_CreditAmount, "lbl_CreditAmount")
        Me.lbl_CreditAmount.ImageKey = My.Resources.ArResources.CreditSup
        Me.lbl_CreditAmount.Name = "lbl_CreditAmount"
        '
        'lblCAmmount
        '
        resources.ApplyResources(Me.lblCAmmount, "lblCAmmount")
        Me.lblCAmmount.ImageKey = My.Resources.ArResources.CreditSup
        Me.lblCAmmount.Name = "lblCAmmount"
        '
        'Btn_CreditReport
        '
        resources.ApplyResources(Me.Btn_CreditReport, "Btn_CreditReport")
        Me.Btn_CreditReport.ImageKey = My.Resources.ArResources.CreditSup
        Me.Btn_CreditReport.Name = "Btn_CreditReport"
        Me.Btn_CreditReport.UseVisualStyleBackColor = True
        '
        'Btn_DepositReport
        '
        resources.ApplyResources(Me.Btn_DepositReport, "Btn_DepositReport")
        Me.Btn_DepositReport.ImageKey = My.Resources.ArResources.CreditSup
        Me.Btn_DepositReport.Name = "Btn_DepositReport"
        Me.Btn_DepositReport.UseVisualStyleBackColor = True
        '
        'CB_ShowExtSupp
        '
        resources.ApplyResources(Me.CB_ShowExtSupp, "CB_ShowExtSupp")
        Me.CB_ShowExtSupp.ImageKey = My.Resources.ArResources.CreditSup
        Me.CB_ShowExtSupp.Name = "CB_ShowExtSupp"
        Me.CB_ShowExtSupp.UseVisualStyleBackColor = True
        '
        'btn_StatmentOfAccount
        '
        resources.ApplyResources(Me.btn_StatmentOfAccount, "btn_StatmentOfAccount")
        Me.btn_StatmentOfAccount.ImageKey = My.Resources.ArResources.CreditSup
        Me.btn_StatmentOfAccount.Name = "btn_StatmentOfAccount"
        Me.btn_StatmentOfAccount.UseVisualStyleBackColor = True
        '
        'lbl_TotalDeposite
        '
        resources.ApplyResources(Me.lbl_TotalDeposite, "lbl_TotalDeposite")
        Me.lbl_TotalDeposite.ImageKey = My.Resources.ArResources.CreditSup
        Me.lbl_TotalDeposite.Name = "lbl_TotalDeposite"
        '
        'lbl_AllCreditAmount
        '
        resources.ApplyResources(Me.lbl_AllCreditAmount, "lbl_AllCreditAmount")
        Me.lbl_AllCreditAmount.ImageKey = My.Resources.ArResources.CreditSup
        Me.lbl_AllCreditAmount.Name = "lbl_AllCreditAmount"
        '
        'lblAllCreditAmount
        '
        resources.ApplyResources(Me.lblAllCreditAmount, "lblAllCreditAmount")
        Me.lblAllCreditAmount.ImageKey = My.Resources.ArResources.CreditSup
        Me.lblAllCreditAmount.Name = "lblAllCreditAmount"
        '
        'lblAllTotalDeposite
        '
        resources.ApplyResources(Me.lblAllTotalDeposite, "lblAllTotalDeposite")
        Me.lblAllTotalDeposite.ImageKey = My.Resources.ArResources.CreditSup
        Me.lblAllTotalDeposite.Name = "lblAllTotalDeposite"
        '
        'lbl_AllTotalDeposite
        '
        resources.ApplyResources(Me.lbl_AllTotalDeposite, "lbl_AllTotalDeposite")
        Me.lbl_AllTotalDeposite.ImageKey = My.Resources.ArResources.CreditSup
        Me.lbl_AllTotalDeposite.Name = "lbl_AllTotalDeposite"
        '
        'lblAllCAmmount
        '
        resources.ApplyResources(Me.lblAllCAmmount, "lblAllCAmmount")
        Me.lblAllCAmmount.ImageKey = My.Resources.ArResources.CreditSup
        Me.lblAllCAmmount.Name = "lblAllCAmmount"
        '
        'lbl_AllTotalCredit
        '
        resources.ApplyResources(Me.lbl_AllTotalCredit, "lbl_AllTotalCredit")
        Me.lbl_AllTotalCredit.ImageKey = My.Resources.ArResources.CreditSup
        Me.lbl_AllTotalCredit.Name = "lbl_AllTotalCredit"
        '
        'btn_KeyBoard1
        '
        resources.ApplyResources(Me.btn_KeyBoard1, "btn_KeyBoard1")
        Me.btn_KeyBoard1.BackColor = System.Drawing.Color.White
        Me.btn_KeyBoard1.Name = "btn_KeyBoard1"
        Me.btn_KeyBoard1.UseVisualStyleBackColor = False
        '
        'frm_CreditSuplier
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Controls.Add(Me.btn_KeyBoard1)
        Me.Controls.Add(Me.lblAllCAmmount)
        Me.Controls.Add(Me.lbl_AllTotalCredit)
        Me.Controls.Add(Me.lbl_AllTotalDeposite)
        Me.Controls.Add(Me.lblAllTotalDeposite)
        Me.Controls.Add(Me.lblAllCreditAmount)
        Me.Controls.Add(Me.lbl_AllCreditAmount)
        Me.Controls.Add(Me.lbl_TotalDeposite)
        Me.Controls.Add(Me.btn_StatmentOfAccount)
        Me.Controls.Add(Me.CB_ShowExtSupp)
        Me.Controls.Add(Me.Btn_DepositReport)
        Me.Controls.Add(Me.Btn_CreditReport)
        Me.Controls.Add(Me.lblCAmmount)
        Me.Controls.Add(Me.lbl_CreditAmount)
        Me.Controls.Add(Me.GB_Deposite)
        Me.Controls.Add(Me.GB_CreditSup)
        Me.Controls.Add(Me.lblTotalDeposite)
        Me.Controls.Add(Me.lblTotalCredit)
        Me.Controls.Add(Me.lbl_TotalCredit)
        Me.Controls.Add(Me.GV_ReceiptV)
        Me.Controls.Add(Me.GV_SupInfo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frm_CreditSuplier"
        CType(Me.GV_SupInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GV_ReceiptV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GB_CreditSup.ResumeLayout(False)
        Me.GB_CreditSup.PerformLayout()
        Me.GB_Deposite.ResumeLayout(False)
        Me.GB_Deposite.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GV_SupInfo As DataGridView
    Friend WithEvents GV_ReceiptV As DataGridView
    Friend WithEvents dtpFrom As DateTimePicker
    Friend WithEvents dtpTo As DateTimePicker
    Friend WithEvents cmbSupplierName As ComboBox
    Friend WithEvents lbl_SupName As Label
    Friend WithEvents From As Label
    Friend WithEvents lbl_Tto As Label
    Friend WithEvents lbl_TotalCredit As Label
    Friend WithEvents lblTotalCredit As Label
    Friend WithEvents lblTotalDeposite As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents lbl_To As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents dtpDepositeTo As DateTimePicker
    Friend WithEvents dtpDepositeFrom As DateTimePicker
    Friend WithEvents GB_CreditSup As GroupBox
    Friend WithEvents GB_Deposite As GroupBox
    Friend WithEvents lbl_CreditAmount As Label
    Friend WithEvents lblCAmmount As Label
    Friend WithEvents Btn_CreditReport As Button
    Friend WithEvents Btn_DepositReport As Button
    Friend WithEvents CB_ShowExtSupp As CheckBox
    Friend WithEvents btn_StatmentOfAccount As Button
    Friend WithEvents lbl_TotalDeposite As Label
    Friend WithEvents Col_PayDate As DataGridViewTextBoxColumn
    Friend WithEvents Col_PayTime As DataGridViewTextBoxColumn
    Friend WithEvents Col_PayValue As DataGridViewTextBoxColumn
    Friend WithEvents Col_SupName As DataGridViewTextBoxColumn
    Friend WithEvents Col_Deposite As DataGridViewCheckBoxColumn
    Friend WithEvents Col_CashierName As DataGridViewTextBoxColumn
    Friend WithEvents Col_PayType As DataGridViewTextBoxColumn
    Friend WithEvents Col_CheqDate As DataGridViewTextBoxColumn
    Friend WithEvents Col_CheckStatus As DataGridViewTextBoxColumn
    Friend WithEvents Col_FirstUser As DataGridViewCheckBoxColumn
    Friend WithEvents Col_PayVouchID As DataGridViewTextBoxColumn
    Friend WithEvents Col_Statment As DataGridViewTextBoxColumn
    Friend WithEvents Col_No As DataGridViewTextBoxColumn
    Friend WithEvents Col_VoucherType As DataGridViewTextBoxColumn
    Friend WithEvents Col_Date As DataGridViewTextBoxColumn
    Friend WithEvents Col_Time As DataGridViewTextBoxColumn
    Friend WithEvents Col_SuppName As DataGridViewTextBoxColumn
    Friend WithEvents Col_PaymentValue As DataGridViewTextBoxColumn
    Friend WithEvents Col_InvNo As DataGridViewTextBoxColumn
    Friend WithEvents Col_Cash As DataGridViewTextBoxColumn
    Friend WithEvents Col_StatusID As DataGridViewTextBoxColumn
    Friend WithEvents txt_Supplier As TextBox
    Friend WithEvents lbl_AllCreditAmount As Label
    Friend WithEvents lblAllCreditAmount As Label
    Friend WithEvents lblAllTotalDeposite As Label
    Friend WithEvents lbl_AllTotalDeposite As Label
    Friend WithEvents lblAllCAmmount As Label
    Friend WithEvents lbl_AllTotalCredit As Label
    Friend WithEvents btn_KeyBoard1 As Button
End Class
