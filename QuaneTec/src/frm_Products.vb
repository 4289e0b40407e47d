' Declares the fields of a Windows Forms form: its controls (labels, text and combo boxes, a tree
' view, a toolbar, grids and their columns, date pickers, file dialogs and a background worker),
' the working state kept between events, and two Win32 keyboard functions. Controls sit in Friend
' WithEvents fields, so a method whose Handles clause names one of them receives that control's
' events. The state fields are instance fields, so each open form has its own copy. They start at
' their type defaults, except the fields created with New. ToAscii takes the same kind of 256-byte
' key-state array that GetKeyboardState fills, so the two work as a pair.
Imports System.ComponentModel
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports System.DirectoryServices.ActiveDirectory
Imports System.Drawing.Printing
Imports System.Net.Http
Imports System.Web
Imports APIProject
Imports ValroNex
Imports ConnectingDataBase
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Newtonsoft.Json
Imports Repositories
Imports WebEye.Controls.WinForms.WebCameraControl
Imports WMPLib
Imports Button = System.Windows.Forms.Button
Imports CheckBox = System.Windows.Forms.CheckBox
Imports ComboBox = System.Windows.Forms.ComboBox
Imports Label = System.Windows.Forms.Label
Imports LinkLabel = System.Windows.Forms.LinkLabel
Imports TextBox = System.Windows.Forms.TextBox

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Products
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these are WithEvents fields, assigning a different control to one moves every
    ''' Handles-bound handler to the new control. Setting a field to Nothing detaches those
    ''' handlers. Friend lets any code in the same assembly reach the controls.
    ''' </summary>
    Friend WithEvents Label16 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents ComboBox4 As ComboBox
    Friend WithEvents ComboBox5 As ComboBox
    Friend WithEvents ComboBox6 As ComboBox
    Friend WithEvents ComboBox7 As ComboBox
    Friend WithEvents ComboBox8 As ComboBox
    Friend WithEvents ComboBox9 As ComboBox
    Friend WithEvents ComboBox10 As ComboBox
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents TextBox10 As TextBox
    Friend WithEvents TextBox11 As TextBox
    Friend WithEvents TextBox12 As TextBox
    Friend WithEvents TextBox13 As TextBox
    Friend WithEvents TextBox14 As TextBox
    Friend WithEvents TextBox15 As TextBox
    ''' <summary>
    ''' A TreeView holds nodes nested under parent nodes, so code walking it must recurse through
    ''' each node's Nodes collection to reach items below the top level.
    ''' </summary>
    Friend WithEvents TreeProduct As TreeView
    Friend WithEvents Label39 As Label
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents Label40 As Label
    Friend WithEvents Label41 As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents Label42 As Label
    Friend WithEvents Label43 As Label
    Friend WithEvents Label44 As Label
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents ComboBox3 As ComboBox
    Friend WithEvents ComboBox11 As ComboBox
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Label45 As Label
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents Label46 As Label
    Friend WithEvents Label47 As Label
    Friend WithEvents Label48 As Label
    Friend WithEvents Label49 As Label
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents TextBox16 As TextBox
    Friend WithEvents TextBox17 As TextBox
    Friend WithEvents TextBox18 As TextBox
    Friend WithEvents Btn_ExpendTree As Button
    ''' <summary>
    ''' ShowDialog on a file dialog returns DialogResult.OK only when the user confirms. FileName is
    ''' meaningful only after that result.
    ''' </summary>
    Friend WithEvents SaveFileDialog As SaveFileDialog
    Friend WithEvents CB_SortByDes As CheckBox
    Friend WithEvents CB_SortByID As CheckBox
    ''' <summary>
    ''' These toolbar buttons raise Click like ordinary buttons, but a ToolStripButton is not a
    ''' Control. Code that loops over the form's Controls collection will not find them.
    ''' </summary>
    Friend WithEvents btn_StripNew As ToolStripButton
    Friend WithEvents ToolStripSeparator9 As ToolStripSeparator
    Friend WithEvents btn_StripUpdate As ToolStripButton
    Friend WithEvents ToolStripSeparator10 As ToolStripSeparator
    Friend WithEvents btn_StripDelete As ToolStripButton
    Friend WithEvents ToolStripSeparator11 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator12 As ToolStripSeparator
    Friend WithEvents btn_StripSave As ToolStripButton
    Friend WithEvents ToolStripSeparator13 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator14 As ToolStripSeparator
    Friend WithEvents btn_StripRefresh As ToolStripButton
    Friend WithEvents btn_StripSearch As ToolStripButton
    Friend WithEvents ToolStripSeparator15 As ToolStripSeparator
    Friend WithEvents SearchItem As ToolStripLabel
    Friend WithEvents ToolStrip2 As ToolStrip
    Friend WithEvents Panel1 As Panel
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents TabControlProducts As TabControl
    Friend WithEvents TabP_MainInfo As TabPage
    Friend WithEvents Btn_BarcodeNo As Button
    Friend WithEvents txtP_Barcode As TextBox
    Friend WithEvents lbl_QtyJomla2 As Label
    Friend WithEvents lbl_AddQty As Label
    Friend WithEvents txtQtyStore As TextBox
    Friend WithEvents CmbStoreQty As ComboBox
    Friend WithEvents CB_EnterSerial As CheckBox
    Friend WithEvents CB_PrintLabel As CheckBox
    Friend WithEvents btn_SaveQty As Button
    Friend WithEvents cmboMainSupplier As ComboBox
    Friend WithEvents lbl_QtyStore As Label
    Friend WithEvents CB_Expenses As CheckBox
    Friend WithEvents lbl_ImageScreenShow As Label
    Friend WithEvents imgDisplayScreen As PictureBox
    Friend WithEvents btn_DeleteDisplayScreenImage As Button
    Friend WithEvents btn_DisplayScreen As Button
    Friend WithEvents txtDisplayScreenPathcc As TextBox
    Friend WithEvents lbl_QtyJomla As Label
    Friend WithEvents CB_RelatedItems As CheckBox
    Friend WithEvents txtAddQty As TextBox
    Friend WithEvents Label88 As Label
    Friend WithEvents txtBulkQuantity2 As TextBox
    Friend WithEvents btn_AutoGenarateBarcode As Button
    Friend WithEvents lbl_Supplier As Label
    Friend WithEvents txtBulkQuantity As TextBox
    Friend WithEvents btn_BarcodItemM As Button
    Friend WithEvents lbl_Cost As Label
    Friend WithEvents txtCost As TextBox
    Friend WithEvents btn_DeleteLogo As Button
    Friend WithEvents BarcodeTest As TextBox
    Friend WithEvents lbl_ButtonImage As Label
    Friend WithEvents imgItem As PictureBox
    Friend WithEvents Btn_SelectLogo As Button
    Friend WithEvents txtLogoPath As TextBox
    Friend WithEvents ll_SubCat As LinkLabel
    Friend WithEvents ll_MainCat As LinkLabel
    Friend WithEvents lbl_EnItemDesc As Label
    Friend WithEvents txtP_EDesc As TextBox
    Friend WithEvents CB_scale As CheckBox
    Friend WithEvents txtUnitNo As TextBox
    Friend WithEvents lbl_Unit As Label
    Friend WithEvents cmbUnitName As ComboBox
    Friend WithEvents lbl_AddAnotherProduct As Label
    Friend WithEvents lbl_SaveDone As Label
    Friend WithEvents cmbTax As ComboBox
    Friend WithEvents Label33 As Label
    Friend WithEvents lbl_Tax As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents btn_RunCompare As Button
    Friend WithEvents gvSuppliersCompare As DataGridView
    Friend WithEvents lbl_SuppUpperCost As Label
    Friend WithEvents lbl_SuppLowerCost As Label
    Friend WithEvents lbl_SuppLastCost As Label
    Friend WithEvents lbl_SuppBarcode As Label
    Friend WithEvents lbl_SuppItemDesc As Label
    Friend WithEvents txtSupplierComItemNo As TextBox
    ''' <summary>
    ''' These column fields give code named access to individual grid columns. A column is bound to
    ''' a grid only once it is added to that grid's Columns collection.
    ''' </summary>
    Friend WithEvents Col_StoreName As DataGridViewTextBoxColumn
    Friend WithEvents Col_Store_EName As DataGridViewTextBoxColumn
    Friend WithEvents Col_Qty1 As DataGridViewTextBoxColumn
    Friend WithEvents EnDesc As DataGridViewTextBoxColumn
    Friend WithEvents Col_TransType As DataGridViewTextBoxColumn
    Friend WithEvents Col_TransNo As DataGridViewTextBoxColumn
    Friend WithEvents Col_TransDate As DataGridViewTextBoxColumn
    Friend WithEvents Col_TransQty As DataGridViewTextBoxColumn
    Friend WithEvents Col_TransValue As DataGridViewTextBoxColumn
    Friend WithEvents Col_Balance As DataGridViewTextBoxColumn
    Friend WithEvents ShowQty As DataGridViewTextBoxColumn
    Friend WithEvents ItemNo As DataGridViewTextBoxColumn
    Friend WithEvents Col_SupName As DataGridViewTextBoxColumn
    Friend WithEvents Col_PurchasesDate As DataGridViewTextBoxColumn
    Friend WithEvents Col_ItemCost As DataGridViewTextBoxColumn
    Friend WithEvents LowerCost As DataGridViewTextBoxColumn
    Friend WithEvents HeightCost As DataGridViewTextBoxColumn
    Friend WithEvents lastcost As DataGridViewTextBoxColumn
    Friend WithEvents Btn_TransQtyStore As Button
    Friend WithEvents lbl_Exxpiarydate As Label
    ''' <summary>
    ''' This is a MaskedTextBox, not a DateTimePicker, so its value is text shaped by the mask and
    ''' must be parsed before it can be used as a number or date.
    ''' </summary>
    Friend WithEvents dtp_DateDayCount As MaskedTextBox
    Friend WithEvents Btn_ExpiaryDateRep As Button
    Friend WithEvents lbl_ToDate As Label
    Friend WithEvents lbl_FromDate As Label
    Friend WithEvents dtp_ToDate As DateTimePicker
    Friend WithEvents dtp_FromDate As DateTimePicker
    Friend WithEvents lbl_Warehouse As Label
    Friend WithEvents Cmb_FromStoreQty As ComboBox
    Friend WithEvents Cb_EditStartBalance As CheckBox
    Friend WithEvents lbl_BalancCostTotal As Label
    Friend WithEvents lbl_DifQtyTotal As Label
    Friend WithEvents lbl_ActQtyTotal As Label
    Friend WithEvents lbl_Curr As Label
    Friend WithEvents lbl_CostT As Label
    Friend WithEvents Btn_PrintA4 As Button
    Friend WithEvents Col_ADsec As DataGridViewTextBoxColumn
    Friend WithEvents Col_EDesc As DataGridViewTextBoxColumn
    Friend WithEvents ValidPeriod As DataGridViewTextBoxColumn
    Friend WithEvents Col_SaleProduct As DataGridViewTextBoxColumn
    Friend WithEvents Col_Unit As DataGridViewTextBoxColumn
    Friend WithEvents Col_Barcode As DataGridViewTextBoxColumn
    Friend WithEvents IsScale As DataGridViewTextBoxColumn
    Friend WithEvents Unit_ID As DataGridViewTextBoxColumn
    Friend WithEvents Col_UnitADesc As DataGridViewTextBoxColumn
    Friend WithEvents Unit_EDesc As DataGridViewTextBoxColumn
    Friend WithEvents TaxValue As DataGridViewTextBoxColumn
    Friend WithEvents Col_CatID As DataGridViewTextBoxColumn
    Friend WithEvents Col_GroupName As DataGridViewTextBoxColumn
    Friend WithEvents Col_DirectKey As DataGridViewTextBoxColumn
    Friend WithEvents Col_Barcod As DataGridViewTextBoxColumn
    Friend WithEvents Col_ADesc As DataGridViewTextBoxColumn
    Friend WithEvents Col_Cost As DataGridViewTextBoxColumn
    Friend WithEvents Col_JardCurrentQnty As DataGridViewTextBoxColumn
    Friend WithEvents Col_ActualQuantity As DataGridViewTextBoxColumn
    Friend WithEvents Col_differenceQuantity As DataGridViewTextBoxColumn
    Friend WithEvents Col_DifferenceCost As DataGridViewTextBoxColumn
    Friend WithEvents Col_Categories As DataGridViewTextBoxColumn
    Friend WithEvents Col_StartQty As DataGridViewTextBoxColumn
    Friend WithEvents Sub1 As DataGridViewTextBoxColumn
    Friend WithEvents Col_CostBalance As DataGridViewTextBoxColumn
    Friend WithEvents PriceSale2 As DataGridViewTextBoxColumn
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents GB_AF62 As GroupBox
    Friend WithEvents btn_ImportFromExcel As Button
    Friend WithEvents OpenFileDialogImport As OpenFileDialog
    ''' <summary>
    ''' DoWork runs on a thread-pool thread, so it must not touch controls directly. ProgressChanged
    ''' and RunWorkerCompleted return to the UI thread when the worker is started from it. Calling
    ''' RunWorkerAsync while IsBusy is True throws.
    ''' </summary>
    Friend WithEvents BackgroundWorker_Import As System.ComponentModel.BackgroundWorker
    Friend WithEvents cb_ReplaceProducts As CheckBox
    Friend WithEvents txtp_Price3 As TextBox
    Friend WithEvents lbl_Price2 As Label
    Friend WithEvents dtpFromDate As DateTimePicker
    Friend WithEvents dtpToDate As DateTimePicker
    Friend WithEvents dtpStartDate As DateTimePicker
    Friend WithEvents dtpEndDate As DateTimePicker
    Friend WithEvents btn_StripExit As ToolStripButton
    Friend WithEvents lbl_BranchD As LinkLabel
    Friend WithEvents cmbBranches As ComboBox
    Friend WithEvents btn_SaveAllBranches As Button

#Region "Private Variables"
    ''' <summary>
    ''' Dim at class level declares a private instance field, so these start as 0, False or Nothing.
    ''' A String field stays Nothing, not empty, until assigned.
    ''' </summary>
    Dim NosdIndex As Integer
    Dim PrvLastNodeName As String
    Dim PrvLastNodeParent As String
    Dim GlLevel As String
    Dim TransCount As Boolean
    Dim CurrentQty As String
    Dim CompanyIncludeTax As Boolean
    Dim AllowManufacturingQtyPermission As Boolean
    Dim Opr As Integer
    ''' <summary>
    ''' These Public fields can be set by other code before or after the form is shown. Their values
    ''' are not limited to what the form's own controls produce.
    ''' </summary>
    Public PriceWithoutTaxes As Double
    Public SkipControls As Boolean

    ''' <summary>
    ''' arrSettings and arrSetting (below) are two separate arrays whose names differ by one letter.
    ''' Each stays Nothing until assigned, and reading one says nothing about the other.
    ''' </summary>
    Private arrSettings As String()

    ''' <summary>
    ''' A FileStream holds an open operating-system handle to its file until it is closed or
    ''' disposed. While open, other attempts to write or delete that file can fail.
    ''' </summary>
    Private fsImgItem As System.IO.FileStream

    Private fsDisplay As System.IO.FileStream

    Private arrSetting() As String

    ''' <summary>
    ''' These tables but the stock count's (which starts empty) are Nothing until filled, so code that reads a grid's source before loading it
    ''' must check for Nothing first.
    ''' </summary>
    Private dtScaleItem As DataTable
    Private dtCostProduct As DataTable
    Private dtInventoryProduct As DataTable
    Private dtInventoryProductEmpty As New DataTable
    Private ChangedDT As DataTable
    ''' <summary>
    ''' Built once when the form object is created, from the working directory at that moment. For
    ''' example, a working directory of X\bin gives a DirectoryInfo whose FullName is X. Later
    ''' changes to Environment.CurrentDirectory do not update it.
    ''' </summary>
    Private mypath As New System.IO.DirectoryInfo(System.IO.Path.Combine(Environment.CurrentDirectory, ".."))

    Private withoutMsg As Boolean
    Private TextToBePrinted As String
    ''' <summary>
    ''' A MsgBoxResult field starts at 0, which matches no button result (OK is 1). A check against
    ''' a specific button is False until a MsgBox result has been stored here.
    ''' </summary>
    Private msgResult As MsgBoxResult
    Private P_Cat_No2 As Integer
    Private BCheckInMulte As Boolean
    ''' <summary>
    ''' The alternate and anti items chosen for the item on the card, empty until some are chosen
    ''' (the save and the choosers read their rows).
    ''' </summary>
    Private dtAlterSave As New DataTable, dtAntiSave As New DataTable
    Private keyDownStrting As String
#End Region

    ''' <summary>
    ''' These default to 0, which is also a valid first row or column index. The fields alone cannot
    ''' tell "nothing selected yet" apart from the top-left cell.
    ''' </summary>
    Dim rowindex As Integer
    Dim columnindex As Integer

    ''' <summary>
    ''' Public so that other code can hand this form an identifier and a store number. Both read as
    ''' 0 until assigned.
    ''' </summary>
    Public Purchase_PId As Integer
    Public Purchase_StoreNo As Integer
    ''' <summary>
    ''' Not created with New, so this is Nothing until assigned. An ArrayList stores items as
    ''' Object, so each barcode read back needs a conversion to String.
    ''' </summary>
    Public ArrL_barcodes As ArrayList
    Private LastBarcode As String
    Private LastAName As String
    Dim oskProcess As Process
    Private ImportPath As String
    Private LoadTree As Boolean
    Private SaveAllBranches As Boolean
    Private NoDaysReminder As Boolean
    Private filename As String
    Private Filepath As String
    Private isGif As Boolean
    ''' <summary>
    ''' Int16 holds values from -32768 to 32767. Assigning a larger Integer to it raises an
    ''' OverflowException under VB's default checked conversion.
    ''' </summary>
    Private imgType As Int16
    Private serialArrFinal As DataTable
    Private EventSelect As Boolean
    Private Strv As String
    Private Importresult As Integer
    ''' <summary>
    ''' Declare without a character-set keyword marshals as Ansi. The two Byte arrays are passed to
    ''' the native function as pointers to their first element. Given a virtual-key code, a scan
    ''' code and a 256-byte key state, ToAscii writes up to two characters into lpChar. It returns 0
    ''' when the key has no character, 1 for one character and 2 for two.
    ''' </summary>
    Declare Function ToAscii Lib "User32.dll" (ByVal uVirtKey As Integer, ByVal uScanCode As Integer, ByVal lpbKeyState As Byte(), ByVal lpChar As Byte(), ByVal uFlags As Integer) As Integer

    ''' <summary>
    ''' Fills the passed array, which must hold 256 bytes, one per virtual-key code. A set high bit
    ''' marks a key that is down, and the low bit holds toggle state such as Caps Lock. The call
    ''' returns nonzero on success, and the filled array is the key-state input that ToAscii
    ''' expects.
    ''' </summary>
    Declare Function GetKeyboardState Lib "User32.dll" (ByVal pbKeyState As Byte()) As Integer

End Class
