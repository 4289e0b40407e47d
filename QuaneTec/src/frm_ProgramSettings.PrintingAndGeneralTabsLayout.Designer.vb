Partial Class frm_ProgramSettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim ResourceManager As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ProgramSettings))
        ResourceManager.ApplyResources(Me.lbl_CopiesCount, "lbl_CopiesCount")
        Me.lbl_CopiesCount.Name = "lbl_CopiesCount"
        ResourceManager.ApplyResources(Me.lbl_SecondInvoice, "lbl_SecondInvoice")
        Me.lbl_SecondInvoice.Name = "lbl_SecondInvoice"
        ResourceManager.ApplyResources(Me.txtTakeAwayBtn, "txtTakeAwayBtn")
        Me.txtTakeAwayBtn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTakeAwayBtn.Name = "txtTakeAwayBtn"
        ResourceManager.ApplyResources(Me.lbl_FirstInvoice, "lbl_FirstInvoice")
        Me.lbl_FirstInvoice.Name = "lbl_FirstInvoice"
        ResourceManager.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Controls.Add(Me.lbl_PrinterCheckName)
        Me.GroupBox3.Controls.Add(Me.cmdPrinterNameKP)
        Me.GroupBox3.Controls.Add(Me.cmbPrinterCheckName)
        Me.GroupBox3.Controls.Add(Me.lbl_InvoiceLanguage)
        Me.GroupBox3.Controls.Add(Me.cmdReportLanguageKP)
        Me.GroupBox3.Controls.Add(Me.cmdActivityKP)
        Me.GroupBox3.Controls.Add(Me.lbl_InvoicePrinter)
        Me.GroupBox3.Controls.Add(Me.lbl_PrintInvoicenow)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        ResourceManager.ApplyResources(Me.lbl_PrinterCheckName, "lbl_PrinterCheckName")
        Me.lbl_PrinterCheckName.Name = "lbl_PrinterCheckName"
        ResourceManager.ApplyResources(Me.cmdPrinterNameKP, "cmdPrinterNameKP")
        Me.cmdPrinterNameKP.FormattingEnabled = True
        Me.cmdPrinterNameKP.Name = "cmdPrinterNameKP"
        ResourceManager.ApplyResources(Me.cmbPrinterCheckName, "cmbPrinterCheckName")
        Me.cmbPrinterCheckName.FormattingEnabled = True
        Me.cmbPrinterCheckName.Name = "cmbPrinterCheckName"
        ResourceManager.ApplyResources(Me.lbl_InvoiceLanguage, "lbl_InvoiceLanguage")
        Me.lbl_InvoiceLanguage.Name = "lbl_InvoiceLanguage"
        ResourceManager.ApplyResources(Me.cmdReportLanguageKP, "cmdReportLanguageKP")
        Me.cmdReportLanguageKP.FormattingEnabled = True
        Me.cmdReportLanguageKP.Items.AddRange(New Object() {ResourceManager.GetString("cmdReportLanguageKP.Items"), ResourceManager.GetString("cmdReportLanguageKP.Items1")})
        Me.cmdReportLanguageKP.Name = "cmdReportLanguageKP"
        ResourceManager.ApplyResources(Me.cmdActivityKP, "cmdActivityKP")
        Me.cmdActivityKP.FormattingEnabled = True
        Me.cmdActivityKP.Items.AddRange(New Object() {ResourceManager.GetString("cmdActivityKP.Items"), ResourceManager.GetString("cmdActivityKP.Items1")})
        Me.cmdActivityKP.Name = "cmdActivityKP"
        ResourceManager.ApplyResources(Me.lbl_InvoicePrinter, "lbl_InvoicePrinter")
        Me.lbl_InvoicePrinter.Name = "lbl_InvoicePrinter"
        ResourceManager.ApplyResources(Me.lbl_PrintInvoicenow, "lbl_PrintInvoicenow")
        Me.lbl_PrintInvoicenow.Name = "lbl_PrintInvoicenow"
        ResourceManager.ApplyResources(Me.cmbPerformaInvoiceType, "cmbPerformaInvoiceType")
        Me.cmbPerformaInvoiceType.FormattingEnabled = True
        Me.cmbPerformaInvoiceType.Items.AddRange(New Object() {ResourceManager.GetString("cmbPerformaInvoiceType.Items"), ResourceManager.GetString("cmbPerformaInvoiceType.Items1")})
        Me.cmbPerformaInvoiceType.Name = "cmbPerformaInvoiceType"
        ResourceManager.ApplyResources(Me.nudNoOfCopy, "nudNoOfCopy")
        Me.nudNoOfCopy.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.nudNoOfCopy.Name = "nudNoOfCopy"
        Me.nudNoOfCopy.Value = New Decimal(New Integer() {1, 0, 0, 0})
        ResourceManager.ApplyResources(Me.cb_ReturnFromInvoice, "cb_ReturnFromInvoice")
        Me.cb_ReturnFromInvoice.Checked = True
        Me.cb_ReturnFromInvoice.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb_ReturnFromInvoice.Name = "cb_ReturnFromInvoice"
        Me.cb_ReturnFromInvoice.UseVisualStyleBackColor = True
        ResourceManager.ApplyResources(Me.lbl_Perday1, "lbl_Perday1")
        Me.lbl_Perday1.Name = "lbl_Perday1"
        ResourceManager.ApplyResources(Me.nudReturnPairod, "nudReturnPairod")
        Me.nudReturnPairod.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.nudReturnPairod.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudReturnPairod.Name = "nudReturnPairod"
        Me.nudReturnPairod.Value = New Decimal(New Integer() {1, 0, 0, 0})
        ResourceManager.ApplyResources(Me.lbl_ReturnValidity, "lbl_ReturnValidity")
        Me.lbl_ReturnValidity.Name = "lbl_ReturnValidity"
        ResourceManager.ApplyResources(Me.cmbA4Print, "cmbA4Print")
        Me.cmbA4Print.FormattingEnabled = True
        Me.cmbA4Print.Items.AddRange(New Object() {ResourceManager.GetString("cmbA4Print.Items"), ResourceManager.GetString("cmbA4Print.Items1")})
        Me.cmbA4Print.Name = "cmbA4Print"
        ResourceManager.ApplyResources(Me.cmbA4PrinterName, "cmbA4PrinterName")
        Me.cmbA4PrinterName.FormattingEnabled = True
        Me.cmbA4PrinterName.Name = "cmbA4PrinterName"
        ResourceManager.ApplyResources(Me.lbl_PercentageMark, "lbl_PercentageMark")
        Me.lbl_PercentageMark.Name = "lbl_PercentageMark"
        ResourceManager.ApplyResources(Me.cmbFlavoreTaxPer, "cmbFlavoreTaxPer")
        Me.cmbFlavoreTaxPer.FormattingEnabled = True
        Me.cmbFlavoreTaxPer.Name = "cmbFlavoreTaxPer"
        ResourceManager.ApplyResources(Me.lbl_FlaverTaxPercentage, "lbl_FlaverTaxPercentage")
        Me.lbl_FlaverTaxPercentage.Name = "lbl_FlaverTaxPercentage"
        ResourceManager.ApplyResources(Me.lbl_PerDay, "lbl_PerDay")
        Me.lbl_PerDay.Name = "lbl_PerDay"
        ResourceManager.ApplyResources(Me.nudValidDate, "nudValidDate")
        Me.nudValidDate.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.nudValidDate.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudValidDate.Name = "nudValidDate"
        Me.nudValidDate.Value = New Decimal(New Integer() {1, 0, 0, 0})
        ResourceManager.ApplyResources(Me.lbl_giftvoucherExpiry, "lbl_giftvoucherExpiry")
        Me.lbl_giftvoucherExpiry.Name = "lbl_giftvoucherExpiry"
        ResourceManager.ApplyResources(Me.cmdShoTaxButton, "cmdShoTaxButton")
        Me.cmdShoTaxButton.FormattingEnabled = True
        Me.cmdShoTaxButton.Items.AddRange(New Object() {ResourceManager.GetString("cmdShoTaxButton.Items"), ResourceManager.GetString("cmdShoTaxButton.Items1")})
        Me.cmdShoTaxButton.Name = "cmdShoTaxButton"
        ResourceManager.ApplyResources(Me.lbl_ShowTaxButton, "lbl_ShowTaxButton")
        Me.lbl_ShowTaxButton.Name = "lbl_ShowTaxButton"
        ResourceManager.ApplyResources(Me.lbl_PrintCopyLanguage, "lbl_PrintCopyLanguage")
        Me.lbl_PrintCopyLanguage.Name = "lbl_PrintCopyLanguage"
        ResourceManager.ApplyResources(Me.lbl_RePrint, "lbl_RePrint")
        Me.lbl_RePrint.Name = "lbl_RePrint"
        ResourceManager.ApplyResources(Me.cmbLanguafeOfInvoiceLastPrint, "cmbLanguafeOfInvoiceLastPrint")
        Me.cmbLanguafeOfInvoiceLastPrint.FormattingEnabled = True
        Me.cmbLanguafeOfInvoiceLastPrint.Items.AddRange(New Object() {ResourceManager.GetString("cmbLanguafeOfInvoiceLastPrint.Items"), ResourceManager.GetString("cmbLanguafeOfInvoiceLastPrint.Items1")})
        Me.cmbLanguafeOfInvoiceLastPrint.Name = "cmbLanguafeOfInvoiceLastPrint"
        ResourceManager.ApplyResources(Me.cmbTypeOfInvoiceLastPrint, "cmbTypeOfInvoiceLastPrint")
        Me.cmbTypeOfInvoiceLastPrint.FormattingEnabled = True
        Me.cmbTypeOfInvoiceLastPrint.Items.AddRange(New Object() {ResourceManager.GetString("cmbTypeOfInvoiceLastPrint.Items"), ResourceManager.GetString("cmbTypeOfInvoiceLastPrint.Items1")})
        Me.cmbTypeOfInvoiceLastPrint.Name = "cmbTypeOfInvoiceLastPrint"
        ResourceManager.ApplyResources(Me.cmdTypeOfPriceIP, "cmdTypeOfPriceIP")
        Me.cmdTypeOfPriceIP.FormattingEnabled = True
        Me.cmdTypeOfPriceIP.Items.AddRange(New Object() {ResourceManager.GetString("cmdTypeOfPriceIP.Items"), ResourceManager.GetString("cmdTypeOfPriceIP.Items1")})
        Me.cmdTypeOfPriceIP.Name = "cmdTypeOfPriceIP"
        ResourceManager.ApplyResources(Me.lbl_InvoiceType, "lbl_InvoiceType")
        Me.lbl_InvoiceType.Name = "lbl_InvoiceType"
        ResourceManager.ApplyResources(Me.btn_SaveInvoice, "btn_SaveInvoice")
        Me.btn_SaveInvoice.Name = "btn_SaveInvoice"
        Me.btn_SaveInvoice.UseVisualStyleBackColor = True
        ResourceManager.ApplyResources(Me.btn_InvoiceBack, "btn_InvoiceBack")
        Me.btn_InvoiceBack.Name = "btn_InvoiceBack"
        Me.btn_InvoiceBack.UseVisualStyleBackColor = True
        ResourceManager.ApplyResources(Me.lbl_PerformaInvType, "lbl_PerformaInvType")
        Me.lbl_PerformaInvType.Name = "lbl_PerformaInvType"
        ResourceManager.ApplyResources(Me.lbl_NumberofCopies1, "lbl_NumberofCopies1")
        Me.lbl_NumberofCopies1.Name = "lbl_NumberofCopies1"
        ResourceManager.ApplyResources(Me.cb_ReturnInvoiceByCasheir, "cb_ReturnInvoiceByCasheir")
        Me.cb_ReturnInvoiceByCasheir.Checked = True
        Me.cb_ReturnInvoiceByCasheir.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb_ReturnInvoiceByCasheir.Name = "cb_ReturnInvoiceByCasheir"
        Me.cb_ReturnInvoiceByCasheir.UseVisualStyleBackColor = True
        ResourceManager.ApplyResources(Me.TabP_DeliveryReport, "TabP_DeliveryReport")
        Me.TabP_DeliveryReport.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TabP_DeliveryReport.Controls.Add(Me.Label115)
        Me.TabP_DeliveryReport.Controls.Add(Me.cmbDelvCostTaxPer)
        Me.TabP_DeliveryReport.Controls.Add(Me.lbl_X2)
        Me.TabP_DeliveryReport.Controls.Add(Me.lbl_X)
        Me.TabP_DeliveryReport.Controls.Add(Me.lbl_Per2)
        Me.TabP_DeliveryReport.Controls.Add(Me.cmbDelvTaxPer)
        Me.TabP_DeliveryReport.Controls.Add(Me.cb_CalculateDeliveryCostInSalesReport)
        Me.TabP_DeliveryReport.Controls.Add(Me.cb_CalculateDeliveryValueinSalesReport)
        Me.TabP_DeliveryReport.Controls.Add(Me.txtDeliveryCost)
        Me.TabP_DeliveryReport.Controls.Add(Me.lbl_DeliveryCost)
        Me.TabP_DeliveryReport.Controls.Add(Me.txtNumberOfCopies)
        Me.TabP_DeliveryReport.Controls.Add(Me.txtDeliveryValue)
        Me.TabP_DeliveryReport.Controls.Add(Me.lbl_DeliveryNumberofCopy)
        Me.TabP_DeliveryReport.Controls.Add(Me.lbl_DeliveryValue)
        Me.TabP_DeliveryReport.Controls.Add(Me.cmdActivityDP)
        Me.TabP_DeliveryReport.Controls.Add(Me.lbl_PrintDelivery)
        Me.TabP_DeliveryReport.Controls.Add(Me.btn_SaveDelivery)
        Me.TabP_DeliveryReport.Controls.Add(Me.cmdPrinterNameDP)
        Me.TabP_DeliveryReport.Controls.Add(Me.btn_Back5)
        Me.TabP_DeliveryReport.Controls.Add(Me.lbl_DeliveryPrinter)
        Me.TabP_DeliveryReport.Controls.Add(Me.lbl_DeliveryLanguage)
        Me.TabP_DeliveryReport.Controls.Add(Me.cmdReportLanguageDP)
        Me.TabP_DeliveryReport.Name = "TabP_DeliveryReport"
        ResourceManager.ApplyResources(Me.Label115, "Label115")
        Me.Label115.Name = "Label115"
        ResourceManager.ApplyResources(Me.cmbDelvCostTaxPer, "cmbDelvCostTaxPer")
        Me.cmbDelvCostTaxPer.FormattingEnabled = True
        Me.cmbDelvCostTaxPer.Name = "cmbDelvCostTaxPer"
        ResourceManager.ApplyResources(Me.lbl_X2, "lbl_X2")
        Me.lbl_X2.Name = "lbl_X2"
        ResourceManager.ApplyResources(Me.lbl_X, "lbl_X")
        Me.lbl_X.Name = "lbl_X"
        ResourceManager.ApplyResources(Me.lbl_Per2, "lbl_Per2")
        Me.lbl_Per2.Name = "lbl_Per2"
        ResourceManager.ApplyResources(Me.cmbDelvTaxPer, "cmbDelvTaxPer")
        Me.cmbDelvTaxPer.FormattingEnabled = True
        Me.cmbDelvTaxPer.Name = "cmbDelvTaxPer"
        ResourceManager.ApplyResources(Me.cb_CalculateDeliveryCostInSalesReport, "cb_CalculateDeliveryCostInSalesReport")
        Me.cb_CalculateDeliveryCostInSalesReport.Checked = True
        Me.cb_CalculateDeliveryCostInSalesReport.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb_CalculateDeliveryCostInSalesReport.Name = "cb_CalculateDeliveryCostInSalesReport"
        Me.cb_CalculateDeliveryCostInSalesReport.UseVisualStyleBackColor = True
        ResourceManager.ApplyResources(Me.cb_CalculateDeliveryValueinSalesReport, "cb_CalculateDeliveryValueinSalesReport")
        Me.cb_CalculateDeliveryValueinSalesReport.Checked = True
        Me.cb_CalculateDeliveryValueinSalesReport.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb_CalculateDeliveryValueinSalesReport.Name = "cb_CalculateDeliveryValueinSalesReport"
        Me.cb_CalculateDeliveryValueinSalesReport.UseVisualStyleBackColor = True
        ResourceManager.ApplyResources(Me.txtDeliveryCost, "txtDeliveryCost")
        Me.txtDeliveryCost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDeliveryCost.Name = "txtDeliveryCost"
        ResourceManager.ApplyResources(Me.lbl_DeliveryCost, "lbl_DeliveryCost")
        Me.lbl_DeliveryCost.Name = "lbl_DeliveryCost"
        ResourceManager.ApplyResources(Me.txtNumberOfCopies, "txtNumberOfCopies")
        Me.txtNumberOfCopies.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNumberOfCopies.Name = "txtNumberOfCopies"
        ResourceManager.ApplyResources(Me.txtDeliveryValue, "txtDeliveryValue")
        Me.txtDeliveryValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDeliveryValue.Name = "txtDeliveryValue"
        ResourceManager.ApplyResources(Me.lbl_DeliveryNumberofCopy, "lbl_DeliveryNumberofCopy")
        Me.lbl_DeliveryNumberofCopy.Name = "lbl_DeliveryNumberofCopy"
        ResourceManager.ApplyResources(Me.lbl_DeliveryValue, "lbl_DeliveryValue")
        Me.lbl_DeliveryValue.Name = "lbl_DeliveryValue"
        ResourceManager.ApplyResources(Me.cmdActivityDP, "cmdActivityDP")
        Me.cmdActivityDP.FormattingEnabled = True
        Me.cmdActivityDP.Items.AddRange(New Object() {ResourceManager.GetString("cmdActivityDP.Items"), ResourceManager.GetString("cmdActivityDP.Items1")})
        Me.cmdActivityDP.Name = "cmdActivityDP"
        ResourceManager.ApplyResources(Me.lbl_PrintDelivery, "lbl_PrintDelivery")
        Me.lbl_PrintDelivery.Name = "lbl_PrintDelivery"
        ResourceManager.ApplyResources(Me.btn_SaveDelivery, "btn_SaveDelivery")
        Me.btn_SaveDelivery.Name = "btn_SaveDelivery"
        Me.btn_SaveDelivery.UseVisualStyleBackColor = True
        ResourceManager.ApplyResources(Me.cmdPrinterNameDP, "cmdPrinterNameDP")
        Me.cmdPrinterNameDP.FormattingEnabled = True
        Me.cmdPrinterNameDP.Name = "cmdPrinterNameDP"
        ResourceManager.ApplyResources(Me.btn_Back5, "btn_Back5")
        Me.btn_Back5.Name = "btn_Back5"
        Me.btn_Back5.UseVisualStyleBackColor = True
        ResourceManager.ApplyResources(Me.lbl_DeliveryPrinter, "lbl_DeliveryPrinter")
        Me.lbl_DeliveryPrinter.Name = "lbl_DeliveryPrinter"
        ResourceManager.ApplyResources(Me.lbl_DeliveryLanguage, "lbl_DeliveryLanguage")
        Me.lbl_DeliveryLanguage.Name = "lbl_DeliveryLanguage"
        ResourceManager.ApplyResources(Me.cmdReportLanguageDP, "cmdReportLanguageDP")
        Me.cmdReportLanguageDP.FormattingEnabled = True
        Me.cmdReportLanguageDP.Items.AddRange(New Object() {ResourceManager.GetString("cmdReportLanguageDP.Items"), ResourceManager.GetString("cmdReportLanguageDP.Items1")})
        Me.cmdReportLanguageDP.Name = "cmdReportLanguageDP"
        ResourceManager.ApplyResources(Me.TabP_CookerReport, "TabP_CookerReport")
        Me.TabP_CookerReport.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TabP_CookerReport.Controls.Add(Me.lbl_Hint)
        Me.TabP_CookerReport.Controls.Add(Me.cmdKitchenPrinterType)
        Me.TabP_CookerReport.Controls.Add(Me.lbl_KitchenPrinterway)
        Me.TabP_CookerReport.Controls.Add(Me.cmdActivityIP)
        Me.TabP_CookerReport.Controls.Add(Me.lbl_PrintKitchenOrder)
        Me.TabP_CookerReport.Controls.Add(Me.btn_Savekitchen)
        Me.TabP_CookerReport.Controls.Add(Me.cmdPrinterNameIP)
        Me.TabP_CookerReport.Controls.Add(Me.btn_Back2)
        Me.TabP_CookerReport.Controls.Add(Me.lbl_KitchenPrinter)
        Me.TabP_CookerReport.Controls.Add(Me.lbl_KitchenLanguage)
        Me.TabP_CookerReport.Controls.Add(Me.cmdReportLanguageIP)
        Me.TabP_CookerReport.Name = "TabP_CookerReport"
        ResourceManager.ApplyResources(Me.lbl_Hint, "lbl_Hint")
        Me.lbl_Hint.ForeColor = System.Drawing.Color.Red
        Me.lbl_Hint.Name = "lbl_Hint"
        ResourceManager.ApplyResources(Me.cmdKitchenPrinterType, "cmdKitchenPrinterType")
        Me.cmdKitchenPrinterType.FormattingEnabled = True
        Me.cmdKitchenPrinterType.Items.AddRange(New Object() {ResourceManager.GetString("cmdKitchenPrinterType.Items"), ResourceManager.GetString("cmdKitchenPrinterType.Items1")})
        Me.cmdKitchenPrinterType.Name = "cmdKitchenPrinterType"
        ResourceManager.ApplyResources(Me.lbl_KitchenPrinterway, "lbl_KitchenPrinterway")
        Me.lbl_KitchenPrinterway.Name = "lbl_KitchenPrinterway"
        ResourceManager.ApplyResources(Me.cmdActivityIP, "cmdActivityIP")
        Me.cmdActivityIP.FormattingEnabled = True
        Me.cmdActivityIP.Items.AddRange(New Object() {ResourceManager.GetString("cmdActivityIP.Items"), ResourceManager.GetString("cmdActivityIP.Items1")})
        Me.cmdActivityIP.Name = "cmdActivityIP"
        ResourceManager.ApplyResources(Me.lbl_PrintKitchenOrder, "lbl_PrintKitchenOrder")
        Me.lbl_PrintKitchenOrder.Name = "lbl_PrintKitchenOrder"
        ResourceManager.ApplyResources(Me.btn_Savekitchen, "btn_Savekitchen")
        Me.btn_Savekitchen.Name = "btn_Savekitchen"
        Me.btn_Savekitchen.UseVisualStyleBackColor = True
        ResourceManager.ApplyResources(Me.cmdPrinterNameIP, "cmdPrinterNameIP")
        Me.cmdPrinterNameIP.FormattingEnabled = True
        Me.cmdPrinterNameIP.Name = "cmdPrinterNameIP"
        ResourceManager.ApplyResources(Me.btn_Back2, "btn_Back2")
        Me.btn_Back2.Name = "btn_Back2"
        Me.btn_Back2.UseVisualStyleBackColor = True
        ResourceManager.ApplyResources(Me.lbl_KitchenPrinter, "lbl_KitchenPrinter")
        Me.lbl_KitchenPrinter.Name = "lbl_KitchenPrinter"
        ResourceManager.ApplyResources(Me.lbl_KitchenLanguage, "lbl_KitchenLanguage")
        Me.lbl_KitchenLanguage.Name = "lbl_KitchenLanguage"
        ResourceManager.ApplyResources(Me.cmdReportLanguageIP, "cmdReportLanguageIP")
        Me.cmdReportLanguageIP.FormattingEnabled = True
        Me.cmdReportLanguageIP.Items.AddRange(New Object() {ResourceManager.GetString("cmdReportLanguageIP.Items"), ResourceManager.GetString("cmdReportLanguageIP.Items1")})
        Me.cmdReportLanguageIP.Name = "cmdReportLanguageIP"
        ResourceManager.ApplyResources(Me.TabP_WatingReport, "TabP_WatingReport")
        Me.TabP_WatingReport.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TabP_WatingReport.Controls.Add(Me.btn_HoldInfo)
        Me.TabP_WatingReport.Controls.Add(Me.lbl_AskNoOfVistors)
        Me.TabP_WatingReport.Controls.Add(Me.txt_NoVistors)
        Me.TabP_WatingReport.Controls.Add(Me.CB_AutoPending)
        Me.TabP_WatingReport.Controls.Add(Me.NudNoOfCopyForPinding)
        Me.TabP_WatingReport.Controls.Add(Me.lbl_PerformaInvoiceDirectPrintCopies)
        Me.TabP_WatingReport.Controls.Add(Me.cmbPrintInClose)
        Me.TabP_WatingReport.Controls.Add(Me.cmbOrderNumberingMethod)
        Me.TabP_WatingReport.Controls.Add(Me.lbl_PrintWaitwithclose)
        Me.TabP_WatingReport.Controls.Add(Me.cmdPrintInternalReportOfHoldTable)
        Me.TabP_WatingReport.Controls.Add(Me.lbl_WaitSymbol)
        Me.TabP_WatingReport.Controls.Add(Me.lbl_Printwait)
        Me.TabP_WatingReport.Controls.Add(Me.lbl_waitPrinter)
        Me.TabP_WatingReport.Controls.Add(Me.lbl_WaitLanguage)
        Me.TabP_WatingReport.Controls.Add(Me.txtLetterOnHold)
        Me.TabP_WatingReport.Controls.Add(Me.cmdActivityHP)
        Me.TabP_WatingReport.Controls.Add(Me.btn_Savewait)
        Me.TabP_WatingReport.Controls.Add(Me.cmdPrinterNameHP)
        Me.TabP_WatingReport.Controls.Add(Me.btn_Back3)
        Me.TabP_WatingReport.Controls.Add(Me.cmdReportLanguageHP)
        Me.TabP_WatingReport.Name = "TabP_WatingReport"
        ResourceManager.ApplyResources(Me.btn_HoldInfo, "btn_HoldInfo")
        Me.btn_HoldInfo.Name = "btn_HoldInfo"
        Me.btn_HoldInfo.UseVisualStyleBackColor = True
        ResourceManager.ApplyResources(Me.lbl_AskNoOfVistors, "lbl_AskNoOfVistors")
        Me.lbl_AskNoOfVistors.BackColor = System.Drawing.Color.Transparent
        Me.lbl_AskNoOfVistors.Name = "lbl_AskNoOfVistors"
        ResourceManager.ApplyResources(Me.txt_NoVistors, "txt_NoVistors")
        Me.txt_NoVistors.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_NoVistors.Name = "txt_NoVistors"
        ResourceManager.ApplyResources(Me.CB_AutoPending, "CB_AutoPending")
        Me.CB_AutoPending.Name = "CB_AutoPending"
        Me.CB_AutoPending.UseVisualStyleBackColor = False
        ResourceManager.ApplyResources(Me.NudNoOfCopyForPinding, "NudNoOfCopyForPinding")
        Me.NudNoOfCopyForPinding.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.NudNoOfCopyForPinding.Name = "NudNoOfCopyForPinding"
        ResourceManager.ApplyResources(Me.lbl_PerformaInvoiceDirectPrintCopies, "lbl_PerformaInvoiceDirectPrintCopies")
        Me.lbl_PerformaInvoiceDirectPrintCopies.Name = "lbl_PerformaInvoiceDirectPrintCopies"
        ResourceManager.ApplyResources(Me.cmbPrintInClose, "cmbPrintInClose")
        Me.cmbPrintInClose.FormattingEnabled = True
        Me.cmbPrintInClose.Items.AddRange(New Object() {ResourceManager.GetString("cmbPrintInClose.Items"), ResourceManager.GetString("cmbPrintInClose.Items1")})
        Me.cmbPrintInClose.Name = "cmbPrintInClose"
        ResourceManager.ApplyResources(Me.cmbOrderNumberingMethod, "cmbOrderNumberingMethod")
        Me.cmbOrderNumberingMethod.FormattingEnabled = True
        Me.cmbOrderNumberingMethod.Items.AddRange(New Object() {ResourceManager.GetString("cmbOrderNumberingMethod.Items"), ResourceManager.GetString("cmbOrderNumberingMethod.Items1")})
        Me.cmbOrderNumberingMethod.Name = "cmbOrderNumberingMethod"
        ResourceManager.ApplyResources(Me.lbl_PrintWaitwithclose, "lbl_PrintWaitwithclose")
        Me.lbl_PrintWaitwithclose.Name = "lbl_PrintWaitwithclose"
        ResourceManager.ApplyResources(Me.cmdPrintInternalReportOfHoldTable, "cmdPrintInternalReportOfHoldTable")
        Me.cmdPrintInternalReportOfHoldTable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmdPrintInternalReportOfHoldTable.FormattingEnabled = True
        Me.cmdPrintInternalReportOfHoldTable.Items.AddRange(New Object() {ResourceManager.GetString("cmdPrintInternalReportOfHoldTable.Items"), ResourceManager.GetString("cmdPrintInternalReportOfHoldTable.Items1")})
        Me.cmdPrintInternalReportOfHoldTable.Name = "cmdPrintInternalReportOfHoldTable"
        ResourceManager.ApplyResources(Me.lbl_WaitSymbol, "lbl_WaitSymbol")
        Me.lbl_WaitSymbol.BackColor = System.Drawing.Color.Transparent
        Me.lbl_WaitSymbol.Name = "lbl_WaitSymbol"
        ResourceManager.ApplyResources(Me.lbl_Printwait, "lbl_Printwait")
        Me.lbl_Printwait.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Printwait.Name = "lbl_Printwait"
        ResourceManager.ApplyResources(Me.lbl_waitPrinter, "lbl_waitPrinter")
        Me.lbl_waitPrinter.BackColor = System.Drawing.Color.Transparent
        Me.lbl_waitPrinter.Name = "lbl_waitPrinter"
        ResourceManager.ApplyResources(Me.lbl_WaitLanguage, "lbl_WaitLanguage")
        Me.lbl_WaitLanguage.BackColor = System.Drawing.Color.Transparent
        Me.lbl_WaitLanguage.Name = "lbl_WaitLanguage"
        ResourceManager.ApplyResources(Me.txtLetterOnHold, "txtLetterOnHold")
        Me.txtLetterOnHold.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLetterOnHold.Name = "txtLetterOnHold"
        ResourceManager.ApplyResources(Me.cmdActivityHP, "cmdActivityHP")
        Me.cmdActivityHP.FormattingEnabled = True
        Me.cmdActivityHP.Items.AddRange(New Object() {ResourceManager.GetString("cmdActivityHP.Items"), ResourceManager.GetString("cmdActivityHP.Items1")})
        Me.cmdActivityHP.Name = "cmdActivityHP"
        ResourceManager.ApplyResources(Me.btn_Savewait, "btn_Savewait")
        Me.btn_Savewait.Name = "btn_Savewait"
        Me.btn_Savewait.UseVisualStyleBackColor = True
        ResourceManager.ApplyResources(Me.cmdPrinterNameHP, "cmdPrinterNameHP")
        Me.cmdPrinterNameHP.FormattingEnabled = True
        Me.cmdPrinterNameHP.Name = "cmdPrinterNameHP"
        ResourceManager.ApplyResources(Me.btn_Back3, "btn_Back3")
        Me.btn_Back3.Name = "btn_Back3"
        Me.btn_Back3.UseVisualStyleBackColor = True
        ResourceManager.ApplyResources(Me.cmdReportLanguageHP, "cmdReportLanguageHP")
        Me.cmdReportLanguageHP.FormattingEnabled = True
        Me.cmdReportLanguageHP.Items.AddRange(New Object() {ResourceManager.GetString("cmdReportLanguageHP.Items"), ResourceManager.GetString("cmdReportLanguageHP.Items1")})
        Me.cmdReportLanguageHP.Name = "cmdReportLanguageHP"
        ResourceManager.ApplyResources(Me.TabP_GeneralSetting, "TabP_GeneralSetting")
        Me.TabP_GeneralSetting.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TabP_GeneralSetting.Controls.Add(Me.cb_TranferImages)
        Me.TabP_GeneralSetting.Controls.Add(Me.cb_MinimizeImage)
        Me.TabP_GeneralSetting.Controls.Add(Me.TxtSecurity)
        Me.TabP_GeneralSetting.Controls.Add(Me.lbl_SecurityKey)
        Me.TabP_GeneralSetting.Controls.Add(Me.cb_DisplayCashCountScreen)
        Me.TabP_GeneralSetting.Controls.Add(Me.cmdDeceimalPlaces)
        Me.TabP_GeneralSetting.Controls.Add(Me.lbl_DeceimalPlaces)
        Me.TabP_GeneralSetting.Controls.Add(Me.cb_PrintFirstCloseCashReport)
        Me.TabP_GeneralSetting.Controls.Add(Me.cb_ComputePCostFromLastCost)
        Me.TabP_GeneralSetting.Controls.Add(Me.CB_ShowTotalInPrintInv)
        Me.TabP_GeneralSetting.Controls.Add(Me.CB_CopyRight)
        Me.TabP_GeneralSetting.Controls.Add(Me.CB_PrintReceiptVoucher)
        Me.TabP_GeneralSetting.Controls.Add(Me.cmdSystemType)
        Me.TabP_GeneralSetting.Controls.Add(Me.cb_ActiveEnter)
        Me.TabP_GeneralSetting.Controls.Add(Me.cmbSysIsAutoRepair)
        Me.TabP_GeneralSetting.Controls.Add(Me.lbl_System)
        Me.TabP_GeneralSetting.Controls.Add(Me.lbl_Tablestart)
        Me.TabP_GeneralSetting.Controls.Add(Me.cbToTimeDate)
        Me.TabP_GeneralSetting.Controls.Add(Me.lbl_Hour)
        Me.TabP_GeneralSetting.Controls.Add(Me.Label107)
        Me.TabP_GeneralSetting.Controls.Add(Me.Btabel)
        Me.TabP_GeneralSetting.Controls.Add(Me.btn_SaveGeneral)
        Me.TabP_GeneralSetting.Controls.Add(Me.cb_SaveSalePrice)
        Me.TabP_GeneralSetting.Controls.Add(Me.cb_CloseTableorOrder)
        Me.TabP_GeneralSetting.Controls.Add(Me.cb_AciveBarcode)
        Me.TabP_GeneralSetting.Controls.Add(Me.Label138)
        Me.TabP_GeneralSetting.Controls.Add(Me.cb_ShowQtyBtn)
        Me.TabP_GeneralSetting.Controls.Add(Me.mtbEndTime)
        Me.TabP_GeneralSetting.Controls.Add(Me.mtbStartTime)
        Me.TabP_GeneralSetting.Controls.Add(Me.lbl_Togeneral)
        Me.TabP_GeneralSetting.Controls.Add(Me.lbl_WorkStartTime)
        Me.TabP_GeneralSetting.Controls.Add(Me.cb_CheckSysDate)
        Me.TabP_GeneralSetting.Controls.Add(Me.lbl_GroupColumes)
        Me.TabP_GeneralSetting.Controls.Add(Me.nudShownGroupInSalesInvoice)
        Me.TabP_GeneralSetting.Controls.Add(Me.lbl_salesitems)
        Me.TabP_GeneralSetting.Controls.Add(Me.nudNoOfItemsPerLine)
        Me.TabP_GeneralSetting.Controls.Add(Me.cmbSalePriceType)
        Me.TabP_GeneralSetting.Controls.Add(Me.lbl_EnterPrice)
        Me.TabP_GeneralSetting.Controls.Add(Me.cboCom)
        Me.TabP_GeneralSetting.Controls.Add(Me.cb_ChangeItemQty)
        Me.TabP_GeneralSetting.Controls.Add(Me.cmdCashPrinterName)
        Me.TabP_GeneralSetting.Controls.Add(Me.lbl_CashPrinter)
        Me.TabP_GeneralSetting.Controls.Add(Me.CB_ShowAcc)
        Me.TabP_GeneralSetting.Controls.Add(Me.CB_ShowBackup)
        Me.TabP_GeneralSetting.Controls.Add(Me.cb_ShowPurchases)
        Me.TabP_GeneralSetting.Controls.Add(Me.cmbShowZalveRexReport)
        Me.TabP_GeneralSetting.Controls.Add(Me.lbl_ShowSpecialReport)
        Me.TabP_GeneralSetting.Controls.Add(Me.cmbShowDailyProfitAndCost)
        Me.TabP_GeneralSetting.Controls.Add(Me.lbl_ShowCost)
        Me.TabP_GeneralSetting.Controls.Add(Me.cmdCheckVersion)
        Me.TabP_GeneralSetting.Controls.Add(Me.lbl_checkLinces)
        Me.TabP_GeneralSetting.Controls.Add(Me.cmdMessageType)
        Me.TabP_GeneralSetting.Controls.Add(Me.lbl_Messages)
        Me.TabP_GeneralSetting.Controls.Add(Me.cmbLessLimitOfRequest)
        Me.TabP_GeneralSetting.Controls.Add(Me.lbl_minQtyAlart)
        Me.TabP_GeneralSetting.Controls.Add(Me.lbl_DrawerInterface)
        Me.TabP_GeneralSetting.Controls.Add(Me.cmbOpenCashType)
        Me.TabP_GeneralSetting.Controls.Add(Me.cmbOpenCashVisiblity)
        Me.TabP_GeneralSetting.Controls.Add(Me.lbl_OpenDrawer)
        Me.TabP_GeneralSetting.Controls.Add(Me.cmdLanguageOfSalesReport)
        Me.TabP_GeneralSetting.Controls.Add(Me.lbl_ReportsLanguage)
        Me.TabP_GeneralSetting.Controls.Add(Me.txtDescountValue)
        Me.TabP_GeneralSetting.Controls.Add(Me.Label43)
        Me.TabP_GeneralSetting.Controls.Add(Me.cbopenCashPassword)
        Me.TabP_GeneralSetting.Controls.Add(Me.cbpasswordOfDelete)
        Me.TabP_GeneralSetting.Controls.Add(Me.lbl_SystemType)
        Me.TabP_GeneralSetting.Controls.Add(Me.txtopenCashPassword)
        Me.TabP_GeneralSetting.Controls.Add(Me.txtDeleteHoldProductPassword)
        Me.TabP_GeneralSetting.Controls.Add(Me.Label29)
        Me.TabP_GeneralSetting.Controls.Add(Me.cmdFlavorScreen)
        Me.TabP_GeneralSetting.Controls.Add(Me.lbl_FlavorScreen)
        Me.TabP_GeneralSetting.Controls.Add(Me.cmdProductPrice)
        Me.TabP_GeneralSetting.Controls.Add(Me.lbl_productPriceinSales)
        Me.TabP_GeneralSetting.Controls.Add(Me.btn_Back6)
        Me.TabP_GeneralSetting.Controls.Add(Me.cb_ReplaceP1P2)
        Me.TabP_GeneralSetting.Controls.Add(Me.cb_ShowPrice2ItemCard)
        Me.TabP_GeneralSetting.Controls.Add(Me.cb_ShowScaleItems)
        Me.TabP_GeneralSetting.Controls.Add(Me.CB_ShowSearchFromBarcode)
        Me.TabP_GeneralSetting.Controls.Add(Me.chkOfferPrice)
        Me.TabP_GeneralSetting.Controls.Add(Me.Label31)
        Me.TabP_GeneralSetting.Controls.Add(Me.cb_PrintCloseCash)
        Me.TabP_GeneralSetting.Name = "TabP_GeneralSetting"
        ResourceManager.ApplyResources(Me.cb_TranferImages, "cb_TranferImages")
        Me.cb_TranferImages.Name = "cb_TranferImages"
        Me.cb_TranferImages.UseVisualStyleBackColor = True
        ResourceManager.ApplyResources(Me.cb_MinimizeImage, "cb_MinimizeImage")
        Me.cb_MinimizeImage.Name = "cb_MinimizeImage"
        Me.cb_MinimizeImage.UseVisualStyleBackColor = True
        ResourceManager.ApplyResources(Me.TxtSecurity, "TxtSecurity")
        Me.TxtSecurity.Name = "TxtSecurity"
        ResourceManager.ApplyResources(Me.lbl_SecurityKey, "lbl_SecurityKey")
        Me.lbl_SecurityKey.Name = "lbl_SecurityKey"
        ResourceManager.ApplyResources(Me.cb_DisplayCashCountScreen, "cb_DisplayCashCountScreen")
        Me.cb_DisplayCashCountScreen.Name = "cb_DisplayCashCountScreen"
        Me.cb_DisplayCashCountScreen.UseVisualStyleBackColor = True
        ResourceManager.ApplyResources(Me.cmdDeceimalPlaces, "cmdDeceimalPlaces")
        Me.cmdDeceimalPlaces.Items.AddRange(New Object() {ResourceManager.GetString("cmdDeceimalPlaces.Items"), ResourceManager.GetString("cmdDeceimalPlaces.Items1")})
        Me.cmdDeceimalPlaces.Name = "cmdDeceimalPlaces"
        ResourceManager.ApplyResources(Me.lbl_DeceimalPlaces, "lbl_DeceimalPlaces")
        Me.lbl_DeceimalPlaces.Name = "lbl_DeceimalPlaces"
        ResourceManager.ApplyResources(Me.cb_PrintFirstCloseCashReport, "cb_PrintFirstCloseCashReport")
        Me.cb_PrintFirstCloseCashReport.Name = "cb_PrintFirstCloseCashReport"
        Me.cb_PrintFirstCloseCashReport.UseVisualStyleBackColor = True
        ResourceManager.ApplyResources(Me.cb_ComputePCostFromLastCost, "cb_ComputePCostFromLastCost")
        Me.cb_ComputePCostFromLastCost.Name = "cb_ComputePCostFromLastCost"
        Me.cb_ComputePCostFromLastCost.UseVisualStyleBackColor = True
        ResourceManager.ApplyResources(Me.CB_ShowTotalInPrintInv, "CB_ShowTotalInPrintInv")
        Me.CB_ShowTotalInPrintInv.Name = "CB_ShowTotalInPrintInv"
        Me.CB_ShowTotalInPrintInv.UseVisualStyleBackColor = True
        ResourceManager.ApplyResources(Me.CB_CopyRight, "CB_CopyRight")
        Me.CB_CopyRight.Name = "CB_CopyRight"
        Me.CB_CopyRight.UseVisualStyleBackColor = True
        ResourceManager.ApplyResources(Me.CB_PrintReceiptVoucher, "CB_PrintReceiptVoucher")
        Me.CB_PrintReceiptVoucher.Name = "CB_PrintReceiptVoucher"
        Me.CB_PrintReceiptVoucher.UseVisualStyleBackColor = True
        ResourceManager.ApplyResources(Me.cmdSystemType, "cmdSystemType")
        Me.cmdSystemType.Items.AddRange(New Object() {ResourceManager.GetString("cmdSystemType.Items"), ResourceManager.GetString("cmdSystemType.Items1")})
        Me.cmdSystemType.Name = "cmdSystemType"
        ResourceManager.ApplyResources(Me.cb_ActiveEnter, "cb_ActiveEnter")
        Me.cb_ActiveEnter.Name = "cb_ActiveEnter"
        Me.cb_ActiveEnter.UseVisualStyleBackColor = True
        ResourceManager.ApplyResources(Me.cmbSysIsAutoRepair, "cmbSysIsAutoRepair")
        Me.cmbSysIsAutoRepair.FormattingEnabled = True
        Me.cmbSysIsAutoRepair.Items.AddRange(New Object() {ResourceManager.GetString("cmbSysIsAutoRepair.Items"), ResourceManager.GetString("cmbSysIsAutoRepair.Items1")})
        Me.cmbSysIsAutoRepair.Name = "cmbSysIsAutoRepair"
        ResourceManager.ApplyResources(Me.lbl_System, "lbl_System")
        Me.lbl_System.Name = "lbl_System"
        ResourceManager.ApplyResources(Me.lbl_Tablestart, "lbl_Tablestart")
        Me.lbl_Tablestart.Name = "lbl_Tablestart"
        ResourceManager.ApplyResources(Me.cbToTimeDate, "cbToTimeDate")
        Me.cbToTimeDate.Items.AddRange(New Object() {ResourceManager.GetString("cbToTimeDate.Items"), ResourceManager.GetString("cbToTimeDate.Items1")})
        Me.cbToTimeDate.Name = "cbToTimeDate"
        ResourceManager.ApplyResources(Me.lbl_Hour, "lbl_Hour")
        Me.lbl_Hour.Name = "lbl_Hour"
        ResourceManager.ApplyResources(Me.Label107, "Label107")
        Me.Label107.Name = "Label107"
        ResourceManager.ApplyResources(Me.Btabel, "Btabel")
        Me.Btabel.Items.AddRange(New Object() {ResourceManager.GetString("Btabel.Items"), ResourceManager.GetString("Btabel.Items1"), ResourceManager.GetString("Btabel.Items2"), ResourceManager.GetString("Btabel.Items3"), ResourceManager.GetString("Btabel.Items4")})
        Me.Btabel.Name = "Btabel"
        ResourceManager.ApplyResources(Me.btn_SaveGeneral, "btn_SaveGeneral")
        Me.btn_SaveGeneral.Name = "btn_SaveGeneral"
        Me.btn_SaveGeneral.UseVisualStyleBackColor = True
        ResourceManager.ApplyResources(Me.cb_SaveSalePrice, "cb_SaveSalePrice")
        Me.cb_SaveSalePrice.Name = "cb_SaveSalePrice"
        Me.cb_SaveSalePrice.UseVisualStyleBackColor = True
        ResourceManager.ApplyResources(Me.cb_CloseTableorOrder, "cb_CloseTableorOrder")
        Me.cb_CloseTableorOrder.Name = "cb_CloseTableorOrder"
        Me.cb_CloseTableorOrder.UseVisualStyleBackColor = True
        ResourceManager.ApplyResources(Me.cb_AciveBarcode, "cb_AciveBarcode")
        Me.cb_AciveBarcode.Name = "cb_AciveBarcode"
        Me.cb_AciveBarcode.UseVisualStyleBackColor = True
        ResourceManager.ApplyResources(Me.Label138, "Label138")
        Me.Label138.Name = "Label138"
        ResourceManager.ApplyResources(Me.cb_ShowQtyBtn, "cb_ShowQtyBtn")
        Me.cb_ShowQtyBtn.Name = "cb_ShowQtyBtn"
        Me.cb_ShowQtyBtn.UseVisualStyleBackColor = True
        ResourceManager.ApplyResources(Me.mtbEndTime, "mtbEndTime")
        Me.mtbEndTime.Name = "mtbEndTime"
        Me.mtbEndTime.ValidatingType = GetType(Date)
        ResourceManager.ApplyResources(Me.mtbStartTime, "mtbStartTime")
        Me.mtbStartTime.Name = "mtbStartTime"
        Me.mtbStartTime.ValidatingType = GetType(Date)
        ResourceManager.ApplyResources(Me.lbl_Togeneral, "lbl_Togeneral")
        Me.lbl_Togeneral.Name = "lbl_Togeneral"
        ResourceManager.ApplyResources(Me.lbl_WorkStartTime, "lbl_WorkStartTime")
        Me.lbl_WorkStartTime.Name = "lbl_WorkStartTime"
        ResourceManager.ApplyResources(Me.cb_CheckSysDate, "cb_CheckSysDate")
        Me.cb_CheckSysDate.Name = "cb_CheckSysDate"
        Me.cb_CheckSysDate.UseVisualStyleBackColor = True
        ResourceManager.ApplyResources(Me.lbl_GroupColumes, "lbl_GroupColumes")
        Me.lbl_GroupColumes.Name = "lbl_GroupColumes"
        ResourceManager.ApplyResources(Me.nudShownGroupInSalesInvoice, "nudShownGroupInSalesInvoice")
        Me.nudShownGroupInSalesInvoice.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nudShownGroupInSalesInvoice.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudShownGroupInSalesInvoice.Name = "nudShownGroupInSalesInvoice"
        Me.nudShownGroupInSalesInvoice.Value = New Decimal(New Integer() {2, 0, 0, 0})
        ResourceManager.ApplyResources(Me.lbl_salesitems, "lbl_salesitems")
        Me.lbl_salesitems.Name = "lbl_salesitems"
        ResourceManager.ApplyResources(Me.nudNoOfItemsPerLine, "nudNoOfItemsPerLine")
        Me.nudNoOfItemsPerLine.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.nudNoOfItemsPerLine.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudNoOfItemsPerLine.Name = "nudNoOfItemsPerLine"
        Me.nudNoOfItemsPerLine.Value = New Decimal(New Integer() {5, 0, 0, 0})
        ResourceManager.ApplyResources(Me.cmbSalePriceType, "cmbSalePriceType")
        Me.cmbSalePriceType.FormattingEnabled = True
        Me.cmbSalePriceType.Items.AddRange(New Object() {ResourceManager.GetString("cmbSalePriceType.Items"), ResourceManager.GetString("cmbSalePriceType.Items1")})
        Me.cmbSalePriceType.Name = "cmbSalePriceType"
        ResourceManager.ApplyResources(Me.lbl_EnterPrice, "lbl_EnterPrice")
        Me.lbl_EnterPrice.Name = "lbl_EnterPrice"
        ResourceManager.ApplyResources(Me.cboCom, "cboCom")
        Me.cboCom.FormattingEnabled = True
        Me.cboCom.Items.AddRange(New Object() {ResourceManager.GetString("cboCom.Items"), ResourceManager.GetString("cboCom.Items1"), ResourceManager.GetString("cboCom.Items2"), ResourceManager.GetString("cboCom.Items3"), ResourceManager.GetString("cboCom.Items4"), ResourceManager.GetString("cboCom.Items5"), ResourceManager.GetString("cboCom.Items6"), ResourceManager.GetString("cboCom.Items7"), ResourceManager.GetString("cboCom.Items8"), ResourceManager.GetString("cboCom.Items9")})
        Me.cboCom.Name = "cboCom"
        ResourceManager.ApplyResources(Me.cb_ChangeItemQty, "cb_ChangeItemQty")
        Me.cb_ChangeItemQty.Name = "cb_ChangeItemQty"
        Me.cb_ChangeItemQty.UseVisualStyleBackColor = True
        ResourceManager.ApplyResources(Me.cmdCashPrinterName, "cmdCashPrinterName")
        Me.cmdCashPrinterName.FormattingEnabled = True
        Me.cmdCashPrinterName.Name = "cmdCashPrinterName"
        ResourceManager.ApplyResources(Me.lbl_CashPrinter, "lbl_CashPrinter")
        Me.lbl_CashPrinter.Name = "lbl_CashPrinter"
        ResourceManager.ApplyResources(Me.CB_ShowAcc, "CB_ShowAcc")
        Me.CB_ShowAcc.Name = "CB_ShowAcc"
        Me.CB_ShowAcc.UseVisualStyleBackColor = True
        ResourceManager.ApplyResources(Me.CB_ShowBackup, "CB_ShowBackup")
        Me.CB_ShowBackup.Name = "CB_ShowBackup"
        Me.CB_ShowBackup.UseVisualStyleBackColor = True
        ResourceManager.ApplyResources(Me.cb_ShowPurchases, "cb_ShowPurchases")
        Me.cb_ShowPurchases.Name = "cb_ShowPurchases"
        Me.cb_ShowPurchases.UseVisualStyleBackColor = True
        ResourceManager.ApplyResources(Me.cmbShowZalveRexReport, "cmbShowZalveRexReport")
        Me.cmbShowZalveRexReport.Items.AddRange(New Object() {ResourceManager.GetString("cmbShowZalveRexReport.Items"), ResourceManager.GetString("cmbShowZalveRexReport.Items1")})
        Me.cmbShowZalveRexReport.Name = "cmbShowZalveRexReport"
        ResourceManager.ApplyResources(Me.lbl_ShowSpecialReport, "lbl_ShowSpecialReport")
        Me.lbl_ShowSpecialReport.Name = "lbl_ShowSpecialReport"
        ResourceManager.ApplyResources(Me.cmbShowDailyProfitAndCost, "cmbShowDailyProfitAndCost")
        Me.cmbShowDailyProfitAndCost.FormattingEnabled = True
        Me.cmbShowDailyProfitAndCost.Items.AddRange(New Object() {ResourceManager.GetString("cmbShowDailyProfitAndCost.Items"), ResourceManager.GetString("cmbShowDailyProfitAndCost.Items1")})
        Me.cmbShowDailyProfitAndCost.Name = "cmbShowDailyProfitAndCost"
        ResourceManager.ApplyResources(Me.lbl_ShowCost, "lbl_ShowCost")
        Me.lbl_ShowCost.Name = "lbl_ShowCost"
        ResourceManager.ApplyResources(Me.cmdCheckVersion, "cmdCheckVersion")
        Me.cmdCheckVersion.FormattingEnabled = True
        Me.cmdCheckVersion.Items.AddRange(New Object() {ResourceManager.GetString("cmdCheckVersion.Items"), ResourceManager.GetString("cmdCheckVersion.Items1")})
        Me.cmdCheckVersion.Name = "cmdCheckVersion"
        ResourceManager.ApplyResources(Me.lbl_checkLinces, "lbl_checkLinces")
        Me.lbl_checkLinces.Name = "lbl_checkLinces"
        ResourceManager.ApplyResources(Me.cmdMessageType, "cmdMessageType")
        Me.cmdMessageType.FormattingEnabled = True
        Me.cmdMessageType.Items.AddRange(New Object() {ResourceManager.GetString("cmdMessageType.Items"), ResourceManager.GetString("cmdMessageType.Items1"), ResourceManager.GetString("cmdMessageType.Items2")})
        Me.cmdMessageType.Name = "cmdMessageType"
        ResourceManager.ApplyResources(Me.lbl_Messages, "lbl_Messages")
        Me.lbl_Messages.Name = "lbl_Messages"
        ResourceManager.ApplyResources(Me.cmbLessLimitOfRequest, "cmbLessLimitOfRequest")
        Me.cmbLessLimitOfRequest.FormattingEnabled = True
        Me.cmbLessLimitOfRequest.Items.AddRange(New Object() {ResourceManager.GetString("cmbLessLimitOfRequest.Items"), ResourceManager.GetString("cmbLessLimitOfRequest.Items1")})
        Me.cmbLessLimitOfRequest.Name = "cmbLessLimitOfRequest"
        ResourceManager.ApplyResources(Me.lbl_minQtyAlart, "lbl_minQtyAlart")
        Me.lbl_minQtyAlart.Name = "lbl_minQtyAlart"
        ResourceManager.ApplyResources(Me.lbl_DrawerInterface, "lbl_DrawerInterface")
        Me.lbl_DrawerInterface.Name = "lbl_DrawerInterface"
        ResourceManager.ApplyResources(Me.cmbOpenCashType, "cmbOpenCashType")
        Me.cmbOpenCashType.FormattingEnabled = True
        Me.cmbOpenCashType.Items.AddRange(New Object() {ResourceManager.GetString("cmbOpenCashType.Items"), ResourceManager.GetString("cmbOpenCashType.Items1")})
        Me.cmbOpenCashType.Name = "cmbOpenCashType"
        ResourceManager.ApplyResources(Me.cmbOpenCashVisiblity, "cmbOpenCashVisiblity")
        Me.cmbOpenCashVisiblity.FormattingEnabled = True
        Me.cmbOpenCashVisiblity.Items.AddRange(New Object() {ResourceManager.GetString("cmbOpenCashVisiblity.Items"), ResourceManager.GetString("cmbOpenCashVisiblity.Items1")})
        Me.cmbOpenCashVisiblity.Name = "cmbOpenCashVisiblity"
        ResourceManager.ApplyResources(Me.lbl_OpenDrawer, "lbl_OpenDrawer")
        Me.lbl_OpenDrawer.Name = "lbl_OpenDrawer"
        ResourceManager.ApplyResources(Me.cmdLanguageOfSalesReport, "cmdLanguageOfSalesReport")
        Me.cmdLanguageOfSalesReport.FormattingEnabled = True
        Me.cmdLanguageOfSalesReport.Items.AddRange(New Object() {ResourceManager.GetString("cmdLanguageOfSalesReport.Items"), ResourceManager.GetString("cmdLanguageOfSalesReport.Items1")})
        Me.cmdLanguageOfSalesReport.Name = "cmdLanguageOfSalesReport"
        ResourceManager.ApplyResources(Me.lbl_ReportsLanguage, "lbl_ReportsLanguage")
        Me.lbl_ReportsLanguage.Name = "lbl_ReportsLanguage"
        ResourceManager.ApplyResources(Me.txtDescountValue, "txtDescountValue")
        Me.txtDescountValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDescountValue.Name = "txtDescountValue"
        ResourceManager.ApplyResources(Me.Label43, "Label43")
        Me.Label43.Name = "Label43"
        ResourceManager.ApplyResources(Me.cbopenCashPassword, "cbopenCashPassword")
        Me.cbopenCashPassword.Checked = True
        Me.cbopenCashPassword.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbopenCashPassword.Name = "cbopenCashPassword"
        Me.cbopenCashPassword.UseVisualStyleBackColor = True
        ResourceManager.ApplyResources(Me.cbpasswordOfDelete, "cbpasswordOfDelete")
        Me.cbpasswordOfDelete.Checked = True
        Me.cbpasswordOfDelete.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbpasswordOfDelete.Name = "cbpasswordOfDelete"
        Me.cbpasswordOfDelete.UseVisualStyleBackColor = True
        ResourceManager.ApplyResources(Me.lbl_SystemType, "lbl_SystemType")
        Me.lbl_SystemType.Name = "lbl_SystemType"
        ResourceManager.ApplyResources(Me.txtopenCashPassword, "txtopenCashPassword")
        Me.txtopenCashPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtopenCashPassword.Name = "txtopenCashPassword"
        ResourceManager.ApplyResources(Me.txtDeleteHoldProductPassword, "txtDeleteHoldProductPassword")
        Me.txtDeleteHoldProductPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDeleteHoldProductPassword.Name = "txtDeleteHoldProductPassword"
        ResourceManager.ApplyResources(Me.Label29, "Label29")
        Me.Label29.Name = "Label29"
        ResourceManager.ApplyResources(Me.cmdFlavorScreen, "cmdFlavorScreen")
        Me.cmdFlavorScreen.FormattingEnabled = True
        Me.cmdFlavorScreen.Items.AddRange(New Object() {ResourceManager.GetString("cmdFlavorScreen.Items"), ResourceManager.GetString("cmdFlavorScreen.Items1")})
        Me.cmdFlavorScreen.Name = "cmdFlavorScreen"
        ResourceManager.ApplyResources(Me.lbl_FlavorScreen, "lbl_FlavorScreen")
        Me.lbl_FlavorScreen.Name = "lbl_FlavorScreen"
        ResourceManager.ApplyResources(Me.cmdProductPrice, "cmdProductPrice")
        Me.cmdProductPrice.FormattingEnabled = True
        Me.cmdProductPrice.Items.AddRange(New Object() {ResourceManager.GetString("cmdProductPrice.Items"), ResourceManager.GetString("cmdProductPrice.Items1")})
        Me.cmdProductPrice.Name = "cmdProductPrice"
        ResourceManager.ApplyResources(Me.lbl_productPriceinSales, "lbl_productPriceinSales")
        Me.lbl_productPriceinSales.Name = "lbl_productPriceinSales"
        ResourceManager.ApplyResources(Me.btn_Back6, "btn_Back6")
        Me.btn_Back6.Name = "btn_Back6"
        Me.btn_Back6.UseVisualStyleBackColor = True
        ResourceManager.ApplyResources(Me.cb_ReplaceP1P2, "cb_ReplaceP1P2")
        Me.cb_ReplaceP1P2.Name = "cb_ReplaceP1P2"
        Me.cb_ReplaceP1P2.UseVisualStyleBackColor = True
        ResourceManager.ApplyResources(Me.cb_ShowPrice2ItemCard, "cb_ShowPrice2ItemCard")
        Me.cb_ShowPrice2ItemCard.Name = "cb_ShowPrice2ItemCard"
        Me.cb_ShowPrice2ItemCard.UseVisualStyleBackColor = True
        ResourceManager.ApplyResources(Me.cb_ShowScaleItems, "cb_ShowScaleItems")
        Me.cb_ShowScaleItems.Name = "cb_ShowScaleItems"
        Me.cb_ShowScaleItems.UseVisualStyleBackColor = True
        ResourceManager.ApplyResources(Me.CB_ShowSearchFromBarcode, "CB_ShowSearchFromBarcode")
        Me.CB_ShowSearchFromBarcode.Name = "CB_ShowSearchFromBarcode"
        Me.CB_ShowSearchFromBarcode.UseVisualStyleBackColor = True
        ResourceManager.ApplyResources(Me.chkOfferPrice, "chkOfferPrice")
        Me.chkOfferPrice.Name = "chkOfferPrice"
        Me.chkOfferPrice.UseVisualStyleBackColor = True
        ResourceManager.ApplyResources(Me.Label31, "Label31")
        Me.Label31.Name = "Label31"
        ResourceManager.ApplyResources(Me.cb_PrintCloseCash, "cb_PrintCloseCash")
        Me.cb_PrintCloseCash.Name = "cb_PrintCloseCash"
        Me.cb_PrintCloseCash.UseVisualStyleBackColor = True
        ResourceManager.ApplyResources(Me.TabP_BarcodeSetting, "TabP_BarcodeSetting")
        Me.TabP_BarcodeSetting.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TabP_BarcodeSetting.Controls.Add(Me.GB_BarcodeLabelPrinter)
        Me.TabP_BarcodeSetting.Controls.Add(Me.cmdNote)
        Me.TabP_BarcodeSetting.Controls.Add(Me.cmdPhoneNo)
        Me.TabP_BarcodeSetting.Controls.Add(Me.cmdSaveOnPrint)
        Me.TabP_BarcodeSetting.Controls.Add(Me.cmdPName)
        Me.TabP_BarcodeSetting.Controls.Add(Me.cmdPrice)
        Me.TabP_BarcodeSetting.Controls.Add(Me.cmdCode)
        Me.TabP_BarcodeSetting.Controls.Add(Me.cmdBarcode)
        Me.TabP_BarcodeSetting.Controls.Add(Me.cmdCompanyName)
        Me.TabP_BarcodeSetting.Controls.Add(Me.lbl_PhoneNumber)
        Me.TabP_BarcodeSetting.Controls.Add(Me.lbl_Note)
        Me.TabP_BarcodeSetting.Controls.Add(Me.lbl_PrintSave)
        Me.TabP_BarcodeSetting.Controls.Add(Me.lbl_ProductName)
        Me.TabP_BarcodeSetting.Controls.Add(Me.lbl_Price)
        Me.TabP_BarcodeSetting.Controls.Add(Me.lbl_Code1)
        Me.TabP_BarcodeSetting.Controls.Add(Me.lbl_Barcode)
        Me.TabP_BarcodeSetting.Controls.Add(Me.lbl_CompanyName1)
        Me.TabP_BarcodeSetting.Controls.Add(Me.btn_SaveBarcode)
        Me.TabP_BarcodeSetting.Controls.Add(Me.btn_Back7)
        Me.TabP_BarcodeSetting.Name = "TabP_BarcodeSetting"
        ResourceManager.ApplyResources(Me.GB_BarcodeLabelPrinter, "GB_BarcodeLabelPrinter")
        Me.GB_BarcodeLabelPrinter.Controls.Add(Me.cmbPrintShilfTagType)
        Me.GB_BarcodeLabelPrinter.Controls.Add(Me.lbl_PrintshelfMood)
        Me.GB_BarcodeLabelPrinter.Controls.Add(Me.cmdTagPrinterName)
        Me.GB_BarcodeLabelPrinter.Controls.Add(Me.lbl_Printershelf)
        Me.GB_BarcodeLabelPrinter.Controls.Add(Me.cmdPrinterName)
        Me.GB_BarcodeLabelPrinter.Controls.Add(Me.lbl_PrinterType)
        Me.GB_BarcodeLabelPrinter.Controls.Add(Me.cmdPrinterType)
        Me.GB_BarcodeLabelPrinter.Controls.Add(Me.lbl_PrinterLabel)
        Me.GB_BarcodeLabelPrinter.Name = "GB_BarcodeLabelPrinter"
        Me.GB_BarcodeLabelPrinter.TabStop = False
        ResourceManager.ApplyResources(Me.cmbPrintShilfTagType, "cmbPrintShilfTagType")
        Me.cmbPrintShilfTagType.FormattingEnabled = True
        Me.cmbPrintShilfTagType.Items.AddRange(New Object() {ResourceManager.GetString("cmbPrintShilfTagType.Items"), ResourceManager.GetString("cmbPrintShilfTagType.Items1")})
        Me.cmbPrintShilfTagType.Name = "cmbPrintShilfTagType"
        ResourceManager.ApplyResources(Me.lbl_PrintshelfMood, "lbl_PrintshelfMood")
        Me.lbl_PrintshelfMood.Name = "lbl_PrintshelfMood"
        ResourceManager.ApplyResources(Me.cmdTagPrinterName, "cmdTagPrinterName")
        Me.cmdTagPrinterName.FormattingEnabled = True
        Me.cmdTagPrinterName.Name = "cmdTagPrinterName"
        ResourceManager.ApplyResources(Me.lbl_Printershelf, "lbl_Printershelf")
        Me.lbl_Printershelf.Name = "lbl_Printershelf"
        ResourceManager.ApplyResources(Me.cmdPrinterName, "cmdPrinterName")
        Me.cmdPrinterName.FormattingEnabled = True
        Me.cmdPrinterName.Name = "cmdPrinterName"
        ResourceManager.ApplyResources(Me.lbl_PrinterType, "lbl_PrinterType")
        Me.lbl_PrinterType.Name = "lbl_PrinterType"
        ResourceManager.ApplyResources(Me.cmdPrinterType, "cmdPrinterType")
        Me.cmdPrinterType.FormattingEnabled = True
        Me.cmdPrinterType.Items.AddRange(New Object() {ResourceManager.GetString("cmdPrinterType.Items"), ResourceManager.GetString("cmdPrinterType.Items1")})
        Me.cmdPrinterType.Name = "cmdPrinterType"
        ResourceManager.ApplyResources(Me.lbl_PrinterLabel, "lbl_PrinterLabel")
        Me.lbl_PrinterLabel.Name = "lbl_PrinterLabel"
        ResourceManager.ApplyResources(Me.cmdNote, "cmdNote")
        Me.cmdNote.FormattingEnabled = True
        Me.cmdNote.Items.AddRange(New Object() {ResourceManager.GetString("cmdNote.Items"), ResourceManager.GetString("cmdNote.Items1")})
        Me.cmdNote.Name = "cmdNote"
        ResourceManager.ApplyResources(Me.cmdPhoneNo, "cmdPhoneNo")
        Me.cmdPhoneNo.FormattingEnabled = True
        Me.cmdPhoneNo.Items.AddRange(New Object() {ResourceManager.GetString("cmdPhoneNo.Items"), ResourceManager.GetString("cmdPhoneNo.Items1")})
        Me.cmdPhoneNo.Name = "cmdPhoneNo"
        ResourceManager.ApplyResources(Me.cmdSaveOnPrint, "cmdSaveOnPrint")
        Me.cmdSaveOnPrint.FormattingEnabled = True
        Me.cmdSaveOnPrint.Items.AddRange(New Object() {ResourceManager.GetString("cmdSaveOnPrint.Items"), ResourceManager.GetString("cmdSaveOnPrint.Items1")})
        Me.cmdSaveOnPrint.Name = "cmdSaveOnPrint"
        ResourceManager.ApplyResources(Me.cmdPName, "cmdPName")
        Me.cmdPName.FormattingEnabled = True
        Me.cmdPName.Items.AddRange(New Object() {ResourceManager.GetString("cmdPName.Items"), ResourceManager.GetString("cmdPName.Items1")})
        Me.cmdPName.Name = "cmdPName"
        ResourceManager.ApplyResources(Me.cmdPrice, "cmdPrice")
        Me.cmdPrice.FormattingEnabled = True
        Me.cmdPrice.Items.AddRange(New Object() {ResourceManager.GetString("cmdPrice.Items"), ResourceManager.GetString("cmdPrice.Items1")})
        Me.cmdPrice.Name = "cmdPrice"
        ResourceManager.ApplyResources(Me.cmdCode, "cmdCode")
        Me.cmdCode.FormattingEnabled = True
        Me.cmdCode.Items.AddRange(New Object() {ResourceManager.GetString("cmdCode.Items"), ResourceManager.GetString("cmdCode.Items1")})
        Me.cmdCode.Name = "cmdCode"
        ResourceManager.ApplyResources(Me.cmdBarcode, "cmdBarcode")
        Me.cmdBarcode.FormattingEnabled = True
        Me.cmdBarcode.Items.AddRange(New Object() {ResourceManager.GetString("cmdBarcode.Items"), ResourceManager.GetString("cmdBarcode.Items1")})
        Me.cmdBarcode.Name = "cmdBarcode"
        ResourceManager.ApplyResources(Me.cmdCompanyName, "cmdCompanyName")
        Me.cmdCompanyName.FormattingEnabled = True
        Me.cmdCompanyName.Items.AddRange(New Object() {ResourceManager.GetString("cmdCompanyName.Items"), ResourceManager.GetString("cmdCompanyName.Items1")})
        Me.cmdCompanyName.Name = "cmdCompanyName"
        ResourceManager.ApplyResources(Me.lbl_PhoneNumber, "lbl_PhoneNumber")
        Me.lbl_PhoneNumber.Name = "lbl_PhoneNumber"
        ResourceManager.ApplyResources(Me.lbl_Note, "lbl_Note")
        Me.lbl_Note.Name = "lbl_Note"
        ResourceManager.ApplyResources(Me.lbl_PrintSave, "lbl_PrintSave")
        Me.lbl_PrintSave.Name = "lbl_PrintSave"
        ResourceManager.ApplyResources(Me.lbl_ProductName, "lbl_ProductName")
        Me.lbl_ProductName.Name = "lbl_ProductName"
        ResourceManager.ApplyResources(Me.lbl_Price, "lbl_Price")
        Me.lbl_Price.Name = "lbl_Price"
        ResourceManager.ApplyResources(Me.lbl_Code1, "lbl_Code1")
        Me.lbl_Code1.Name = "lbl_Code1"
        ResourceManager.ApplyResources(Me.lbl_Barcode, "lbl_Barcode")
        Me.lbl_Barcode.Name = "lbl_Barcode"
        ResourceManager.ApplyResources(Me.lbl_CompanyName1, "lbl_CompanyName1")
        Me.lbl_CompanyName1.Name = "lbl_CompanyName1"
        ResourceManager.ApplyResources(Me.btn_SaveBarcode, "btn_SaveBarcode")
        Me.btn_SaveBarcode.Name = "btn_SaveBarcode"
        Me.btn_SaveBarcode.UseVisualStyleBackColor = True
        ResourceManager.ApplyResources(Me.btn_Back7, "btn_Back7")
        Me.btn_Back7.Name = "btn_Back7"
        Me.btn_Back7.UseVisualStyleBackColor = True
        ResourceManager.ApplyResources(Me.TabP_DisplaySetting, "TabP_DisplaySetting")
        Me.TabP_DisplaySetting.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TabP_DisplaySetting.Controls.Add(Me.Cmb_BalanceCom)
        Me.TabP_DisplaySetting.Controls.Add(Me.cmbBalanceComPort)
        Me.TabP_DisplaySetting.Controls.Add(Me.lbl_BalanceDecvice)
        Me.TabP_DisplaySetting.Controls.Add(Me.Cmb_OrderInformationResolution)
        Me.TabP_DisplaySetting.Controls.Add(Me.lbl_OrderInformationResolution)
        Me.TabP_DisplaySetting.Controls.Add(Me.Cmb_DisplayCom)
        Me.TabP_DisplaySetting.Controls.Add(Me.txtOrderXPosition)
        Me.TabP_DisplaySetting.Controls.Add(Me.lbl_OrderXPosition)
        Me.TabP_DisplaySetting.Controls.Add(Me.txtOrderYPosition)
        Me.TabP_DisplaySetting.Controls.Add(Me.lbl_OrderYPosition)
        Me.TabP_DisplaySetting.Controls.Add(Me.cmbShowOrderSecreen)
    End Sub

End Class
