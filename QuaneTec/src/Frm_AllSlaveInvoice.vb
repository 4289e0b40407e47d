' Shows the lines of one invoice in a grid, reprices each line from its quantity-offer bundle, and
' lets the user tick lines whose discounted totals are summed into a selected-total label. The
' load handler fills the grid and computes prices. The select-all checkbox and the per-cell
' checkbox handler keep the selected total in step as ticks change. Saving writes each row's tick
' back by invoice number and row index. When the form is opened as credit, an extra button leads
' to a receipt voucher or a credit-customer form.
Imports System.Windows.Forms.DataGridViewCheckBoxColumn
Public Class Frm_AllSlaveInvoice
    Dim InvoiceNo As Integer
    Dim CompanyIncludeTax As Boolean
    Public Property IsCredit As Boolean = False
    Public Property Cust_ID As Integer = -1
    Dim Volume As Decimal = 0.0
    Public Property TotalValue As Decimal = 0.0

    ''' <summary>
    ''' ChangeLayoutLanguage runs before InitializeComponent. The invoice number and credit flag are
    ''' only stored here and used at Load.
    ''' </summary>
    Public Sub New(InvoiceNo As Integer, Optional IsCredit As Boolean = False)
        ChangeLayoutLanguage()
        ' This call is required by the designer.
        InitializeComponent()
        Me.InvoiceNo = InvoiceNo
        Me.IsCredit = IsCredit

    End Sub

    Private Sub Frm_AllSlaveInvoice_Load(sender As Object, e As EventArgs) Handles Me.Load

        ChangeLanguage(Me)
        ' The credit flag only decides whether the receivables button is visible. It is reset at
        ' once, so the property reads False after load.
        If (IsCredit) Then
            Btn_ReceivablesSaless.Visible = True
            IsCredit = False
        Else
            Btn_ReceivablesSaless.Visible = False
        End If

        ' Column 10 of company record 1 is converted to Boolean and passed to the invoice query.
        ' With no row, the flag stays False.
        Dim dsCompany As DataSet = POSBuissnes.Company.GetCompanyInformations_ByID(1)
        If (dsCompany.Tables(0).Rows.Count > 0) Then
            CompanyIncludeTax = dsCompany.Tables(0).Rows(0)(10).ToString
        End If
        Dim dt As DataTable = POSBuissnes.Invoice.GetInvoiceInformation(InvoiceNo, SalePriceType, CompanyIncludeTax)
        gvSlaveInvoice.DataSource = dt

        Try
            Dim x_Fix As Double = 0
            Dim x_Mod As Double = 0
            Dim TotPrice As Double = 0
            Dim I As Integer = 0
            ' Whole bundles of Col_OfferQty cost Col_OfferPrice each, and leftover units cost
            ' Col_SellPrice22. For example, Qty 7, OfferQty 3, OfferPrice 10 and SellPrice22 4
            ' give x_Fix 2 and x_Mod 1, so the total is 20 + 4 = 24. A row with offer quantity 0
            ' keeps the query's Col_TotalPrice. A negative offer quantity adds neither part, so
            ' that row's total becomes 0.
            For I = 0 To gvSlaveInvoice.Rows.Count - 1
                If (Val(gvSlaveInvoice.Rows(I).Cells("Col_OfferQty").Value) = 0) Then
                    GoTo conyinue
                End If
                x_Fix = Fix(Val(gvSlaveInvoice.Rows(I).Cells("Col_Qty").Value) / Val(gvSlaveInvoice.Rows(I).Cells("Col_OfferQty").Value))
                x_Mod = Val(gvSlaveInvoice.Rows(I).Cells("Col_Qty").Value) - x_Fix * Val(gvSlaveInvoice.Rows(I).Cells("Col_OfferQty").Value)
                If (x_Fix > 0) Then
                    TotPrice += Val(gvSlaveInvoice.Rows(I).Cells("Col_OfferPrice").Value) * x_Fix
                End If
                If (Val(gvSlaveInvoice.Rows(I).Cells("Col_OfferQty").Value) > 0) Then
                    TotPrice += Val(gvSlaveInvoice.Rows(I).Cells("Col_SellPrice22").Value) * x_Mod
                End If
                gvSlaveInvoice.Rows(I).Cells("Col_TotalPrice").Value = TotPrice
                x_Fix = 0
                x_Mod = 0
                TotPrice = 0
conyinue:
            Next

            Dim total As Double = 0
            Dim ToatlSelect As Double = 0
            ' Col_DiscountPer is a fraction, not a percentage. A ticked row with total 24 and
            ' discount 0.25 adds 24 * 0.75 = 18.
            For i = 0 To gvSlaveInvoice.Rows.Count - 1
                total += gvSlaveInvoice.Rows(i).Cells("Col_TotalPrice").Value
                If CBool(gvSlaveInvoice.Rows(i).Cells("Col_IsSelect").Value) Then
                    ToatlSelect += gvSlaveInvoice.Rows(i).Cells("Col_TotalPrice").Value * (1 - Convert.ToDouble(gvSlaveInvoice.Rows(i).Cells("Col_DiscountPer").Value))
                End If

            Next
            ' lbl_Total shows the TotalValue property, which is 0 unless the caller sets it.
            lbl_Total.Text = TotalValue
            lbl_TotalSelect.Text = ToatlSelect


        Catch ex As Exception
            Dim er = ErrorCs.Log_Error(Name, "Frm_AllSlaveInvoice_Load", ex, User_ID)
        End Try

    End Sub

    Private Sub Chk_SelectAll_CheckedChanged(sender As Object, e As EventArgs) Handles Chk_SelectAll.CheckedChanged
        Try
            Dim selectedTotal As Double = 0
            ' Ticking marks every row and rebuilds the selected total from scratch with the load
            ' formula. Unticking clears every row, so the total shows 0.000.
            If Chk_SelectAll.Checked Then
                For i = 0 To gvSlaveInvoice.Rows.Count - 1

                    gvSlaveInvoice.Rows(i).Cells("Col_IsSelect").Value = True
                    selectedTotal += gvSlaveInvoice.Rows(i).Cells("Col_TotalPrice").Value * (1 - Convert.ToDouble(gvSlaveInvoice.Rows(i).Cells("Col_DiscountPer").Value))
                Next
            Else
                For i = 0 To gvSlaveInvoice.Rows.Count - 1

                    gvSlaveInvoice.Rows(i).Cells("Col_IsSelect").Value = False
                Next
            End If
            lbl_TotalSelect.Text = Format(selectedTotal, "0.000")

        Catch ex As Exception
            Dim er = ErrorCs.Log_Error(Name, "Chk_SelectAll_CheckedChanged", ex, User_ID)
        End Try
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btn_SetOk.Click
        Try
            Dim Msg As frm_Msg
            ' A DBNull tick is sent as 0. The result code is not checked. An exception stops the
            ' loop partway, leaving earlier rows already saved.
            For i As Integer = 0 To gvSlaveInvoice.Rows.Count - 1
                Dim res As Integer = POSBuissnes.Invoice.UpdateIsSelectSlaveInv(gvSlaveInvoice.Rows(i).Cells("Invoice_No").Value, IIf(IsDBNull(gvSlaveInvoice.Rows(i).Cells("Col_IsSelect").Value), 0, gvSlaveInvoice.Rows(i).Cells("Col_IsSelect").Value), gvSlaveInvoice.Rows(i).Cells("Col_RowIndex").Value)
            Next
            ' Setting DialogResult on the modal form closes it after this handler returns, which
            ' is after the message is dismissed.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Msg = New frm_Msg(ChangeMessages("UpdateSuccessfully"), False, 0)
            Msg.ShowDialog()
        Catch ex As Exception
            Dim er = ErrorCs.Log_Error(Name, "btnOk_Click", ex, User_ID)
        End Try

    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    ''' <summary>
    ''' The receivables dialog's answer picks the next step. Yes opens a receipt voucher for Cust_ID
    ''' with its tree disabled, and No opens the credit-customer form. Any other answer does
    ''' nothing.
    ''' </summary>
    Private Sub Btn_ReceivablesSales_Click(sender As Object, e As EventArgs) Handles Btn_ReceivablesSaless.Click
        Dim fr As New Frm_ReceivablesSales
        Dim frm As New frm_ReceiptVoucher
        Dim FrCrdit As New frm_CreditCustomer

        Try

            fr.ShowDialog()
            If fr.DialogResult = Windows.Forms.DialogResult.Yes Then
                Dim frmRecpt As New frm_ReceiptVoucher
                FlagCust = 1
                frmRecpt.nCustIDFromSales = Cust_ID
                frmRecpt.bFromSalesOpen = True
                frmRecpt.TreeRecVouch.Enabled = False
                frmRecpt.ShowDialog()
                FlagCust = 0
                frmRecpt.Dispose()
            ElseIf fr.DialogResult = Windows.Forms.DialogResult.No Then

                FrCrdit.ShowDialog()

            End If


        Catch ex As Exception
            Dim er = ErrorCs.Log_Error(Name, "Btn_ReceivablesSales_Click", ex, User_ID)
        Finally
            ' The three forms created at the top are disposed on every path, including after a
            ' logged error.
            fr.Dispose()
            frm.Dispose()
            FrCrdit.Dispose()
        End Try

    End Sub
    Private Sub gvSlaveInvoice_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles gvSlaveInvoice.CurrentCellDirtyStateChanged
        Try
            ' The handler unhooks itself because EndEdit can raise this event again. Finally
            ' re-attaches it even when an error is logged.
            RemoveHandler gvSlaveInvoice.CurrentCellDirtyStateChanged, AddressOf gvSlaveInvoice_CurrentCellDirtyStateChanged
            If TypeOf gvSlaveInvoice.CurrentCell Is DataGridViewCheckBoxCell Then
                ' Committing the edit makes CurrentCell.Value hold the new tick state instead of
                ' the old one.
                gvSlaveInvoice.EndEdit()

                Dim Flage As Boolean

                If IsDBNull(gvSlaveInvoice.CurrentCell.Value) OrElse Not CBool(gvSlaveInvoice.CurrentCell.Value) Then
                    Flage = False
                Else
                    Flage = True
                End If
                ' The running total is read back from the label text, then adjusted by this row's
                ' discounted total. With total 24 and discount 0.25, ticking adds 18 and unticking
                ' removes 18.
                Volume = lbl_TotalSelect.Text
                Dim value As Double = CType(Convert.ToDecimal(gvSlaveInvoice.Rows(gvSlaveInvoice.CurrentRow.Index).Cells("Col_TotalPrice").Value) * Convert.ToDecimal(gvSlaveInvoice.Rows(gvSlaveInvoice.CurrentRow.Index).Cells("Col_DiscountPer").Value), Double)
                If Flage = True Then
                    Volume += CType(Convert.ToDecimal(gvSlaveInvoice.Rows(gvSlaveInvoice.CurrentRow.Index).Cells("Col_TotalPrice").Value), Double) - value
                Else
                    Volume -= CType(Convert.ToDecimal(gvSlaveInvoice.Rows(gvSlaveInvoice.CurrentRow.Index).Cells("Col_TotalPrice").Value), Double) - value
                End If

            End If

            ' Both labels are reformatted to three decimals even when the changed cell is not a
            ' checkbox.
            lbl_TotalSelect.Text = Volume
            lbl_Total.Text = Format(Val(lbl_Total.Text), "0.000")
            lbl_TotalSelect.Text = Format(Val(lbl_TotalSelect.Text), "0.000")
        Catch ex As Exception
            Dim er = ErrorCs.Log_Error(Name, "gvSlaveInvoice_CurrentCellDirtyStateChanged", ex, User_ID)
        Finally
            AddHandler gvSlaveInvoice.CurrentCellDirtyStateChanged, AddressOf gvSlaveInvoice_CurrentCellDirtyStateChanged
        End Try

    End Sub
    Private Sub Frm_AllSlaveInvoice_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Every way of closing, including the window's close box, reports OK to the caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

End Class
