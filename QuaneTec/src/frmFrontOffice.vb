' Holds the state of a Windows Forms sales screen. It declares the designer-generated controls,
' data columns and grid columns, along with the fields that track the sale in hand: prices and
' rates, hold and table numbers, card, scale, serial-port and customer data, and running totals.
' The public properties store one item's prices, quantity and discount, service and tax rates, and
' the read-only amounts are worked out from those stored fields each time they are read, so the
' price and rates must be set first. The Win32 declarations at the end let the form read and move
' the mouse cursor and raise mouse button events.
Imports System.IO
Imports POSBuissnes
Imports System.Drawing.Printing
Imports System.DirectoryServices
Imports System.Drawing
Imports ACCNTLayers
Imports System.Management 'NEW
Imports System.Net 'NEW
Imports System.Threading
Imports System.Net.Sockets
Imports System.Text 'NEW
Imports System.Runtime.InteropServices
Imports POSDataAccess

Imports System.ComponentModel

Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports System.Security.Cryptography
Imports System.Data.SqlClient

Imports QuaneTec.BPVB
Imports QuaneTec.My.Resources.Resources
Imports Newtonsoft.Json.Linq

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmFrontOffice
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each WithEvents field stays Nothing until it is assigned. Because the fields are declared
    ''' WithEvents, any handler bound with a Handles clause is moved to the new object whenever a
    ''' field is reassigned, and detached from the old one.
    ''' </summary>
    Friend WithEvents IndexRow As System.Data.DataColumn
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents lblDay As System.Windows.Forms.Label
    Friend WithEvents lblDayName As System.Windows.Forms.Label
    Friend WithEvents LogoPanel As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblBarcode As System.Windows.Forms.Label
    Friend WithEvents tbBarCode As System.Windows.Forms.TextBox
    Friend WithEvents btn_DeleteAll As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents lblTAXTOTAL As System.Windows.Forms.Label
    Friend WithEvents lblDISCUNTTOTAL As System.Windows.Forms.Label
    Friend WithEvents lblSERVICETOTAL As System.Windows.Forms.Label
    Friend WithEvents lblSubTotal As System.Windows.Forms.Label
    Friend WithEvents lbl_TaxTotal As System.Windows.Forms.Label
    Friend WithEvents lbl_SubTotal As System.Windows.Forms.Label
    Friend WithEvents pnlTotal As System.Windows.Forms.Panel
    Friend WithEvents mnsCash As System.Windows.Forms.MenuStrip
    Friend WithEvents btn_Total As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lbl_Change As System.Windows.Forms.Label
    Friend WithEvents lbl_ChangeValue As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents btn_Flavors As System.Windows.Forms.Button
    Friend WithEvents btn_Hold As System.Windows.Forms.Button 'Hold Button
    Friend WithEvents itemOfGroupPNL As System.Windows.Forms.Panel
    ''' <summary>
    ''' These DataColumn fields, and the DataTable below, are plain ADO.NET objects. A DataTable
    ''' declared WithEvents can raise row and column change events to Handles-clause methods in this
    ''' form.
    ''' </summary>
    Friend WithEvents Barcode As System.Data.DataColumn
    Friend WithEvents ItemName As System.Data.DataColumn
    Friend WithEvents dtSaleItems As System.Data.DataTable
    Friend WithEvents timerDate As System.Windows.Forms.Timer
    Friend WithEvents tmsPayment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmsCash As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmsChange As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmsVisa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmsCheque As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmsGift As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmsVisaCard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmsMaster As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmsCredit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btn_Services As System.Windows.Forms.Button
    Friend WithEvents btn_Discount As System.Windows.Forms.Button
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DiscountV As System.Data.DataColumn
    Friend WithEvents TaxV As System.Data.DataColumn
    Friend WithEvents ServicesV As System.Data.DataColumn
    Friend WithEvents Services As System.Data.DataColumn
    Friend WithEvents Discount As System.Data.DataColumn
    Friend WithEvents P_ID As System.Data.DataColumn
    Friend WithEvents G_ID As System.Data.DataColumn
    Friend WithEvents Price_Type As System.Data.DataColumn
    Friend WithEvents Unit_No As System.Data.DataColumn
    Friend WithEvents btn_SearchAboutItemByName As System.Windows.Forms.Button
    Friend WithEvents P_Cost As System.Data.DataColumn
    Friend WithEvents Btn_Customer As System.Windows.Forms.Button
    Friend WithEvents btn_PrintLastInvoice As System.Windows.Forms.Button
    Friend WithEvents cmbCashier As System.Windows.Forms.ComboBox
    Friend WithEvents lblQtyInBuffer As System.Windows.Forms.Label
    Friend WithEvents btn_Back As System.Windows.Forms.Button
    Friend WithEvents btn_Settings As System.Windows.Forms.Button
    Friend WithEvents lblCountOfItems As System.Windows.Forms.Label
    Friend WithEvents lblNoOfItems As System.Windows.Forms.Label
    Friend WithEvents lbl_PointCount As System.Windows.Forms.Label
    Friend WithEvents lbl_ItemCount As System.Windows.Forms.Label
    Friend WithEvents flag As System.Windows.Forms.Label
    Friend WithEvents PhoneNO As System.Windows.Forms.TextBox
    Friend WithEvents CallChBox As System.Windows.Forms.CheckBox
    Friend WithEvents txtCuPhone As System.Windows.Forms.TextBox
    Friend WithEvents TimerPhone As System.Windows.Forms.Timer
    Friend WithEvents CmbSelesMan As System.Windows.Forms.ComboBox
    Friend WithEvents btn_Serial As System.Windows.Forms.Button
    Friend WithEvents dsInformastionserial2 As System.Data.DataSet
    Friend WithEvents DataTable2 As System.Data.DataTable
    Friend WithEvents SerialNumberID As System.Data.DataColumn
    Friend WithEvents ProdactID As System.Data.DataColumn
    Friend WithEvents Tran As System.Data.DataColumn
    Friend WithEvents cmdCustumerName As System.Windows.Forms.ComboBox
    Friend WithEvents tbTraveledDistance As System.Windows.Forms.TextBox
    Friend WithEvents lbl_TraveledDistance As System.Windows.Forms.Label
    Friend WithEvents tbCurrentOdometer As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CurrentOdometer As System.Windows.Forms.Label
    Friend WithEvents tbLastOdometer As System.Windows.Forms.TextBox
    Friend WithEvents lbl_LastOdometer As System.Windows.Forms.Label
    Friend WithEvents CB_SelectAll As System.Windows.Forms.CheckBox
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents ddl_Tax As System.Windows.Forms.ComboBox
    Friend WithEvents txt_Addresess As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Txt_PhoneNo As System.Windows.Forms.TextBox
    Friend WithEvents cmbStore As System.Windows.Forms.ComboBox
    Friend WithEvents ItemTimer As System.Windows.Forms.Timer
    Friend WithEvents ScrollTimer As System.Windows.Forms.Timer
    Friend WithEvents DataColumn38 As System.Data.DataColumn
    Friend WithEvents BackgroundWorkerTransfer As System.ComponentModel.BackgroundWorker
    Friend WithEvents lbl_transServer As System.Windows.Forms.Label
    Friend WithEvents BackgroundWorkerPrintigHold As System.ComponentModel.BackgroundWorker
    Friend WithEvents lbl_ETB As System.Windows.Forms.Label
    Friend WithEvents lbl_CountETB As System.Windows.Forms.Label
    Friend WithEvents lbl_totalETB As System.Windows.Forms.Label
    Friend WithEvents btn_HoldCallCenter As System.Windows.Forms.Button
    Friend WithEvents rtbDisplay As System.Windows.Forms.RichTextBox
    Friend WithEvents TxtScale As System.Windows.Forms.TextBox
    Friend WithEvents DataColumn39 As System.Data.DataColumn
    Friend WithEvents cmd_Branch As System.Windows.Forms.ComboBox
    Friend WithEvents CB_BranchBB As System.Windows.Forms.CheckBox
    Friend WithEvents btnLastCall As System.Windows.Forms.Button
    Friend WithEvents BackgroundWorker_Customer As System.ComponentModel.BackgroundWorker
    Friend WithEvents btn_KeyBoard1 As System.Windows.Forms.Button
    ''' <summary>
    ''' Several grid column fields, such as G_IDGV, P_IDGV, DiscountGV, TaxGV and Unit_NoGV, share a
    ''' base name with a DataColumn field declared above.
    ''' </summary>
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents IsReplP1P2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents OfferQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OfferPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents P2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents isFamilyCombo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ComboQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents G_IDGV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ServicesVGV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ServicesGV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents P_IDGV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DiscountGV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Price_TypeGV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents P_CostGV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unit_NoGV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumberOfPrintGV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OldHoldNumberGV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QtyInHoldGV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_UnitPriceWithTDS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Qty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents index As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaxValues As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaxGV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DiscountVGV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Barcodee As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_CurrentQntyItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_EBT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox

    ''' <summary>
    ''' A Dim at class level declares a Private field, so these can be reached only from this class
    ''' and its other partial parts. Booleans start False and object fields start Nothing.
    ''' </summary>
    Dim ReturnInvoice As Boolean
    Dim dtCustomerCars As DataTable
    Dim ifCustumerIsTaxFree As Boolean
    Dim ConnectBoard As Boolean

    ''' <summary>
    ''' There is one private reference for each order-screen form type. Each is Nothing until a form
    ''' of that type is created and assigned.
    ''' </summary>
    Private ofrmOrderSecreen As frm_OrderSecreen1X
    Private ofrmOrderSecreen3 As frm_OrderSecreen3
    Private ofrmOrderSecreen4 As frm_OrderSecreen4X
    Private ofrmOrderSecreen5 As frm_OrderSecreen5X
    Private ofrmOrderSecreen6 As frm_OrderSecreen6X
    Dim dtReservationTableInformation As DataTable
    Dim AllowToSaveInvoice As Boolean
    Dim f As frmFrontOffice
    Dim SelectedRowInGrid As Integer
    Dim CustIsTrue As Boolean
    Dim IsPriceScale As Boolean
    Dim ScaleConversionFactor As Double
    Dim bIsDoneHoldeOfSysIsAutoRepair As Boolean
    Dim dtAllCustomer As DataTable
    Dim byImageData As Byte()
    ''' <summary>
    ''' This field is Public, so code outside the form can read or overwrite it at any time.
    ''' </summary>
    Public deleteItmeHold As Integer
    Dim bCloseTheInvoiceAutomaticForTableReservation As Boolean
    Dim bAllowCallingbtn_Total_Click As Boolean
    Dim CardType As String
    Dim nCustIDForReceiptVoucher As Integer
    Dim CounterOfMinutesForReservationTable As Integer
    ''' <summary>
    ''' These two strings are Public fields rather than properties, so no check runs when another
    ''' class assigns them.
    ''' </summary>
    Public server As String
    Public server2 As String
    Dim SelectRowIsFamilyCombo As Boolean
    Dim arrSetting() As String

    Dim ScreensDT As DataTable

    ''' <summary>
    ''' This table is Public and starts as Nothing. Any caller that reads it before it is assigned
    ''' gets a null reference.
    ''' </summary>
    Public dtCashier As DataTable
    Dim TypePrice As Integer
    ''' <summary>
    ''' These are the standard Windows message identifiers, 0x100 for WM_KEYDOWN and 0x101 for
    ''' WM_KEYUP. They are the values a WndProc or PreProcessMessage override compares against
    ''' Message.Msg.
    ''' </summary>
    Public Const WM_KEYUP As Integer = &H101   'key press
    Public Const WM_KEYDOWN As Integer = &H100

    ''' <summary>
    ''' A Dim line with several names and one As clause gives every name that type, so all four here
    ''' are Doubles and start at 0.
    ''' </summary>
    Dim lblTotalCostValue, lblPaymentValue, lblTotalProfitValue, lblTotalReturnValue As Double
    Dim TotalReturnCost As Double
    Dim TotalReturnsValue As Double
    Dim TotalRetuensProfit As Double
    Dim TotalReturnsValueWithTax As Double
    Dim lblExpenses As Double
    Dim lblCashTotal As Double
    Dim CashInvoice As String
    Dim txtTotalCost As String
    Dim RetSal As Double
    Dim lblReceipts, lblReceipts2, lblGiftTotalValue, lblPointValue As String
    Dim CostOfDelivery, ValueOfDelivery As Double
    ''' <summary>
    ''' These three are typed As Object. Any value fits, member access on them is late-bound, and
    ''' they start as Nothing rather than 0.
    ''' </summary>
    Dim lblBeginValue, lblDeleveryValue, lblDeleveryCost As Object
    Dim lblGiftCard As String
    ''' <summary>
    ''' Both dates start at Date.MinValue until they are assigned.
    ''' </summary>
    Dim FromDate As Date, ToDate As Date
    Public keyDownStrting2 As String
    Dim PressF5 As Boolean
    Dim IsZeroPrice As Boolean
    ''' <summary>
    ''' Both paths are taken once, when the form instance is constructed, from the working directory
    ''' at that moment. If the working directory changes later, they do not follow. For example, a
    ''' working directory of C:\POS\bin gives mypath the full name C:\POS, because DirectoryInfo
    ''' resolves the "..", and gives RunPahe C:\POS\bin.
    ''' </summary>
    Dim mypath As New DirectoryInfo(IO.Path.Combine(Environment.CurrentDirectory, "..")), RunPahe As New DirectoryInfo(IO.Path.Combine(Environment.CurrentDirectory, "."))
    ''' <summary>
    ''' These general counters, including i, x and y, are form-level fields. Any two methods that
    ''' use them share, and can overwrite, each other's values.
    ''' </summary>
    Dim x, y, i, c1, c2, count, rowid, CategCounter, ItemCounter As Integer
    ''' <summary>
    ''' In spite of the n prefix these are Strings. They back the ButtonGroupID and ButtonItemID
    ''' properties below.
    ''' </summary>
    Dim currCateg, nButtonGroupID, nButtonItemID As String
    Dim nRowCount, nSelectedRowIndex As Integer
    Dim nIsVisibleInPurchases As Boolean
    ''' <summary>
    ''' dProductPrice, dProductPrice2 and dProductQuantity are the backing fields of the
    ''' ProductPrice, ProductPrice2 and ProductQuantity properties.
    ''' </summary>
    Dim nPriceRequired, dProductPrice, dProductPrice2, dProductQuantity As Double
    ''' <summary>
    ''' The percentage fields back the rate properties below. DiscounValue, ServiceValue and
    ''' TaxValue are worked out from the price and these rates on every read, not stored.
    ''' </summary>
    Dim dDiscounValue, dDiscounPerc, dServiceValue, dServicePerc, dTaxValue, dTaxPerc, dTotalPerc As Double
    Dim oHold_Table As Hold_Table
    Dim TotalTax, TotalService As Double
    Dim dtInformation As DataTable
    Dim oReset As Rest
    Dim nMinimumAmountOntable As Double
    Dim nAmountOfComboOntable As Integer
    Dim QtyOfBarcode As Double
    Dim DeleteHoldPasswordOfUser As String
    Dim ExitFromSalesScreen As String
    Dim fs As FileStream
    Dim ProductNameOutlimitOfRequest As String
    Dim StoreNo As Integer
    Dim MainCurrency As String
    Dim ParDeliveryValue As Double
    Dim PrintToA4 As Boolean
    Dim InvoiceNo As String
    Dim AllowIncreaseQty As Boolean
    Dim InvoiceHold As Boolean
    Dim CustomerCardNo As String
    Dim IsReplaced As Boolean
    ''' <summary>
    ''' The price accepts any Double, including zero or a negative number. A price of 0 makes
    ''' DiscounValue, ServiceValue and TaxValue all 0, whatever the rates are.
    ''' </summary>
    Public Property ProductPrice As Double
        Get
            Return dProductPrice
        End Get
        Set(ByVal Value As Double)
            dProductPrice = Value
        End Set
    End Property
    ''' <summary>
    ''' The second price is stored only. None of the derived amounts in this class read it.
    ''' </summary>
    Public Property ProductPrice2 As Double
        Get
            Return dProductPrice2
        End Get
        Set(ByVal Value As Double)
            dProductPrice2 = Value
        End Set
    End Property
    ''' <summary>
    ''' The derived amounts below are per unit, because the quantity does not enter them. The caller
    ''' multiplies by the quantity if a line total is needed.
    ''' </summary>
    Public Property ProductQuantity As Double
        Get
            Return dProductQuantity
        End Get
        Set(ByVal Value As Double)
            dProductQuantity = Value
        End Set
    End Property
    ''' <summary>
    ''' No range check applies, so a rate above 1 is accepted. A rate of 1.5 on a price of 100 gives
    ''' a discount of 150, larger than the price itself.
    ''' </summary>
    Public Property DiscounPerc As Double
        Get
            Return dDiscounPerc
        End Get
        Set(ByVal Value As Double)
            dDiscounPerc = Value
        End Set
    End Property
    Public Property ServicePerc As Double
        Get
            Return dServicePerc
        End Get
        Set(ByVal Value As Double)
            dServicePerc = Value
        End Set
    End Property
    Public Property TaxPerc As Double
        Get
            Return dTaxPerc
        End Get
        Set(ByVal Value As Double)
            dTaxPerc = Value
        End Set
    End Property
    ' The percentages are fractions: price 100 with discount 0.1 gives a discount of 10.
    Public ReadOnly Property DiscounValue() As Double
        Get
            ' This is worked out again on each read, so changing the price or the rate afterwards
            ' changes the result straight away.
            Return dProductPrice * dDiscounPerc
        End Get
    End Property
    Public ReadOnly Property ServiceValue() As Double
        Get
            ' The service is taken on the full price, not the discounted one. For example, a price
            ' of 100 with a service rate of 0.12 gives 12.
            Return dProductPrice * dServicePerc
        End Get
    End Property
    ' Tax is charged on the price after discount, plus the service.
    Public ReadOnly Property TaxValue() As Double
        Get
            ' Worked example: price 100, discount rate 0.1, service rate 0.12 and tax rate 0.14
            ' give (100 - 10 + 12) * 0.14, which is 102 * 0.14, or 14.28.
            Return (dProductPrice - DiscounValue + ServiceValue) * dTaxPerc
        End Get
    End Property
    ''' <summary>
    ''' The group and item identifiers are kept as strings, with no conversion or check in either
    ''' accessor.
    ''' </summary>
    Public Property ButtonGroupID() As String
        Get
            Return nButtonGroupID
        End Get
        Set(ByVal Value As String)
            nButtonGroupID = Value
        End Set
    End Property
    Public Property ButtonItemID() As String
        Get
            Return nButtonItemID
        End Get
        Set(ByVal Value As String)
            nButtonItemID = Value
        End Set
    End Property
    ''' <summary>
    ''' No bounds check applies. Any Integer, including -1, is stored as it is given, so code that
    ''' indexes a grid with it must check the range itself.
    ''' </summary>
    Public Property SelectedRowIndex() As Integer
        Get
            Return nSelectedRowIndex
        End Get
        Set(ByVal Value As Integer)
            nSelectedRowIndex = Value
        End Set
    End Property
    ''' <summary>
    ''' The flag is backed by IsReplaced and starts False.
    ''' </summary>
    Public Property IsReplacePrice As Boolean
        Get
            Return IsReplaced
        End Get
        Set(ByVal Value As Boolean)
            IsReplaced = Value
        End Set
    End Property
    ''' <summary>
    ''' The point counts are Doubles and start at 0.
    ''' </summary>
    Dim CustomerPointCount, CustomerPointPayed, ReturnPointValue As Double
    Dim prvOfferQty As Double, prvOfferPrice As Double
    Dim CloseTable As Boolean

    ''' <summary>
    ''' The buffered quantity is kept as text, not as a number.
    ''' </summary>
    Dim QtyInBuffer As String
    ''' <summary>
    ''' These are eighteen String fields, three for each index from 1 to 6, and all of them start as
    ''' Nothing.
    ''' </summary>
    Dim F1MN As String
    Dim F1MP As String
    Dim F2MN As String
    Dim F2MP As String
    Dim F3MN As String
    Dim F3MP As String
    Dim F4MN As String
    Dim F4MP As String
    Dim F5MN As String
    Dim F5MP As String
    Dim F6MN As String
    Dim F6MP As String
    Dim F1P5 As String
    Dim F2P5 As String
    Dim F3P5 As String
    Dim F4P5 As String
    Dim F5P5 As String
    Dim F6P5 As String

    Dim OrderNumberingMethode As Boolean

    Dim SalesManIn As Integer
    Dim allReturnValue As Double
    Dim sCarType As String

    Private PriceItemNew As Double
    Dim ParamCounterOfQty As Integer
    Dim KeyF3 As Boolean

    Dim Xipoint_No As Integer
    Dim XiInv_No As Integer
    Dim XInvoiceTotal As Double
    Dim PointTransferingServer As Integer
    ''' <summary>
    ''' The four slots for invoices saved while the print worker is busy; -1 is a free slot.
    ''' </summary>
    Dim NotPrintedInvoice() As Integer = {-1, -1, -1, -1}
    ''' <summary>
    ''' WaterIdBeforeSplit starts at 0, while TableNRIDBlack further down uses -1 as its starting
    ''' value.
    ''' </summary>
    Dim WaterIdBeforeSplit As Integer
    Public DtHoldPrinting As DataTable
    Dim CustHold As String
    Dim ChrLetterInTheHold As String
    Dim keyDownStrting As String

    'BluePay
    Dim RequestId As Boolean
    Dim nExpirationCard, nCVV2 As String
    Dim CCardNumber As String
    Dim DtBluePaySetting As DataTable
    ''' <summary>
    ''' The card amount already charged for the sale in hand, so that TOTAL pressed again after a
    ''' failed save does not charge it a second time. An empty cart sets it back to 0.
    ''' </summary>
    Dim dCardCharged As Double
    Dim payment As BluePay
    Dim oskProcess As Process
    Dim IsEBT As Boolean
    Dim IsScaleActive As Boolean

    ''' <summary>
    ''' The serial port is not declared WithEvents, so any handler for its DataReceived or other
    ''' events must be attached with AddHandler.
    ''' </summary>
    Dim comm As IO.Ports.SerialPort
    Dim _type As MessageType
    Dim _msg As String
    Dim s1 As String
    Dim Input, oldinput, KInput As String
    Dim UInput As String
    Dim cnt As Integer
    Dim SInput1 As String
    Dim SInput2 As String
    Dim ScaleWeight As Double

    ''' <summary>
    ''' The colour array is Nothing until it is created with a size. Indexing it before that raises
    ''' a NullReferenceException.
    ''' </summary>
    Private _displayWindow As RichTextBox
    Private MessageColor() As Color

    Dim CheckCostFlag As String
    Dim changeValQty As Boolean
    ''' <summary>
    ''' The commission is Decimal, while most amounts here are Double. Decimal holds base-10 values
    ''' exactly, whereas in Double 0.1 + 0.2 does not equal 0.3.
    ''' </summary>
    Private CommissionValue As Decimal

    Private TotalPriceWithoutTax As Double
    Private CountEBTWithoutTax As Double
    Private TotalPriceWithEBT As Double
    Private TotalPriceInvoice As Double
    Private CustEBT As Boolean
    Private DisplayCachCount As Boolean

    Dim _IdTransaction As Integer
    Dim PwdChangeQty As String
    Dim userStatusAcount As Integer
    Dim DtUpdate As DataTable

    Dim IsLocalOrder As Boolean

    Dim NoHoldCallCenter As Integer
    Dim StartCallingDate As String
    Dim StartCallingTime As String

    Dim CardSetting As String

    Dim BlackCounter As Integer
    ''' <summary>
    ''' The -1 initializer sets this apart from fields left at the default of 0.
    ''' </summary>
    Dim TableNRIDBlack As Integer = -1

    Dim CompName, CompTaxID, IncomeSourceSeq, SecretKey, ClientID As String
    Dim InvTransTaxType As Integer
    Dim LinkTransTax, UserNmTransTax, PasswordTransTax As String

    Dim PrintReportIntegration As Boolean

    ''' <summary>
    ''' Short holds only -32768 to 32767. Assigning a larger customer number raises an
    ''' OverflowException under the default checked conversions.
    ''' </summary>
    Dim CustomerID As Short

    Dim obj_DisplayADV As Frm_DisplayADV

    Dim CurrPOS As Integer
    Dim LastBackUp As Date
    Dim SalesMan As Integer

    Dim ParmaceStr As Integer
    ''' <summary>
    ''' This Shared table is a single instance for the whole type, so every open frmFrontOffice and
    ''' any outside class reads and writes the same object.
    ''' </summary>
    Public Shared dtBackFromSplitTables As DataTable
    Dim TaxTotalClick, AllowTaxFree As Boolean

    Dim lblChangeText As String
    Private _startPosition As Integer
    Dim AutoPointCust As Boolean
    Dim dtSeiral As DataTable

    Dim CallCenter As String

    Dim ReturnCashType As Boolean
    Dim ReturnPointsType As Boolean

    Dim dtstore1 As DataTable

    Dim Extension As String

    Private stCompInfo As POSBuissnes.A_SharedClass.stCompanyInfo
    Private stPoint As POSBuissnes.A_SharedClass.stPointInfo
    ''' <summary>
    ''' Unlike the other DataTable fields, this one is created empty when the form is constructed,
    ''' so it is never Nothing unless reassigned.
    ''' </summary>
    Dim DtTax As New DataTable
    Private oShared As POSBuissnes.A_SharedClass

    Private Btn_Copy As PictureBox

    Dim SpeedValues As Point
    ''' <summary>
    ''' The value is an Int16, so results of division that are stored back here are limited to the
    ''' Short range.
    ''' </summary>
    Dim SpeedDevide As Int16
    Private isClick As Boolean
    Dim poiFrom, poiTo As Point

    Dim IsDisableCust As Boolean

    Dim PremiumTotal As Double
    Dim IsSaveDeleviry As Boolean
    Dim IsCusDonSav As Boolean

    Private PointCounter As Integer
    Dim PointFree As Boolean
    Dim CustCountOfPointsDeleteAll As Integer

    Dim CustCountOfPoints As Integer
    Dim PCardNo As String
    Dim oInvoice As Invoice

    Dim CustomerDiscount As Decimal
    Dim Bypass As Boolean

    Dim Delevry As String
    Dim Driverdate As Date
    Dim DriverTime As String
    ''' <summary>
    ''' netTotal is Decimal like CommissionValue, so mixing it with the Double totals needs an
    ''' explicit conversion.
    ''' </summary>
    Dim netTotal As Decimal

    Dim II As Integer
    Dim TAXNEEW As Double

    Private myMouseDownPoint As Point
    Private myCurrAutoSMouseDown As Point
    ''' <summary>
    ''' This is the standard Win32 flag value 0x0004 for mouse_event, and it releases the left
    ''' button.
    ''' </summary>
    Public Const MOUSEEVENTF_LEFTUP As Integer = &H4
    Dim mLocation, mDeslocation As Point
    Dim IsStart As Boolean
    Dim lastPosition As Integer
    ''' <summary>
    ''' Both counters are Shorts, so they overflow past 32767.
    ''' </summary>
    Dim UpDownNumX, UpDownNumY As Short
    Public MouseDepressed As Boolean
    Public SourceInvoiceFromRePrint As Boolean
    ' The hold table of the current sale (a retrieved or split one) and the invoice being edited.
    Dim TableNoFromRetrieve As Integer, OldHoldNO As Integer = -1, OldhVisitorNo As Integer = -1, btnPrintProfoma As Integer
    Dim IsSplitAndMarge As Boolean
    Dim EditInvoiceNo As Integer
    Dim BarCodeFirst As String
    Dim LineNo As Integer
    Dim flowPanelPoint As Point
    Dim TimeStartSeconds As Integer
    Dim TimeMoveSeconds As Date
    ''' <summary>
    ''' These are typed As Object, so whatever is stored in them is reached late-bound.
    ''' </summary>
    Dim TimeEndSeconds, TimeEndSeconds2 As Object
    Dim DistinationPoin As Point
    Dim mLocationy As Int32
    Dim SecVal As Double

    ''' <summary>
    ''' SetCursorPos moves the pointer to screen coordinates in pixels, not client coordinates, and
    ''' a nonzero return means the call succeeded.
    ''' </summary>
    Public Declare Auto Function SetCursorPos Lib "User32.dll" (ByVal X As Int32, ByVal Y As Int32) As Long
    ''' <summary>
    ''' GetCursorPos writes the current screen position into the Point passed ByRef. The two Int32
    ''' fields of System.Drawing.Point line up with the Win32 POINT layout.
    ''' </summary>
    Public Declare Auto Function GetCursorPos Lib "User32.dll" (ByRef lpPoint As Point) As Long
    ''' <summary>
    ''' mouse_event synthesises input from OR-combined flags. Passing MOUSEEVENTF_LEFTUP with dx and
    ''' dy set to 0 releases the left button at the current cursor position.
    ''' </summary>
    Public Declare Sub mouse_event Lib "user32" (ByVal dwFlags As Integer, ByVal dx As Integer, ByVal dy As Integer, ByVal cButtons As Integer, ByVal dwExtraInfo As Integer)

End Class
