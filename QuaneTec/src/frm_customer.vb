' Declares the fields of a Windows Forms form class and defines no methods. Controls are held in
' Friend WithEvents fields, so any handler bound to one with a Handles clause stays attached to
' whichever control instance is currently assigned. The remaining fields hold working state, which
' keeps its language default until some code assigns it: Nothing for strings, arrays and objects,
' 0 for integers and False for booleans.
Imports POSBuissnes
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Runtime.InteropServices
Imports System.Management
Imports System.IO.Ports
Imports APIProject
Imports System.IO.Compression
Imports System.ComponentModel
Imports System.Web
Imports System.Net.Http
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Customer

    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Assigning a new control to a WithEvents field detaches Handles-bound handlers from the old
    ''' control and attaches them to the new one. Assigning Nothing unhooks them entirely. Friend
    ''' access lets any code in the same assembly read or replace these controls.
    ''' </summary>
    Friend WithEvents miniToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents txtCustNo As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CustID As System.Windows.Forms.Label
    Friend WithEvents lbl_CustName As System.Windows.Forms.Label
    Friend WithEvents txtCustAddress As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CustNo As System.Windows.Forms.Label
    Friend WithEvents lbl_CustAddress As System.Windows.Forms.Label
    Friend WithEvents lbl_CustFax As System.Windows.Forms.Label
    Friend WithEvents txtCustFax As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CustEmail As System.Windows.Forms.Label
    Friend WithEvents txtCustEMail As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CustNote As System.Windows.Forms.Label
    Friend WithEvents lbl_CustCreditLimit As System.Windows.Forms.Label
    Friend WithEvents cmbCustGrp As System.Windows.Forms.ComboBox
    Friend WithEvents txtMax As System.Windows.Forms.TextBox
    Friend WithEvents txtDiscount As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CustDiscountPer As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CustStatus As System.Windows.Forms.Label
    Friend WithEvents cmbCustStatus As System.Windows.Forms.ComboBox
    Friend WithEvents txtCustSSN As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CustCompNationalNo As System.Windows.Forms.Label
    Friend WithEvents lbl_CustPaymentType As System.Windows.Forms.Label
    Friend WithEvents cmbPayType As System.Windows.Forms.ComboBox
    Friend WithEvents txtContactMob As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CustSupplierInfo As System.Windows.Forms.Label
    Friend WithEvents lbl_CustSupplierMobileNo As System.Windows.Forms.Label
    ''' <summary>
    ''' Toolbar buttons and separators are exposed as individual fields, so code can enable, hide or
    ''' handle each one by name instead of indexing the ToolStrip's Items collection.
    ''' </summary>
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents btn_StripNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripUpdate As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_search As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_Keyboard1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripExit As System.Windows.Forms.ToolStripButton

    Friend WithEvents lbl_CustLastName As System.Windows.Forms.Label
    Friend WithEvents txtContactName As System.Windows.Forms.TextBox
    Friend WithEvents ll_CustomerGroup As System.Windows.Forms.LinkLabel
    Friend WithEvents lbl_CustSupplierNationalNo As System.Windows.Forms.Label
    Friend WithEvents CB_NeedStamp As System.Windows.Forms.CheckBox
    Friend WithEvents txtContactSSN As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CustTax As System.Windows.Forms.Label
    Friend WithEvents lbl_CustSupplierEmail As System.Windows.Forms.Label
    Friend WithEvents cmbTaxType As System.Windows.Forms.ComboBox
    Friend WithEvents txtContactEmail As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CustSalePrice As System.Windows.Forms.Label
    Friend WithEvents cmbTypePrice As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_D_Customer As System.Windows.Forms.ComboBox
    Friend WithEvents Dp_register As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_CustRegisterDate As System.Windows.Forms.Label
    Friend WithEvents txt_D_No As System.Windows.Forms.TextBox
    Friend WithEvents CB_CustClientIdentifier As System.Windows.Forms.CheckBox
    Friend WithEvents Btn_CustTree As System.Windows.Forms.Button
    Friend WithEvents Btn_TreeSetting As System.Windows.Forms.Button
    ''' <summary>
    ''' Each grid column has its own field, so code can reach a column object directly. Access
    ''' through these fields keeps working if the columns are reordered, while access by numeric
    ''' index would not.
    ''' </summary>
    Friend WithEvents DataGridGift As System.Windows.Forms.DataGridView
    Friend WithEvents Col_GiftBarcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_CreateDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_PGiftValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_CurrentValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGvCust_Gift As System.Windows.Forms.DataGridView
    Friend WithEvents Col_No As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_GridDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_GiftValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_TotalValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Btn_PointCard As System.Windows.Forms.Button
    Friend WithEvents Btn_PointCardAsVisaNumber As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents lbl_CustCard As System.Windows.Forms.Label
    Friend WithEvents DTP_StartContract As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_CustStartContract As System.Windows.Forms.Label
    Friend WithEvents lbl_EndContract As System.Windows.Forms.Label
    Friend WithEvents lbl_PointCount1 As System.Windows.Forms.Label
    Friend WithEvents lbl_PointBalance As System.Windows.Forms.Label
    Friend WithEvents lblValueInCurrence As System.Windows.Forms.Label
    Friend WithEvents lblPointValue As System.Windows.Forms.Label
    Friend WithEvents TreeCustomer As System.Windows.Forms.TreeView
    Friend WithEvents lbl_City As System.Windows.Forms.Label
    Friend WithEvents Cmd_City As System.Windows.Forms.ComboBox
    Friend WithEvents Cmd_Region As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Region As System.Windows.Forms.LinkLabel
    Friend WithEvents lbl_CustPhone2 As System.Windows.Forms.Label
    Friend WithEvents lbl_CountryName As System.Windows.Forms.Label
    Friend WithEvents cmbCountry As System.Windows.Forms.ComboBox
    Friend WithEvents btn_DisplayKeyBoard As System.Windows.Forms.Button
    Friend WithEvents DTP_EndContract As DateTimePicker
    Friend WithEvents lbl_EXP As Label
    Friend WithEvents lbl_ZipCode As LinkLabel
    Friend WithEvents Txt_Search As TextBox
    Friend WithEvents Cmd_ZIPCODE As ComboBox
    ''' <summary>
    ''' A MaskedTextBox's Text may or may not include the mask's literal and prompt characters,
    ''' depending on its TextMaskFormat setting. Any parsing of this value has to match that
    ''' setting.
    ''' </summary>
    Friend WithEvents Txt_Expiry As MaskedTextBox
    Friend WithEvents lbl_BranchCallCenter As Label
    Friend WithEvents cmbBranchCallCenter As ComboBox
    Friend WithEvents cmbBranches As ComboBox
    Friend WithEvents lbl_BranchD As Label
    Friend WithEvents btn_CustNo As Button
    Friend WithEvents btn_Name As Button
    Friend WithEvents btn_Email As Button
    Friend WithEvents btn_customerSales As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Btn_CustGift As Button
    Friend WithEvents Cust_TotalInv As Label
    Friend WithEvents txtGivePoints As TextBox
    Friend WithEvents lbl_GiveCustomerPoints As Label
    Friend WithEvents lbl_ZDeliveryValue As Label
    Friend WithEvents lbl_CustTotalPurchase As Label

    ''' <summary>
    ''' An array declared without bounds is Nothing until it is assigned or ReDim'd. Reading its
    ''' Length or an element before then throws NullReferenceException.
    ''' </summary>
    Private arrSetting() As String
    ''' <summary>
    ''' At class level, Dim gives Private access, the same as the explicit Private fields around it.
    ''' The field is Nothing until a process object is assigned to it.
    ''' </summary>
    Dim oskProcess As Process
    ''' <summary>
    ''' These strings start as Nothing. Concatenation treats Nothing as an empty string, but calling
    ''' a member such as Trim on them before assignment throws NullReferenceException.
    ''' </summary>
    Private _IPAdress As String
    Private _DbName As String
    Private _Pass As String
    ''' <summary>
    ''' The table reference is Nothing until some code assigns one, so code that reads its Rows must
    ''' run after that assignment.
    ''' </summary>
    Dim dtstore1 As DataTable
    ''' <summary>
    ''' Both integers start at 0 and are not constrained to any range by their declarations.
    ''' </summary>
    Private FlagUpdate As Integer
    Private ResultSave As Integer

    ''' <summary>
    ''' Unlike the other state fields, these two are Public. Any code holding a reference to the
    ''' form can read or set them directly, with no property logic to validate or report the change.
    ''' </summary>
    Public _LocalOrder As Boolean
    Public CancelSave As Boolean

    ''' <summary>
    ''' Boolean fields start as False, so any behaviour gated on them stays off until code sets them
    ''' to True.
    ''' </summary>
    Private BranchStatus As Boolean

    Private CardSetting As String
    Private AutoPointCust As Boolean

    Private stCompInfo As A_SharedClass.stCompanyInfo
    Private stPoint As A_SharedClass.stPointInfo
    ''' <summary>
    ''' Starts at 0 like every other Integer field here.
    ''' </summary>
    Private Opr As Integer
    ''' <summary>
    ''' Dim again means Private; both strings are Nothing until assigned.
    ''' </summary>
    Dim APIKey As String
    Dim CallCenter As String


    Private intDiceRoll As Integer

    ''' <summary>
    ''' These three arrays are separate references, and nothing in their declarations ties their
    ''' lengths together. Each one is Nothing until assigned, so it must be sized before use.
    ''' </summary>
    Private Node1() As String
    Private Node2() As String
    Private LevelID() As String
    Private Branch As Integer
    ''' <summary>
    ''' Keeping one Random in a field gives a continuing sequence of values. On .NET Framework,
    ''' Random instances created in quick succession get time-based seeds and can repeat values. The
    ''' field is Nothing until an instance is constructed.
    ''' </summary>
    Private objRandom As Random
    ''' <summary>
    ''' A string field, so it is Nothing until assigned, and the integer below it starts at 0.
    ''' </summary>
    Private nPointCardNumber As String
    Private nRendumNumber As Integer
    ''' <summary>
    ''' Starts as False, the default for every Boolean field in this class.
    ''' </summary>
    Private flag As Boolean
End Class
