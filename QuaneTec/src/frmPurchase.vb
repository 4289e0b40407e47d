Imports System
Imports System.IO
Imports POSBuissnes
Imports POSDataAccess
Imports System.Data.SqlClient
Imports System.Net.WebRequestMethods
Imports System.Drawing.Imaging
Imports System.Web
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPurchase
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods attach to these fields through Handles clauses, and
    ''' assigning a new object to such a field moves those handlers onto it; Friend opens the fields
    ''' to the whole assembly, not just this form.
    ''' </summary>
    Friend WithEvents DataColumn3 As DataColumn
    Friend WithEvents DataColumn4 As DataColumn
    Friend WithEvents TotalPrice As DataColumn
    Friend WithEvents Quantity As DataColumn
    Friend WithEvents SalePrice As DataColumn
    Friend WithEvents DataColumn5 As DataColumn
    Friend WithEvents DataColumn6 As DataColumn
    Friend WithEvents DataColumn7 As DataColumn
    Friend WithEvents DataColumn8 As DataColumn
    Friend WithEvents chkCostWithOutTax As CheckBox
    Friend WithEvents cmbInvoiceTax As ComboBox
    Friend WithEvents IsReplP1P2 As DataColumn
    Friend WithEvents cmbTypePrice As ComboBox
    Friend WithEvents DataColumn9 As DataColumn
    Friend WithEvents DataColumn10 As DataColumn
    ''' <summary>
    ''' Cells of a DataGridViewImageColumn render images, unlike the text box columns declared after
    ''' it.
    ''' </summary>
    Friend WithEvents Column3 As DataGridViewImageColumn
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents UnitPriceWithTDS As DataGridViewTextBoxColumn
    Friend WithEvents Qty As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents ExpairyDate As DataGridViewTextBoxColumn
    Friend WithEvents ItemSalePrice As DataGridViewTextBoxColumn
    Friend WithEvents ItemTaxPer As DataGridViewTextBoxColumn
    Friend WithEvents isFamilyCombo As DataGridViewTextBoxColumn
    Friend WithEvents ComboQty As DataGridViewTextBoxColumn
    ''' <summary>
    ''' Cells of a DataGridViewCheckBoxColumn are edited as check boxes rather than typed text, so
    ''' their values are check states, not strings.
    ''' </summary>
    Friend WithEvents IsReplaceP1P2 As DataGridViewCheckBoxColumn
    Friend WithEvents P2 As DataGridViewTextBoxColumn
    Friend WithEvents G_IDGV As DataGridViewTextBoxColumn
    Friend WithEvents ServicesVGV As DataGridViewTextBoxColumn
    Friend WithEvents ServicesGV As DataGridViewTextBoxColumn
    Friend WithEvents P_IDGV As DataGridViewTextBoxColumn
    Friend WithEvents DiscountGV As DataGridViewTextBoxColumn
    Friend WithEvents Price_TypeGV As DataGridViewTextBoxColumn
    Friend WithEvents P_CostGV As DataGridViewTextBoxColumn
    Friend WithEvents Unit_NoGV As DataGridViewTextBoxColumn
    Friend WithEvents NumberOfPrintGV As DataGridViewTextBoxColumn
    Friend WithEvents OldHoldNumberGV As DataGridViewTextBoxColumn
    Friend WithEvents QtyInHoldGV As DataGridViewTextBoxColumn
    Friend WithEvents index As DataGridViewTextBoxColumn
    Friend WithEvents TaxValues As DataGridViewTextBoxColumn
    Friend WithEvents TaxGV As DataGridViewTextBoxColumn
    Friend WithEvents DiscountVGV As DataGridViewTextBoxColumn
    Friend WithEvents Barcodee As DataGridViewTextBoxColumn
    Friend WithEvents DataColumn11 As DataColumn

    ''' <summary>
    ''' This is the only Public field here, so other classes can read or replace this table. The Dim
    ''' fields below are private to the form.
    ''' </summary>
    Public dtCashier As DataTable
    ''' <summary>
    ''' These Integer counters and indexes start at zero until code assigns them, so a zero can mean
    ''' either not yet set or a real first position such as row 0.
    ''' </summary>
    Dim rowid As Integer
    Dim CategCounter As Integer
    Dim ItemCounter As Integer
    Dim nSelectedRowIndex As Integer
    ''' <summary>
    ''' These String fields hold Nothing until assigned, so calling an instance method on one before
    ''' then throws a NullReferenceException.
    ''' </summary>
    Dim nButtonGroupID As String
    Dim nButtonItemID As String
    ''' <summary>
    ''' The Double amount and percentage fields start at 0.0; being binary floating point, sums such
    ''' as 0.1 + 0.2 give 0.30000000000000004, so totals built from them can drift by tiny fractions
    ''' where Decimal would not.
    ''' </summary>
    Dim dProductPrice As Double
    Dim dDiscounValue As Double
    Dim dDiscounPerc As Double
    Dim dServiceValue As Double
    Dim dServicePerc As Double
    Dim dTaxValue As Double
    Dim dTaxPerc As Double
    Dim dTotalPerc As Double
    ''' <summary>
    ''' Object fields such as these start as Nothing, so their members cannot be used until an
    ''' instance is assigned.
    ''' </summary>
    Dim oHold_Table As Hold_Table
    Dim dtInformation As DataTable
    Dim oPur As Purchase
    Dim DeleteHoldPasswordOfUser As String
    ''' <summary>
    ''' A FileStream kept in a field holds its file handle until Close or Dispose is called on it.
    ''' </summary>
    Dim fs As FileStream
    Dim ProductNameOutlimitOfRequest As String
    Dim nSenderButtonItemID As String

    ''' <summary>
    ''' StoreNo starts at 0 and the two Boolean fields at False until assigned; Private and Dim give
    ''' the same access on a class field.
    ''' </summary>
    Dim StoreNo As Integer
    Private OrderNumberingMethode As Boolean
    Dim CompanyIncludeTax As Boolean
    ''' <summary>
    ''' An array declared without a size is Nothing until assigned, so indexing it first throws a
    ''' NullReferenceException.
    ''' </summary>
    Dim arrSetting() As String
    ''' <summary>
    ''' Like dtInformation, this DataTable stays Nothing until a table is assigned, so reading its
    ''' rows first throws.
    ''' </summary>
    Dim dtReservationTableInformation As DataTable

#Region "On_form_Load"

#End Region

End Class
