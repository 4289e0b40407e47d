' Holds the program's shared point-of-sale state in one module: feature switches, operation
' passwords, printer and screen settings, language codes and running sale totals such as subtotal,
' tax and discounts. Every member is public and module-level, so any form or class can read or
' overwrite it without an instance. There are no methods, so whatever sets these values and the
' order it happens in is decided by the callers. Fields without initializers start at the type
' default: False, 0 or Nothing.
Imports System.Data.SqlClient

Imports POSBuissnes.clsControl

''' <summary>
''' Members of a Module are implicitly Shared, so there is one copy for the whole application and
''' any write is seen by every later reader.
''' </summary>
Module modGame
    ''' <summary>
    ''' Off by default, so changing the discount is not allowed until some caller sets it to True.
    ''' </summary>
    Public bEnableChangeDiscount As Boolean = False
    Public dSubTotalMoney As Double = 0
    ''' <summary>
    ''' Both discount figures start at 0, so nothing is capped or summed until a caller assigns
    ''' them.
    ''' </summary>
    Public dMaxDiscountForSelectedItem As Double = 0, dTotalDiscountOnAllItem As Double = 0

    Public sItemName As String
    Public nFlavorsLayer As Integer = 0, nGroupID As Double = 0, nProductID As String
    Public PointNumber As Integer
    Public LetterInTheHold As String, LetterInTheHold2 As String, DeleteHoldPassword As String, PrintInClose As Boolean, PrintHoldBuissnes As Boolean
    '------------------------------------------------------------------------------------
    Public bAllowSetMinimumAmountForKeypad As Boolean = False, nMaximumAmountForKeypad As Double, nMinimumAmountForKeypad As Double
    '------------------------------------------------------------------------------------------------------------------------------------
    Public dTotalPriceItemOfNonCombo As Double = 0, dTotalPrice As Double = 0, dTotalTax As Double = 0
    ''' <summary>
    ''' Both hold numbers start at -1 rather than 0, which keeps them apart from any non-negative
    ''' hold number a caller stores.
    ''' </summary>
    Public ComboNameForFlaver As String = "", HoldNumber As Integer = -1, HoldNumberNew As Integer = -1
    ''' <summary>
    ''' InterfaceLanguage has no initializer and starts at 0, which matches none of the codes 1 to
    ''' 9. The codes are ordinary fields, not Const, so any assignment to them changes the values
    ''' that comparisons use.
    ''' </summary>
    Public InterfaceLanguage As Integer, InterfaceEnglish As Integer = 1, InterfaceArabic As Integer = 2, InterfaceFrench As Integer = 3, InterfaceDeutsch As Integer = 4, InterfaceRussi As Integer = 5, InterfaceUkrainian As Integer = 6, InterfaceTurkish As Integer = 7, Interfacechineas As Integer = 8, InterfaceSpanish As Integer = 9 '_1.0.13.4
    '33333333333333333333333333333333333333333----------------_1.0.13.3---------------333333333333333333333333333333333333333333

    '11111111111111111111111111111111111111111111_1.0.13.1_11111111111111111111111111111111111111111111111111111111111111111111
    Public TypeOfSystemIsRestaurant As Integer
    '22222222222222222222222222222222222222222222----------------_1.0.13.2---------------22222222222222222222222222222222222222

    Public ValueOfTaxInGeneral As Double, PricesOfItemPreTax As Integer = 2, DeliveryValue As Double, DeliveryCost As Double
    ''' <summary>
    ''' These are the paired codes 1 and 0. They are mutable fields like the language codes.
    ''' </summary>
    Public WithTimeCounter As Integer = 1, WithOutTimeCounter As Integer = 0

    ''' <summary>
    ''' Starts at -1 rather than 0, so a value of 0 stays distinguishable from the initial state.
    ''' </summary>
    Public nR_ID As Integer = -1
    Public nR_ID2 As Integer = -1
    '333333333333333333333333333333-----------------------_1.0.13.3------------------3333333333333333333333333333333333333
    Public MaxPerOfDiscountInGeneral As Double = 0
    ''' <summary>
    ''' Only sOpenCashPassword and CashPriterName get explicit starting strings here. The screen
    ''' positions start at 0.
    ''' </summary>
    Public sOpenCashPassword As String = "", DisplayCustomerScreen As Boolean = False, DisplayCustomerScreenPositionX As Integer, DisplayCustomerScreenPositionY As Integer, CashPriterName As String = "Mass"
    ''' <summary>
    ''' These passwords start as Nothing, not "". VB's = operator treats Nothing as equal to "", but
    ''' calling a member such as Length on them before assignment throws.
    ''' </summary>
    Public Wasted_Password As String, PasswordDeleteItems As String
    Public ReturnProduct_Password As String, StaffMeals_Password As String, Sample_Password As String, Profoma_Password As String

    Public EditCreditLimit As Boolean, EditSalePrice As Boolean, ChangeTotal As Boolean 'frm_PurchOrder
    Public OnlyReturnProcess As Boolean ' frm_InvReturn => frm_InvoiceDet
    Public EditSalePricePass As String 'frm_InvoiceDet
    Public AllowStaffOperation As Boolean, AllowSampleOperation As Boolean, AllowReturnProductOperation As Boolean, AllowWastedOperation As Boolean, AllowPrintProfoma As Boolean 'frm_InvoiceDet
    Public Gifts_Valus As Integer, Gifts As Boolean
    ''' <summary>
    ''' An auto-implemented property in a Module is shared like the fields. It can also be bound or
    ''' read through reflection as a property.
    ''' </summary>
    Public Property ShowAcc As Boolean = False
    Public Property ShowBackup As Boolean = False
    Public OpenCashType As Short 'frm_InvCreation
    Public AllowOpenCash As Boolean
    Public EnableCustomerDisplayCOM1 As Boolean 'frm_InvCreation
    Public DisplayMessagesMethod As Short 'frm_InvCreation frm_POS
    Public EffectivenessCheckVersion As Short 'frm_InvCreation  -  0 for ( Stable version ) | 1 for ( Developed version )

    Public bPriceTypeIsWithTax As Boolean = False, bCompUnderTaxStatuse As Boolean = False
    Public bckShowMsg As Boolean = False
    Public bckPass As String, bckPath As String, bckAccPath As String, GSShowPurch As Boolean = False
    '''''''''''''''''''''''''''''''''''''''DiscountOnCombo'''''''''''''''''''''''''''''''''''''''''''''''
    Public DiscountOnCombo As Boolean = False, PassDiscountOnCombo As String

    '''''''''''''''''''''''''''''''''''''''''''''ChangeSalePrice''''''''''''''''''''''''''''''''''''''
    Public ChangeSalePrice As Boolean = False, PassChangeSalePrice As String

    Public ComboDiscountRate As Double = 0

    '''''''''''''''''''''''''''''''''''''''''''ReplaceP1P2'''''''''''''''''''''''''''''''''''''''''''''

    Public ReplaceP1P2 As Boolean = False, ShowPrice2ItemCard As Boolean = False, HideCurrQtyAndDiff As Boolean = False


    ''' <summary>
    ''' Declared with no As clause, so the field is typed Object, accepts any value, and members
    ''' used on it are late-bound.
    ''' </summary>
    Public nShow


    Public PrintInternalReportOfHoldTable As Boolean, ChangeItemQty As Boolean
    Public ValidDate As Integer, CalDelValWithSalesReport As Boolean, CalDelCostWithSalesReport As Boolean
    Public ComName As String, SalePriceType As Integer
    Public DeliveryTaxPer As Integer, FlavoreTaxPer As Integer, DeliveryCostTaxPer As Integer
    Public ShowOrderSecreen As Integer, OrderXPosition As Integer, OrderYPosition As Integer
    Public A4PrinterName As String, DirectPrintToA4 As Integer, ShowScaleItems As Boolean
    Public ReturnNoDays As Integer, ReturnFromInvoice As Boolean, NoOfInvoiceCopys As Integer
    Public ShowSearchFromBarcode As Boolean
    Public ActiveOfferPrice As Boolean, NoOfItemsPerLine As Integer
    Public ActiveSalesPoints As Boolean, CurancyPointCount As String, PointValue As String, ShownGroupInSalesInvoice As Integer
    Public ActivePointFromItems As Boolean, ActivePointFromTolals As Boolean
    Public CheckSysDate As Boolean, StartTime As String, EndTime As String
    ''''''''''''''''''''New'''''''''''''''''''''''''''''''''
    Public ShowQtyBtns As Boolean
    Public AutoBackup As Boolean
    Public ToTimeDate As Integer

    Public ActiveBarcode As Boolean
    Public PerformaPrintingType As Integer
    Public SplitCustomerOrder As Boolean
    Public CloseInvoiceTableOrOrder As Boolean
    Public ActivePrinters As Boolean
    Public ActiveScreens As Boolean
    Public SaveSalePrice As Boolean

    Public TakeAwayBtn As String, DeliveryBtn As String
    Public PrintTowCopys As Integer, TagPrinterName As String, ReturnInvoiceByCasheir As Boolean
    Public PrintShortReportInCloseCash As Boolean
    Public PrintInvoiceValue As Double
    Public PrintShilfTagType As Integer
    Public ActiveEnter As Boolean

    ''' <summary>
    ''' The quantity and barcode values are kept as strings, so callers must parse them before doing
    ''' arithmetic.
    ''' </summary>
    Public Pn As String, indexGvselected As Integer, Qtycr As String, barcodCr As String

    Public bSysIsAutoRepair As Boolean
    Public sCustomerCarNumber As String
    Public dLastOdometer As Double

    Public CompanyIncludeTax As Boolean = False
    ''' <summary>
    ''' Although prefixed like a number, this is a String that starts as "" rather than Nothing.
    ''' </summary>
    Public nPointCardNumber As String = ""
    Public OrderInformationResolution As Integer = 0

    Public CurrentCounter As Integer = 0

    Public PointTransferingServer As Integer = 1
    Public AskNoOfVistors As Integer = 0
    ''' <summary>
    ''' One of the few switches here that defaults to True, so the short first report prints unless
    ''' a caller turns it off.
    ''' </summary>
    Public PrintShortFirstReportInCloseCash As Boolean = True

    ''' <summary>
    ''' .NET custom numeric format: it keeps a leading digit and exactly three decimals, rounding as
    ''' needed, so 12.3456 formats as "12.346" and 5 as "5.000".
    ''' </summary>
    Public FormatDecimals As String = "0.000"
    '---------
    Public ofrm_OrderInformation
    ''' <summary>
    ''' Both start as "" instead of Nothing, so string methods can be called on them safely before
    ''' assignment.
    ''' </summary>
    Public DbNameServer As String = ""
    Public ClientVersion As String = ""
End Module
