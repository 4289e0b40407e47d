' Declares the controls and class-level state of a Windows Forms settings screen, including tab
' pages for points, currency, maintenance, cards, an API link, waiting numbers and tax transfer.
' Every control is a Friend WithEvents field, so other members of this partial class can read or
' set it directly and hook its events with Handles clauses. The private Dim fields hold setting
' values as plain integers, strings and doubles that every member of the class shares, mostly
' grouped by print target or feature. Two User32 imports give the class raw keyboard state and
' key-to-character translation, which must be called in that order.
Imports POSBuissnes
Imports POSDataAccess
Imports System.IO
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports QuaneTec.BL_GeneralReports
Imports System.Configuration
Imports System.Drawing.Printing

Imports QuariLia
Imports System.ComponentModel
Imports System.IO.Compression
Imports System.IO.Directory
Imports APIProject
Imports System.Net.Http
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Xml.Serialization
Imports System.Data.OleDb
Imports System.Windows.Forms.DataVisualization.Charting

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_ProgramSettings
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each WithEvents field lets a method with a matching Handles clause receive that control's
    ''' events. Assigning a new control to the field detaches those handlers from the old instance
    ''' and attaches them to the new one.
    ''' </summary>
    Friend WithEvents btn_UndoPoint As Button
    Friend WithEvents lbl_GroupColumes As Label
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal kept between Minimum and Maximum. Storing it in an Integer
    ''' setting needs a conversion, and assigning a value outside that range throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents nudShownGroupInSalesInvoice As NumericUpDown
    ''' <summary>
    ''' Radio buttons that share one parent container are mutually exclusive by default. If these
    ''' two sit together, checking RB_FromItems clears RB_FromTotal and the other way round.
    ''' </summary>
    Friend WithEvents RB_FromItems As RadioButton
    Friend WithEvents RB_FromTotal As RadioButton
    Friend WithEvents cb_CheckSysDate As CheckBox
    Friend WithEvents lbl_WorkStartTime As Label
    Friend WithEvents lbl_Togeneral As Label
    ''' <summary>
    ''' A MaskedTextBox limits typing to its Mask, but Text can still hold placeholders or partly
    ''' filled input. MaskCompleted is the usual check before parsing a time from these two boxes.
    ''' </summary>
    Friend WithEvents mtbEndTime As MaskedTextBox
    Friend WithEvents mtbStartTime As MaskedTextBox
    Friend WithEvents cb_ShowQtyBtn As CheckBox
    Friend WithEvents CB_AutoBackup As CheckBox
    Friend WithEvents Label138 As Label
    Friend WithEvents cbToTimeDate As ComboBox
    Friend WithEvents cb_AciveBarcode As CheckBox
    Friend WithEvents cmbPrintInClose As ComboBox
    Friend WithEvents lbl_PerformaInvType As Label
    Friend WithEvents cmbPerformaInvoiceType As ComboBox
    Friend WithEvents cb_SplitCustomerOrder As CheckBox
    Friend WithEvents GB_Printlanguage As GroupBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents cb_CloseTableorOrder As CheckBox
    Friend WithEvents cb_SaveSalePrice As CheckBox
    Friend WithEvents txtDeliveryBtn As TextBox
    Friend WithEvents lbl_SecondInvoice As Label
    Friend WithEvents txtTakeAwayBtn As TextBox
    Friend WithEvents lbl_FirstInvoice As Label
    Friend WithEvents nudNoOfCopy2 As NumericUpDown
    Friend WithEvents lbl_CopiesCount As Label
    Friend WithEvents cmdTagPrinterName As ComboBox
    Friend WithEvents lbl_Printershelf As Label
    Friend WithEvents cb_ReturnInvoiceByCasheir As CheckBox
    Friend WithEvents txtPrintInvoiceValue As TextBox
    Friend WithEvents lbl_PrintInvoiceuppervalue As Label
    Friend WithEvents cb_PrintCloseCash As CheckBox
    Friend WithEvents cmbPrintShilfTagType As ComboBox
    Friend WithEvents lbl_PrintshelfMood As Label
    Friend WithEvents Label107 As Label
    Friend WithEvents Btabel As ComboBox
    Friend WithEvents lbl_Tablestart As Label
    Friend WithEvents lbl_Hour As Label
    Friend WithEvents TabP_TabPoint As TabPage
    Friend WithEvents RB_TabletPoint As RadioButton
    Friend WithEvents RB_CashPoint As RadioButton
    Friend WithEvents RB_ServePoint As RadioButton
    Friend WithEvents CB_Watter2 As CheckBox
    Friend WithEvents CB_CallCenter As CheckBox
    Friend WithEvents lbl_Watter As CheckBox
    Friend WithEvents btn_Save As Button
    Friend WithEvents CB_Rent As CheckBox
    Friend WithEvents TabP_TabCurrency As TabPage
    Friend WithEvents btn_Save5 As Button
    Friend WithEvents lbl_Currency1 As Label
    Friend WithEvents cboCurrency As ComboBox
    Friend WithEvents btn_Special As Button
    Friend WithEvents cmbSysIsAutoRepair As ComboBox
    Friend WithEvents lbl_System As Label
    Friend WithEvents cb_ActiveEnter As CheckBox
    Friend WithEvents lbl_PerformaInvoiceDirectPrintCopies As Label
    Friend WithEvents NudNoOfCopyForPinding As NumericUpDown
    Friend WithEvents CB_ViewSaleForAllPoints As CheckBox
    Friend WithEvents lbl_orderlimit As Label
    Friend WithEvents Num_MaxOrderNumber As NumericUpDown
    Friend WithEvents CB_AutoPending As CheckBox
    Friend WithEvents nudCountDaysPrint As NumericUpDown
    Friend WithEvents lbl_RePrintDays As Label
    Friend WithEvents cb_PrintReturn As CheckBox
    Friend WithEvents lbl_ScaleRun As Label
    Friend WithEvents txtAccRunexe As TextBox
    Friend WithEvents btnAccRunexe As Button
    ''' <summary>
    ''' ShowDialog returns DialogResult.OK only when a file was picked, and FileName is only
    ''' meaningful in that case.
    ''' </summary>
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Cmb_DisplayCom As ComboBox
    Friend WithEvents CB_PrintReceiptVoucher As CheckBox
    Friend WithEvents CB_CopyRight As CheckBox
    Friend WithEvents txt_AllChangeCount As TextBox
    Friend WithEvents lbl_PointsCountRecived As Label
    Friend WithEvents TabP_TabMaintenance As TabPage
    Friend WithEvents GB_LabelMantinance As GroupBox
    Friend WithEvents Cmb_MReports As ComboBox
    Friend WithEvents Cmb_MLabelPrinter As ComboBox
    Friend WithEvents Cmb_MLanguage As ComboBox
    Friend WithEvents lbl_MLang As Label
    Friend WithEvents lbl_MPrinter As Label
    Friend WithEvents lbl_MReports As Label
    Friend WithEvents GB_CustMantinance As GroupBox
    Friend WithEvents Cmb_MCustReports As ComboBox
    Friend WithEvents Cmb_MCustPrinter As ComboBox
    Friend WithEvents Cmb_MCustLanguage As ComboBox
    Friend WithEvents lbl_CusLang As Label
    Friend WithEvents lbl_CusPrinter As Label
    Friend WithEvents lbl_CusReports As Label
    Friend WithEvents Btn_MBack As Button
    Friend WithEvents Btn_MSave As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents cmbOpenCashType As ComboBox
    Friend WithEvents CB_ShowTotalInPrintInv As CheckBox
    Friend WithEvents CB_ShowAcc As CheckBox
    Friend WithEvents CB_ShowBackup As CheckBox
    Friend WithEvents lbl_LineSize As Label
    Friend WithEvents Num_LineSize As NumericUpDown
    Friend WithEvents btnOpenAccPath As Button
    Friend WithEvents txtBackupPathAcc As TextBox
    Friend WithEvents lbl_BackupPathAcc As Label
    Friend WithEvents RB_ByQty As RadioButton
    Friend WithEvents Button10 As Button
    Friend WithEvents Cmb_OrderInformationResolution As ComboBox
    Friend WithEvents lbl_OrderInformationResolution As Label
    Friend WithEvents btnClearAccPath As Button
    Friend WithEvents txt_transferserver As TextBox
    Friend WithEvents lbl_backupserver As Label
    Friend WithEvents mtxtTransDateTo As MaskedTextBox
    Friend WithEvents mtxtTransDateFrom As MaskedTextBox
    Friend WithEvents lbl_FixPurchase As Button
    Friend WithEvents dtpStartDate As DateTimePicker
    Friend WithEvents dtpEndDate As DateTimePicker
    Friend WithEvents btn_TranschequeAcc As Button
    Friend WithEvents btn_PurchTrans As Button
    ''' <summary>
    ''' The six columns below are separate fields, so code can address each column by name rather
    ''' than by index.
    ''' </summary>
    Friend WithEvents GV_AllMasterPurchase As DataGridView
    Friend WithEvents Col_Purchase_No As DataGridViewTextBoxColumn
    Friend WithEvents Col_Sell_Date As DataGridViewTextBoxColumn
    Friend WithEvents Col_Purchase_type_No As DataGridViewTextBoxColumn
    Friend WithEvents Col_Purchase_Status_No As DataGridViewTextBoxColumn
    Friend WithEvents Col_Tax_free_Card_No As DataGridViewTextBoxColumn
    Friend WithEvents Col_Paid_Value As DataGridViewTextBoxColumn
    Friend WithEvents lbl_PurchaseTrans As Label
    Friend WithEvents lbl_AllPurchas As Label
    Friend WithEvents btn_TrasferSupplier As Button
    Friend WithEvents cb_ComputePCostFromLastCost As CheckBox
    Friend WithEvents btn_transferserver As Button
    ''' <summary>
    ''' DoWork runs on a thread-pool thread, so it must not touch any control above. ProgressChanged
    ''' and RunWorkerCompleted are raised back on the UI thread when RunWorkerAsync is called from
    ''' it. Calling RunWorkerAsync again while IsBusy is True throws InvalidOperationException.
    ''' </summary>
    Friend WithEvents BackgroundWorkerTransfer As System.ComponentModel.BackgroundWorker
    Friend WithEvents lbl_TransDataServer As Label
    Friend WithEvents lbl_AskNoOfVistors As Label
    Friend WithEvents txt_NoVistors As TextBox
    Friend WithEvents btn_HoldInfo As Button
    Friend WithEvents TabP_TabCards As TabPage
    Friend WithEvents btn_SaveCards As Button
    Friend WithEvents btn_ExitCards As Button
    Friend WithEvents txtZipCode As TextBox
    Friend WithEvents txtAccountId As TextBox
    Friend WithEvents lbl_ZipCode As Label
    Friend WithEvents lbl_AccountID As Label
    Friend WithEvents lbl_BankName As Label
    Friend WithEvents cmbBank As ComboBox
    Friend WithEvents cmbTamplate As ComboBox
    Friend WithEvents lbl_Tamplate As Label
    Friend WithEvents lbl_Tamplate1 As Label
    Friend WithEvents cmbMode As ComboBox
    Friend WithEvents lbl_mode As Label
    Friend WithEvents lbl_secretKey As Label
    Friend WithEvents txtSecretKey As TextBox
    Friend WithEvents cb_PrintFirstCloseCashReport As CheckBox
    Friend WithEvents cmdDeceimalPlaces As ComboBox
    Friend WithEvents lbl_DeceimalPlaces As Label
    Friend WithEvents lbl_PrinterCheckName As Label
    Friend WithEvents cmbPrinterCheckName As ComboBox
    Friend WithEvents TabP_SettingAPI As TabPage
    Friend WithEvents btn_saveApi As Button
    Friend WithEvents btn_BackAPI As Button
    Friend WithEvents txt_URL As TextBox
    Friend WithEvents txt_API As TextBox
    Friend WithEvents Cmb_BalanceCom As ComboBox
    Friend WithEvents cmbBalanceCom As ComboBox
    Friend WithEvents lbl_BalanceDecvice As Label
    Friend WithEvents lbl_VideoInvoice As Label
    Friend WithEvents CmbVideoInvoice As ComboBox
    Friend WithEvents lbl_Hint As Label
    Friend WithEvents cb_DisplayCashCountScreen As CheckBox
    Friend WithEvents lbl_SecurityKey As Label
    Friend WithEvents TxtSecurity As TextBox
    Friend WithEvents txtFirstPointStarting As TextBox
    Friend WithEvents chk_EnterCardManual As CheckBox
    Friend WithEvents NumaricCustomerFontSize As NumericUpDown
    Friend WithEvents lbl_CustomerFontSize As Label
    ''' <summary>
    ''' The four ColumnHeader fields that follow are this ListView's columns. In Details view, each
    ''' ListViewItem's Text fills the first column and its SubItems fill the rest in order.
    ''' </summary>
    Friend WithEvents IntegrationLst As ListView
    Friend WithEvents ID As ColumnHeader
    Friend WithEvents Title As ColumnHeader
    Friend WithEvents Type As ColumnHeader
    Friend WithEvents IsActive As ColumnHeader
    Friend WithEvents cbRequestType As ComboBox
    Friend WithEvents cbIntegrationType As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents txtBaseUrl As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtTitle As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents cbIsActive As CheckBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    ''' <summary>
    ''' Text holds every line joined by line breaks, and Lines returns them split with one element
    ''' per line. Both RichTextBoxes can therefore carry several entries in a single box.
    ''' </summary>
    Friend WithEvents txtUrls As RichTextBox
    Friend WithEvents txtSettings As RichTextBox
    Friend WithEvents txtTipPercent As TextBox
    Friend WithEvents txtSalePercent As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents TabP_WaitSetting As TabPage
    Friend WithEvents Chk_DelBlack As GroupBox
    Friend WithEvents TxtPeriodOldest As TextBox
    Friend WithEvents CmbAouto As ComboBox
    Friend WithEvents RB_DelManual As RadioButton
    Friend WithEvents RB_DelAouto As RadioButton
    Friend WithEvents btn_SaveBlack As Button
    Friend WithEvents btn_BackBlack As Button
    Friend WithEvents txtStartBlack As TextBox
    Friend WithEvents lbl_StarWait As Label
    Friend WithEvents CmbBlack As ComboBox
    Friend WithEvents lbl_WaitNo As Label
    Friend WithEvents TabP_TransferTaxSettings As TabPage
    Friend WithEvents btn_SaveTransTax As Button
    Friend WithEvents btn_BackTransTax As Button
    Friend WithEvents CB_PrintReportIntegration As CheckBox
    Friend WithEvents chk_ReaptCardReader As CheckBox
    Friend WithEvents CB_PrintTotalSalesReport As CheckBox
    Friend WithEvents CB_Address As CheckBox
    Friend WithEvents CB_Name As CheckBox
    Friend WithEvents CB_Email As CheckBox
    Friend WithEvents CB_PhoneNo As CheckBox
    Friend WithEvents cb_MinimizeImage As CheckBox
    ''' <summary>
    ''' A user dragging an HScrollBar can only reach Maximum - LargeChange + 1. For example, with
    ''' Maximum 100 and LargeChange 10, dragging stops at 91, so covering the full range needs a
    ''' larger Maximum or a LargeChange of 1.
    ''' </summary>
    Friend WithEvents HScrollBar1 As HScrollBar
    Friend WithEvents lbl_ImgSize As Label
    Friend WithEvents lblImgDim As Label
    Friend WithEvents lblPriceDim As Label
    Friend WithEvents lblTxtDim As Label
    Friend WithEvents lbl_PriceSize As Label
    Friend WithEvents HScrollBar3 As HScrollBar
    Friend WithEvents lbl_TxtSize As Label
    Friend WithEvents HScrollBar2 As HScrollBar
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents lbl_FtpPWD As Label
    Friend WithEvents TxtFtpPwd As TextBox
    Friend WithEvents lbl_FtpUserName As Label
    Friend WithEvents TxtFtpUserName As TextBox
    Friend WithEvents lbl_URL As Label
    Friend WithEvents txtFtpURL As TextBox
    Friend WithEvents BtnTransfer As Button
    Friend WithEvents lbl_TransferImageToServer As Label
    Friend WithEvents PictureBox12 As PictureBox
    Friend WithEvents cb_TranferImages As CheckBox
    Friend WithEvents lbl_PathTransfer As Label
    Friend WithEvents txtPathTransfer As TextBox
    Friend WithEvents CB_AutoPointCust As CheckBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents lbl_TransferInvoice As Label
    Friend WithEvents btnTaxTransfer As ToggleButton
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents lbl_CompanyName As Label
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents lbl_TaxNumber As Label
    Friend WithEvents GB_CompanyInfo As GroupBox
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents lbl_IncomeSourceSeq As Label
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents lbl_SecretKeyTax As Label
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents lbl_ClientID As Label
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents lbl_UserTax As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents txtTransactionFee As TextBox
    Friend WithEvents CB_EBT As CheckBox
    Friend WithEvents cb_Customized As CheckBox

#Region "Veriables"

    'Global Variables Order Setting

    Dim LanguageWithTDS As Integer
    ''' <summary>
    ''' Each print target keeps a matching triple of fields: a language number, an activity number
    ''' and a printer name, as with LanguageWithTDS, ActivityWithTDS and printerNameWithTDS.
    ''' Class-level Dim fields are Private and start at 0 or Nothing until assigned.
    ''' </summary>
    Dim ActivityWithTDS As Integer
    Dim printerNameWithTDS As String
    Dim LanguageWithoutTDS As Integer
    Dim printOnOrder As Integer
    Dim ActivityWithoutTDS As Integer
    Dim printerNameWithoutTDS As String
    Dim LanguageForInvoice As Integer
    Dim ActivityForInvoice As Integer
    Dim printerNameForInvoice As String
    Dim LanguageForHold As Integer
    Dim ActivityForHold As Integer
    Dim printerNameForHold As String
    Dim letterOnHold As String
    Dim LanguageForKitchen As Integer
    Dim ActivityForKitchen As Integer
    Dim printerNameForKitchen As String
    ''' <summary>
    ''' The fields ending in 1 form a second kitchen triple beside the first, so two kitchen outputs
    ''' can hold different languages and printers.
    ''' </summary>
    Dim LanguageForKitchen1 As Integer
    Dim ActivityForKitchen1 As Integer
    Dim printerNameForKitchen1 As String
    Dim LanguageForDelivery As Integer
    Dim ActivityForDelivery As Integer
    Dim printerNameForDelivery As String
    ''' <summary>
    ''' DeliveryNoOfCopies is a whole count starting at 0. DeliveryValue and DeliveryCost are
    ''' Double, so they keep fractional amounts.
    ''' </summary>
    Dim DeliveryNoOfCopies As Integer
    Dim DeliveryValue As Double
    Dim TypeOfInvoiceLastPrint As Integer
    Dim LanguageOfInvoiceLastPrint As Integer
    Dim DeliveryCost As Double

    'Global Variables General Setting
    Dim kitchenPrinterType As Integer
    Dim priceInSell As Integer
    ''' <summary>
    ''' Int16 only holds -32768 to 32767. With VB's default overflow checking, assigning a larger
    ''' Integer such as 40000 throws OverflowException instead of wrapping.
    ''' </summary>
    Dim LessLimitOfRequest As Int16
    Dim SalePriceType As Integer
    Dim taxType As Integer
    ''' <summary>
    ''' Both password fields stay Nothing until set. Calling a String method such as Trim on them
    ''' before then throws NullReferenceException.
    ''' </summary>
    Dim deletePassword As String
    Dim openCashPassword As String
    Dim FlavorShow As Integer
    Dim systemType As Integer

    'Global Variables Barcode Setting
    Dim companyName1 As String
    ''' <summary>
    ''' The barcode label fields are strings, so each stays Nothing until assigned.
    ''' </summary>
    Dim barcode As String
    Dim code As String
    Dim pName As String
    Dim price As String
    Dim phoneNo As String
    Dim note As String

    Dim printername As String
    Dim printerType As String
    Dim saveOnPrint As String
    ''' <summary>
    ''' arrSetting is declared without a size, so it is Nothing until an array is assigned. Indexing
    ''' it before then throws NullReferenceException. Once assigned, valid indexes run from 0 to
    ''' UBound(arrSetting).
    ''' </summary>
    Dim arrSetting() As String

    Dim descountValue As String

    ' Display setting

    Dim displayActivity As Integer
    ''' <summary>
    ''' positionX and positionY are plain Integers that start at 0.
    ''' </summary>
    Dim positionX As Integer
    Dim positionY As Integer

    'Cash Printer Name
    Dim CashPrinterName As String

    Dim openCashVisiblity As Integer
    Dim openCashType As Integer
    Dim DisplayScreenCom As Integer
    Dim displayComSize As Integer
    Dim PrintInternalReportOfHoldTable As Integer

    ''' <summary>
    ''' A FileStream holds an operating-system file handle until Close or Dispose is called. Because
    ''' it is kept in a field, it outlives the method that opened it. While it is held, other
    ''' attempts to open the same file can fail, depending on the FileShare it was opened with.
    ''' </summary>
    Private fs As FileStream

    Dim keyDownStrting As String
    Dim TransferMessage As Integer
    Dim AskNoOfVistors As Integer
    Dim FormatDecimals As String
    Dim ScaleActive As Integer
    Dim ScalePort As Integer

    'Global variable For Cashier Type

    ' Call Center

    ' Show The Tap name account button

#End Region

    ''' <summary>
    ''' Platform invoke into the Win32 ToAscii function, whose empty body is replaced by the native
    ''' call. It translates a virtual-key code and scan code, read against a 256-byte keyboard state
    ''' array, into characters written to lpChar. It returns 0 when the key has no translation, 1
    ''' when one character was written, and 2 when a dead key could not combine and two characters
    ''' were written.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("User32.dll", EntryPoint:="ToAscii")>
    Public Shared Function ToAscii(ByVal uVirtKey As Integer, ByVal uScanCode As Integer, ByVal lpbKeyState As Byte(), ByVal lpChar As Byte(), ByVal uFlags As Integer) As Integer
    End Function

    ''' <summary>
    ''' Platform invoke into the Win32 GetKeyboardState function, which fills a 256-byte array
    ''' indexed by virtual-key code. In each byte, a set high bit means the key is down and a set
    ''' low bit means a toggle key such as Caps Lock is on. It returns nonzero on success. Filling
    ''' this array first is what gives ToAscii the shift and toggle state it needs to choose, for
    ''' example, "A" rather than "a".
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("User32.dll", EntryPoint:="GetKeyboardState")>
    Public Shared Function GetKeyboardState(ByVal pbKeyState As Byte()) As Integer
    End Function

End Class
