' Holds the controls, state and constructor of a Windows Forms payment screen. The caller passes
' the invoice totals, tax, discount, call-center and salesman values into the constructor, which
' copies them into private fields before the form is used. Language layout is applied first, then
' the designer controls are built, and only after that are labels adjusted, because those labels
' do not exist before InitializeComponent. The public fields carry settings in from the caller and
' results back out after the form closes.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.DirectoryServices.ActiveDirectory
Imports System.IO
Imports AxWMPLib
Imports ValroNex
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports Newtonsoft.Json
Imports POSBuissnes.DB.POS
Imports POSDataAccess.DB.POS
Imports System.Web

Partial Public Class frmPayment2
    Inherits System.Windows.Forms.Form

    Friend WithEvents RB_Table As RadioButton
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents CB_PrintA4 As CheckBox
    Friend WithEvents cmbcreditCardType As ComboBox
    Private WithEvents txtCustomerCard As TextBox
    Friend WithEvents lbl_CustCards As Label
    Friend WithEvents CB_PayPoint As CheckBox
    Friend WithEvents lblValueInCurrence As Label
    Friend WithEvents lbl_Equal As Label
    Friend WithEvents lblPointValue As Label
    Friend WithEvents lbl_CteditPoints As Label
    Friend WithEvents RB_Order As RadioButton
    Friend WithEvents lblCurrent As Label
    Friend WithEvents lbl_totalETB As Label
    Friend WithEvents RB_Delivery2 As RadioButton
    Friend WithEvents cmbDriver As ComboBox
    Friend WithEvents lbl_Driver As Label
    Friend WithEvents Col_Owner As DataGridViewTextBoxColumn
    Friend WithEvents Col_CurrentValue1 As DataGridViewTextBoxColumn
    Friend WithEvents Col_Expiry As DataGridViewTextBoxColumn
    Friend WithEvents CB_Premuims As CheckBox
    Friend WithEvents RB_DeleviryPend As RadioButton
    Friend WithEvents cb_multi As CheckBox
    Friend WithEvents lbl_Swipe As Label
    Friend WithEvents mtbDriver As MaskedTextBox
    Friend WithEvents dtpDriver As DateTimePicker
    Friend WithEvents CheckBox1 As CheckBox
    Public WithEvents btn_DelaySplash As Button
    Friend WithEvents lbl_TotalEBT As Label
    Friend WithEvents lbl_CustomerName As Label
    Friend WithEvents RB_EBT As RadioButton
    Friend WithEvents TimerDelay As Timer
    Friend WithEvents cb_creditCardP As CheckBox
    Friend WithEvents Txt_payment As TextBox
    Friend WithEvents Btn_CardReader As Button
    Friend WithEvents lblPaymentsAmount As Label
    Friend WithEvents TimerCards As Timer
    Friend WithEvents lbl_PlzWait As Label

    ''' <summary>
    ''' Resolved once, when the instance is created, as the parent of whatever the process working
    ''' directory is at that moment, so a later change of working directory does not move it.
    ''' </summary>
    Dim mypath As DirectoryInfo = New DirectoryInfo(IO.Path.Combine(Environment.CurrentDirectory, "..")) 'Pictures Path
    Public ParDeliveryValue As Double = 0
    Public PrintToA4 As Boolean = False
    Public CustomerPointCount As Double = 0
    ' What the sales screen reads back after the payment, as frmPayment holds it.
    Public ExpDate As String
    Public GiftValue As String
    Public CashierID As Short
    Public iOrder_Type_No As Integer
    Public returnVlue As Double
    Public SelectedValueCustomerCombo As Integer
    Public CardType As String
    Public CustomerCardNo As String
    Public CustomerPointPayed As Double = 0
    Public ReturnPointValue As Double = 0
    Public DriverName As String
    Private FromTable As Boolean
    Private SelectDelavery As Boolean
    Public ComInfo As Integer = 0
    Private oklength As Integer = 8
    Public nPaymentsType As Integer = 1
    Public bIsTaxFree As Boolean = False
    Public sTaxFreeN As String = String.Empty
    Public sGiftBarcode As String = String.Empty
    Public sChequeN As String = String.Empty
    Private nNumberOfChecked As Integer = 0
    Public bCloseTheInvoiceAutomaticForTableReservation As Boolean = False 'True: For a reservation invoice done from "Table Diagram" and to "checkout directly" without showing the Payments Screen.
    Dim CompanyIncludeTax As Boolean = False
    ''' <summary>
    ''' Starts as an empty table with no columns, so any code using it must add its schema or fill
    ''' it first.
    ''' </summary>
    Dim dt As DataTable = New DataTable()
    Public bIsDoneAndSave As Boolean = False
    Public bIsWastedAndSample As Boolean = False
    Public bTypeIsWasted As Boolean = False
    Public bStaffMeals As Boolean = False
    Public nUserID As Integer = -1
    Public bIsAddNewUser As Boolean = False
    Public isReturnPruduct As Boolean = False
    Dim dtreturn1 As New DataTable
    Public IsSaveDeleviry As Boolean = False
    ''' <summary>
    ''' Both driver defaults are captured when the form object is built, not when it is shown.
    ''' </summary>
    Public DriverDate As Date = Now
    ''' <summary>
    ''' The "hh" specifier gives a 12-hour clock without an AM/PM marker, so 14:30 is stored as
    ''' "02:30" and 02:30 looks the same.
    ''' </summary>
    Public Drivertime As String = Date.Now.ToString("hh:mm")
    Public IsMulti As Boolean = False
    Public CallChk As Boolean = False
    Public ifCustumerIsTaxFree As Boolean = False
    Private CusName As String = ""
    ''' <summary>
    ''' The constructor does not set this field; its CountEBTWithoutTax argument goes into
    ''' TotalEBTWithoutTax instead, so this one stays 0 unless other code assigns it.
    ''' </summary>
    Private _CountEBTWithoutTax As Double = 0
    Private _TotalPriceWithEBT As Double = 0
    Private TotalInvWithTax As Double = 0
    Private _CustEBT As Boolean = False
    Private TotalInvWithoutTax As Double = 0
    Private TotalEBTWithoutTax As Double = 0
    Private TotalEBTWithTax As Double = 0
    Private __TotalPriceInvoice As Double = 0
    Public _ID_Transaction As Integer = -1
    Private EnterCardManual As Boolean = False
    Dim ISMachine As Boolean = True
    Dim message As String = ""
    Dim isDebit As Boolean
    Dim ReaptCardReader As Boolean
    Dim FlagCanceld As Boolean
    Dim CallCenter As String = "0"
    Dim Extension As String = "0"
    Dim SalesMan As Integer = 0
    Dim ParmaceStr As Integer = 0
    Dim AutoPointCust As Boolean = False
    Public Bypass As Boolean
    Private AllTaxValue As Decimal = 0
    Private ValuePerPoint As Double = 0D
    Private TxtPoints As Decimal = 0
    Dim AllDiscValue As Decimal = 0
    Dim ClosedInvoice As Boolean ' when  refund case is true
    Dim oShared As New POSBuissnes.A_SharedClass
    Dim IsRequierd As Boolean = False
    Dim IsDelev As Boolean = False

    ''' <summary>
    ''' Only FromTable, SelectDelavery, Com and _AllTaxValue are required. The optional totals
    ''' default to 0, and the name strings default to empty.
    ''' </summary>
    Sub New(ByVal FromTable As Boolean, ByVal SelectDelavery As Boolean, ByVal Com As Integer,
            ByVal _AllTaxValue As Decimal, Optional ByVal CustomerName As String = "",
            Optional CountEBTWithoutTax As Double = 0D, Optional ByVal _TotalInvWithoutTax As Double = 0D,
            Optional _TotalInvWithTax As Double = 0D, Optional ByVal CustEBT As Boolean = False,
            Optional ByVal _TotalETB As Double = 0D,
            Optional ByVal _CallCenter As String = "", Optional ByVal _Extension As String = "",
            Optional ByVal _SalesMan As String = "0", Optional ByVal _ParmaceStr As String = "0",
            Optional ByVal _AllDiscValue As Decimal = 0)
        SharedFunction.ChangeLayoutLanguage()
        ' Me is needed because the parameters share the field names. This one is stored before the
        ' designer controls are built, while the others are stored afterwards.
        Me.SelectDelavery = SelectDelavery
        ' This call is required by the designer.
        InitializeComponent()
        Me.FromTable = FromTable
        ComInfo = Com
        ' A zero Com hides the label, but ComInfo still keeps the 0 so that later code can test
        ' it.
        If Com = 0 Then
            lblCurrent.Visible = False
        End If
        CusName = CustomerName
        ' The label is made visible whether or not CustEBT is True.
        lbl_totalETB.Visible = True
        _CustEBT = CustEBT
        TotalInvWithTax = _TotalInvWithTax
        TotalInvWithoutTax = _TotalInvWithoutTax
        TotalEBTWithoutTax = CountEBTWithoutTax
        ' The EBT total with tax comes from the _TotalETB argument, while the EBT count without
        ' tax feeds TotalEBTWithoutTax.
        TotalEBTWithTax = _TotalETB
        CallCenter = _CallCenter
        Extension = _Extension
        ' Val reads the leading numeric part and returns 0 when there is none. For example,
        ' "12abc" gives 12, and "" or "abc" gives 0. CInt then rounds half to even, so "2.5"
        ' becomes 2 and "3.5" becomes 4.
        SalesMan = CInt(Val(_SalesMan))
        ParmaceStr = CInt(Val(_ParmaceStr))
        AllTaxValue = _AllTaxValue
        AllDiscValue = _AllDiscValue
    End Sub

    ''' <summary>
    ''' Control.Refresh invalidates each label and repaints it at once, so new point values show up
    ''' even while the UI thread is still busy and has not returned to the message loop.
    ''' </summary>
    Private Sub RefreshValues()
        lblPointValue.Refresh()
        lblValueInCurrence.Refresh()
    End Sub

End Class
