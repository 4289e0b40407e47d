' Shows a customer's credit sales and receipt vouchers side by side, or every customer's when the
' combo holds the -1 "all" row, and derives the outstanding amount as total credit minus total
' deposit. The fields sum and opr are shared: Cheque leaves the value of undeposited cheques in
' sum, and the deposit-total routines subtract it and reset it to zero. The order FillGridReceipt,
' then TotalDepositeByDate, matters because Cheque reads the receipt table and grid that
' FillGridReceipt just bound. Date pickers, the customer combo and the search box all re-run this
' chain, and the report buttons pass the current customer and date ranges to PrintCrystalReport.
Imports CrystalDecisions.Shared
Imports POSBuissnes
Public Class frm_CreditCustomer
    Dim dtCredit As New DataTable
    Dim dtReceipt As New DataTable
    Dim dtTotalCredit As New DataTable
    Dim dtTotalDeposite As New DataTable
    Dim dtReceiptDate As New DataTable
    Dim dtTotalDepositByDate As New DataTable
    ''' <summary>
    ''' Running total used only inside ColorGrid while it decides which credit rows the deposits
    ''' cover; reset to zero at its end.
    ''' </summary>
    Dim SumOfCredit As Double = 0
    ''' <summary>
    ''' Value of undeposited cheques, written by Cheque and consumed and cleared by TotalDeposite
    ''' and TotalDepositeByDate.
    ''' </summary>
    Dim sum As Double
    ''' <summary>
    ''' Becomes 1 once the deposit start picker is closed and is never set back, which switches
    ''' Cheque to its dtReceiptDate loop.
    ''' </summary>
    Dim opr As Integer = 0
    Dim dSumOfCredit As Double = 0

    Private Sub frmCredit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ChangeLanguage(Me)
        ChangeLanguageGrid(DataGridCredit)
        ChangeLanguageGrid(DataGridReceiptV)

        ' If company 1 cannot be read, the exception is swallowed and both start pickers keep
        ' their designer values.
        Try
            Dim CompInfo As New DataTable
            CompInfo = Company.GetCompanyInformations_ByID(1).Tables(0)
            dtpFrom.Value = CompInfo.Rows(0).Item("Start_WorkDate")
            dtpDepositeFrom.Value = CompInfo.Rows(0).Item("Start_WorkDate")
        Catch ex As Exception

        End Try

        btn_StatmentOfAccount.Enabled = False

        CustomerName()
        FillGridCredit()
        FillGridReceipt()
        TotalDepositeByDate()

        ' Outstanding is credit minus deposit, e.g. credit 1000 and deposit 380 give "620.000";
        ' Val reads the label text back as a number.
        lblCAmmount.Text = (Val(lblTotalCredit.Text) - Val(lblTotalDeposite.Text)).ToString("0.000")

        Me.StartPosition = FormStartPosition.Manual
        Me.Location = New System.Drawing.Point(0, 0)
    End Sub
    Sub New()
        ChangeLayoutLanguage()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Fills the customer combo and puts an -1 "all customers" row at index 0, so it is selected
    ''' first and every -1 check treats the form as all-customer.
    ''' </summary>
    Private Sub CustomerName()
        Dim dt As New DataTable
        dt = Receiptvoucher.ReturnCustomerName(False, True)
        Dim dr As DataRow = dt.NewRow

        If InterfaceLanguage = InterfaceArabic Then dr("Cust_Name") = "كافة العملاء" Else dr("Cust_Name") = "All Customers"
        dr("Cust_ID") = "-1"
        dt.Rows.InsertAt(dr, 0)

        CombCustomer.DataSource = dt
        CombCustomer.DisplayMember = "Cust_Name"
        CombCustomer.ValueMember = "Cust_ID"


    End Sub
    ''' <summary>
    ''' FillGridReceipt makes dtReceiptDate refer to the same table as dtReceipt, so either branch
    ''' of Cheque scans the rows shown in DataGridReceiptV.
    ''' </summary>
    Private Sub FillGridReceipt()
        dtReceipt = Receiptvoucher.ReturnReceiptInformation(CombCustomer.SelectedValue, dtpDepositeFrom.Value.Date.ToShortDateString, dtpDepositeTo.Value.Date.ToShortDateString)
        DataGridReceiptV.DataSource = dtReceipt
        dtReceiptDate = dtReceipt
    End Sub
    ''' <summary>
    ''' Adds Payment_Value only for rows whose payment_type_No is 7; with no rows the label becomes
    ''' 0. The label gets the raw double with no fixed format.
    ''' </summary>
    Private Sub TotalCredit()

        dSumOfCredit = 0
        If dtCredit.Rows.Count > 0 Then
            For i As Integer = 0 To dtCredit.Rows.Count - 1
                If dtCredit.Rows(i)("payment_type_No") = 7 Then
                    dSumOfCredit += dtCredit.Rows(i)("Payment_Value")
                End If
            Next
        End If
        lblTotalCredit.Text = dSumOfCredit
    End Sub
    ''' <summary>
    ''' Gets the customer's deposit total without a date range, then subtracts undeposited cheques,
    ''' e.g. 500 with one 120 cheque not deposited shows "380.000". Rows(0) must exist or the call
    ''' throws.
    ''' </summary>
    Private Sub TotalDeposite()

        dtTotalDeposite = Receiptvoucher.ReturnTotalDeposite(CombCustomer.SelectedValue)
        Cheque()
        lblTotalDeposite.Text = (Val(dtTotalDeposite.Rows(0)("Value").ToString) - sum).ToString("0.000")
        sum = 0
    End Sub
    ''' <summary>
    ''' Same as TotalDeposite but bounded by the deposit pickers, and it also refreshes the
    ''' outstanding label. Most handlers call it after FillGridCredit, so its figure replaces the
    ''' one TotalDeposite wrote.
    ''' </summary>
    Private Sub TotalDepositeByDate()

        dtTotalDepositByDate = Receiptvoucher.ReturnTotalDepositeByDate(CombCustomer.SelectedValue, dtpDepositeFrom.Value, dtpDepositeTo.Value)
        Cheque()
        lblTotalDeposite.Text = (Val(dtTotalDepositByDate.Rows(0)("Value").ToString) - sum).ToString("0.000")
        sum = 0

        lblCAmmount.Text = (Val(lblTotalCredit.Text) - Val(lblTotalDeposite.Text)).ToString("0.000")
    End Sub
    ''' <summary>
    ''' Credit rows use dtpFrom/dtpTo, while the receipt grid uses the separate deposit pickers.
    ''' </summary>
    Private Sub FillGridCredit()
        dtCredit = Receiptvoucher.ReturnCreditInformation(CombCustomer.SelectedValue, dtpFrom.Value.ToShortDateString, dtpTo.Value.ToShortDateString)
        DataGridCredit.DataSource = dtCredit
        TotalCredit()
        TotalDeposite()
    End Sub
    Private Sub frmCredit_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        VisibleBtn(Me, MdiParent)
    End Sub
    Private Sub dtpFrom_ValueChanged(sender As Object, e As EventArgs) Handles dtpFrom.ValueChanged
        FillGridCredit()
        TotalDepositeByDate()


    End Sub
    Private Sub dtpTo_ValueChanged(sender As Object, e As EventArgs) Handles dtpTo.ValueChanged
        FillGridCredit()
        TotalDepositeByDate()

    End Sub
    Private Sub CombCustomer_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CombCustomer.SelectionChangeCommitted
        If (CombCustomer.SelectedValue = -1) Then
            FillGridCredit()

            FillGridReceipt()

            TotalDepositeByDate()
            btn_StatmentOfAccount.Enabled = False

        Else
            FillGridCredit()

            FillGridReceipt()
            ColorGrid()

            TotalDepositeByDate()
            btn_StatmentOfAccount.Enabled = True
            ' Moving dtpFrom here raises its ValueChanged handler, which rebinds the credit grid,
            ' so ColorGrid runs again afterwards to paint the rebound rows.
            CustRegesterationDate(Val(CombCustomer.SelectedValue))
            ColorGrid()

        End If

    End Sub
    ''' <summary>
    ''' Sets both start pickers to the company start date for -1 or to the customer's Register_Date
    ''' otherwise. Any failure is swallowed and the pickers stay as they were.
    ''' </summary>
    Sub CustRegesterationDate(CustID As Integer)
        Try
            If (CombCustomer.SelectedValue = -1) Then
                Dim CompInfo As New DataTable
                CompInfo = Company.GetCompanyInformations_ByID(1).Tables(0)
                dtpFrom.Value = CompInfo.Rows(0).Item("Start_WorkDate")
                dtpDepositeFrom.Value = CompInfo.Rows(0).Item("Start_WorkDate")
                Exit Sub
            End If
            Dim ds As DataSet = Customer.GetCustomerInformations_ByID(CustID, CompID, LocalBranchNo)
            If ds.Tables(0).Rows.Count > 0 Then
                dtpFrom.Value = ds.Tables(0).Rows(0).Item("Register_Date")
                dtpDepositeFrom.Value = ds.Tables(0).Rows(0).Item("Register_Date")
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Paints green each credit row that still fits under the deposit total, in grid order. Larger
    ''' rows are skipped instead of stopping the loop, e.g. deposit 300 and rows 100, 250, 150
    ''' colour the first and third (running total 250).
    ''' </summary>
    Private Sub ColorGrid()
        If (CombCustomer.SelectedValue = -1) Then Exit Sub
        ' Refreshes lblTotalDeposite first, because the comparison below reads it.
        TotalDepositeByDate()
        ' Grid row i is assumed to match dtCredit row i, which holds only while the grid is
        ' unsorted.
        For i As Integer = 0 To dtCredit.Rows.Count - 1

            If SumOfCredit + dtCredit.Rows(i)("Payment_Value") <= Val(lblTotalDeposite.Text) Then
                SumOfCredit += dtCredit.Rows(i)("Payment_Value")
                DataGridCredit.Rows(i).DefaultCellStyle.BackColor = Color.Green

            Else
                Continue For
            End If


        Next
        SumOfCredit = 0

    End Sub
    ''' <summary>
    ''' Sums the voucher value of each "Cheque" receipt whose Deposite grid cell is False into sum,
    ''' so that amount is not counted as deposited. For -1 it exits before touching sum, which the
    ''' callers have already left at zero.
    ''' </summary>
    Private Sub Cheque()
        ' Arrays are sized by Rows.Count, giving one spare slot since VB bounds are inclusive.
        ' Each slot is written at most once, so each adds just its own row's value.
        Dim dtCheque(dtReceiptDate.Rows.Count) As Double
        Dim dtChequeG(dtReceipt.Rows.Count) As Double

        If (CombCustomer.SelectedValue = -1) Then Exit Sub
        sum = 0

        If opr = 1 Then
            For i As Integer = 0 To dtReceiptDate.Rows.Count - 1
                If dtReceiptDate.Rows(i)("EDesc").ToString = "Cheque" Then
                    ' Reads the grid cell by the same index as the table row, so grid order must
                    ' match table order.
                    If DataGridReceiptV.Rows(i).Cells("Deposite").Value = False Then

                        dtCheque(i) += Val(dtReceiptDate.Rows(i)("Receipt_Voucher_Val").ToString)
                        sum += dtCheque(i)
                    End If

                End If

            Next

        Else

            For i As Integer = 0 To dtReceipt.Rows.Count - 1
                If dtReceipt.Rows(i)("EDesc").ToString = "Cheque" Then
                    If DataGridReceiptV.Rows(i).Cells("Deposite").Value = False Then

                        dtChequeG(i) += Val(dtReceipt.Rows(i)("Receipt_Voucher_Val").ToString)
                        sum += dtChequeG(i)
                    End If

                End If

            Next
        End If

    End Sub

    Private Sub dtpDepositeTo_ValueChanged(sender As Object, e As EventArgs) Handles dtpDepositeTo.ValueChanged

        ' This runs after FillGridReceipt, so Cheque scans the receipt rows of the new range.
        FillGridReceipt()
        TotalDepositeByDate()

    End Sub
    ''' <summary>
    ''' Prints only when credit rows exist: the customer report for one customer, the credit report
    ''' for all.
    ''' </summary>
    Private Sub buttCreditReport_Click(sender As Object, e As EventArgs) Handles btn_CreditReport.Click
        If dtCredit.Rows.Count > 0 Then

            Dim cust_Credit As New frmCrystal_ReportsViewer
            If CombCustomer.SelectedValue <> -1 Then
                cust_Credit.r = PrintCrystalReport.PrintCustomerReport(CombCustomer.SelectedValue, dtpFrom.Value.ToShortDateString, dtpTo.Value.ToShortDateString)
            Else
                cust_Credit.r = PrintCrystalReport.PrintCreditReport(CombCustomer.SelectedValue, dtpFrom.Value.ToShortDateString, dtpTo.Value.ToShortDateString)
            End If
            cust_Credit.ShowDialog()
            cust_Credit.Dispose()
        End If

    End Sub
    Private Sub dtpDepositeFrom_CloseUp(sender As Object, e As EventArgs) Handles dtpDepositeFrom.CloseUp
        ' From here on Cheque uses the dtReceiptDate branch for the rest of the form's life.
        opr = 1
        TotalDepositeByDate()
    End Sub
    Private Sub dtpDepositeFrom_ValueChanged(sender As Object, e As EventArgs) Handles dtpDepositeFrom.ValueChanged
        FillGridReceipt()
        TotalDepositeByDate()

    End Sub

    Private Sub DataGridCredit_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridCredit.CellMouseDoubleClick
        If DataGridCredit.Rows.Count > 0 Then
            ' Opens the invoice of the current row, not necessarily the double-clicked cell's row.
            Dim Frm_Se As New frm_SelectedInvoice(DataGridCredit.Rows(DataGridCredit.CurrentRow.Index).Cells("Invoice_No").Value)
            Frm_Se.ShowDialog()
        End If
    End Sub


    ''' <summary>
    ''' Enabled only while a real customer is selected; report errors are swallowed.
    ''' </summary>
    Private Sub btnStatmentOfAccount_Click(sender As Object, e As EventArgs) Handles btn_StatmentOfAccount.Click
        Try
            Dim cust_Statment As New frmCrystal_ReportsViewer
            cust_Statment.r = PrintCrystalReport.StatmentOfAccount(dtpFrom.Value.ToShortDateString, dtpTo.Value.ToShortDateString, CombCustomer.SelectedValue, My.Settings.UserId, -1, CB_ShowAllPaymentsType.Checked, CompID)
            cust_Statment.ShowDialog()
            cust_Statment.Dispose()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reloads customers with the checkbox as the first argument of ReturnCustomerName, re-adds the
    ''' -1 row, then refreshes grids, start dates and totals for the new selection.
    ''' </summary>
    Private Sub chkShowAllCustomers_CheckedChanged(sender As Object, e As EventArgs) Handles CB_ShowAllCustomers.CheckedChanged
        Dim dt As New DataTable
        dt = Receiptvoucher.ReturnCustomerName(CB_ShowAllCustomers.Checked, True)
        Dim dr As DataRow = dt.NewRow

        dr("Cust_Name") = "AllCustomers"
        dr("Cust_ID") = "-1"
        dt.Rows.InsertAt(dr, 0)

        CombCustomer.DataSource = dt
        CombCustomer.DisplayMember = "Cust_Name"
        CombCustomer.ValueMember = "Cust_ID"

        FillGridCredit()
        FillGridReceipt()
        CustRegesterationDate(Val(CombCustomer.SelectedValue))
        TotalDepositeByDate()
    End Sub

    ''' <summary>
    ''' Repeats the selection logic on each key press, using the value selected before the key takes
    ''' effect.
    ''' </summary>
    Private Sub CombCustomer_KeyDown(sender As Object, e As KeyEventArgs) Handles CombCustomer.KeyDown
        If (CombCustomer.SelectedValue = -1) Then
            FillGridCredit()

            FillGridReceipt()

            TotalDepositeByDate()
            btn_StatmentOfAccount.Enabled = False

        Else
            FillGridCredit()

            FillGridReceipt()
            ColorGrid()

            TotalDepositeByDate()
            btn_StatmentOfAccount.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Opens the voucher form in its select-by-ID mode with the current row's Receipt_Voucher_ID;
    ''' errors are swallowed.
    ''' </summary>
    Private Sub DataGridReceiptV_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridReceiptV.CellMouseDoubleClick
        Try
            If DataGridReceiptV.Rows.Count > 0 Then
                Dim frmRece As New frm_ReceiptVoucher
                frmRece.ISSelectByID = True

                frmRece.txtReceiptVouchNo.Text = DataGridReceiptV.Rows(DataGridReceiptV.CurrentRow.Index).Cells("Receipt_Voucher_ID").Value
                frmRece.bFromSalesOpen = True
                frmRece.ShowDialog()

            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' For a single customer the A4 customer report is built only when credit rows exist; for all
    ''' customers the A4 credit report is always built.
    ''' </summary>
    Private Sub Btn_A4_Click(sender As Object, e As EventArgs) Handles Btn_CreditReportA4.Click
        Dim CreditA4 As New frmCrystal_ReportsViewer
        If CombCustomer.SelectedValue <> -1 Then
            If dtCredit.Rows.Count > 0 Then
                CreditA4.r = PrintCrystalReport.PrintCustomerReportA4(CombCustomer.SelectedValue, dtpFrom.Value.ToShortDateString, dtpTo.Value.ToShortDateString)
            End If
        Else
            CreditA4.r = PrintCrystalReport.PrintCreditReportA4(CombCustomer.SelectedValue, dtpFrom.Value.ToShortDateString, dtpTo.Value.ToShortDateString)
        End If

        CreditA4.ShowDialog()
        CreditA4.Dispose()
    End Sub

    ''' <summary>
    ''' The customer's receipts (All: every customer's) between the deposit dates, with their total.
    ''' </summary>
    Private Sub btn_DepositReport_Click(sender As Object, e As EventArgs) Handles btn_DepositReport.Click
        Dim frm As New frmCrystal_ReportsViewer
        ' Passes the deposit total as shown, already net of undeposited cheques.
        frm.r = PrintCrystalReport.PrintDepositeReport(CombCustomer.SelectedValue, dtpDepositeFrom.Value.ToShortDateString, dtpDepositeTo.Value.ToShortDateString, Val(lblTotalDeposite.Text))
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub btn_RceiptV_Click(sender As Object, e As EventArgs) Handles btn_RceiptV.Click
        Dim Rec As New frm_ReceiptVoucher
        Rec.ShowDialog()
    End Sub

    Private Sub btn_AmaarThmm_Click(sender As Object, e As EventArgs) Handles btn_AmaarThmm.Click
        Dim VpPaymetnt As New frmCrystal_ReportsViewer
        ' Aging report takes only the credit date range, not a customer.
        VpPaymetnt.r = PrintCrystalReport.FillTheCrystal_AgingCredit(dtpFrom.Value.ToShortDateString, dtpTo.Value.ToShortDateString)
        VpPaymetnt.ShowDialog()
        VpPaymetnt.Dispose()

    End Sub

    Private Sub txt_SearchCusuomr_TextChanged(sender As Object, e As EventArgs) Handles txt_SearchCusuomr.TextChanged

    End Sub

    ''' <summary>
    ''' Any key other than Shift, Alt or Enter re-queries customers by the typed text and rebinds
    ''' the combo without the -1 row. Enter only moves focus to the combo.
    ''' </summary>
    Private Sub txt_SearchCusuomr_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_SearchCusuomr.KeyUp
        If ((e.KeyCode <> Keys.Shift) And (e.KeyCode <> Keys.ShiftKey) And (e.KeyCode <> Keys.Menu) And (e.KeyCode <> Keys.Enter)) Or IsNothing(txt_SearchCusuomr.Text) Then
            CombCustomer.DataSource = POSBuissnes.Supplier.GetCustomers_BySupNm(txt_SearchCusuomr.Text).Tables(0)
            CombCustomer.DisplayMember = "Cust_Name"
            CombCustomer.ValueMember = "Cust_ID"
        Else
            If e.KeyCode = Keys.Enter Then
                CombCustomer.Focus()
            End If
        End If
    End Sub
End Class
