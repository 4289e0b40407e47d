' Holds the POS program's settings as application-wide state: each setting has a private backing
' field and a get/set property with no logic, and a few public fields are read and written
' directly. A Module's members are shared, so a value set from any form or class is seen by every
' other part of the process until it is overwritten. CommPortSetup is the only routine that loads
' data itself. It reads a connection string from Pos.txt, fetches the full settings array for the
' current company and branch, and configures the shared serial port from that array. Three Integer
' enums name order types, an invoice type code and kitchen-printer choices.
' dtGetAllPrintersInstalledOnComputer lists the local printers as a two-column table.
Option Explicit On
Imports System.IO
Imports System.IO.Ports
Imports System.Data
Imports POSDataAccess
Imports System.Data.SqlClient
Imports System.Math
Module SharedModule
    ''' <summary>
    ''' Every caller shares this one value because it is a module field. It starts at -1 until code
    ''' assigns a record ID.
    ''' </summary>
    Public nR_ID As Integer = -1 ' ID >>>Insert use this as update or insert 
    ''' <summary>
    ''' Backing store for ButtonGroupID. It uses a different naming pattern from the underscore
    ''' fields but works the same way.
    ''' </summary>
    Private nButtonGroupID As String
    ''' <summary>
    ''' Private, so only this module assigns it. CommPortSetup fills it with the array returned by
    ''' programsettings.GetAllSettings. It stays Nothing until that call succeeds.
    ''' </summary>
    Private arrSetting As String()
   ''' <summary>
   ''' A public field with no wrapping property, so anything in the program can read or overwrite it
   ''' directly.
   ''' </summary>
   Public PrintTax As String
    ''' <summary>
    ''' A single SerialPort created when the module initialises and shared by the whole application.
    ''' CommPortSetup sets its parameters but never opens it.
    ''' </summary>
    Public mySerialPort As New SerialPort
    Private _TypeOfInvoiceOnClickButtonPrintInvoice As Integer = 0 '0 Normal Tax Invoice , 1 Simplified Tax Invoice , 2 ZATCA Tax Invoice
    Private _LanguageOfInvoiceOnClickButtonPrintInvoice As Integer = 0 'Setting From 2.Windows -General: Printing Language Option ( 0- Arabic, 1- Arabic+English, 2- English, 3- English+Arabic)
    Private _DeliveryValue As Integer
    Private _DeliveryValueInGeneral As Double
    Private _LanguageOfReportInSalesReportPage As Integer
    Private _PricesOfItemPreTax As Integer
    Private _ValueOfTaxInGeneral As Integer
    Private _TypeOfSystemIsRestaurant As Integer
    Private _PrintInvoiceWithTheOrder As Integer
    Private _PrinterNameOfReportInSalesReportPage As String
    Private _CustomerNolength As String
    Private _DeleteHoldPassword As String
    Private _CustomerNoStart1 As String
    Private _CustomerNoStart2 As String
    Private _PrintOrderWithTDS As Integer
    Private _PrintOrderWithTDSPrinterName As String
    Private _PrintOrderWithTDSLanguage As Integer
    Private _LanguageReportID As Integer
    Private _PrintOrderWithOutTDS As Integer
    Private _PrintOrderWithOutTDSPrinterName As String
    Private _PrintOrderWithOutTDSLanguage As Integer
    Private _PrintKitchen As Integer
    Private _PrintKitchenLanguage As Integer
    Private _PrintKitchenPrinterName As String
    Private _PrintHold As Integer
    Private _PrintHoldPrinterName As String
    Private _PrintHoldLanguage As Integer
    Private _PrintInvoiceWithOutTDS As Integer
    Private _PrintInvoicePrinterNameWithOutTDS As String
    Private _PrintInvoiceLanguageWithOutTDS As Integer
    Private _PrintInvoice As Integer
    Private _PrintInvoicePrinterName As String
    Private _PrintInvoiceLanguage As Integer
    Private _NumberOfPtintDeliveryInvoice As Integer
    Private _LetterInTheHold As String
    Private _PrintTypeOfKitchenPrinterName As Integer
    Private _PrintDelivery As Integer
    Private _PrintDeliveryPrinterName As String
    Private _PrintDeliveryLanguage As Integer
    ''' <summary>
    ''' The three _R_ fields are Public and are also wrapped by the R_ properties. Writing either
    ''' the field or its property changes the same stored value.
    ''' </summary>
    Public _R_ShortNameOfTheNumbering As String
    Public _R_CustomerName As String
    Public _R_TableNumber As String
    Private _ShowingFlavorsAutomatic As Boolean = False   'to show flavors if we click on item that have flavor automatic 
    Private _MaxPerOfDiscountInGeneral As Double
    Private _TheCostOfDelivery As Double
    Private _BarcodePrintOption_PrinterA10Name As String
    Private _BarcodePrintOption_PrinterA4Name As String
    Private _CashPrinterName As String
    Private _ShowMsgOnExit As String
    Private _BackupPassword As String
    Private _BackupPath As String
    Private _BackupPathAcc As String
    Private _DisOnCombo As Boolean
    Private _DisOnComboPass As String
    Private _ChangeSalePrice As Boolean
    Private _ChangeSalePricePass As String
    Private _ComboDiscountRate As Double
    Private _chkReplaceP1P2 As Boolean
    Private _chkShowPrice2ItemCard As Boolean
    Private _HideCurrQtyAndDiff As Boolean
    Private _ChangeItemQty As Boolean
    Private _ValidDate As Integer
    Private _CalDelValWithSalesReport As Boolean
    Private _CalDelCostWithSalesReport As Boolean
    Private _ComName As String
    Private _SalePriceType As Integer
    Private _DeliveryTaxPer As Integer
    Private _FlavoreTaxPer As Integer
    Private _DeliveryCostTaxPer As Integer
    Private _ShowOrderSecreen As Integer
    Private _OrderXPosition As Integer
    Private _OrderYPosition As Integer
    Private _A4Print As Integer
    Private _A4PrinterName As String
    Private _ShowScaleItems As Boolean
    Private _ReturnNoDays As Integer
    Private _ReturnFromInvoice As Boolean
    Private _NoOfInvoiceCopys As Integer
    Private _ShowSearchFromBarcode As Boolean
    Private _ActiveOfferPrice As Boolean
    Private _NoOfItemsPerLine As Integer
    Private _ActiveSalesPoints As Boolean
    Private _CurancyPointCount As String
    Private _PointValue As String
    Private _ShownGroupInSalesInvoice As Integer
    Private _ActivePointFromItems As Boolean
    Private _ActivePointFromTolals As Boolean
    Private _CheckSysDate As Boolean
    Private _StartTime As String
    Private _EndTime As String
    Private _ShowQtyBtns As Boolean
    Private _AutoBackup As Boolean
    Private _ToTimeDate As Integer
    Private _ActiveBarcode As Boolean
    Private _PrintInClose As Boolean
    Private _PerformaPrintingType As Integer
    Private _SplitCustomerOrder As Boolean
    Private _CloseInvoiceTableOrOrder As Boolean
    Private _ActivePrinters As Boolean
    Private _ActiveScreens As Boolean
    Private _SaveSalePrice As Boolean
    Private _TakeAwayBtn As String
    Private _DeliveryBtn As String
    Private _PrintTowCopys As Integer
    Private _TagPrinterName As String
    Private _ReturnInvoiceByCasheir As Boolean
    Private _PrintInvoiceValue As Double
    Private _PrintShortReportInCloseCash As Boolean
    Private _PrintShortFirstReportInCloseCash As Boolean
    Private _PrintShilfTagType As Integer
    Private _ActiveEnter As Boolean

    ''' <summary>
    ''' Configures mySerialPort from the stored settings. The connection string is the first line of
    ''' Pos.txt, which is used to fetch the settings array for the company and branch held in
    ''' PrintCrystalReport. The port name comes from a fixed position in that array. Any exception
    ''' is caught and discarded, whether from a missing file, a failed settings call or a short
    ''' array. The caller gets no signal in that case, and the port may still carry its earlier
    ''' settings.
    ''' </summary>
    Public Sub CommPortSetup()
        'Read the connection string from the Pos.txt file
        Try


            ' GetCurrentDirectory returns the process working directory, which can differ from the
            ' executable's folder when the program is launched from a shortcut or by another
            ' process. Pos.txt must be in the working directory.
            Dim sr As New StreamReader(Directory.GetCurrentDirectory & "\Pos.txt")
            Dim conString As String
            ' Only the first line is used. If the file is empty, ReadLine returns Nothing, and
            ' that is what goes to GetAllSettings as the connection string.
            conString = sr.ReadLine()
            sr.Close()
            ' r_CompID and r_BranchID are read at this moment. They must already hold the intended
            ' company and branch before CommPortSetup runs, or the settings of another company or
            ' branch are loaded.
            Dim strsetting As String() = programsettings.GetAllSettings(conString, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)


            ' Setup a serial port

            arrSetting = strsetting
            ' Needs an array of at least 206 elements. A shorter array or a Nothing element
            ' throws, and the empty Catch swallows it, so PortName is left as before. SerialPort
            ' also refuses a PortName change while the port is open, so this must run before
            ' mySerialPort.Open.
            mySerialPort.PortName = arrSetting(205).ToString()
            ' The line settings are fixed here rather than read from the settings array: 9600
            ' baud, 8 data bits, no parity, one stop bit and no flow control. The connected device
            ' has to match them.
            mySerialPort.BaudRate = 9600
            mySerialPort.DataBits = 8
            mySerialPort.Parity = Parity.None
            mySerialPort.StopBits = StopBits.One
            mySerialPort.Handshake = Handshake.None
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' 1 - TakeAway     2 - Delivery 3 - Table .. (Order)
    ''' </summary>
    ''' <summary>The values of TypeOfInvoiceOnClickButtonPrintInvoice: 0 prints the invoice with the tax details.</summary>
    Public Enum TypeOfInvoice As Integer
        ''' <summary>
        ''' Integer-backed, so it compares directly with the Integer
        ''' TypeOfInvoiceOnClickButtonPrintInvoice. Only code 0 has a name here.
        ''' </summary>
        NormalTwoPrintInvoice = 0
    End Enum

    ''' <summary>
    ''' Numbering starts at 1, so an OrderType variable left at its default of 0 matches no named
    ''' member. Order is the fourth value, 4.
    ''' </summary>
    Public Enum OrderType As Integer
        TakeAway = 1
        Delivery = 2
        Table = 3
        Order = 4

    End Enum

    ''' <summary>
    ''' Two codes, 0 and 1. Because the enum is Integer-backed, its values can be compared with the
    ''' Integer PrintTypeOfKitchenPrinterName without a cast.
    ''' </summary>
    Public Enum TypeOfKitchenPrinterName As Integer
        ByPrinterOfGroups = 0
        ByThePrinterOfTheSetting = 1

    End Enum

    ''' <summary>
    ''' Like every property in this module, a bare pass-through to its backing field with no
    ''' validation, range check or saving. A value lasts only until the next assignment or the end
    ''' of the process.
    ''' </summary>
    Public Property TypeOfInvoiceOnClickButtonPrintInvoice() As Integer
        Get
            Return _TypeOfInvoiceOnClickButtonPrintInvoice
        End Get
        Set(ByVal Value As Integer)
            _TypeOfInvoiceOnClickButtonPrintInvoice = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter accepts any Integer, including values outside the four language codes listed on
    ''' the backing field, and stores it unchanged.
    ''' </summary>
    Public Property LanguageOfInvoiceOnClickButtonPrintInvoice() As Integer
        Get
            Return _LanguageOfInvoiceOnClickButtonPrintInvoice
        End Get
        Set(ByVal Value As Integer)
            _LanguageOfInvoiceOnClickButtonPrintInvoice = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored as String, so a table number such as "05" keeps its leading zero. Nothing checks that
    ''' it is numeric.
    ''' </summary>
    Public Property R_TableNumber() As String
        Get
            Return _R_TableNumber
        End Get
        Set(ByVal Value As String)
            _R_TableNumber = Value
        End Set
    End Property

    Public Property R_CustomerName() As String
        Get
            Return _R_CustomerName
        End Get
        Set(ByVal Value As String)
            _R_CustomerName = Value
        End Set
    End Property

    Public Property R_ShortNameOfTheNumbering() As String
        Get
            Return _R_ShortNameOfTheNumbering
        End Get
        Set(ByVal Value As String)
            _R_ShortNameOfTheNumbering = Value
        End Set
    End Property

    ''' <summary>
    ''' Starts False through its backing field's initialiser, so this stays off until code sets it
    ''' to True.
    ''' </summary>
    Public Property ShowingFlavorsAutomatic() As Boolean
        Get
            Return _ShowingFlavorsAutomatic
        End Get
        Set(ByVal Value As Boolean)
            _ShowingFlavorsAutomatic = Value
        End Set
    End Property

    ''' <summary>
    ''' A Double, so fractional amounts such as 7.5 are kept exactly as given, unlike the Integer
    ''' tax settings below.
    ''' </summary>
    Public Property DeliveryValueInGeneral() As Double
        Get
            Return _DeliveryValueInGeneral
        End Get
        Set(ByVal Value As Double)
            _DeliveryValueInGeneral = Value
        End Set
    End Property

    Public Property LanguageOfReportInSalesReportPage() As Integer
        Get
            Return _LanguageOfReportInSalesReportPage
        End Get
        Set(ByVal Value As Integer)
            _LanguageOfReportInSalesReportPage = Value
        End Set
    End Property

    ''' <summary>
    ''' An Integer code rather than a Boolean. The module does not limit it to 0 or 1.
    ''' </summary>
    Public Property PricesOfItemPreTax() As Integer
        Get
            Return _PricesOfItemPreTax
        End Get
        Set(ByVal Value As Integer)
            _PricesOfItemPreTax = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds whole numbers only. If a Double is assigned through an implicit conversion, Visual
    ''' Basic rounds half to even, so 14.5 becomes 14 and 15.5 becomes 16.
    ''' </summary>
    Public Property ValueOfTaxInGeneral() As Integer
        Get
            Return _ValueOfTaxInGeneral
        End Get
        Set(ByVal Value As Integer)
            _ValueOfTaxInGeneral = Value
        End Set
    End Property

    ''' <summary>
    ''' An Integer code rather than a Boolean, so any value is stored as given.
    ''' </summary>
    Public Property TypeOfSystemIsRestaurant() As Integer
        Get
            Return _TypeOfSystemIsRestaurant
        End Get
        Set(ByVal Value As Integer)
            _TypeOfSystemIsRestaurant = Value
        End Set
    End Property

    Public Property PrintInvoiceWithTheOrder() As Integer
        Get
            Return _PrintInvoiceWithTheOrder
        End Get
        Set(ByVal Value As Integer)
            _PrintInvoiceWithTheOrder = Value
        End Set
    End Property

    Public Property PrinterNameOfReportInSalesReportPage() As String
        Get
            Return _PrinterNameOfReportInSalesReportPage
        End Get
        Set(ByVal Value As String)
            _PrinterNameOfReportInSalesReportPage = Value
        End Set
    End Property

    ''' <summary>
    ''' Held as String, so any numeric use needs a conversion, and that conversion fails on
    ''' non-numeric text.
    ''' </summary>
    Public Property CustomerNolength() As String
        Get
            Return _CustomerNolength
        End Get
        Set(ByVal Value As String)
            _CustomerNolength = Value
        End Set
    End Property

    ''' <summary>
    ''' The module only stores this text. It performs no comparison, hashing or check of its own.
    ''' </summary>
    Public Property DeleteHoldPassword() As String
        Get
            Return _DeleteHoldPassword
        End Get
        Set(ByVal Value As String)
            _DeleteHoldPassword = Value
        End Set
    End Property

    ''' <summary>
    ''' CustomerNoStart1 and CustomerNoStart2 are independent strings. Nothing here relates them to
    ''' each other or to CustomerNolength.
    ''' </summary>
    Public Property CustomerNoStart1() As String
        Get
            Return _CustomerNoStart1
        End Get
        Set(ByVal Value As String)
            _CustomerNoStart1 = Value
        End Set
    End Property

    Public Property CustomerNoStart2() As String
        Get
            Return _CustomerNoStart2
        End Get
        Set(ByVal Value As String)
            _CustomerNoStart2 = Value
        End Set
    End Property

    ''' <summary>
    ''' The first of several setting groups, each made of an Integer flag, a printer name and an
    ''' Integer language code: order with and without TDS, kitchen, hold, invoice with and without
    ''' TDS, and delivery. The three parts are stored separately, so changing one leaves the other
    ''' two untouched.
    ''' </summary>
    Public Property PrintOrderWithTDS() As Integer
        Get
            Return _PrintOrderWithTDS
        End Get
        Set(ByVal Value As Integer)
            _PrintOrderWithTDS = Value
        End Set
    End Property

    ''' <summary>
    ''' Any string is accepted. The module does not check it against the names returned by
    ''' dtGetAllPrintersInstalledOnComputer.
    ''' </summary>
    Public Property PrintOrderWithTDSPrinterName() As String
        Get
            Return _PrintOrderWithTDSPrinterName
        End Get
        Set(ByVal Value As String)
            _PrintOrderWithTDSPrinterName = Value
        End Set
    End Property

    Public Property PrintOrderWithTDSLanguage() As Integer
        Get
            Return _PrintOrderWithTDSLanguage
        End Get
        Set(ByVal Value As Integer)
            _PrintOrderWithTDSLanguage = Value
        End Set
    End Property

    Public Property LanguageReportID() As Integer
        Get
            Return _LanguageReportID
        End Get
        Set(ByVal Value As Integer)
            _LanguageReportID = Value
        End Set
    End Property

    Public Property PrintOrderWithOutTDS() As Integer
        Get
            Return _PrintOrderWithOutTDS
        End Get
        Set(ByVal Value As Integer)
            _PrintOrderWithOutTDS = Value
        End Set
    End Property

    Public Property PrintOrderWithOutTDSPrinterName() As String
        Get
            Return _PrintOrderWithOutTDSPrinterName
        End Get
        Set(ByVal Value As String)
            _PrintOrderWithOutTDSPrinterName = Value
        End Set
    End Property

    Public Property PrintOrderWithOutTDSLanguage() As Integer
        Get
            Return _PrintOrderWithOutTDSLanguage
        End Get
        Set(ByVal Value As Integer)
            _PrintOrderWithOutTDSLanguage = Value
        End Set
    End Property

    Public Property PrintKitchen() As Integer
        Get
            Return _PrintKitchen
        End Get
        Set(ByVal Value As Integer)
            _PrintKitchen = Value
        End Set
    End Property

    Public Property PrintKitchenLanguage() As Integer
        Get
            Return _PrintKitchenLanguage
        End Get
        Set(ByVal Value As Integer)
            _PrintKitchenLanguage = Value
        End Set
    End Property

    ''' <summary>
    ''' Kept separately from the kitchen flag and language. An empty or unknown printer name is
    ''' stored without complaint.
    ''' </summary>
    Public Property PrintKitchenPrinterName() As String
        Get
            Return _PrintKitchenPrinterName
        End Get
        Set(ByVal Value As String)
            _PrintKitchenPrinterName = Value
        End Set
    End Property

    Public Property PrintHold() As Integer
        Get
            Return _PrintHold
        End Get
        Set(ByVal Value As Integer)
            _PrintHold = Value
        End Set
    End Property

    Public Property PrintHoldPrinterName() As String
        Get
            Return _PrintHoldPrinterName
        End Get
        Set(ByVal Value As String)
            _PrintHoldPrinterName = Value
        End Set
    End Property

    Public Property PrintHoldLanguage() As Integer
        Get
            Return _PrintHoldLanguage
        End Get
        Set(ByVal Value As Integer)
            _PrintHoldLanguage = Value
        End Set
    End Property

    Public Property PrintInvoiceWithOutTDS() As Integer
        Get
            Return _PrintInvoiceWithOutTDS
        End Get
        Set(ByVal Value As Integer)
            _PrintInvoiceWithOutTDS = Value
        End Set
    End Property

    Public Property PrintInvoicePrinterNameWithOutTDS() As String
        Get
            Return _PrintInvoicePrinterNameWithOutTDS
        End Get
        Set(ByVal Value As String)
            _PrintInvoicePrinterNameWithOutTDS = Value
        End Set
    End Property

    Public Property PrintInvoiceLanguageWithOutTDS() As Integer
        Get
            Return _PrintInvoiceLanguageWithOutTDS
        End Get
        Set(ByVal Value As Integer)
            _PrintInvoiceLanguageWithOutTDS = Value
        End Set
    End Property

    Public Property PrintInvoice() As Integer
        Get
            Return _PrintInvoice
        End Get
        Set(ByVal Value As Integer)
            _PrintInvoice = Value
        End Set
    End Property

    Public Property PrintInvoicePrinterName() As String
        Get
            Return _PrintInvoicePrinterName
        End Get
        Set(ByVal Value As String)
            _PrintInvoicePrinterName = Value
        End Set
    End Property

    Public Property PrintInvoiceLanguage() As Integer
        Get
            Return _PrintInvoiceLanguage
        End Get
        Set(ByVal Value As Integer)
            _PrintInvoiceLanguage = Value
        End Set
    End Property

    ''' <summary>
    ''' An Integer count with no bound enforced, so 0 or negative values are stored unchanged.
    ''' </summary>
    Public Property NumberOfPtintDeliveryInvoice() As Integer
        Get
            Return _NumberOfPtintDeliveryInvoice
        End Get
        Set(ByVal Value As Integer)
            _NumberOfPtintDeliveryInvoice = Value
        End Set
    End Property

    Public Property LetterInTheHold() As String
        Get
            Return _LetterInTheHold
        End Get
        Set(ByVal Value As String)
            _LetterInTheHold = Value
        End Set
    End Property

    ''' <summary>
    ''' An Integer, so it can hold a TypeOfKitchenPrinterName value directly. Any value other than 0
    ''' or 1 is stored as given.
    ''' </summary>
    Public Property PrintTypeOfKitchenPrinterName() As Integer
        Get
            Return _PrintTypeOfKitchenPrinterName
        End Get
        Set(ByVal Value As Integer)
            _PrintTypeOfKitchenPrinterName = Value
        End Set
    End Property

    Public Property PrintDelivery() As Integer
        Get
            Return _PrintDelivery
        End Get
        Set(ByVal Value As Integer)
            _PrintDelivery = Value
        End Set
    End Property

    Public Property PrintDeliveryPrinterName() As String
        Get
            Return _PrintDeliveryPrinterName
        End Get
        Set(ByVal Value As String)
            _PrintDeliveryPrinterName = Value
        End Set
    End Property


    Public Property PrintDeliveryLanguage() As Integer
        Get
            Return _PrintDeliveryLanguage
        End Get
        Set(ByVal Value As Integer)
            _PrintDeliveryLanguage = Value
        End Set
    End Property

    ''' <summary>
    ''' A Double, unlike the Integer tax percentages, so a limit such as 12.5 is kept as given
    ''' instead of being rounded.
    ''' </summary>
    Public Property MaxPerOfDiscountInGeneral() As Double
        Get
            Return _MaxPerOfDiscountInGeneral
        End Get
        Set(ByVal Value As Double)
            _MaxPerOfDiscountInGeneral = Value
        End Set
    End Property

    ''' <summary>
    ''' A Double kept apart from DeliveryValueInGeneral. The two values are never derived from each
    ''' other here.
    ''' </summary>
    Public Property TheCostOfDelivery() As Double
        Get
            Return _TheCostOfDelivery
        End Get
        Set(ByVal Value As Double)
            _TheCostOfDelivery = Value
        End Set
    End Property

    ''' <summary>
    ''' The A4 and A10 barcode printer names are separate settings, and setting one does not affect
    ''' the other.
    ''' </summary>
    Public Property BarcodePrintOption_PrinterA4Name() As String
        Get
            Return _BarcodePrintOption_PrinterA4Name
        End Get
        Set(ByVal Value As String)
            _BarcodePrintOption_PrinterA4Name = Value
        End Set
    End Property

    Public Property BarcodePrintOption_PrinterA10Name() As String
        Get
            Return _BarcodePrintOption_PrinterA10Name
        End Get
        Set(ByVal Value As String)
            _BarcodePrintOption_PrinterA10Name = Value
        End Set
    End Property

    Public Property CashPrinterName() As String
        Get
            Return _CashPrinterName
        End Get
        Set(ByVal Value As String)
            _CashPrinterName = Value
        End Set
    End Property

    ''' <summary>
    ''' Ordinary public fields holding 1 and 0, not Const values. Any code can overwrite them, and
    ''' the change is then seen by every reader.
    ''' </summary>
    Public WithTimeCounter As Integer = 1
    Public WithOutTimeCounter As Integer = 0

    ''' <summary>
    ''' Defaults to 40 and is stored as Int16 but exposed as Integer. The setter narrows the value,
    ''' so anything above 32767 or below -32768 makes the conversion throw an OverflowException
    ''' under default overflow checking.
    ''' </summary>
    Private _COMDisplayScreenSize As Int16 = 40
    Public Property COMDisplayScreenSize() As Integer
        Get
            Return _COMDisplayScreenSize
        End Get
        Set(ByVal Value As Integer)
            _COMDisplayScreenSize = Value
        End Set
    End Property

    ''' <summary>
    ''' Builds a new table on every call, so the result reflects the printers installed at that
    ''' moment.
    ''' </summary>
    Public Function dtGetAllPrintersInstalledOnComputer() As DataTable
        Dim dt As New DataTable
        ' Both columns carry the same printer name, which gives a bound list control separate
        ' display-text and value columns.
        dt.Columns.Add("PrinterNameTex", GetType(String))
        dt.Columns.Add("PrinterNameValue", GetType(String))
        ' If no printers are installed, the table comes back with its two columns and no rows.
        For Each s As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            dt.Rows.Add(s, s)
        Next
        Return dt

    End Function

    ''' <summary>
    ''' Defaults to 0. Here the backing field and the property are both Int16, so the setter does no
    ''' narrowing.
    ''' </summary>
    Private _PrintInternalReportOfHoldTable As Int16 = 0
    Public Property PrintInternalReportOfHoldTable() As Int16
        Get
            Return _PrintInternalReportOfHoldTable
        End Get
        Set(ByVal Value As Int16)
            _PrintInternalReportOfHoldTable = Value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to 0 and, like PrintInternalReportOfHoldTable, is Int16 at both ends.
    ''' </summary>
    Private _OrderNumberingMethod As Int16 = 0
    Public Property OrderNumberingMethod() As Int16
        Get
            Return _OrderNumberingMethod
        End Get
        Set(ByVal Value As Int16)
            _OrderNumberingMethod = Value
        End Set
    End Property

    Public Property ShowMsgOnExit() As Boolean
        Get
            Return _ShowMsgOnExit
        End Get
        Set(ByVal Value As Boolean)
            _ShowMsgOnExit = Value
        End Set
    End Property

    ''' <summary>
    ''' The name differs from its backing field nButtonGroupID, but the property is still a plain
    ''' pass-through string.
    ''' </summary>
    Public Property ButtonGroupID() As String
        Get
            Return nButtonGroupID
        End Get
        Set(ByVal Value As String)
            nButtonGroupID = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored as given. The module neither checks nor transforms the text.
    ''' </summary>
    Public Property BackupPassword() As String
        Get
            Return _BackupPassword
        End Get
        Set(ByVal Value As String)
            _BackupPassword = Value
        End Set
    End Property

    ''' <summary>
    ''' BackupPath and BackupPathAcc are two independent locations. Neither is checked for existence
    ''' or write access here.
    ''' </summary>
    Public Property BackupPath() As String
        Get
            Return _BackupPath
        End Get
        Set(ByVal Value As String)
            _BackupPath = Value
        End Set
    End Property

    Public Property BackupPathAcc() As String
        Get
            Return _BackupPathAcc
        End Get
        Set(ByVal Value As String)
            _BackupPathAcc = Value
        End Set
    End Property

    ''' <summary>
    ''' DisOnCombo and DisOnComboPass are independent. Setting the flag neither requires nor clears
    ''' the password.
    ''' </summary>
    Public Property DisOnCombo() As Boolean
        Get
            Return _DisOnCombo
        End Get
        Set(ByVal Value As Boolean)
            _DisOnCombo = Value
        End Set
    End Property

    Public Property DisOnComboPass() As String
        Get
            Return _DisOnComboPass
        End Get
        Set(ByVal Value As String)
            _DisOnComboPass = Value
        End Set
    End Property

    ''' <summary>
    ''' ChangeSalePrice and ChangeSalePricePass are stored independently, the same way as the combo
    ''' discount pair.
    ''' </summary>
    Public Property ChangeSalePrice() As Boolean
        Get
            Return _ChangeSalePrice
        End Get
        Set(ByVal Value As Boolean)
            _ChangeSalePrice = Value
        End Set
    End Property

    Public Property ChangeSalePricePass() As String
        Get
            Return _ChangeSalePricePass
        End Get
        Set(ByVal Value As String)
            _ChangeSalePricePass = Value
        End Set
    End Property

    ''' <summary>
    ''' A Double rate with no range check, so values above 100 or below 0 are stored unchanged.
    ''' </summary>
    Public Property ComboDiscountRate() As Double
        Get
            Return _ComboDiscountRate
        End Get
        Set(ByVal Value As Double)
            _ComboDiscountRate = Value
        End Set
    End Property

    Public Property chkReplaceP1P2() As Boolean
        Get
            Return _chkReplaceP1P2
        End Get
        Set(ByVal Value As Boolean)
            _chkReplaceP1P2 = Value
        End Set
    End Property

    Public Property chkShowPrice2ItemCard() As Boolean
        Get
            Return _chkShowPrice2ItemCard
        End Get
        Set(ByVal Value As Boolean)
            _chkShowPrice2ItemCard = Value
        End Set
    End Property

    Public Property HideCurrQtyAndDiff() As Boolean
        Get
            Return _HideCurrQtyAndDiff
        End Get
        Set(ByVal Value As Boolean)
            _HideCurrQtyAndDiff = Value
        End Set
    End Property

    Public Property ChangeItemQty() As Boolean
        Get
            Return _ChangeItemQty
        End Get
        Set(ByVal Value As Boolean)
            _ChangeItemQty = Value
        End Set
    End Property

    ''' <summary>
    ''' An Integer with no range check.
    ''' </summary>
    Public Property ValidDate() As Integer
        Get
            Return _ValidDate
        End Get
        Set(ByVal Value As Integer)
            _ValidDate = Value
        End Set
    End Property

    Public Property CalDelValWithSalesReport() As Boolean
        Get
            Return _CalDelValWithSalesReport
        End Get
        Set(ByVal Value As Boolean)
            _CalDelValWithSalesReport = Value
        End Set
    End Property

    Public Property CalDelCostWithSalesReport() As Boolean
        Get
            Return _CalDelCostWithSalesReport
        End Get
        Set(ByVal Value As Boolean)
            _CalDelCostWithSalesReport = Value
        End Set
    End Property

    Public Property ComName() As String
        Get
            Return _ComName
        End Get
        Set(ByVal Value As String)
            _ComName = Value
        End Set
    End Property

    Public Property SalePriceType() As Integer
        Get
            Return _SalePriceType
        End Get
        Set(ByVal Value As Integer)
            _SalePriceType = Value
        End Set
    End Property

    ''' <summary>
    ''' An Integer like ValueOfTaxInGeneral, so the same half-to-even rounding applies to a Double
    ''' assigned implicitly. DeliveryTaxPer, FlavoreTaxPer and DeliveryCostTaxPer are separate from
    ''' each other and from the general rate.
    ''' </summary>
    Public Property DeliveryTaxPer() As Integer
        Get
            Return _DeliveryTaxPer
        End Get
        Set(ByVal Value As Integer)
            _DeliveryTaxPer = Value
        End Set
    End Property

    Public Property FlavoreTaxPer() As Integer
        Get
            Return _FlavoreTaxPer
        End Get
        Set(ByVal Value As Integer)
            _FlavoreTaxPer = Value
        End Set
    End Property

    Public Property DeliveryCostTaxPer() As Integer
        Get
            Return _DeliveryCostTaxPer
        End Get
        Set(ByVal Value As Integer)
            _DeliveryCostTaxPer = Value
        End Set
    End Property

    ''' <summary>
    ''' An Integer code. OrderXPosition and OrderYPosition are stored separately and are not checked
    ''' against any screen size.
    ''' </summary>
    Public Property ShowOrderSecreen() As Integer
        Get
            Return _ShowOrderSecreen
        End Get
        Set(ByVal Value As Integer)
            _ShowOrderSecreen = Value
        End Set
    End Property

    Public Property OrderXPosition() As Integer
        Get
            Return _OrderXPosition
        End Get
        Set(ByVal Value As Integer)
            _OrderXPosition = Value
        End Set
    End Property

    Public Property OrderYPosition() As Integer
        Get
            Return _OrderYPosition
        End Get
        Set(ByVal Value As Integer)
            _OrderYPosition = Value
        End Set
    End Property

    Public Property A4Print() As Integer
        Get
            Return _A4Print
        End Get
        Set(ByVal Value As Integer)
            _A4Print = Value
        End Set
    End Property

    Public Property A4PrinterName() As String
        Get
            Return _A4PrinterName
        End Get
        Set(ByVal Value As String)
            _A4PrinterName = Value
        End Set
    End Property

    Public Property ShowScaleItems() As Boolean
        Get
            Return _ShowScaleItems
        End Get
        Set(ByVal Value As Boolean)
            _ShowScaleItems = Value
        End Set
    End Property

    ''' <summary>
    ''' Negative or zero day counts are accepted and stored unchanged.
    ''' </summary>
    Public Property ReturnNoDays() As Integer
        Get
            Return _ReturnNoDays
        End Get
        Set(ByVal Value As Integer)
            _ReturnNoDays = Value
        End Set
    End Property

    Public Property ReturnFromInvoice() As Boolean
        Get
            Return _ReturnFromInvoice
        End Get
        Set(ByVal Value As Boolean)
            _ReturnFromInvoice = Value
        End Set
    End Property

    ''' <summary>
    ''' NoOfInvoiceCopys and PrintTowCopys are separate Integer settings. Neither one updates or
    ''' limits the other.
    ''' </summary>
    Public Property NoOfInvoiceCopys() As Integer
        Get
            Return _NoOfInvoiceCopys
        End Get
        Set(ByVal Value As Integer)
            _NoOfInvoiceCopys = Value
        End Set
    End Property

    Public Property ShowSearchFromBarcode() As Boolean
        Get
            Return _ShowSearchFromBarcode
        End Get
        Set(ByVal Value As Boolean)
            _ShowSearchFromBarcode = Value
        End Set
    End Property

    Public Property ActiveOfferPrice() As Boolean
        Get
            Return _ActiveOfferPrice
        End Get
        Set(ByVal Value As Boolean)
            _ActiveOfferPrice = Value
        End Set
    End Property

    Public Property NoOfItemsPerLine() As Integer
        Get
            Return _NoOfItemsPerLine
        End Get
        Set(ByVal Value As Integer)
            _NoOfItemsPerLine = Value
        End Set
    End Property

    Public Property ActiveSalesPoints() As Boolean
        Get
            Return _ActiveSalesPoints
        End Get
        Set(ByVal Value As Boolean)
            _ActiveSalesPoints = Value
        End Set
    End Property

    ''' <summary>
    ''' Both point settings, CurancyPointCount and PointValue, are strings. Any arithmetic needs a
    ''' conversion, and a value such as "0.5" parses according to the current culture's decimal
    ''' separator.
    ''' </summary>
    Public Property CurancyPointCount() As String
        Get
            Return _CurancyPointCount
        End Get
        Set(ByVal Value As String)
            _CurancyPointCount = Value
        End Set
    End Property

    Public Property PointValue() As String
        Get
            Return _PointValue
        End Get
        Set(ByVal Value As String)
            _PointValue = Value
        End Set
    End Property

    Public Property ShownGroupInSalesInvoice() As Integer
        Get
            Return _ShownGroupInSalesInvoice
        End Get
        Set(ByVal Value As Integer)
            _ShownGroupInSalesInvoice = Value
        End Set
    End Property

    Public Property ActivePointFromItems() As Boolean
        Get
            Return _ActivePointFromItems
        End Get
        Set(ByVal Value As Boolean)
            _ActivePointFromItems = Value
        End Set
    End Property

    Public Property ActivePointFromTolals() As Boolean
        Get
            Return _ActivePointFromTolals
        End Get
        Set(ByVal Value As Boolean)
            _ActivePointFromTolals = Value
        End Set
    End Property

    Public Property CheckSysDate() As Boolean
        Get
            Return _CheckSysDate
        End Get
        Set(ByVal Value As Boolean)
            _CheckSysDate = Value
        End Set
    End Property

    ''' <summary>
    ''' StartTime and EndTime are kept as text. Nothing here parses them or checks that StartTime
    ''' comes before EndTime.
    ''' </summary>
    Public Property StartTime() As String
        Get
            Return _StartTime
        End Get
        Set(ByVal Value As String)
            _StartTime = Value
        End Set
    End Property

    Public Property EndTime() As String
        Get
            Return _EndTime
        End Get
        Set(ByVal Value As String)
            _EndTime = Value
        End Set
    End Property

    Public Property ShowQtyBtns() As Boolean
        Get
            Return _ShowQtyBtns
        End Get
        Set(ByVal Value As Boolean)
            _ShowQtyBtns = Value
        End Set
    End Property

    Public Property AutoBackup() As Boolean
        Get
            Return _AutoBackup
        End Get
        Set(ByVal Value As Boolean)
            _AutoBackup = Value
        End Set
    End Property

    ''' <summary>
    ''' An Integer code with no range enforced.
    ''' </summary>
    Public Property ToTimeDate() As Integer
        Get
            Return _ToTimeDate
        End Get
        Set(ByVal Value As Integer)
            _ToTimeDate = Value
        End Set
    End Property

    Public Property ActiveBarcode() As Boolean
        Get
            Return _ActiveBarcode
        End Get
        Set(ByVal Value As Boolean)
            _ActiveBarcode = Value
        End Set
    End Property

    Public Property PrintInClose() As Boolean
        Get
            Return _PrintInClose
        End Get
        Set(ByVal Value As Boolean)
            _PrintInClose = Value
        End Set
    End Property

    Public Property PerformaPrintingType() As Integer
        Get
            Return _PerformaPrintingType
        End Get
        Set(ByVal Value As Integer)
            _PerformaPrintingType = Value
        End Set
    End Property

    Public Property SplitCustomerOrder() As Boolean
        Get
            Return _SplitCustomerOrder
        End Get
        Set(ByVal Value As Boolean)
            _SplitCustomerOrder = Value
        End Set
    End Property

    Public Property CloseInvoiceTableOrOrder() As Boolean
        Get
            Return _CloseInvoiceTableOrOrder
        End Get
        Set(ByVal Value As Boolean)
            _CloseInvoiceTableOrOrder = Value
        End Set
    End Property

    Public Property ActivePrinters() As Boolean
        Get
            Return _ActivePrinters
        End Get
        Set(ByVal Value As Boolean)
            _ActivePrinters = Value
        End Set
    End Property

    Public Property ActiveScreens() As Boolean
        Get
            Return _ActiveScreens
        End Get
        Set(ByVal Value As Boolean)
            _ActiveScreens = Value
        End Set
    End Property

    Public Property SaveSalePrice() As Boolean
        Get
            Return _SaveSalePrice
        End Get
        Set(ByVal Value As Boolean)
            _SaveSalePrice = Value
        End Set
    End Property

    ''' <summary>
    ''' TakeAwayBtn and DeliveryBtn hold text values and are independent of each other.
    ''' </summary>
    Public Property TakeAwayBtn() As String
        Get
            Return _TakeAwayBtn
        End Get
        Set(ByVal Value As String)
            _TakeAwayBtn = Value
        End Set
    End Property

    Public Property DeliveryBtn() As String
        Get
            Return _DeliveryBtn
        End Get
        Set(ByVal Value As String)
            _DeliveryBtn = Value
        End Set
    End Property

    Public Property PrintTowCopys() As Integer
        Get
            Return _PrintTowCopys
        End Get
        Set(ByVal Value As Integer)
            _PrintTowCopys = Value
        End Set
    End Property

    Public Property TagPrinterName() As String
        Get
            Return _TagPrinterName
        End Get
        Set(ByVal Value As String)
            _TagPrinterName = Value
        End Set
    End Property

    Public Property ReturnInvoiceByCasheir() As Boolean
        Get
            Return _ReturnInvoiceByCasheir
        End Get
        Set(ByVal Value As Boolean)
            _ReturnInvoiceByCasheir = Value
        End Set
    End Property

    ''' <summary>
    ''' A Double threshold value stored without rounding or range checks.
    ''' </summary>
    Public Property PrintInvoiceValue() As Double
        Get
            Return _PrintInvoiceValue
        End Get
        Set(ByVal Value As Double)
            _PrintInvoiceValue = Value
        End Set
    End Property

    ''' <summary>
    ''' PrintShortReportInCloseCash and PrintShortFirstReportInCloseCash are independent flags, so
    ''' both can be True at the same time.
    ''' </summary>
    Public Property PrintShortReportInCloseCash() As Boolean
        Get
            Return _PrintShortReportInCloseCash
        End Get
        Set(ByVal Value As Boolean)
            _PrintShortReportInCloseCash = Value
        End Set
    End Property

    Public Property PrintShortFirstReportInCloseCash() As Boolean
        Get
            Return _PrintShortFirstReportInCloseCash
        End Get
        Set(ByVal Value As Boolean)
            _PrintShortFirstReportInCloseCash = Value
        End Set
    End Property

    ''' <summary>
    ''' An Integer code. Any value is accepted.
    ''' </summary>
    Public Property PrintShilfTagType() As Integer
        Get
            Return _PrintShilfTagType
        End Get
        Set(ByVal Value As Integer)
            _PrintShilfTagType = Value
        End Set
    End Property

    ''' <summary>
    ''' A plain Boolean flag that defaults to False until set.
    ''' </summary>
    Public Property ActiveEnter() As Boolean
        Get
            Return _ActiveEnter
        End Get
        Set(ByVal Value As Boolean)
            _ActiveEnter = Value
        End Set
    End Property

End Module
