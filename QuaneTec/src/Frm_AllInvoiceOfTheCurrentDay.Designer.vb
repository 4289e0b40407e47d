<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_AllInvoiceOfTheCurrentDay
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_AllInvoiceOfTheCurrentDay))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Btn_Exit1 = New System.Windows.Forms.Button()
        Me.btn_PrintSelectedInvoice = New System.Windows.Forms.Button()
        Me.lblTotalNumberOfInvoice = New System.Windows.Forms.Label()
        Me.lbl_TotalInvoiceNumber = New System.Windows.Forms.Label()
        Me.btn_ShowAllInvoice = New System.Windows.Forms.Button()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.lbl_To1 = New System.Windows.Forms.Label()
        Me.lbl_From = New System.Windows.Forms.Label()
        Me.CB_DateInv = New System.Windows.Forms.CheckBox()
        Me.Btn_PrintAll = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.lbl_PleaseWait = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbl_SumInvoice = New System.Windows.Forms.Label()
        Me.cmdCustumerName = New System.Windows.Forms.ComboBox()
        Me.CB_InvoiceStatus = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbl_ReceivedPart = New System.Windows.Forms.Label()
        Me.lbl_ResivedDone = New System.Windows.Forms.Label()
        Me.CB_InvPrintA4 = New System.Windows.Forms.CheckBox()
        Me.lbl_CustAddress = New System.Windows.Forms.Label()
        Me.lbl_CustPhone = New System.Windows.Forms.Label()
        Me.lbl_address = New System.Windows.Forms.Label()
        Me.lbl_phoneNo = New System.Windows.Forms.Label()
        Me.Btn_Save = New System.Windows.Forms.Button()
        Me.Btn_Deleviry = New System.Windows.Forms.Button()
        Me.Btn_Update = New System.Windows.Forms.Button()
        Me.chk_changeQty = New System.Windows.Forms.CheckBox()
        Me.btn_ChangeVisa = New System.Windows.Forms.Button()
        Me.btn_PrintProfoma = New System.Windows.Forms.Button()
        Me.CB_InvPrintCustomizedA4 = New System.Windows.Forms.CheckBox()
        Me.gvAllMasterInvoice = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Cust_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.payment_type_No = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CardType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.point_No = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_InvDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_InvTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_InvoiceNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_InvValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_CustName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Casheir = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_PhoneNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Address = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_typPay = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Col_Hold = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_QrCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.gvAllMasterInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Btn_Exit1
        '
        Me.Btn_Exit1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btn_Exit1.ImageKey = My.Resources.ArResources.IsConnectLight
        resources.ApplyResources(Me.Btn_Exit1, "Btn_Exit1")
        Me.Btn_Exit1.Name = "Btn_Exit1"
        Me.Btn_Exit1.UseVisualStyleBackColor = True
        '
        'btn_PrintSelectedInvoice
        '
        Me.btn_PrintSelectedInvoice.ImageKey = My.Resources.ArResources.IsConnectLight
        resources.ApplyResources(Me.btn_PrintSelectedInvoice, "btn_PrintSelectedInvoice")
        Me.btn_PrintSelectedInvoice.Name = "btn_PrintSelectedInvoice"
        Me.btn_PrintSelectedInvoice.UseVisualStyleBackColor = True
        '
        'lblTotalNumberOfInvoice
        '
        resources.ApplyResources(Me.lblTotalNumberOfInvoice, "lblTotalNumberOfInvoice")
        Me.lblTotalNumberOfInvoice.ImageKey = My.Resources.ArResources.IsConnectLight
        Me.lblTotalNumberOfInvoice.Name = "lblTotalNumberOfInvoice"
        '
        'lbl_TotalInvoiceNumber
        '
        Me.lbl_TotalInvoiceNumber.ImageKey = My.Resources.ArResources.IsConnectLight
        resources.ApplyResources(Me.lbl_TotalInvoiceNumber, "lbl_TotalInvoiceNumber")
        Me.lbl_TotalInvoiceNumber.Name = "lbl_TotalInvoiceNumber"
        '
        'btn_ShowAllInvoice
        '
        Me.btn_ShowAllInvoice.ImageKey = My.Resources.ArResources.IsConnectLight
        resources.ApplyResources(Me.btn_ShowAllInvoice, "btn_ShowAllInvoice")
        Me.btn_ShowAllInvoice.Name = "btn_ShowAllInvoice"
        Me.btn_ShowAllInvoice.UseVisualStyleBackColor = True
        '
        'DateTimePicker1
        '
        resources.ApplyResources(Me.DateTimePicker1, "DateTimePicker1")
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker1.Name = "DateTimePicker1"
        '
        'DateTimePicker2
        '
        resources.ApplyResources(Me.DateTimePicker2, "DateTimePicker2")
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker2.Name = "DateTimePicker2"
        '
        'lbl_To1
        '
        Me.lbl_To1.ImageKey = My.Resources.ArResources.IsConnectLight
        resources.ApplyResources(Me.lbl_To1, "lbl_To1")
        Me.lbl_To1.Name = "lbl_To1"
        '
        'lbl_From
        '
        Me.lbl_From.ImageKey = My.Resources.ArResources.IsConnectLight
        resources.ApplyResources(Me.lbl_From, "lbl_From")
        Me.lbl_From.Name = "lbl_From"
        '
        'CB_DateInv
        '
        Me.CB_DateInv.ImageKey = My.Resources.ArResources.IsConnectLight
        resources.ApplyResources(Me.CB_DateInv, "CB_DateInv")
        Me.CB_DateInv.Name = "CB_DateInv"
        Me.CB_DateInv.UseVisualStyleBackColor = True
        '
        'Btn_PrintAll
        '
        Me.Btn_PrintAll.ImageKey = My.Resources.ArResources.IsConnectLight
        resources.ApplyResources(Me.Btn_PrintAll, "Btn_PrintAll")
        Me.Btn_PrintAll.Name = "Btn_PrintAll"
        Me.Btn_PrintAll.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        resources.ApplyResources(Me.ProgressBar1, "ProgressBar1")
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Step = 20
        '
        'lbl_PleaseWait
        '
        Me.lbl_PleaseWait.ForeColor = System.Drawing.Color.DarkRed
        Me.lbl_PleaseWait.ImageKey = My.Resources.ArResources.IsConnectLight
        resources.ApplyResources(Me.lbl_PleaseWait, "lbl_PleaseWait")
        Me.lbl_PleaseWait.Name = "lbl_PleaseWait"
        '
        'Label4
        '
        Me.Label4.ImageKey = My.Resources.ArResources.IsConnectLight
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'lbl_SumInvoice
        '
        Me.lbl_SumInvoice.ImageKey = My.Resources.ArResources.IsConnectLight
        resources.ApplyResources(Me.lbl_SumInvoice, "lbl_SumInvoice")
        Me.lbl_SumInvoice.Name = "lbl_SumInvoice"
        '
        'cmdCustumerName
        '
        Me.cmdCustumerName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmdCustumerName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmdCustumerName.Items.AddRange(New Object() {resources.GetString("cmdCustumerName.Items")})
        resources.ApplyResources(Me.cmdCustumerName, "cmdCustumerName")
        Me.cmdCustumerName.Name = "cmdCustumerName"
        '
        'CB_InvoiceStatus
        '
        resources.ApplyResources(Me.CB_InvoiceStatus, "CB_InvoiceStatus")
        Me.CB_InvoiceStatus.Name = "CB_InvoiceStatus"
        Me.CB_InvoiceStatus.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.LightGreen
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'lbl_ReceivedPart
        '
        resources.ApplyResources(Me.lbl_ReceivedPart, "lbl_ReceivedPart")
        Me.lbl_ReceivedPart.Name = "lbl_ReceivedPart"
        '
        'lbl_ResivedDone
        '
        resources.ApplyResources(Me.lbl_ResivedDone, "lbl_ResivedDone")
        Me.lbl_ResivedDone.Name = "lbl_ResivedDone"
        '
        'CB_InvPrintA4
        '
        resources.ApplyResources(Me.CB_InvPrintA4, "CB_InvPrintA4")
        Me.CB_InvPrintA4.Name = "CB_InvPrintA4"
        Me.CB_InvPrintA4.UseVisualStyleBackColor = True
        '
        'lbl_CustAddress
        '
        resources.ApplyResources(Me.lbl_CustAddress, "lbl_CustAddress")
        Me.lbl_CustAddress.Name = "lbl_CustAddress"
        '
        'lbl_CustPhone
        '
        resources.ApplyResources(Me.lbl_CustPhone, "lbl_CustPhone")
        Me.lbl_CustPhone.Name = "lbl_CustPhone"
        '
        'lbl_address
        '
        resources.ApplyResources(Me.lbl_address, "lbl_address")
        Me.lbl_address.Name = "lbl_address"
        '
        'lbl_phoneNo
        '
        resources.ApplyResources(Me.lbl_phoneNo, "lbl_phoneNo")
        Me.lbl_phoneNo.Name = "lbl_phoneNo"
        '
        'Btn_Save
        '
        Me.Btn_Save.ImageKey = My.Resources.ArResources.IsConnectLight
        resources.ApplyResources(Me.Btn_Save, "Btn_Save")
        Me.Btn_Save.Name = "Btn_Save"
        Me.Btn_Save.UseVisualStyleBackColor = True
        '
        'Btn_Deleviry
        '
        Me.Btn_Deleviry.ImageKey = My.Resources.ArResources.IsConnectLight
        resources.ApplyResources(Me.Btn_Deleviry, "Btn_Deleviry")
        Me.Btn_Deleviry.Name = "Btn_Deleviry"
        Me.Btn_Deleviry.UseVisualStyleBackColor = True
        '
        'Btn_Update
        '
        Me.Btn_Update.ImageKey = My.Resources.ArResources.IsConnectLight
        resources.ApplyResources(Me.Btn_Update, "Btn_Update")
        Me.Btn_Update.Name = "Btn_Update"
        Me.Btn_Update.UseVisualStyleBackColor = True
        '
        'chk_changeQty
        '
        resources.ApplyResources(Me.chk_changeQty, "chk_changeQty")
        Me.chk_changeQty.Name = "chk_changeQty"
        Me.chk_changeQty.UseVisualStyleBackColor = True
        '
        'btn_ChangeVisa
        '
        Me.btn_ChangeVisa.ImageKey = My.Resources.ArResources.IsConnectLight
        resources.ApplyResources(Me.btn_ChangeVisa, "btn_ChangeVisa")
        Me.btn_ChangeVisa.Name = "btn_ChangeVisa"
        Me.btn_ChangeVisa.UseVisualStyleBackColor = True
        '
        'btn_PrintProfoma
        '
        Me.btn_PrintProfoma.ImageKey = My.Resources.ArResources.IsConnectLight
        resources.ApplyResources(Me.btn_PrintProfoma, "btn_PrintProfoma")
        Me.btn_PrintProfoma.Name = "btn_PrintProfoma"
        Me.btn_PrintProfoma.UseVisualStyleBackColor = True
        '
        'CB_InvPrintCustomizedA4
        '
        resources.ApplyResources(Me.CB_InvPrintCustomizedA4, "CB_InvPrintCustomizedA4")
        Me.CB_InvPrintCustomizedA4.Name = "CB_InvPrintCustomizedA4"
        Me.CB_InvPrintCustomizedA4.UseVisualStyleBackColor = True
        '
        'gvAllMasterInvoice
        '
        Me.gvAllMasterInvoice.AllowUserToAddRows = False
        Me.gvAllMasterInvoice.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvAllMasterInvoice.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.gvAllMasterInvoice.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvAllMasterInvoice.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.Col_Cust_ID, Me.payment_type_No, Me.CardType, Me.point_No, Me.Col_InvDate, Me.Col_InvTime, Me.Col_InvoiceNo, Me.Col_InvValue, Me.Col_CustName, Me.Col_Casheir, Me.Col_PhoneNo, Me.Col_Address, Me.Col_typPay, Me.Col_Hold, Me.Col_QrCode})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvAllMasterInvoice.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.gvAllMasterInvoice, "gvAllMasterInvoice")
        Me.gvAllMasterInvoice.Name = "gvAllMasterInvoice"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvAllMasterInvoice.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvAllMasterInvoice.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.gvAllMasterInvoice.RowTemplate.Height = 36
        Me.gvAllMasterInvoice.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "PaymentType"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle5
        resources.ApplyResources(Me.DataGridViewTextBoxColumn1, "DataGridViewTextBoxColumn1")
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.ToolTipText = My.Resources.ArResources.IsConnectLight
        '
        'Col_Cust_ID
        '
        Me.Col_Cust_ID.DataPropertyName = "Cust_ID"
        resources.ApplyResources(Me.Col_Cust_ID, "Col_Cust_ID")
        Me.Col_Cust_ID.Name = "Col_Cust_ID"
        Me.Col_Cust_ID.ReadOnly = True
        '
        'payment_type_No
        '
        Me.payment_type_No.DataPropertyName = "payment_type_No"
        resources.ApplyResources(Me.payment_type_No, "payment_type_No")
        Me.payment_type_No.Name = "payment_type_No"
        Me.payment_type_No.ReadOnly = True
        Me.payment_type_No.ToolTipText = My.Resources.ArResources.IsConnectLight
        '
        'CardType
        '
        Me.CardType.DataPropertyName = "CardType"
        resources.ApplyResources(Me.CardType, "CardType")
        Me.CardType.Name = "CardType"
        Me.CardType.ReadOnly = True
        Me.CardType.ToolTipText = My.Resources.ArResources.IsConnectLight
        '
        'point_No
        '
        Me.point_No.DataPropertyName = "point_No"
        resources.ApplyResources(Me.point_No, "point_No")
        Me.point_No.Name = "point_No"
        Me.point_No.ReadOnly = True
        Me.point_No.ToolTipText = My.Resources.ArResources.IsConnectLight
        '
        'Col_InvDate
        '
        Me.Col_InvDate.DataPropertyName = "Sell_Date"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Col_InvDate.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.Col_InvDate, "Col_InvDate")
        Me.Col_InvDate.Name = "Col_InvDate"
        Me.Col_InvDate.ReadOnly = True
        Me.Col_InvDate.ToolTipText = My.Resources.ArResources.IsConnectLight
        '
        'Col_InvTime
        '
        Me.Col_InvTime.DataPropertyName = "Sell_Time"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Col_InvTime.DefaultCellStyle = DataGridViewCellStyle7
        resources.ApplyResources(Me.Col_InvTime, "Col_InvTime")
        Me.Col_InvTime.Name = "Col_InvTime"
        Me.Col_InvTime.ReadOnly = True
        Me.Col_InvTime.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Col_InvTime.ToolTipText = My.Resources.ArResources.IsConnectLight
        '
        'Col_InvoiceNo
        '
        Me.Col_InvoiceNo.DataPropertyName = "Invoice_No"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Col_InvoiceNo.DefaultCellStyle = DataGridViewCellStyle8
        resources.ApplyResources(Me.Col_InvoiceNo, "Col_InvoiceNo")
        Me.Col_InvoiceNo.Name = "Col_InvoiceNo"
        Me.Col_InvoiceNo.ReadOnly = True
        Me.Col_InvoiceNo.ToolTipText = My.Resources.ArResources.IsConnectLight
        '
        'Col_InvValue
        '
        Me.Col_InvValue.DataPropertyName = "Paid_Value"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle9.Format = "N3"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.Col_InvValue.DefaultCellStyle = DataGridViewCellStyle9
        resources.ApplyResources(Me.Col_InvValue, "Col_InvValue")
        Me.Col_InvValue.Name = "Col_InvValue"
        Me.Col_InvValue.ReadOnly = True
        Me.Col_InvValue.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Col_InvValue.ToolTipText = My.Resources.ArResources.IsConnectLight
        '
        'Col_CustName
        '
        Me.Col_CustName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Col_CustName.DataPropertyName = "Cust_Name"
        resources.ApplyResources(Me.Col_CustName, "Col_CustName")
        Me.Col_CustName.Name = "Col_CustName"
        Me.Col_CustName.ReadOnly = True
        Me.Col_CustName.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Col_CustName.ToolTipText = My.Resources.ArResources.IsConnectLight
        '
        'Col_Casheir
        '
        Me.Col_Casheir.DataPropertyName = "User_Full_Name"
        resources.ApplyResources(Me.Col_Casheir, "Col_Casheir")
        Me.Col_Casheir.Name = "Col_Casheir"
        Me.Col_Casheir.ReadOnly = True
        Me.Col_Casheir.ToolTipText = My.Resources.ArResources.IsConnectLight
        '
        'Col_PhoneNo
        '
        Me.Col_PhoneNo.DataPropertyName = "Cust_Phone"
        resources.ApplyResources(Me.Col_PhoneNo, "Col_PhoneNo")
        Me.Col_PhoneNo.Name = "Col_PhoneNo"
        Me.Col_PhoneNo.ReadOnly = True
        '
        'Col_Address
        '
        Me.Col_Address.DataPropertyName = "Cust_Address"
        resources.ApplyResources(Me.Col_Address, "Col_Address")
        Me.Col_Address.Name = "Col_Address"
        Me.Col_Address.ReadOnly = True
        '
        'Col_typPay
        '
        Me.Col_typPay.DataPropertyName = "Pymnt_Type_ID"
        Me.Col_typPay.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        resources.ApplyResources(Me.Col_typPay, "Col_typPay")
        Me.Col_typPay.Name = "Col_typPay"
        Me.Col_typPay.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Col_typPay.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Col_Hold
        '
        Me.Col_Hold.DataPropertyName = "Hold"
        resources.ApplyResources(Me.Col_Hold, "Col_Hold")
        Me.Col_Hold.Name = "Col_Hold"
        '
        'Col_QrCode
        '
        Me.Col_QrCode.DataPropertyName = "QR_Code"
        resources.ApplyResources(Me.Col_QrCode, "Col_QrCode")
        Me.Col_QrCode.Name = "Col_QrCode"
        '
        'Frm_AllInvoiceOfTheCurrentDay
        '
        Me.AcceptButton = Me.btn_PrintSelectedInvoice
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Btn_Exit1
        Me.Controls.Add(Me.CB_InvPrintCustomizedA4)
        Me.Controls.Add(Me.btn_PrintProfoma)
        Me.Controls.Add(Me.btn_ChangeVisa)
        Me.Controls.Add(Me.chk_changeQty)
        Me.Controls.Add(Me.Btn_Deleviry)
        Me.Controls.Add(Me.gvAllMasterInvoice)
        Me.Controls.Add(Me.Btn_Update)
        Me.Controls.Add(Me.Btn_Save)
        Me.Controls.Add(Me.CB_InvPrintA4)
        Me.Controls.Add(Me.CB_InvoiceStatus)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lbl_ReceivedPart)
        Me.Controls.Add(Me.lbl_CustPhone)
        Me.Controls.Add(Me.lbl_phoneNo)
        Me.Controls.Add(Me.lbl_address)
        Me.Controls.Add(Me.lbl_CustAddress)
        Me.Controls.Add(Me.lbl_ResivedDone)
        Me.Controls.Add(Me.cmdCustumerName)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lbl_SumInvoice)
        Me.Controls.Add(Me.lbl_PleaseWait)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Btn_PrintAll)
        Me.Controls.Add(Me.CB_DateInv)
        Me.Controls.Add(Me.lbl_From)
        Me.Controls.Add(Me.lbl_To1)
        Me.Controls.Add(Me.DateTimePicker2)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.btn_ShowAllInvoice)
        Me.Controls.Add(Me.lblTotalNumberOfInvoice)
        Me.Controls.Add(Me.lbl_TotalInvoiceNumber)
        Me.Controls.Add(Me.btn_PrintSelectedInvoice)
        Me.Controls.Add(Me.Btn_Exit1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "Frm_AllInvoiceOfTheCurrentDay"
        CType(Me.gvAllMasterInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_Exit1 As System.Windows.Forms.Button
    Friend WithEvents btn_PrintSelectedInvoice As System.Windows.Forms.Button
    Friend WithEvents lblTotalNumberOfInvoice As System.Windows.Forms.Label
    Friend WithEvents lbl_TotalInvoiceNumber As System.Windows.Forms.Label
    Friend WithEvents btn_ShowAllInvoice As System.Windows.Forms.Button
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_To1 As System.Windows.Forms.Label
    Friend WithEvents lbl_From As System.Windows.Forms.Label
    Friend WithEvents CB_DateInv As System.Windows.Forms.CheckBox
    Friend WithEvents Btn_PrintAll As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lbl_PleaseWait As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbl_SumInvoice As System.Windows.Forms.Label
    Friend WithEvents cmdCustumerName As System.Windows.Forms.ComboBox
    Friend WithEvents CB_InvoiceStatus As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lbl_ReceivedPart As System.Windows.Forms.Label
    Friend WithEvents lbl_ResivedDone As System.Windows.Forms.Label
    Friend WithEvents CB_InvPrintA4 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_CustAddress As System.Windows.Forms.Label
    Friend WithEvents lbl_CustPhone As System.Windows.Forms.Label
    Friend WithEvents lbl_address As System.Windows.Forms.Label
    Friend WithEvents lbl_phoneNo As System.Windows.Forms.Label
    Friend WithEvents Btn_Save As System.Windows.Forms.Button
    Friend WithEvents Btn_Deleviry As System.Windows.Forms.Button
    Friend WithEvents Btn_Update As System.Windows.Forms.Button
    Friend WithEvents chk_changeQty As System.Windows.Forms.CheckBox
    Friend WithEvents btn_ChangeVisa As System.Windows.Forms.Button
    Friend WithEvents btn_PrintProfoma As System.Windows.Forms.Button
    Friend WithEvents CB_InvPrintCustomizedA4 As System.Windows.Forms.CheckBox
    Friend WithEvents gvAllMasterInvoice As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents Col_Cust_ID As DataGridViewTextBoxColumn
    Friend WithEvents payment_type_No As DataGridViewTextBoxColumn
    Friend WithEvents CardType As DataGridViewTextBoxColumn
    Friend WithEvents point_No As DataGridViewTextBoxColumn
    Friend WithEvents Col_InvDate As DataGridViewTextBoxColumn
    Friend WithEvents Col_InvTime As DataGridViewTextBoxColumn
    Friend WithEvents Col_InvoiceNo As DataGridViewTextBoxColumn
    Friend WithEvents Col_InvValue As DataGridViewTextBoxColumn
    Friend WithEvents Col_CustName As DataGridViewTextBoxColumn
    Friend WithEvents Col_Casheir As DataGridViewTextBoxColumn
    Friend WithEvents Col_PhoneNo As DataGridViewTextBoxColumn
    Friend WithEvents Col_Address As DataGridViewTextBoxColumn
    Friend WithEvents Col_typPay As DataGridViewComboBoxColumn
    Friend WithEvents Col_Hold As DataGridViewTextBoxColumn
    Friend WithEvents Col_QrCode As DataGridViewTextBoxColumn
End Class
