Imports System.Data.SqlClient
Imports System.IO
Imports POSBuissnes
Imports Newtonsoft.Json.Linq

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Frm_PurchaseGalvazo
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes these controls reachable from any code in the same assembly. Because of
    ''' WithEvents, assigning a new control to one of these fields detaches the Handles-based
    ''' handlers from the old control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents tbBarCode As TextBox
    Friend WithEvents lbl_Qty As Label
    Friend WithEvents lbl_Cost As Label
    Friend WithEvents lbl_Barcode As Label
    Friend WithEvents lbl_ItemName As Label
    Friend WithEvents GV_InformationOFOrders As DataGridView
    Friend WithEvents btn_Search As Button
    Friend WithEvents cmdReceivedStore As ComboBox
    Friend WithEvents lbl_TransType As Label
    Friend WithEvents cmbTransType As ComboBox
    Friend WithEvents lbl_Store As Label
    Friend WithEvents cmbStore As ComboBox
    Friend WithEvents lbl_SupInvNo As Label
    Friend WithEvents cmbSuppliersNames As ComboBox
    Friend WithEvents Btn_AddSup As Button
    Friend WithEvents Panel7 As Panel
    Friend WithEvents Panel6 As Panel
    Friend WithEvents lblDISCUNTTOTAL As Label
    Friend WithEvents lbl_TotalBeforeTaxAndDisc As Label
    Friend WithEvents Lbl_SubTotal2 As Label
    ''' <summary>
    ''' When nothing is picked, the SelectedIndex of this combo box is -1 and its SelectedValue is
    ''' Nothing, so code that reads the tax choice needs to handle that state first.
    ''' </summary>
    Friend WithEvents cmbInvoiceTax As ComboBox
    ''' <summary>
    ''' A new CheckBox starts unchecked (Checked = False), so the cost-without-tax option is off
    ''' until the user or code sets it.
    ''' </summary>
    Friend WithEvents CB_CostWithOutTax As CheckBox
    Friend WithEvents lbl_ToStore As Label
    Friend WithEvents LogoPanel As Panel
    Friend WithEvents cmbTypePrice As ComboBox
    Friend WithEvents lbl_TransNo As Label
    Friend WithEvents lbl_DateDayCount As Label
    Friend WithEvents lbl_DayCount As Label
    Friend WithEvents lbl_Date1 As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel5 As Panel
    Friend WithEvents lbl_TotalBeforeTaxAfterDisc As Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents btn_PrintAndSave As Button
    Friend WithEvents btnCloseAuto As Button
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents btn_Save As Button
    ''' <summary>
    ''' A FlowLayoutPanel places its child controls in the order they were added and wraps them to
    ''' the next row when space runs out. The order of Controls.Add therefore decides the button
    ''' order shown.
    ''' </summary>
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents btn_Flavors As Button
    Friend WithEvents btn_Hold As Button
    Friend WithEvents btn_PrintLastInvoice As Button
    Friend WithEvents btn_SearchAboutItemByName As Button
    Friend WithEvents btn_HideItems As Button
    Friend WithEvents btn_Show As Button
    Friend WithEvents Button8 As Button
    ''' <summary>
    ''' The order of these field declarations has no effect on column order. The order of
    ''' Columns.Add or AddRange on the table sets the column positions and the names used in
    ''' lookups.
    ''' </summary>
    Friend WithEvents DataColumn23 As DataColumn
    Friend WithEvents DataColumn22 As DataColumn
    Friend WithEvents DataColumn24 As DataColumn
    Friend WithEvents DataColumn21 As DataColumn
    Friend WithEvents DataColumn18 As DataColumn
    Friend WithEvents DataColumn20 As DataColumn
    Friend WithEvents DataColumn25 As DataColumn
    Friend WithEvents DataColumn19 As DataColumn
    Friend WithEvents DataColumn32 As DataColumn
    Friend WithEvents DataColumn26 As DataColumn
    Friend WithEvents DataColumn31 As DataColumn
    ''' <summary>
    ''' A Timer raises no Tick or Elapsed events until it is enabled, so declaring it here starts
    ''' nothing.
    ''' </summary>
    Friend WithEvents timerDate As Timer
    Friend WithEvents DataColumn30 As DataColumn
    Friend WithEvents DataColumn27 As DataColumn
    Friend WithEvents DataColumn29 As DataColumn
    Friend WithEvents DataColumn17 As DataColumn
    Friend WithEvents DataColumn28 As DataColumn
    Friend WithEvents DataColumn5 As DataColumn
    Friend WithEvents DataColumn16 As DataColumn
    Friend WithEvents DataColumn3 As DataColumn
    Friend WithEvents DataColumn6 As DataColumn
    Friend WithEvents DataColumn2 As DataColumn
    ''' <summary>
    ''' A DataColumn can belong to only one DataTable at a time, so the columns below cannot be
    ''' added to a second table while they sit in dtSaleItems.
    ''' </summary>
    Friend WithEvents dtsAllTable As DataSet
    ''' <summary>
    ''' A DataTable can belong to only one DataSet. Adding dtSaleItems to a second DataSet while it
    ''' is still in dtsAllTable throws an ArgumentException.
    ''' </summary>
    Friend WithEvents dtSaleItems As DataTable
    Friend WithEvents DataColumn1 As DataColumn
    Friend WithEvents DataColumn7 As DataColumn
    Friend WithEvents DataColumn8 As DataColumn
    Friend WithEvents DataColumn9 As DataColumn
    Friend WithEvents DataColumn10 As DataColumn
    Friend WithEvents DataColumn11 As DataColumn
    Friend WithEvents DataColumn12 As DataColumn
    Friend WithEvents DataColumn13 As DataColumn
    Friend WithEvents DataColumn14 As DataColumn
    Friend WithEvents DataColumn15 As DataColumn
    Friend WithEvents DataColumn4 As DataColumn
    ''' <summary>
    ''' A DataColumn whose DataType is never set holds String values. A sort on such a column
    ''' compares text, so "10" comes before "9".
    ''' </summary>
    Friend WithEvents TotalPrice As DataColumn
    Friend WithEvents SalePrice As DataColumn
    Friend WithEvents Quantity As DataColumn
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Btn_OutPurchase As Button
    Friend WithEvents btn_ShareExpenses As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents TxtSupplier As TextBox
    Friend WithEvents But_Search As Button
    Friend WithEvents chB_changePrice As CheckBox
    Friend WithEvents Btn_Timer As Button
    Friend WithEvents Timer1 As Timer
    Friend WithEvents Cb_CheckPrint As CheckBox
    Friend WithEvents Column3 As DataGridViewImageColumn
    Friend WithEvents OldQty As DataGridViewTextBoxColumn
    ''' <summary>
    ''' A new check box cell holds Nothing until it is set, so an unset row reads as neither True
    ''' nor False.
    ''' </summary>
    Friend WithEvents IsReplaceP1P2 As DataGridViewCheckBoxColumn
    Friend WithEvents isFamilyCombo As DataGridViewTextBoxColumn
    Friend WithEvents ComboQty As DataGridViewTextBoxColumn
    Friend WithEvents QtyInHoldGV As DataGridViewTextBoxColumn
    Friend WithEvents OldHoldNumberGV As DataGridViewTextBoxColumn
    Friend WithEvents NumberOfPrintGV As DataGridViewTextBoxColumn
    Friend WithEvents P_CostGV As DataGridViewTextBoxColumn
    Friend WithEvents Price_TypeGV As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Unit_NoGV As DataGridViewTextBoxColumn
    Friend WithEvents G_IDGV As DataGridViewTextBoxColumn
    Friend WithEvents ServicesGV As DataGridViewTextBoxColumn
    Friend WithEvents ServicesVGV As DataGridViewTextBoxColumn
    Friend WithEvents Tax As DataGridViewTextBoxColumn
    Friend WithEvents P_Barcode As DataGridViewTextBoxColumn
    Friend WithEvents SumQty As DataGridViewTextBoxColumn
    Friend WithEvents Col_PID As DataGridViewTextBoxColumn
    Friend WithEvents Col_ItemNameGV As DataGridViewTextBoxColumn
    Friend WithEvents Col_UnitPriceWithTDS As DataGridViewTextBoxColumn
    ''' <summary>
    ''' A text box column with no ValueType stores what the user types as a String. Quantities read
    ''' from its cells must be converted before arithmetic, and text that is not a number fails that
    ''' conversion.
    ''' </summary>
    Friend WithEvents Col_Qty As DataGridViewTextBoxColumn
    Friend WithEvents P_Current_Qnty As DataGridViewTextBoxColumn
    Friend WithEvents P_Cost As DataGridViewTextBoxColumn
    Friend WithEvents Col_DiscountGV As DataGridViewTextBoxColumn
    Friend WithEvents Col_DiscountVGV As DataGridViewTextBoxColumn
    Friend WithEvents Col_ItemTaxPer As DataGridViewTextBoxColumn
    Friend WithEvents Col_TaxValues As DataGridViewTextBoxColumn
    Friend WithEvents Col_Column4 As DataGridViewTextBoxColumn
    Friend WithEvents Col_ExpairyDate As DataGridViewTextBoxColumn
    Friend WithEvents Col_ItemSalePrice As DataGridViewTextBoxColumn
    Friend WithEvents Col_Bouns As DataGridViewTextBoxColumn
    Friend WithEvents index As DataGridViewTextBoxColumn
    Friend WithEvents btn_KeyBoard1 As Button

    ''' <summary>
    ''' Class-level Dim fields are private. Numbers start at 0, Booleans at False and object
    ''' references at Nothing until code assigns them.
    ''' </summary>
    Private dtOutPurchase As DataTable
    Dim cmdSortedBy As Integer
    ''' <summary>
    ''' Double stores binary fractions, so adding 0.1 and 0.2 gives 0.30000000000000004, not 0.3.
    ''' The Decimal fields further down hold 0.3 exactly.
    ''' </summary>
    Dim SumTotal As Double
    ''' <summary>
    ''' Because this field is Public, any code that holds a reference to the form can replace or
    ''' change the table.
    ''' </summary>
    Public dtCashier As DataTable
    Dim c1 As Integer
    Dim c2 As Integer
    Dim rowid As Integer
    Dim CategCounter As Integer
    Dim ItemCounter As Integer
    Dim nSelectedRowIndex As Integer
    Dim nButtonGroupID As String
    Dim nButtonItemID As String
    Dim dProductPrice As Double
    Dim dDiscounValue As Double
    Dim dDiscounPerc As Double
    Dim dServiceValue As Double
    Dim dServicePerc As Double
    Dim dTaxValue As Double
    Dim dTaxPerc As Double
    Dim dTotalPerc As Double
    ''' <summary>
    ''' Calling a member on this field or on oPur before the field is assigned throws a
    ''' NullReferenceException.
    ''' </summary>
    Dim oHold_Table As POSBuissnes.Hold_Table
    Dim dtInformation As DataTable
    Dim oPur As POSBuissnes.Purchase
    Dim DeleteHoldPasswordOfUser As String
    ''' <summary>
    ''' A FileStream holds an open operating system handle until Close or Dispose is called, and the
    ''' file stays locked for that time.
    ''' </summary>
    Dim fs As FileStream
    Dim ProductNameOutlimitOfRequest As String
    Dim nSenderButtonItemID As String

    ''' <summary>
    ''' Visual Basic ignores case in names but does not ignore underscores, so StoreNo, Store_No and
    ''' PV_StoreNo are three separate fields. Setting one leaves the others at 0.
    ''' </summary>
    Dim StoreNo As Integer

    Dim OrderNumberingMethode As Boolean

    Dim DT As DataTable
    Dim Store_No As Integer


    Dim CompanyIncludeTax As Boolean
    ''' <summary>
    ''' The array is declared with no bounds, so it is Nothing until assigned. Reading arrSetting(0)
    ''' or its Length before then throws a NullReferenceException.
    ''' </summary>
    Dim arrSetting() As String
    Dim dtReservationTableInformation As DataTable
    Dim flag As Integer

    ''' <summary>
    ''' In Visual Basic, an expression that mixes Decimal with Double produces a Double. For
    ''' example, V_Current_Quntity * dProductPrice loses the exact decimal result that the Decimal
    ''' alone would keep.
    ''' </summary>
    Dim V_Current_Quntity As Decimal
    Dim V_TxtPacode As String
    Dim V_Barcode As String
    Dim PV_StoreNo As Integer
    ''' <summary>
    ''' Both of these fields have no declared type and are therefore Object, so they accept a value
    ''' of any type without conversion.
    ''' </summary>
    Dim Purchase_Status_No
    ''' <summary>
    ''' In a late-bound = comparison, Nothing counts as the default value of the other operand's
    ''' type. So ReceivedStore = 0 is True before anything has been assigned to the field.
    ''' </summary>
    Dim ReceivedStore
    Dim PV_BranchNo As Integer
    Dim ChangedDT As DataTable
    ''' <summary>
    ''' Assigning the Object field ReceivedStore to this Integer converts it at run time. Nothing
    ''' becomes 0, "3" becomes 3, and text that is not a number throws an InvalidCastException.
    ''' </summary>
    Dim PV_ReivedStore As Integer
    Dim SupplierNm As String
    Dim AXZ As String


    ''' <summary>
    ''' Disposing a Process object frees only the handle this form holds. It does not end the
    ''' process that was started.
    ''' </summary>
    Dim oskProcess As System.Diagnostics.Process


End Class
