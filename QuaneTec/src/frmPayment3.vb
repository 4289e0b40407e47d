Imports POSBuissnes
''' <summary>
''' Closes a purchase voucher: the kind of voucher (purchase, transfer, issue, receipt, purchase
''' return, purchase order), cash or credit, the stores, the supplier's invoice number, a cheque
''' and a note. Done hands them back to the purchase screen with bIsDoneAndSave.
''' </summary>
Public Class frmPayment3
    Public bCloseTheInvoiceAutomaticForTableReservation As Boolean = False
    Public CashierID As Integer
    Public nUserID As Integer = -1
    Public bIsDoneAndSave As Boolean = False
    Public SupplierInvoiceNumber As String = ""
    Public nOrderType As Integer = 1
    Public nVoucherType As Integer = 1
    Public returnVlue As Double = 0
    Public sNoteOutputsEntries As String = ""
    Public nStoreNumber As Integer
    Public PurStore As Integer
    Public sChequeN As String = String.Empty
    Public iOrder_Type_No As Integer = 1

    ''' <summary>
    ''' SuppType is the supplier category that the purchase screen lists.
    ''' </summary>
    Public Sub New(ByVal SuppType As Integer)
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
        cmbSuppliersNames.DataSource = Supplier.GetAll_SupplierInformations(CStr(SuppType)).Tables(0)
        cmbSuppliersNames.DisplayMember = "Sup_Name"
        cmbSuppliersNames.ValueMember = "Sup_ID"
        cmbSuppliersNames.Enabled = False
    End Sub

    Private Sub frmPayment3_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ChangeLanguage(Me)
        Dim dtVoucher As New DataTable
        dtVoucher.Columns.Add("ID", GetType(Integer))
        dtVoucher.Columns.Add("Name", GetType(String))
        Dim Names As String() = If(InterfaceLanguage = InterfaceArabic,
            {"المشتريات", "التحويلات", "الاخراجات", "الادخالات", "مردود مشتريات", "طلب شراء"},
            {"Purchase", "Transfer", "Issue", "Receipt", "Return Purchase", "Purchases Order"})
        For i As Integer = 0 To Names.Length - 1
            dtVoucher.Rows.Add(i + 1, Names(i))
        Next
        cmbVoucherType.DisplayMember = "Name"
        cmbVoucherType.ValueMember = "ID"
        cmbVoucherType.DataSource = dtVoucher
        Dim dtPay As New DataTable
        dtPay.Columns.Add("ID", GetType(Integer))
        dtPay.Columns.Add("Name", GetType(String))
        dtPay.Rows.Add(1, ChangeMessages("Cash"))
        ' A credit purchase is type 7, as the supplier's statement and credit queries read it.
        dtPay.Rows.Add(7, ChangeMessages("Credit"))
        cmbPayType.DisplayMember = "Name"
        cmbPayType.ValueMember = "ID"
        cmbPayType.DataSource = dtPay
        For Each cmb As ComboBox In {cmbStore, cmbToStore}
            cmb.DataSource = Store.GetAll_StoreInformations(CompID, LocalBranchNo).Tables(0)
            cmb.DisplayMember = "Store_AName"
            cmb.ValueMember = "Store_ID"
        Next
    End Sub

    ''' <summary>
    ''' The receiving store counts for a transfer (voucher 2) only; any other voucher stays in its
    ''' own store.
    ''' </summary>
    Private Sub btn_Done_Click(sender As Object, e As EventArgs) Handles btn_Done.Click
        If cmbStore.SelectedValue Is Nothing Then Exit Sub
        nVoucherType = cmbVoucherType.SelectedValue
        nOrderType = cmbPayType.SelectedValue
        nStoreNumber = cmbStore.SelectedValue
        PurStore = If(nVoucherType = 2, cmbToStore.SelectedValue, nStoreNumber)
        SupplierInvoiceNumber = txtSupplierInvoiceNumber.Text.Trim
        sChequeN = txtChequeNo.Text.Trim
        sNoteOutputsEntries = txtNote.Text.Trim
        nUserID = CashierID
        bIsDoneAndSave = True
        DialogResult = DialogResult.OK
    End Sub

    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        bIsDoneAndSave = False
        Me.Close()
    End Sub
End Class
