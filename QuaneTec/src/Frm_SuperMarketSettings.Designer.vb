<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_SuperMarketSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_SuperMarketSettings))
        Me.nudNoOfCopy2 = New System.Windows.Forms.NumericUpDown()
        Me.lbl_CopiesCount = New System.Windows.Forms.Label()
        Me.txt_Delivery = New System.Windows.Forms.TextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.cmbPerformaInvoiceType = New System.Windows.Forms.ComboBox()
        Me.lbl_PrintCopyLanguage = New System.Windows.Forms.Label()
        Me.cmbLanguafeOfInvoiceLastPrint = New System.Windows.Forms.ComboBox()
        Me.lbl_PerformaInvType = New System.Windows.Forms.Label()
        Me.lbl_RePrint = New System.Windows.Forms.Label()
        Me.cmbTypeOfInvoiceLastPrint = New System.Windows.Forms.ComboBox()
        Me.nudCountDaysPrint = New System.Windows.Forms.NumericUpDown()
        Me.lbl_RePrintDays = New System.Windows.Forms.Label()
        Me.lbl_PercentageMark = New System.Windows.Forms.Label()
        Me.cmbFlavoreTaxPer = New System.Windows.Forms.ComboBox()
        Me.lbl_SecondInvoice = New System.Windows.Forms.Label()
        Me.lbl_FlaverTaxPercentage = New System.Windows.Forms.Label()
        Me.lbl_ShowTaxButton = New System.Windows.Forms.Label()
        Me.cb_PrintReturn = New System.Windows.Forms.CheckBox()
        Me.cmdTagPrinterName = New System.Windows.Forms.ComboBox()
        Me.lbl_Printershelf = New System.Windows.Forms.Label()
        Me.cmdPrinterName = New System.Windows.Forms.ComboBox()
        Me.lbl_PrinterLabel = New System.Windows.Forms.Label()
        Me.CB_ViewSaleForAllPoints = New System.Windows.Forms.CheckBox()
        Me.cmdShoTaxButton = New System.Windows.Forms.ComboBox()
        Me.lbl_Point = New System.Windows.Forms.Label()
        Me.txtPrintInvoiceValue = New System.Windows.Forms.TextBox()
        Me.nudNoOfCopy = New System.Windows.Forms.NumericUpDown()
        Me.lbl_NumberofCopies1 = New System.Windows.Forms.Label()
        Me.lbl_PrintInvoiceuppervalue = New System.Windows.Forms.Label()
        Me.txt_Delivery2 = New System.Windows.Forms.TextBox()
        Me.lbl_FirstInvoice = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.cb_ReturnFromInvoice = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdPoints = New System.Windows.Forms.ComboBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.cb_ReturnInvoiceByCasheir = New System.Windows.Forms.CheckBox()
        Me.lbl_Perday1 = New System.Windows.Forms.Label()
        Me.nudReturnPairod = New System.Windows.Forms.NumericUpDown()
        Me.lbl_ReturnValidity = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.lbl_VideoInvoice = New System.Windows.Forms.Label()
        Me.CmbVideoInvoice = New System.Windows.Forms.ComboBox()
        Me.lbl_A4Printer = New System.Windows.Forms.Label()
        Me.lbl_A4Invoive = New System.Windows.Forms.Label()
        Me.cmbA4Print = New System.Windows.Forms.ComboBox()
        Me.cmbA4PrinterName = New System.Windows.Forms.ComboBox()
        Me.lbl_PerDay = New System.Windows.Forms.Label()
        Me.nudValidDate = New System.Windows.Forms.NumericUpDown()
        Me.lbl_giftvoucherExpiry = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmdPrinterNameKP = New System.Windows.Forms.ComboBox()
        Me.lbl_InvoicePrinter = New System.Windows.Forms.Label()
        Me.lbl_InvoiceLanguage = New System.Windows.Forms.Label()
        Me.cmdReportLanguageKP = New System.Windows.Forms.ComboBox()
        Me.cmdActivityKP = New System.Windows.Forms.ComboBox()
        Me.lbl_PrintInvoicenow = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btn_Back7 = New System.Windows.Forms.Button()
        Me.btn_Next = New System.Windows.Forms.Button()
        Me.cmdTypeOfPriceIP = New System.Windows.Forms.ComboBox()
        Me.lbl_InvoiceType = New System.Windows.Forms.Label()
        CType(Me.nudNoOfCopy2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        CType(Me.nudCountDaysPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudNoOfCopy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.nudReturnPairod, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.nudValidDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'nudNoOfCopy2
        '
        resources.ApplyResources(Me.nudNoOfCopy2, "nudNoOfCopy2")
        Me.nudNoOfCopy2.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.nudNoOfCopy2.Name = "nudNoOfCopy2"
        Me.nudNoOfCopy2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lbl_CopiesCount
        '
        Me.lbl_CopiesCount.ImageKey = My.Resources.ArResources.PayBack
        resources.ApplyResources(Me.lbl_CopiesCount, "lbl_CopiesCount")
        Me.lbl_CopiesCount.Name = "lbl_CopiesCount"
        '
        'txt_Delivery
        '
        Me.txt_Delivery.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_Delivery, "txt_Delivery")
        Me.txt_Delivery.Name = "txt_Delivery"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.cmbPerformaInvoiceType)
        Me.GroupBox7.Controls.Add(Me.lbl_PrintCopyLanguage)
        Me.GroupBox7.Controls.Add(Me.cmbLanguafeOfInvoiceLastPrint)
        Me.GroupBox7.Controls.Add(Me.lbl_PerformaInvType)
        Me.GroupBox7.Controls.Add(Me.lbl_RePrint)
        Me.GroupBox7.Controls.Add(Me.cmbTypeOfInvoiceLastPrint)
        resources.ApplyResources(Me.GroupBox7, "GroupBox7")
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.TabStop = False
        '
        'cmbPerformaInvoiceType
        '
        Me.cmbPerformaInvoiceType.FormattingEnabled = True
        Me.cmbPerformaInvoiceType.Items.AddRange(New Object() {resources.GetString("cmbPerformaInvoiceType.Items"), resources.GetString("cmbPerformaInvoiceType.Items1")})
        resources.ApplyResources(Me.cmbPerformaInvoiceType, "cmbPerformaInvoiceType")
        Me.cmbPerformaInvoiceType.Name = "cmbPerformaInvoiceType"
        '
        'lbl_PrintCopyLanguage
        '
        Me.lbl_PrintCopyLanguage.ImageKey = My.Resources.ArResources.PayBack
        resources.ApplyResources(Me.lbl_PrintCopyLanguage, "lbl_PrintCopyLanguage")
        Me.lbl_PrintCopyLanguage.Name = "lbl_PrintCopyLanguage"
        '
        'cmbLanguafeOfInvoiceLastPrint
        '
        Me.cmbLanguafeOfInvoiceLastPrint.FormattingEnabled = True
        Me.cmbLanguafeOfInvoiceLastPrint.Items.AddRange(New Object() {resources.GetString("cmbLanguafeOfInvoiceLastPrint.Items"), resources.GetString("cmbLanguafeOfInvoiceLastPrint.Items1")})
        resources.ApplyResources(Me.cmbLanguafeOfInvoiceLastPrint, "cmbLanguafeOfInvoiceLastPrint")
        Me.cmbLanguafeOfInvoiceLastPrint.Name = "cmbLanguafeOfInvoiceLastPrint"
        '
        'lbl_PerformaInvType
        '
        Me.lbl_PerformaInvType.ImageKey = My.Resources.ArResources.PayBack
        resources.ApplyResources(Me.lbl_PerformaInvType, "lbl_PerformaInvType")
        Me.lbl_PerformaInvType.Name = "lbl_PerformaInvType"
        '
        'lbl_RePrint
        '
        Me.lbl_RePrint.ImageKey = My.Resources.ArResources.PayBack
        resources.ApplyResources(Me.lbl_RePrint, "lbl_RePrint")
        Me.lbl_RePrint.Name = "lbl_RePrint"
        '
        'cmbTypeOfInvoiceLastPrint
        '
        Me.cmbTypeOfInvoiceLastPrint.FormattingEnabled = True
        Me.cmbTypeOfInvoiceLastPrint.Items.AddRange(New Object() {resources.GetString("cmbTypeOfInvoiceLastPrint.Items"), resources.GetString("cmbTypeOfInvoiceLastPrint.Items1")})
        resources.ApplyResources(Me.cmbTypeOfInvoiceLastPrint, "cmbTypeOfInvoiceLastPrint")
        Me.cmbTypeOfInvoiceLastPrint.Name = "cmbTypeOfInvoiceLastPrint"
        '
        'nudCountDaysPrint
        '
        resources.ApplyResources(Me.nudCountDaysPrint, "nudCountDaysPrint")
        Me.nudCountDaysPrint.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.nudCountDaysPrint.Name = "nudCountDaysPrint"
        '
        'lbl_RePrintDays
        '
        Me.lbl_RePrintDays.ImageKey = My.Resources.ArResources.PayBack
        resources.ApplyResources(Me.lbl_RePrintDays, "lbl_RePrintDays")
        Me.lbl_RePrintDays.Name = "lbl_RePrintDays"
        '
        'lbl_PercentageMark
        '
        Me.lbl_PercentageMark.ImageKey = My.Resources.ArResources.PayBack
        resources.ApplyResources(Me.lbl_PercentageMark, "lbl_PercentageMark")
        Me.lbl_PercentageMark.Name = "lbl_PercentageMark"
        '
        'cmbFlavoreTaxPer
        '
        Me.cmbFlavoreTaxPer.FormattingEnabled = True
        resources.ApplyResources(Me.cmbFlavoreTaxPer, "cmbFlavoreTaxPer")
        Me.cmbFlavoreTaxPer.Name = "cmbFlavoreTaxPer"
        '
        'lbl_SecondInvoice
        '
        resources.ApplyResources(Me.lbl_SecondInvoice, "lbl_SecondInvoice")
        Me.lbl_SecondInvoice.Name = "lbl_SecondInvoice"
        '
        'lbl_FlaverTaxPercentage
        '
        Me.lbl_FlaverTaxPercentage.ImageKey = My.Resources.ArResources.PayBack
        resources.ApplyResources(Me.lbl_FlaverTaxPercentage, "lbl_FlaverTaxPercentage")
        Me.lbl_FlaverTaxPercentage.Name = "lbl_FlaverTaxPercentage"
        '
        'lbl_ShowTaxButton
        '
        Me.lbl_ShowTaxButton.ImageKey = My.Resources.ArResources.PayBack
        resources.ApplyResources(Me.lbl_ShowTaxButton, "lbl_ShowTaxButton")
        Me.lbl_ShowTaxButton.Name = "lbl_ShowTaxButton"
        '
        'cb_PrintReturn
        '
        Me.cb_PrintReturn.Checked = True
        Me.cb_PrintReturn.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb_PrintReturn.ImageKey = My.Resources.ArResources.PayBack
        resources.ApplyResources(Me.cb_PrintReturn, "cb_PrintReturn")
        Me.cb_PrintReturn.Name = "cb_PrintReturn"
        Me.cb_PrintReturn.UseVisualStyleBackColor = True
        '
        'cmdTagPrinterName
        '
        Me.cmdTagPrinterName.FormattingEnabled = True
        resources.ApplyResources(Me.cmdTagPrinterName, "cmdTagPrinterName")
        Me.cmdTagPrinterName.Name = "cmdTagPrinterName"
        '
        'lbl_Printershelf
        '
        Me.lbl_Printershelf.ImageKey = My.Resources.ArResources.PayBack
        resources.ApplyResources(Me.lbl_Printershelf, "lbl_Printershelf")
        Me.lbl_Printershelf.Name = "lbl_Printershelf"
        '
        'cmdPrinterName
        '
        Me.cmdPrinterName.FormattingEnabled = True
        resources.ApplyResources(Me.cmdPrinterName, "cmdPrinterName")
        Me.cmdPrinterName.Name = "cmdPrinterName"
        '
        'lbl_PrinterLabel
        '
        Me.lbl_PrinterLabel.ImageKey = My.Resources.ArResources.PayBack
        resources.ApplyResources(Me.lbl_PrinterLabel, "lbl_PrinterLabel")
        Me.lbl_PrinterLabel.Name = "lbl_PrinterLabel"
        '
        'CB_ViewSaleForAllPoints
        '
        Me.CB_ViewSaleForAllPoints.ImageKey = My.Resources.ArResources.PayBack
        resources.ApplyResources(Me.CB_ViewSaleForAllPoints, "CB_ViewSaleForAllPoints")
        Me.CB_ViewSaleForAllPoints.Name = "CB_ViewSaleForAllPoints"
        Me.CB_ViewSaleForAllPoints.UseVisualStyleBackColor = True
        '
        'cmdShoTaxButton
        '
        Me.cmdShoTaxButton.FormattingEnabled = True
        Me.cmdShoTaxButton.Items.AddRange(New Object() {resources.GetString("cmdShoTaxButton.Items"), resources.GetString("cmdShoTaxButton.Items1")})
        resources.ApplyResources(Me.cmdShoTaxButton, "cmdShoTaxButton")
        Me.cmdShoTaxButton.Name = "cmdShoTaxButton"
        '
        'lbl_Point
        '
        Me.lbl_Point.ImageKey = My.Resources.ArResources.PayBack
        resources.ApplyResources(Me.lbl_Point, "lbl_Point")
        Me.lbl_Point.Name = "lbl_Point"
        '
        'txtPrintInvoiceValue
        '
        Me.txtPrintInvoiceValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtPrintInvoiceValue, "txtPrintInvoiceValue")
        Me.txtPrintInvoiceValue.Name = "txtPrintInvoiceValue"
        '
        'nudNoOfCopy
        '
        resources.ApplyResources(Me.nudNoOfCopy, "nudNoOfCopy")
        Me.nudNoOfCopy.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.nudNoOfCopy.Name = "nudNoOfCopy"
        Me.nudNoOfCopy.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lbl_NumberofCopies1
        '
        Me.lbl_NumberofCopies1.ImageKey = My.Resources.ArResources.PayBack
        resources.ApplyResources(Me.lbl_NumberofCopies1, "lbl_NumberofCopies1")
        Me.lbl_NumberofCopies1.Name = "lbl_NumberofCopies1"
        '
        'lbl_PrintInvoiceuppervalue
        '
        Me.lbl_PrintInvoiceuppervalue.ImageKey = My.Resources.ArResources.PayBack
        resources.ApplyResources(Me.lbl_PrintInvoiceuppervalue, "lbl_PrintInvoiceuppervalue")
        Me.lbl_PrintInvoiceuppervalue.Name = "lbl_PrintInvoiceuppervalue"
        '
        'txt_Delivery2
        '
        Me.txt_Delivery2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_Delivery2, "txt_Delivery2")
        Me.txt_Delivery2.Name = "txt_Delivery2"
        '
        'lbl_FirstInvoice
        '
        resources.ApplyResources(Me.lbl_FirstInvoice, "lbl_FirstInvoice")
        Me.lbl_FirstInvoice.Name = "lbl_FirstInvoice"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txt_Delivery2)
        Me.GroupBox6.Controls.Add(Me.nudNoOfCopy2)
        Me.GroupBox6.Controls.Add(Me.lbl_CopiesCount)
        Me.GroupBox6.Controls.Add(Me.lbl_SecondInvoice)
        Me.GroupBox6.Controls.Add(Me.txt_Delivery)
        Me.GroupBox6.Controls.Add(Me.lbl_FirstInvoice)
        Me.GroupBox6.Controls.Add(Me.nudNoOfCopy)
        Me.GroupBox6.Controls.Add(Me.lbl_NumberofCopies1)
        resources.ApplyResources(Me.GroupBox6, "GroupBox6")
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.TabStop = False
        '
        'cb_ReturnFromInvoice
        '
        Me.cb_ReturnFromInvoice.Checked = True
        Me.cb_ReturnFromInvoice.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb_ReturnFromInvoice.ImageKey = My.Resources.ArResources.PayBack
        resources.ApplyResources(Me.cb_ReturnFromInvoice, "cb_ReturnFromInvoice")
        Me.cb_ReturnFromInvoice.Name = "cb_ReturnFromInvoice"
        Me.cb_ReturnFromInvoice.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmdTagPrinterName)
        Me.GroupBox1.Controls.Add(Me.lbl_Printershelf)
        Me.GroupBox1.Controls.Add(Me.cmdPrinterName)
        Me.GroupBox1.Controls.Add(Me.lbl_PrinterLabel)
        Me.GroupBox1.Controls.Add(Me.cmdPoints)
        Me.GroupBox1.Controls.Add(Me.lbl_Point)
        Me.GroupBox1.Controls.Add(Me.CB_ViewSaleForAllPoints)
        Me.GroupBox1.Controls.Add(Me.GroupBox7)
        Me.GroupBox1.Controls.Add(Me.nudCountDaysPrint)
        Me.GroupBox1.Controls.Add(Me.lbl_RePrintDays)
        Me.GroupBox1.Controls.Add(Me.txtPrintInvoiceValue)
        Me.GroupBox1.Controls.Add(Me.lbl_PrintInvoiceuppervalue)
        Me.GroupBox1.Controls.Add(Me.GroupBox6)
        Me.GroupBox1.Controls.Add(Me.GroupBox5)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Controls.Add(Me.lbl_PerDay)
        Me.GroupBox1.Controls.Add(Me.nudValidDate)
        Me.GroupBox1.Controls.Add(Me.lbl_giftvoucherExpiry)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.cmdTypeOfPriceIP)
        Me.GroupBox1.Controls.Add(Me.lbl_InvoiceType)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'cmdPoints
        '
        resources.ApplyResources(Me.cmdPoints, "cmdPoints")
        Me.cmdPoints.DisplayMember = "1"
        Me.cmdPoints.FormattingEnabled = True
        Me.cmdPoints.Items.AddRange(New Object() {resources.GetString("cmdPoints.Items")})
        Me.cmdPoints.Name = "cmdPoints"
        Me.cmdPoints.ValueMember = "1"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.lbl_PercentageMark)
        Me.GroupBox5.Controls.Add(Me.cmbFlavoreTaxPer)
        Me.GroupBox5.Controls.Add(Me.lbl_FlaverTaxPercentage)
        Me.GroupBox5.Controls.Add(Me.cmdShoTaxButton)
        Me.GroupBox5.Controls.Add(Me.lbl_ShowTaxButton)
        Me.GroupBox5.Controls.Add(Me.cb_PrintReturn)
        Me.GroupBox5.Controls.Add(Me.cb_ReturnFromInvoice)
        Me.GroupBox5.Controls.Add(Me.cb_ReturnInvoiceByCasheir)
        Me.GroupBox5.Controls.Add(Me.lbl_Perday1)
        Me.GroupBox5.Controls.Add(Me.nudReturnPairod)
        Me.GroupBox5.Controls.Add(Me.lbl_ReturnValidity)
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        '
        'cb_ReturnInvoiceByCasheir
        '
        Me.cb_ReturnInvoiceByCasheir.Checked = True
        Me.cb_ReturnInvoiceByCasheir.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb_ReturnInvoiceByCasheir.ImageKey = My.Resources.ArResources.PayBack
        resources.ApplyResources(Me.cb_ReturnInvoiceByCasheir, "cb_ReturnInvoiceByCasheir")
        Me.cb_ReturnInvoiceByCasheir.Name = "cb_ReturnInvoiceByCasheir"
        Me.cb_ReturnInvoiceByCasheir.UseVisualStyleBackColor = True
        '
        'lbl_Perday1
        '
        Me.lbl_Perday1.ImageKey = My.Resources.ArResources.PayBack
        resources.ApplyResources(Me.lbl_Perday1, "lbl_Perday1")
        Me.lbl_Perday1.Name = "lbl_Perday1"
        '
        'nudReturnPairod
        '
        resources.ApplyResources(Me.nudReturnPairod, "nudReturnPairod")
        Me.nudReturnPairod.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.nudReturnPairod.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudReturnPairod.Name = "nudReturnPairod"
        Me.nudReturnPairod.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lbl_ReturnValidity
        '
        Me.lbl_ReturnValidity.ImageKey = My.Resources.ArResources.PayBack
        resources.ApplyResources(Me.lbl_ReturnValidity, "lbl_ReturnValidity")
        Me.lbl_ReturnValidity.Name = "lbl_ReturnValidity"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.lbl_VideoInvoice)
        Me.GroupBox4.Controls.Add(Me.CmbVideoInvoice)
        Me.GroupBox4.Controls.Add(Me.lbl_A4Printer)
        Me.GroupBox4.Controls.Add(Me.lbl_A4Invoive)
        Me.GroupBox4.Controls.Add(Me.cmbA4Print)
        Me.GroupBox4.Controls.Add(Me.cmbA4PrinterName)
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'lbl_VideoInvoice
        '
        Me.lbl_VideoInvoice.ImageKey = My.Resources.ArResources.PayBack
        resources.ApplyResources(Me.lbl_VideoInvoice, "lbl_VideoInvoice")
        Me.lbl_VideoInvoice.Name = "lbl_VideoInvoice"
        '
        'CmbVideoInvoice
        '
        Me.CmbVideoInvoice.FormattingEnabled = True
        resources.ApplyResources(Me.CmbVideoInvoice, "CmbVideoInvoice")
        Me.CmbVideoInvoice.Name = "CmbVideoInvoice"
        '
        'lbl_A4Printer
        '
        Me.lbl_A4Printer.ImageKey = My.Resources.ArResources.PayBack
        resources.ApplyResources(Me.lbl_A4Printer, "lbl_A4Printer")
        Me.lbl_A4Printer.Name = "lbl_A4Printer"
        '
        'lbl_A4Invoive
        '
        Me.lbl_A4Invoive.ImageKey = My.Resources.ArResources.PayBack
        resources.ApplyResources(Me.lbl_A4Invoive, "lbl_A4Invoive")
        Me.lbl_A4Invoive.Name = "lbl_A4Invoive"
        '
        'cmbA4Print
        '
        Me.cmbA4Print.FormattingEnabled = True
        Me.cmbA4Print.Items.AddRange(New Object() {resources.GetString("cmbA4Print.Items"), resources.GetString("cmbA4Print.Items1")})
        resources.ApplyResources(Me.cmbA4Print, "cmbA4Print")
        Me.cmbA4Print.Name = "cmbA4Print"
        '
        'cmbA4PrinterName
        '
        Me.cmbA4PrinterName.FormattingEnabled = True
        resources.ApplyResources(Me.cmbA4PrinterName, "cmbA4PrinterName")
        Me.cmbA4PrinterName.Name = "cmbA4PrinterName"
        '
        'lbl_PerDay
        '
        Me.lbl_PerDay.ImageKey = My.Resources.ArResources.PayBack
        resources.ApplyResources(Me.lbl_PerDay, "lbl_PerDay")
        Me.lbl_PerDay.Name = "lbl_PerDay"
        '
        'nudValidDate
        '
        resources.ApplyResources(Me.nudValidDate, "nudValidDate")
        Me.nudValidDate.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.nudValidDate.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudValidDate.Name = "nudValidDate"
        Me.nudValidDate.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lbl_giftvoucherExpiry
        '
        Me.lbl_giftvoucherExpiry.ImageKey = My.Resources.ArResources.PayBack
        resources.ApplyResources(Me.lbl_giftvoucherExpiry, "lbl_giftvoucherExpiry")
        Me.lbl_giftvoucherExpiry.Name = "lbl_giftvoucherExpiry"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmdPrinterNameKP)
        Me.GroupBox2.Controls.Add(Me.lbl_InvoicePrinter)
        Me.GroupBox2.Controls.Add(Me.lbl_InvoiceLanguage)
        Me.GroupBox2.Controls.Add(Me.cmdReportLanguageKP)
        Me.GroupBox2.Controls.Add(Me.cmdActivityKP)
        Me.GroupBox2.Controls.Add(Me.lbl_PrintInvoicenow)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'cmdPrinterNameKP
        '
        Me.cmdPrinterNameKP.FormattingEnabled = True
        resources.ApplyResources(Me.cmdPrinterNameKP, "cmdPrinterNameKP")
        Me.cmdPrinterNameKP.Name = "cmdPrinterNameKP"
        '
        'lbl_InvoicePrinter
        '
        Me.lbl_InvoicePrinter.ImageKey = My.Resources.ArResources.PayBack
        resources.ApplyResources(Me.lbl_InvoicePrinter, "lbl_InvoicePrinter")
        Me.lbl_InvoicePrinter.Name = "lbl_InvoicePrinter"
        '
        'lbl_InvoiceLanguage
        '
        Me.lbl_InvoiceLanguage.ImageKey = My.Resources.ArResources.PayBack
        resources.ApplyResources(Me.lbl_InvoiceLanguage, "lbl_InvoiceLanguage")
        Me.lbl_InvoiceLanguage.Name = "lbl_InvoiceLanguage"
        '
        'cmdReportLanguageKP
        '
        Me.cmdReportLanguageKP.FormattingEnabled = True
        Me.cmdReportLanguageKP.Items.AddRange(New Object() {resources.GetString("cmdReportLanguageKP.Items"), resources.GetString("cmdReportLanguageKP.Items1")})
        resources.ApplyResources(Me.cmdReportLanguageKP, "cmdReportLanguageKP")
        Me.cmdReportLanguageKP.Name = "cmdReportLanguageKP"
        '
        'cmdActivityKP
        '
        Me.cmdActivityKP.FormattingEnabled = True
        Me.cmdActivityKP.Items.AddRange(New Object() {resources.GetString("cmdActivityKP.Items"), resources.GetString("cmdActivityKP.Items1")})
        resources.ApplyResources(Me.cmdActivityKP, "cmdActivityKP")
        Me.cmdActivityKP.Name = "cmdActivityKP"
        '
        'lbl_PrintInvoicenow
        '
        Me.lbl_PrintInvoicenow.ImageKey = My.Resources.ArResources.PayBack
        resources.ApplyResources(Me.lbl_PrintInvoicenow, "lbl_PrintInvoicenow")
        Me.lbl_PrintInvoicenow.Name = "lbl_PrintInvoicenow"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btn_Back7)
        Me.GroupBox3.Controls.Add(Me.btn_Next)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'btn_Back7
        '
        resources.ApplyResources(Me.btn_Back7, "btn_Back7")
        Me.btn_Back7.Name = "btn_Back7"
        Me.btn_Back7.UseVisualStyleBackColor = True
        '
        'btn_Next
        '
        resources.ApplyResources(Me.btn_Next, "btn_Next")
        Me.btn_Next.Name = "btn_Next"
        Me.btn_Next.UseVisualStyleBackColor = True
        '
        'cmdTypeOfPriceIP
        '
        Me.cmdTypeOfPriceIP.FormattingEnabled = True
        Me.cmdTypeOfPriceIP.Items.AddRange(New Object() {resources.GetString("cmdTypeOfPriceIP.Items"), resources.GetString("cmdTypeOfPriceIP.Items1")})
        resources.ApplyResources(Me.cmdTypeOfPriceIP, "cmdTypeOfPriceIP")
        Me.cmdTypeOfPriceIP.Name = "cmdTypeOfPriceIP"
        '
        'lbl_InvoiceType
        '
        Me.lbl_InvoiceType.ImageKey = My.Resources.ArResources.PayBack
        resources.ApplyResources(Me.lbl_InvoiceType, "lbl_InvoiceType")
        Me.lbl_InvoiceType.Name = "lbl_InvoiceType"
        '
        'Frm_SuperMarketSettings
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.MaximizeBox = False
        Me.Name = "Frm_SuperMarketSettings"
        Me.TopMost = True
        CType(Me.nudNoOfCopy2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        CType(Me.nudCountDaysPrint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudNoOfCopy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.nudReturnPairod, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.nudValidDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents nudNoOfCopy2 As NumericUpDown
    Friend WithEvents lbl_CopiesCount As Label
    Friend WithEvents txt_Delivery As TextBox
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents cmbPerformaInvoiceType As ComboBox
    Friend WithEvents lbl_PrintCopyLanguage As Label
    Friend WithEvents cmbLanguafeOfInvoiceLastPrint As ComboBox
    Friend WithEvents lbl_PerformaInvType As Label
    Friend WithEvents lbl_RePrint As Label
    Friend WithEvents cmbTypeOfInvoiceLastPrint As ComboBox
    Friend WithEvents nudCountDaysPrint As NumericUpDown
    Friend WithEvents lbl_RePrintDays As Label
    Friend WithEvents lbl_PercentageMark As Label
    Friend WithEvents cmbFlavoreTaxPer As ComboBox
    Friend WithEvents lbl_SecondInvoice As Label
    Friend WithEvents lbl_FlaverTaxPercentage As Label
    Friend WithEvents lbl_ShowTaxButton As Label
    Friend WithEvents cb_PrintReturn As CheckBox
    Friend WithEvents cmdTagPrinterName As ComboBox
    Friend WithEvents lbl_Printershelf As Label
    Friend WithEvents cmdPrinterName As ComboBox
    Friend WithEvents lbl_PrinterLabel As Label
    Friend WithEvents CB_ViewSaleForAllPoints As CheckBox
    Friend WithEvents cmdShoTaxButton As ComboBox
    Friend WithEvents lbl_Point As Label
    Friend WithEvents txtPrintInvoiceValue As TextBox
    Friend WithEvents nudNoOfCopy As NumericUpDown
    Friend WithEvents lbl_NumberofCopies1 As Label
    Friend WithEvents lbl_PrintInvoiceuppervalue As Label
    Friend WithEvents txt_Delivery2 As TextBox
    Friend WithEvents lbl_FirstInvoice As Label
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents cb_ReturnFromInvoice As CheckBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents cmdPoints As ComboBox
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents cb_ReturnInvoiceByCasheir As CheckBox
    Friend WithEvents lbl_Perday1 As Label
    Friend WithEvents nudReturnPairod As NumericUpDown
    Friend WithEvents lbl_ReturnValidity As Label
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents lbl_VideoInvoice As Label
    Friend WithEvents CmbVideoInvoice As ComboBox
    Friend WithEvents lbl_A4Printer As Label
    Friend WithEvents lbl_A4Invoive As Label
    Friend WithEvents cmbA4Print As ComboBox
    Friend WithEvents cmbA4PrinterName As ComboBox
    Friend WithEvents lbl_PerDay As Label
    Friend WithEvents nudValidDate As NumericUpDown
    Friend WithEvents lbl_giftvoucherExpiry As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents cmdPrinterNameKP As ComboBox
    Friend WithEvents lbl_InvoicePrinter As Label
    Friend WithEvents lbl_InvoiceLanguage As Label
    Friend WithEvents cmdReportLanguageKP As ComboBox
    Friend WithEvents cmdActivityKP As ComboBox
    Friend WithEvents lbl_PrintInvoicenow As Label
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents btn_Back7 As Button
    Friend WithEvents btn_Next As Button
    Friend WithEvents cmdTypeOfPriceIP As ComboBox
    Friend WithEvents lbl_InvoiceType As Label
End Class
