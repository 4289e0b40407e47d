Partial Class frm_ProgramSettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ProgramSettings))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        resources.ApplyResources(Me.btn_TrasferSupplier, "btn_TrasferSupplier")
        Me.btn_TrasferSupplier.Name = "btn_TrasferSupplier"
        Me.btn_TrasferSupplier.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.lbl_PurchaseTrans, "lbl_PurchaseTrans")
        Me.lbl_PurchaseTrans.Name = "lbl_PurchaseTrans"
        resources.ApplyResources(Me.lbl_AllPurchas, "lbl_AllPurchas")
        Me.lbl_AllPurchas.Name = "lbl_AllPurchas"
        resources.ApplyResources(Me.GV_AllMasterPurchase, "GV_AllMasterPurchase")
        Me.GV_AllMasterPurchase.AllowUserToAddRows = False
        Me.GV_AllMasterPurchase.AllowUserToDeleteRows = False
        Me.GV_AllMasterPurchase.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.GV_AllMasterPurchase.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GV_AllMasterPurchase.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.GV_AllMasterPurchase.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GV_AllMasterPurchase.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_Purchase_No, Me.Col_Sell_Date, Me.Col_Purchase_type_No, Me.Col_Purchase_Status_No, Me.Col_Tax_free_Card_No, Me.Col_Paid_Value})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GV_AllMasterPurchase.DefaultCellStyle = DataGridViewCellStyle2
        Me.GV_AllMasterPurchase.Name = "GV_AllMasterPurchase"
        Me.GV_AllMasterPurchase.ReadOnly = True
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GV_AllMasterPurchase.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.GV_AllMasterPurchase.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.GV_AllMasterPurchase.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Col_Purchase_No.DataPropertyName = "Purchase_No"
        resources.ApplyResources(Me.Col_Purchase_No, "Col_Purchase_No")
        Me.Col_Purchase_No.Name = "Col_Purchase_No"
        Me.Col_Purchase_No.ReadOnly = True
        Me.Col_Purchase_No.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Col_Sell_Date.DataPropertyName = "Sell_Date"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Col_Sell_Date.DefaultCellStyle = DataGridViewCellStyle4
        Me.Col_Sell_Date.FillWeight = 64.13269!
        resources.ApplyResources(Me.Col_Sell_Date, "Col_Sell_Date")
        Me.Col_Sell_Date.Name = "Col_Sell_Date"
        Me.Col_Sell_Date.ReadOnly = True
        Me.Col_Sell_Date.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Col_Purchase_type_No.DataPropertyName = "Purchase_type_No"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Col_Purchase_type_No.DefaultCellStyle = DataGridViewCellStyle5
        Me.Col_Purchase_type_No.FillWeight = 92.05202!
        resources.ApplyResources(Me.Col_Purchase_type_No, "Col_Purchase_type_No")
        Me.Col_Purchase_type_No.Name = "Col_Purchase_type_No"
        Me.Col_Purchase_type_No.ReadOnly = True
        Me.Col_Purchase_type_No.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Col_Purchase_Status_No.DataPropertyName = "Purchase_Status_No"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Col_Purchase_Status_No.DefaultCellStyle = DataGridViewCellStyle6
        Me.Col_Purchase_Status_No.FillWeight = 64.13269!
        resources.ApplyResources(Me.Col_Purchase_Status_No, "Col_Purchase_Status_No")
        Me.Col_Purchase_Status_No.Name = "Col_Purchase_Status_No"
        Me.Col_Purchase_Status_No.ReadOnly = True
        Me.Col_Purchase_Status_No.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Col_Purchase_Status_No.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Col_Tax_free_Card_No.DataPropertyName = "Tax_free_Card_No"
        Me.Col_Tax_free_Card_No.FillWeight = 64.13269!
        resources.ApplyResources(Me.Col_Tax_free_Card_No, "Col_Tax_free_Card_No")
        Me.Col_Tax_free_Card_No.Name = "Col_Tax_free_Card_No"
        Me.Col_Tax_free_Card_No.ReadOnly = True
        Me.Col_Tax_free_Card_No.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Col_Tax_free_Card_No.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Col_Paid_Value.DataPropertyName = "Paid_Value"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Col_Paid_Value.DefaultCellStyle = DataGridViewCellStyle7
        Me.Col_Paid_Value.FillWeight = 64.13269!
        resources.ApplyResources(Me.Col_Paid_Value, "Col_Paid_Value")
        Me.Col_Paid_Value.Name = "Col_Paid_Value"
        Me.Col_Paid_Value.ReadOnly = True
        Me.Col_Paid_Value.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        resources.ApplyResources(Me.btn_PurchTrans, "btn_PurchTrans")
        Me.btn_PurchTrans.Name = "btn_PurchTrans"
        Me.btn_PurchTrans.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.btn_TranschequeAcc, "btn_TranschequeAcc")
        Me.btn_TranschequeAcc.Name = "btn_TranschequeAcc"
        Me.btn_TranschequeAcc.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.dtpEndDate, "dtpEndDate")
        Me.dtpEndDate.Checked = False
        Me.dtpEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEndDate.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        Me.dtpEndDate.MinDate = New Date(2012, 1, 1, 0, 0, 0, 0)
        Me.dtpEndDate.Name = "dtpEndDate"
        Me.dtpEndDate.Value = New Date(2018, 12, 31, 9, 4, 0, 0)
        resources.ApplyResources(Me.dtpStartDate, "dtpStartDate")
        Me.dtpStartDate.Checked = False
        Me.dtpStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStartDate.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        Me.dtpStartDate.MinDate = New Date(2012, 1, 1, 0, 0, 0, 0)
        Me.dtpStartDate.Name = "dtpStartDate"
        Me.dtpStartDate.Value = New Date(2018, 1, 1, 9, 4, 0, 0)
        resources.ApplyResources(Me.lbl_FixPurchase, "lbl_FixPurchase")
        Me.lbl_FixPurchase.Name = "lbl_FixPurchase"
        Me.lbl_FixPurchase.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.mtxtTransDateTo, "mtxtTransDateTo")
        Me.mtxtTransDateTo.Name = "mtxtTransDateTo"
        Me.mtxtTransDateTo.ValidatingType = GetType(Date)
        resources.ApplyResources(Me.mtxtTransDateFrom, "mtxtTransDateFrom")
        Me.mtxtTransDateFrom.Name = "mtxtTransDateFrom"
        Me.mtxtTransDateFrom.ValidatingType = GetType(Date)
        resources.ApplyResources(Me.Button10, "Button10")
        Me.Button10.Name = "Button10"
        Me.Button10.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.lbl_ScaleRun, "lbl_ScaleRun")
        Me.lbl_ScaleRun.Name = "lbl_ScaleRun"
        resources.ApplyResources(Me.txtAccRunexe, "txtAccRunexe")
        Me.txtAccRunexe.BackColor = System.Drawing.Color.Azure
        Me.txtAccRunexe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAccRunexe.Name = "txtAccRunexe"
        Me.txtAccRunexe.ReadOnly = True
        Me.txtAccRunexe.TabStop = False
        resources.ApplyResources(Me.btnAccRunexe, "btnAccRunexe")
        Me.btnAccRunexe.Name = "btnAccRunexe"
        Me.btnAccRunexe.TabStop = False
        Me.btnAccRunexe.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.btn_Special, "btn_Special")
        Me.btn_Special.Name = "btn_Special"
        Me.btn_Special.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.btn_SaveAccInteg, "btn_SaveAccInteg")
        Me.btn_SaveAccInteg.Name = "btn_SaveAccInteg"
        Me.btn_SaveAccInteg.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.btn_UndoAccInteg, "btn_UndoAccInteg")
        Me.btn_UndoAccInteg.Name = "btn_UndoAccInteg"
        Me.btn_UndoAccInteg.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.txtSalesAccount, "txtSalesAccount")
        Me.txtSalesAccount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSalesAccount.Name = "txtSalesAccount"
        resources.ApplyResources(Me.lbl_SalesAccount, "lbl_SalesAccount")
        Me.lbl_SalesAccount.Name = "lbl_SalesAccount"
        resources.ApplyResources(Me.txtReturnSalesAccount, "txtReturnSalesAccount")
        Me.txtReturnSalesAccount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReturnSalesAccount.Name = "txtReturnSalesAccount"
        resources.ApplyResources(Me.lbl_ReturnSalesAccount, "lbl_ReturnSalesAccount")
        Me.lbl_ReturnSalesAccount.Name = "lbl_ReturnSalesAccount"
        resources.ApplyResources(Me.txtPurchasesAccount, "txtPurchasesAccount")
        Me.txtPurchasesAccount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPurchasesAccount.Name = "txtPurchasesAccount"
        resources.ApplyResources(Me.lbl_PurchasesAccount, "lbl_PurchasesAccount")
        Me.lbl_PurchasesAccount.Name = "lbl_PurchasesAccount"
        resources.ApplyResources(Me.txtReturnPurchasesAccount, "txtReturnPurchasesAccount")
        Me.txtReturnPurchasesAccount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReturnPurchasesAccount.Name = "txtReturnPurchasesAccount"
        resources.ApplyResources(Me.lbl_ReturnPurchasesAccount, "lbl_ReturnPurchasesAccount")
        Me.lbl_ReturnPurchasesAccount.Name = "lbl_ReturnPurchasesAccount"
        resources.ApplyResources(Me.txtTaxAccount, "txtTaxAccount")
        Me.txtTaxAccount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxAccount.Name = "txtTaxAccount"
        resources.ApplyResources(Me.lbl_TaxAccount, "lbl_TaxAccount")
        Me.lbl_TaxAccount.Name = "lbl_TaxAccount"
        resources.ApplyResources(Me.txtBoxAccount, "txtBoxAccount")
        Me.txtBoxAccount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBoxAccount.Name = "txtBoxAccount"
        resources.ApplyResources(Me.lbl_BoxAccount, "lbl_BoxAccount")
        Me.lbl_BoxAccount.Name = "lbl_BoxAccount"
        resources.ApplyResources(Me.CB_AccIntegration, "CB_AccIntegration")
        Me.CB_AccIntegration.Name = "CB_AccIntegration"
        Me.CB_AccIntegration.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.TabP_TabPoint, "TabP_TabPoint")
        Me.TabP_TabPoint.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TabP_TabPoint.Controls.Add(Me.CB_Rent)
        Me.TabP_TabPoint.Controls.Add(Me.btn_Save)
        Me.TabP_TabPoint.Controls.Add(Me.CB_CallCenter)
        Me.TabP_TabPoint.Controls.Add(Me.lbl_Watter)
        Me.TabP_TabPoint.Controls.Add(Me.RB_TabletPoint)
        Me.TabP_TabPoint.Controls.Add(Me.RB_CashPoint)
        Me.TabP_TabPoint.Controls.Add(Me.RB_ServePoint)
        Me.TabP_TabPoint.Controls.Add(Me.CB_Watter2)
        Me.TabP_TabPoint.Name = "TabP_TabPoint"
        resources.ApplyResources(Me.CB_Rent, "CB_Rent")
        Me.CB_Rent.Name = "CB_Rent"
        Me.CB_Rent.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.btn_Save, "btn_Save")
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.CB_CallCenter, "CB_CallCenter")
        Me.CB_CallCenter.Name = "CB_CallCenter"
        Me.CB_CallCenter.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.lbl_Watter, "lbl_Watter")
        Me.lbl_Watter.Name = "lbl_Watter"
        Me.lbl_Watter.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.RB_TabletPoint, "RB_TabletPoint")
        Me.RB_TabletPoint.Name = "RB_TabletPoint"
        Me.RB_TabletPoint.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.RB_CashPoint, "RB_CashPoint")
        Me.RB_CashPoint.Name = "RB_CashPoint"
        Me.RB_CashPoint.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.RB_ServePoint, "RB_ServePoint")
        Me.RB_ServePoint.Name = "RB_ServePoint"
        Me.RB_ServePoint.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.CB_Watter2, "CB_Watter2")
        Me.CB_Watter2.Name = "CB_Watter2"
        Me.CB_Watter2.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.TabP_TabCurrency, "TabP_TabCurrency")
        Me.TabP_TabCurrency.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TabP_TabCurrency.Controls.Add(Me.lbl_Currency1)
        Me.TabP_TabCurrency.Controls.Add(Me.cboCurrency)
        Me.TabP_TabCurrency.Controls.Add(Me.btn_Save5)
        Me.TabP_TabCurrency.Name = "TabP_TabCurrency"
        resources.ApplyResources(Me.lbl_Currency1, "lbl_Currency1")
        Me.lbl_Currency1.Name = "lbl_Currency1"
        resources.ApplyResources(Me.cboCurrency, "cboCurrency")
        Me.cboCurrency.DisplayMember = "EnglishCurrencyName"
        Me.cboCurrency.FormattingEnabled = True
        Me.cboCurrency.Name = "cboCurrency"
        Me.cboCurrency.ValueMember = "CurrencyID"
        resources.ApplyResources(Me.btn_Save5, "btn_Save5")
        Me.btn_Save5.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_Save5.Name = "btn_Save5"
        Me.btn_Save5.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.TabP_TabMaintenance, "TabP_TabMaintenance")
        Me.TabP_TabMaintenance.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TabP_TabMaintenance.Controls.Add(Me.GB_LabelMantinance)
        Me.TabP_TabMaintenance.Controls.Add(Me.GB_CustMantinance)
        Me.TabP_TabMaintenance.Controls.Add(Me.Btn_MBack)
        Me.TabP_TabMaintenance.Controls.Add(Me.Btn_MSave)
        Me.TabP_TabMaintenance.Name = "TabP_TabMaintenance"
        resources.ApplyResources(Me.GB_LabelMantinance, "GB_LabelMantinance")
        Me.GB_LabelMantinance.Controls.Add(Me.Cmb_MReports)
        Me.GB_LabelMantinance.Controls.Add(Me.Cmb_MLabelPrinter)
        Me.GB_LabelMantinance.Controls.Add(Me.Cmb_MLanguage)
        Me.GB_LabelMantinance.Controls.Add(Me.lbl_MLang)
        Me.GB_LabelMantinance.Controls.Add(Me.lbl_MPrinter)
        Me.GB_LabelMantinance.Controls.Add(Me.lbl_MReports)
        Me.GB_LabelMantinance.Name = "GB_LabelMantinance"
        Me.GB_LabelMantinance.TabStop = False
        resources.ApplyResources(Me.Cmb_MReports, "Cmb_MReports")
        Me.Cmb_MReports.FormattingEnabled = True
        Me.Cmb_MReports.Items.AddRange(New Object() {resources.GetString("Cmb_MReports.Items"), resources.GetString("Cmb_MReports.Items1")})
        Me.Cmb_MReports.Name = "Cmb_MReports"
        resources.ApplyResources(Me.Cmb_MLabelPrinter, "Cmb_MLabelPrinter")
        Me.Cmb_MLabelPrinter.FormattingEnabled = True
        Me.Cmb_MLabelPrinter.Name = "Cmb_MLabelPrinter"
        resources.ApplyResources(Me.Cmb_MLanguage, "Cmb_MLanguage")
        Me.Cmb_MLanguage.FormattingEnabled = True
        Me.Cmb_MLanguage.Items.AddRange(New Object() {resources.GetString("Cmb_MLanguage.Items"), resources.GetString("Cmb_MLanguage.Items1")})
        Me.Cmb_MLanguage.Name = "Cmb_MLanguage"
        resources.ApplyResources(Me.lbl_MLang, "lbl_MLang")
        Me.lbl_MLang.Name = "lbl_MLang"
        resources.ApplyResources(Me.lbl_MPrinter, "lbl_MPrinter")
        Me.lbl_MPrinter.Name = "lbl_MPrinter"
        resources.ApplyResources(Me.lbl_MReports, "lbl_MReports")
        Me.lbl_MReports.Name = "lbl_MReports"
        resources.ApplyResources(Me.GB_CustMantinance, "GB_CustMantinance")
        Me.GB_CustMantinance.Controls.Add(Me.Cmb_MCustReports)
        Me.GB_CustMantinance.Controls.Add(Me.Cmb_MCustPrinter)
        Me.GB_CustMantinance.Controls.Add(Me.Cmb_MCustLanguage)
        Me.GB_CustMantinance.Controls.Add(Me.lbl_CusLang)
        Me.GB_CustMantinance.Controls.Add(Me.lbl_CusPrinter)
        Me.GB_CustMantinance.Controls.Add(Me.lbl_CusReports)
        Me.GB_CustMantinance.Name = "GB_CustMantinance"
        Me.GB_CustMantinance.TabStop = False
        resources.ApplyResources(Me.Cmb_MCustReports, "Cmb_MCustReports")
        Me.Cmb_MCustReports.FormattingEnabled = True
        Me.Cmb_MCustReports.Items.AddRange(New Object() {resources.GetString("Cmb_MCustReports.Items"), resources.GetString("Cmb_MCustReports.Items1")})
        Me.Cmb_MCustReports.Name = "Cmb_MCustReports"
        resources.ApplyResources(Me.Cmb_MCustPrinter, "Cmb_MCustPrinter")
        Me.Cmb_MCustPrinter.FormattingEnabled = True
        Me.Cmb_MCustPrinter.Name = "Cmb_MCustPrinter"
        resources.ApplyResources(Me.Cmb_MCustLanguage, "Cmb_MCustLanguage")
        Me.Cmb_MCustLanguage.FormattingEnabled = True
        Me.Cmb_MCustLanguage.Items.AddRange(New Object() {resources.GetString("Cmb_MCustLanguage.Items"), resources.GetString("Cmb_MCustLanguage.Items1")})
        Me.Cmb_MCustLanguage.Name = "Cmb_MCustLanguage"
        resources.ApplyResources(Me.lbl_CusLang, "lbl_CusLang")
        Me.lbl_CusLang.Name = "lbl_CusLang"
        resources.ApplyResources(Me.lbl_CusPrinter, "lbl_CusPrinter")
        Me.lbl_CusPrinter.Name = "lbl_CusPrinter"
        resources.ApplyResources(Me.lbl_CusReports, "lbl_CusReports")
        Me.lbl_CusReports.Name = "lbl_CusReports"
        resources.ApplyResources(Me.Btn_MBack, "Btn_MBack")
        Me.Btn_MBack.Name = "Btn_MBack"
        Me.Btn_MBack.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Btn_MSave, "Btn_MSave")
        Me.Btn_MSave.Name = "Btn_MSave"
        Me.Btn_MSave.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.TabP_TabCards, "TabP_TabCards")
        Me.TabP_TabCards.Controls.Add(Me.GroupBox2)
        Me.TabP_TabCards.Controls.Add(Me.chk_ReaptCardReader)
        Me.TabP_TabCards.Controls.Add(Me.chk_EnterCardManual)
        Me.TabP_TabCards.Controls.Add(Me.cmbMode)
        Me.TabP_TabCards.Controls.Add(Me.lbl_mode)
        Me.TabP_TabCards.Controls.Add(Me.lbl_secretKey)
        Me.TabP_TabCards.Controls.Add(Me.txtSecretKey)
        Me.TabP_TabCards.Controls.Add(Me.lbl_Tamplate1)
        Me.TabP_TabCards.Controls.Add(Me.cmbTamplate)
        Me.TabP_TabCards.Controls.Add(Me.lbl_Tamplate)
        Me.TabP_TabCards.Controls.Add(Me.cmbBank)
        Me.TabP_TabCards.Controls.Add(Me.lbl_ZipCode)
        Me.TabP_TabCards.Controls.Add(Me.lbl_AccountID)
        Me.TabP_TabCards.Controls.Add(Me.lbl_BankName)
        Me.TabP_TabCards.Controls.Add(Me.txtZipCode)
        Me.TabP_TabCards.Controls.Add(Me.txtAccountId)
        Me.TabP_TabCards.Controls.Add(Me.btn_SaveCards)
        Me.TabP_TabCards.Controls.Add(Me.btn_ExitCards)
        Me.TabP_TabCards.Name = "TabP_TabCards"
        Me.TabP_TabCards.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Controls.Add(Me.lbl_PathTransfer)
        Me.GroupBox2.Controls.Add(Me.txtPathTransfer)
        Me.GroupBox2.Controls.Add(Me.lbl_FtpPWD)
        Me.GroupBox2.Controls.Add(Me.TxtFtpPwd)
        Me.GroupBox2.Controls.Add(Me.lbl_FtpUserName)
        Me.GroupBox2.Controls.Add(Me.TxtFtpUserName)
        Me.GroupBox2.Controls.Add(Me.lbl_URL)
        Me.GroupBox2.Controls.Add(Me.txtFtpURL)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        resources.ApplyResources(Me.lbl_PathTransfer, "lbl_PathTransfer")
        Me.lbl_PathTransfer.Name = "lbl_PathTransfer"
        resources.ApplyResources(Me.txtPathTransfer, "txtPathTransfer")
        Me.txtPathTransfer.Name = "txtPathTransfer"
        resources.ApplyResources(Me.lbl_FtpPWD, "lbl_FtpPWD")
        Me.lbl_FtpPWD.Name = "lbl_FtpPWD"
        resources.ApplyResources(Me.TxtFtpPwd, "TxtFtpPwd")
        Me.TxtFtpPwd.Name = "TxtFtpPwd"
        resources.ApplyResources(Me.lbl_FtpUserName, "lbl_FtpUserName")
        Me.lbl_FtpUserName.Name = "lbl_FtpUserName"
        resources.ApplyResources(Me.TxtFtpUserName, "TxtFtpUserName")
        Me.TxtFtpUserName.Name = "TxtFtpUserName"
        resources.ApplyResources(Me.lbl_URL, "lbl_URL")
        Me.lbl_URL.Name = "lbl_URL"
        resources.ApplyResources(Me.txtFtpURL, "txtFtpURL")
        Me.txtFtpURL.Name = "txtFtpURL"
        resources.ApplyResources(Me.chk_ReaptCardReader, "chk_ReaptCardReader")
        Me.chk_ReaptCardReader.Name = "chk_ReaptCardReader"
        Me.chk_ReaptCardReader.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.chk_EnterCardManual, "chk_EnterCardManual")
        Me.chk_EnterCardManual.Name = "chk_EnterCardManual"
        Me.chk_EnterCardManual.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.cmbMode, "cmbMode")
        Me.cmbMode.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbMode.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cmbMode.FormattingEnabled = True
        Me.cmbMode.Items.AddRange(New Object() {resources.GetString("cmbMode.Items"), resources.GetString("cmbMode.Items1")})
        Me.cmbMode.Name = "cmbMode"
        resources.ApplyResources(Me.lbl_mode, "lbl_mode")
        Me.lbl_mode.Name = "lbl_mode"
        resources.ApplyResources(Me.lbl_secretKey, "lbl_secretKey")
        Me.lbl_secretKey.Name = "lbl_secretKey"
        resources.ApplyResources(Me.txtSecretKey, "txtSecretKey")
        Me.txtSecretKey.Name = "txtSecretKey"
        resources.ApplyResources(Me.lbl_Tamplate1, "lbl_Tamplate1")
        Me.lbl_Tamplate1.Name = "lbl_Tamplate1"
        resources.ApplyResources(Me.cmbTamplate, "cmbTamplate")
        Me.cmbTamplate.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbTamplate.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cmbTamplate.FormattingEnabled = True
        Me.cmbTamplate.Name = "cmbTamplate"
        resources.ApplyResources(Me.lbl_Tamplate, "lbl_Tamplate")
        Me.lbl_Tamplate.Name = "lbl_Tamplate"
        resources.ApplyResources(Me.cmbBank, "cmbBank")
        Me.cmbBank.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbBank.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbBank.FormattingEnabled = True
        Me.cmbBank.Name = "cmbBank"
        resources.ApplyResources(Me.lbl_ZipCode, "lbl_ZipCode")
        Me.lbl_ZipCode.Name = "lbl_ZipCode"
        resources.ApplyResources(Me.lbl_AccountID, "lbl_AccountID")
        Me.lbl_AccountID.Name = "lbl_AccountID"
        resources.ApplyResources(Me.lbl_BankName, "lbl_BankName")
        Me.lbl_BankName.Name = "lbl_BankName"
        resources.ApplyResources(Me.txtZipCode, "txtZipCode")
        Me.txtZipCode.Name = "txtZipCode"
        resources.ApplyResources(Me.txtAccountId, "txtAccountId")
        Me.txtAccountId.Name = "txtAccountId"
        resources.ApplyResources(Me.btn_SaveCards, "btn_SaveCards")
        Me.btn_SaveCards.Name = "btn_SaveCards"
        Me.btn_SaveCards.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.btn_ExitCards, "btn_ExitCards")
        Me.btn_ExitCards.Name = "btn_ExitCards"
        Me.btn_ExitCards.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.TabP_SettingAPI, "TabP_SettingAPI")
        Me.TabP_SettingAPI.Controls.Add(Me.CB_EBT)
        Me.TabP_SettingAPI.Controls.Add(Me.Label9)
        Me.TabP_SettingAPI.Controls.Add(Me.txtTransactionFee)
        Me.TabP_SettingAPI.Controls.Add(Me.CB_Address)
        Me.TabP_SettingAPI.Controls.Add(Me.CB_Name)
        Me.TabP_SettingAPI.Controls.Add(Me.CB_Email)
        Me.TabP_SettingAPI.Controls.Add(Me.CB_PhoneNo)
        Me.TabP_SettingAPI.Controls.Add(Me.Label8)
        Me.TabP_SettingAPI.Controls.Add(Me.Label7)
        Me.TabP_SettingAPI.Controls.Add(Me.txtTipPercent)
        Me.TabP_SettingAPI.Controls.Add(Me.txtSalePercent)
        Me.TabP_SettingAPI.Controls.Add(Me.Label6)
        Me.TabP_SettingAPI.Controls.Add(Me.Label5)
        Me.TabP_SettingAPI.Controls.Add(Me.txtUrls)
        Me.TabP_SettingAPI.Controls.Add(Me.txtSettings)
        Me.TabP_SettingAPI.Controls.Add(Me.cbIsActive)
        Me.TabP_SettingAPI.Controls.Add(Me.cbRequestType)
        Me.TabP_SettingAPI.Controls.Add(Me.cbIntegrationType)
        Me.TabP_SettingAPI.Controls.Add(Me.Label4)
        Me.TabP_SettingAPI.Controls.Add(Me.Label3)
        Me.TabP_SettingAPI.Controls.Add(Me.txtBaseUrl)
        Me.TabP_SettingAPI.Controls.Add(Me.Label2)
        Me.TabP_SettingAPI.Controls.Add(Me.txtTitle)
        Me.TabP_SettingAPI.Controls.Add(Me.Label1)
        Me.TabP_SettingAPI.Controls.Add(Me.IntegrationLst)
        Me.TabP_SettingAPI.Controls.Add(Me.btn_saveApi)
        Me.TabP_SettingAPI.Controls.Add(Me.btn_BackAPI)
        Me.TabP_SettingAPI.Controls.Add(Me.txt_URL)
        Me.TabP_SettingAPI.Controls.Add(Me.txt_API)
        Me.TabP_SettingAPI.Name = "TabP_SettingAPI"
        Me.TabP_SettingAPI.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.CB_EBT, "CB_EBT")
        Me.CB_EBT.Name = "CB_EBT"
        Me.CB_EBT.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        resources.ApplyResources(Me.txtTransactionFee, "txtTransactionFee")
        Me.txtTransactionFee.Name = "txtTransactionFee"
        resources.ApplyResources(Me.CB_Address, "CB_Address")
        Me.CB_Address.Name = "CB_Address"
        Me.CB_Address.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.CB_Name, "CB_Name")
        Me.CB_Name.Name = "CB_Name"
        Me.CB_Name.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.CB_Email, "CB_Email")
        Me.CB_Email.Name = "CB_Email"
        Me.CB_Email.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.CB_PhoneNo, "CB_PhoneNo")
        Me.CB_PhoneNo.Name = "CB_PhoneNo"
        Me.CB_PhoneNo.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        resources.ApplyResources(Me.txtTipPercent, "txtTipPercent")
        Me.txtTipPercent.Name = "txtTipPercent"
        resources.ApplyResources(Me.txtSalePercent, "txtSalePercent")
        Me.txtSalePercent.Name = "txtSalePercent"
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        resources.ApplyResources(Me.txtUrls, "txtUrls")
        Me.txtUrls.Name = "txtUrls"
        resources.ApplyResources(Me.txtSettings, "txtSettings")
        Me.txtSettings.Name = "txtSettings"
        resources.ApplyResources(Me.cbIsActive, "cbIsActive")
        Me.cbIsActive.Name = "cbIsActive"
        Me.cbIsActive.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.cbRequestType, "cbRequestType")
        Me.cbRequestType.FormattingEnabled = True
        Me.cbRequestType.Name = "cbRequestType"
        resources.ApplyResources(Me.cbIntegrationType, "cbIntegrationType")
        Me.cbIntegrationType.FormattingEnabled = True
        Me.cbIntegrationType.Name = "cbIntegrationType"
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        resources.ApplyResources(Me.txtBaseUrl, "txtBaseUrl")
        Me.txtBaseUrl.Name = "txtBaseUrl"
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        resources.ApplyResources(Me.txtTitle, "txtTitle")
        Me.txtTitle.Name = "txtTitle"
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        resources.ApplyResources(Me.IntegrationLst, "IntegrationLst")
        Me.IntegrationLst.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ID, Me.Title, Me.Type, Me.IsActive})
        Me.IntegrationLst.FullRowSelect = True
        Me.IntegrationLst.GridLines = True
        Me.IntegrationLst.Name = "IntegrationLst"
        Me.IntegrationLst.UseCompatibleStateImageBehavior = False
        Me.IntegrationLst.View = System.Windows.Forms.View.Details
        resources.ApplyResources(Me.ID, "ID")
        resources.ApplyResources(Me.Title, "Title")
        resources.ApplyResources(Me.Type, "Type")
        resources.ApplyResources(Me.IsActive, "IsActive")
        resources.ApplyResources(Me.btn_saveApi, "btn_saveApi")
        Me.btn_saveApi.Name = "btn_saveApi"
        Me.btn_saveApi.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.btn_BackAPI, "btn_BackAPI")
        Me.btn_BackAPI.Name = "btn_BackAPI"
        Me.btn_BackAPI.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.txt_URL, "txt_URL")
        Me.txt_URL.Name = "txt_URL"
        resources.ApplyResources(Me.txt_API, "txt_API")
        Me.txt_API.Name = "txt_API"
        resources.ApplyResources(Me.TabP_WaitSetting, "TabP_WaitSetting")
        Me.TabP_WaitSetting.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TabP_WaitSetting.Controls.Add(Me.Chk_DelBlack)
        Me.TabP_WaitSetting.Controls.Add(Me.btn_SaveBlack)
        Me.TabP_WaitSetting.Controls.Add(Me.btn_BackBlack)
        Me.TabP_WaitSetting.Controls.Add(Me.txtStartBlack)
        Me.TabP_WaitSetting.Controls.Add(Me.lbl_StarWait)
        Me.TabP_WaitSetting.Controls.Add(Me.CmbBlack)
        Me.TabP_WaitSetting.Controls.Add(Me.lbl_WaitNo)
        Me.TabP_WaitSetting.Name = "TabP_WaitSetting"
        resources.ApplyResources(Me.Chk_DelBlack, "Chk_DelBlack")
        Me.Chk_DelBlack.Controls.Add(Me.TxtPeriodOldest)
        Me.Chk_DelBlack.Controls.Add(Me.CmbAouto)
        Me.Chk_DelBlack.Controls.Add(Me.RB_DelManual)
        Me.Chk_DelBlack.Controls.Add(Me.RB_DelAouto)
        Me.Chk_DelBlack.Name = "Chk_DelBlack"
        Me.Chk_DelBlack.TabStop = False
        resources.ApplyResources(Me.TxtPeriodOldest, "TxtPeriodOldest")
        Me.TxtPeriodOldest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPeriodOldest.Name = "TxtPeriodOldest"
        resources.ApplyResources(Me.CmbAouto, "CmbAouto")
        Me.CmbAouto.FormattingEnabled = True
        Me.CmbAouto.Items.AddRange(New Object() {resources.GetString("CmbAouto.Items"), resources.GetString("CmbAouto.Items1"), resources.GetString("CmbAouto.Items2")})
        Me.CmbAouto.Name = "CmbAouto"
        resources.ApplyResources(Me.RB_DelManual, "RB_DelManual")
        Me.RB_DelManual.Name = "RB_DelManual"
        Me.RB_DelManual.TabStop = True
        Me.RB_DelManual.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.RB_DelAouto, "RB_DelAouto")
        Me.RB_DelAouto.Name = "RB_DelAouto"
        Me.RB_DelAouto.TabStop = True
        Me.RB_DelAouto.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.btn_SaveBlack, "btn_SaveBlack")
        Me.btn_SaveBlack.Name = "btn_SaveBlack"
        Me.btn_SaveBlack.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.btn_BackBlack, "btn_BackBlack")
        Me.btn_BackBlack.Name = "btn_BackBlack"
        Me.btn_BackBlack.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.txtStartBlack, "txtStartBlack")
        Me.txtStartBlack.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStartBlack.Name = "txtStartBlack"
        resources.ApplyResources(Me.lbl_StarWait, "lbl_StarWait")
        Me.lbl_StarWait.Name = "lbl_StarWait"
        resources.ApplyResources(Me.CmbBlack, "CmbBlack")
        Me.CmbBlack.FormattingEnabled = True
        Me.CmbBlack.Items.AddRange(New Object() {resources.GetString("CmbBlack.Items"), resources.GetString("CmbBlack.Items1"), resources.GetString("CmbBlack.Items2"), resources.GetString("CmbBlack.Items3"), resources.GetString("CmbBlack.Items4"), resources.GetString("CmbBlack.Items5")})
        Me.CmbBlack.Name = "CmbBlack"
        resources.ApplyResources(Me.lbl_WaitNo, "lbl_WaitNo")
        Me.lbl_WaitNo.Name = "lbl_WaitNo"
        resources.ApplyResources(Me.TabP_TransferTaxSettings, "TabP_TransferTaxSettings")
        Me.TabP_TransferTaxSettings.Controls.Add(Me.GB_CompanyInfo)
        Me.TabP_TransferTaxSettings.Controls.Add(Me.lbl_TransferInvoice)
        Me.TabP_TransferTaxSettings.Controls.Add(Me.btnTaxTransfer)
        Me.TabP_TransferTaxSettings.Controls.Add(Me.btn_SaveTransTax)
        Me.TabP_TransferTaxSettings.Controls.Add(Me.btn_BackTransTax)
        Me.TabP_TransferTaxSettings.Name = "TabP_TransferTaxSettings"
        Me.TabP_TransferTaxSettings.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.GB_CompanyInfo, "GB_CompanyInfo")
        Me.GB_CompanyInfo.Controls.Add(Me.TextBox6)
        Me.GB_CompanyInfo.Controls.Add(Me.lbl_IncomeSourceSeq)
        Me.GB_CompanyInfo.Controls.Add(Me.TextBox5)
        Me.GB_CompanyInfo.Controls.Add(Me.lbl_SecretKeyTax)
        Me.GB_CompanyInfo.Controls.Add(Me.TextBox4)
        Me.GB_CompanyInfo.Controls.Add(Me.lbl_ClientID)
        Me.GB_CompanyInfo.Controls.Add(Me.TextBox3)
        Me.GB_CompanyInfo.Controls.Add(Me.lbl_UserTax)
        Me.GB_CompanyInfo.Controls.Add(Me.TextBox2)
        Me.GB_CompanyInfo.Controls.Add(Me.lbl_TaxNumber)
        Me.GB_CompanyInfo.Controls.Add(Me.TextBox1)
        Me.GB_CompanyInfo.Controls.Add(Me.lbl_CompanyName)
        Me.GB_CompanyInfo.Name = "GB_CompanyInfo"
        Me.GB_CompanyInfo.TabStop = False
        resources.ApplyResources(Me.TextBox6, "TextBox6")
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox6.Name = "TextBox6"
        resources.ApplyResources(Me.lbl_IncomeSourceSeq, "lbl_IncomeSourceSeq")
        Me.lbl_IncomeSourceSeq.Name = "lbl_IncomeSourceSeq"
        resources.ApplyResources(Me.TextBox5, "TextBox5")
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox5.Name = "TextBox5"
        resources.ApplyResources(Me.lbl_SecretKeyTax, "lbl_SecretKeyTax")
        Me.lbl_SecretKeyTax.Name = "lbl_SecretKeyTax"
        resources.ApplyResources(Me.TextBox4, "TextBox4")
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox4.Name = "TextBox4"
        resources.ApplyResources(Me.lbl_ClientID, "lbl_ClientID")
        Me.lbl_ClientID.Name = "lbl_ClientID"
        resources.ApplyResources(Me.TextBox3, "TextBox3")
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox3.Name = "TextBox3"
        resources.ApplyResources(Me.lbl_UserTax, "lbl_UserTax")
        Me.lbl_UserTax.Name = "lbl_UserTax"
        resources.ApplyResources(Me.TextBox2, "TextBox2")
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Name = "TextBox2"
        resources.ApplyResources(Me.lbl_TaxNumber, "lbl_TaxNumber")
        Me.lbl_TaxNumber.Name = "lbl_TaxNumber"
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Name = "TextBox1"
        resources.ApplyResources(Me.lbl_CompanyName, "lbl_CompanyName")
        Me.lbl_CompanyName.Name = "lbl_CompanyName"
        resources.ApplyResources(Me.lbl_TransferInvoice, "lbl_TransferInvoice")
        Me.lbl_TransferInvoice.Name = "lbl_TransferInvoice"
        resources.ApplyResources(Me.btnTaxTransfer, "btnTaxTransfer")
        Me.btnTaxTransfer.IsToggled = False
        Me.btnTaxTransfer.Name = "btnTaxTransfer"
        Me.btnTaxTransfer.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.btn_SaveTransTax, "btn_SaveTransTax")
        Me.btn_SaveTransTax.Name = "btn_SaveTransTax"
        Me.btn_SaveTransTax.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.btn_BackTransTax, "btn_BackTransTax")
        Me.btn_BackTransTax.Name = "btn_BackTransTax"
        Me.btn_BackTransTax.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.cmbFRMPaymentSize, "cmbFRMPaymentSize")
        Me.cmbFRMPaymentSize.FormattingEnabled = True
        Me.cmbFRMPaymentSize.Items.AddRange(New Object() {resources.GetString("cmbFRMPaymentSize.Items"), resources.GetString("cmbFRMPaymentSize.Items1")})
        Me.cmbFRMPaymentSize.Name = "cmbFRMPaymentSize"
        resources.ApplyResources(Me.lbl_screensize, "lbl_screensize")
        Me.lbl_screensize.Name = "lbl_screensize"
        resources.ApplyResources(Me.cmdPoints, "cmdPoints")
        Me.cmdPoints.DisplayMember = "1"
        Me.cmdPoints.FormattingEnabled = True
        Me.cmdPoints.Items.AddRange(New Object() {resources.GetString("cmdPoints.Items")})
        Me.cmdPoints.Name = "cmdPoints"
        Me.cmdPoints.ValueMember = "1"
        resources.ApplyResources(Me.lbl_PointNumber, "lbl_PointNumber")
        Me.lbl_PointNumber.Name = "lbl_PointNumber"
        resources.ApplyResources(Me.SaveFileDialog1, "SaveFileDialog1")
        resources.ApplyResources(Me.OpenFileDialog, "OpenFileDialog")
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.cmbFRMPaymentSize)
        Me.GroupBox1.Controls.Add(Me.integrationTab)
        Me.GroupBox1.Controls.Add(Me.cmdPoints)
        Me.GroupBox1.Controls.Add(Me.lbl_screensize)
        Me.GroupBox1.Controls.Add(Me.lbl_PointNumber)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frm_ProgramSettings"
        Me.TopMost = True
        Me.integrationTab.ResumeLayout(False)
        Me.TabP_OrderSettings.ResumeLayout(False)
        CType(Me.Num_MaxOrderNumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GB_Printlanguage.ResumeLayout(False)
        Me.TabP_VoucherSetting.ResumeLayout(False)
        Me.TabP_VoucherSetting.PerformLayout()
        CType(Me.nudCountDaysPrint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudNoOfCopy2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.nudNoOfCopy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudReturnPairod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudValidDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabP_DeliveryReport.ResumeLayout(False)
        Me.TabP_DeliveryReport.PerformLayout()
        Me.TabP_CookerReport.ResumeLayout(False)
        Me.TabP_CookerReport.PerformLayout()
        Me.TabP_WatingReport.ResumeLayout(False)
        Me.TabP_WatingReport.PerformLayout()
        CType(Me.NudNoOfCopyForPinding, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabP_GeneralSetting.ResumeLayout(False)
        Me.TabP_GeneralSetting.PerformLayout()
        CType(Me.nudShownGroupInSalesInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudNoOfItemsPerLine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabP_BarcodeSetting.ResumeLayout(False)
        Me.GB_BarcodeLabelPrinter.ResumeLayout(False)
        Me.TabP_DisplaySetting.ResumeLayout(False)
        Me.TabP_DisplaySetting.PerformLayout()
        Me.TabP_TabImage.ResumeLayout(False)
        Me.TabP_TabImage.PerformLayout()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabP_TabColors.ResumeLayout(False)
        Me.TabP_TabColors.PerformLayout()
        CType(Me.NumaricCustomerFontSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Num_LineSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.S5.ResumeLayout(False)
        Me.S5.PerformLayout()
        Me.S6.ResumeLayout(False)
        Me.S6.PerformLayout()
        Me.S1.ResumeLayout(False)
        Me.S1.PerformLayout()
        Me.S3.ResumeLayout(False)
        Me.S3.PerformLayout()
        Me.S2.ResumeLayout(False)
        Me.S2.PerformLayout()
        Me.S7.ResumeLayout(False)
        Me.S7.PerformLayout()
        Me.S4.ResumeLayout(False)
        Me.S4.PerformLayout()
        Me.TabP_TabBackup.ResumeLayout(False)
        Me.TabP_TabBackup.PerformLayout()
        Me.TabP_TabInventories.ResumeLayout(False)
        Me.TabP_TabActivePoints.ResumeLayout(False)
        Me.TabP_TabActivePoints.PerformLayout()
        Me.TabP_TabAccountIntegration.ResumeLayout(False)
        Me.TabP_TabAccountIntegration.PerformLayout()
        CType(Me.GV_AllMasterPurchase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabP_TabPoint.ResumeLayout(False)
        Me.TabP_TabCurrency.ResumeLayout(False)
        Me.TabP_TabCurrency.PerformLayout()
        Me.TabP_TabMaintenance.ResumeLayout(False)
        Me.GB_LabelMantinance.ResumeLayout(False)
        Me.GB_LabelMantinance.PerformLayout()
        Me.GB_CustMantinance.ResumeLayout(False)
        Me.GB_CustMantinance.PerformLayout()
        Me.TabP_TabCards.ResumeLayout(False)
        Me.TabP_TabCards.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabP_SettingAPI.ResumeLayout(False)
        Me.TabP_SettingAPI.PerformLayout()
        Me.TabP_WaitSetting.ResumeLayout(False)
        Me.TabP_WaitSetting.PerformLayout()
        Me.Chk_DelBlack.ResumeLayout(False)
        Me.Chk_DelBlack.PerformLayout()
        Me.TabP_TransferTaxSettings.ResumeLayout(False)
        Me.GB_CompanyInfo.ResumeLayout(False)
        Me.GB_CompanyInfo.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


End Class
