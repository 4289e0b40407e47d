' Lists a period's sales invoices in a grid, shows the lines of the invoice the user moves to, and
' opens or prints the report layouts built by PrintCrystalReport. Most reloads go through
' FillExpenses followed by FillGV_AllMasterInvoice: the refresh button, the order-type combo and
' the batch-number search all end there. In call-center mode the branch combo instead chooses
' between the all-branch fill methods and a single branch, whose connection fields are decrypted
' from dtstore1 before its fills run. Report buttons share the AllowToClick flag, which is
' switched off while a viewer is open and switched back after, so a click that arrives while it is
' off is ignored. Keyboard moves in the invoice grid load the current invoice's lines into
' dtSlaveInv and total their TotalPrice into the selected-invoice label.
Imports APIProject
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports POSBuissnes
Imports POSDataAccess
Imports POSDataAccess.SharedModule


Partial Public Class frm_salesreportmaker
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Point number passed to the customized A4 invoice layout; the plain A4 and receipt layouts
    ''' take the point number from the invoice row instead.
    ''' </summary>
    Dim PosNo As Integer
    ''' <summary>
    ''' Lines of the invoice last reached by keyboard in the invoice grid; bound to gvSlaveInvoice
    ''' and summed for the selected-invoice total.
    ''' </summary>
    Dim dtSlaveInv As DataTable

    ''' <summary>
    ''' Number, and sell date plus time joined by a space, of the invoice whose lines were last
    ''' loaded; both are set together in gvAllMasterInvoice_KeyUp.
    ''' </summary>
    Dim SlaveInv_No As Integer
    Dim SlaveInv_DateTimeOfSell As String
    ''' <summary>
    ''' Program settings indexed from zero; reloaded on each tax-report click, and index 249 decides
    ''' how the batch-number search opens.
    ''' </summary>
    Dim arrSetting() As String
    ''' <summary>
    ''' Passed unchanged to every invoice and sales print call so the layouts know whether prices
    ''' already include tax.
    ''' </summary>
    Private CompanyIncludeTax As Boolean
    ''' <summary>
    ''' Visitor count and average per person reach the payment-type report only when SalePriceType
    ''' is not 1; otherwise the literal "0" is sent for both.
    ''' </summary>
    Private TotalVisitors As String
    Private AvgConPerson As String
    ''' <summary>
    ''' Card returns without tax go to the payment-type report when SalePriceType is 1; the WithTax
    ''' pair goes to it in every other case.
    ''' </summary>
    Dim TotalReturnsVisaValue As Double
    Dim TotalReturnsMasterValue As Double
    Dim TotalReturnsVisaValueWithTax As Double
    Dim TotalReturnsMasterValueWithTax As Double
    ''' <summary>
    ''' Branch rows looked up by BranchNo; their IPAdress, DBName and Pass columns are stored
    ''' encrypted and are decrypted on selection.
    ''' </summary>
    Dim dtstore1 As DataTable
    ''' <summary>
    ''' A value of 1 makes the branch combo load per-branch or all-branch data instead of running a
    ''' plain refresh.
    ''' </summary>
    Dim CallCenter As Integer
    Dim LocalBranchNo As Integer
    ''' <summary>
    ''' Invoices of the single-branch load; printing a selected invoice is skipped while it has no
    ''' rows.
    ''' </summary>
    Dim dtAllMasterInvoice As DataTable

    ''' <summary>
    ''' Row position tracked by arrow, Enter and page keys in the invoice grid; it only gates the
    ''' line reload, it does not pick the row.
    ''' </summary>
    Dim SelectedRowIndex As Integer
    Dim SelectedItemIndexInGVSlave As Integer
    Dim TotalReturnsValueWithTax As Double
    Dim TotalReturnCost, TotalRetuensProfit As Double
    Dim TotalReturnsAmericanValue, TotalReturnsAmericanValueWithTax As Double
    Dim SumCashMulti As Double
    Dim dtMasterReturnProd, dtSlaveReturnProd, dtMasterStaff As DataTable
    Dim dtSlaveStaff As New DataTable
    Dim dtreturn1 As DataTable
    Dim CurrentReturnInv, CurrentReturnMaster As Integer
    Dim keyDownStrting As String = ""
    ' The most-sold report of the server: its tables, the outlet and branch notes and the selected item.
    Dim DtSales, DtSalesByDate, DtSalesHours As DataTable
    Dim _OutletID As String = "", _BranchID As String = ""
    Dim _BarcoeSales As String = "", _Itemcode As String = "", _Description As String = "", _unit_price As String = ""

    ''' <summary>
    ''' Invoices of the all-branch load, checked for rows after the call-center fills.
    ''' </summary>
    Dim dtMasterinvoiceBranches As DataTable
    ''' <summary>
    ''' Re-entry flag for the report buttons: each handler turns it off before opening a report and
    ''' back on afterwards.
    ''' </summary>
    Dim AllowToClick As Boolean

    Friend WithEvents lblVisitorsNo As Label
    Friend WithEvents lblAvgConPerson As Label
    Friend WithEvents lbl_ReceiptsCheck As Label
    Friend WithEvents cmbSuppliers As ComboBox
    Friend WithEvents cmbGroupItem As ComboBox
    Friend WithEvents LbNumOfAllItem As Label
    Friend WithEvents tbInvoiceID As TextBox
    Friend WithEvents cmdTax As ComboBox
    Friend WithEvents cmdPoints As ComboBox
    Friend WithEvents lblReceipts As Label
    Friend WithEvents mtbEndDiscount As TextBox
    Friend WithEvents lblGiftCard As Label
    Friend WithEvents lblPointValue As Label
    Friend WithEvents mtbStartTime As MaskedTextBox
    Friend WithEvents mtbEndTime As MaskedTextBox
    Friend WithEvents lblBeginValue As Label
    Friend WithEvents lblGiftTotalValue As Label
    Friend WithEvents lblDeleveryCost As Label
    Friend WithEvents lblDeleveryValue As Label
    Friend WithEvents lblCashTotal As Label
    Friend WithEvents tbInvoiceID2 As TextBox
    Friend WithEvents lblExpenses As Label
    Friend WithEvents dtpEndDate As DateTimePicker
    Friend WithEvents lblTotalReturnValue As Label
    Friend WithEvents cmdProduct As ComboBox
    Friend WithEvents lblTotalProfitValue As Label
    Friend WithEvents mtbStartDiscount As TextBox
    Friend WithEvents lblTotalCostValue As Label
    Friend WithEvents CB_AllInvoice As CheckBox
    Friend WithEvents lblPaymentValue As Label
    Friend WithEvents lblTotalNumberOfItemOfInvoice As Label
    Friend WithEvents cmd_Branch As ComboBox
    Friend WithEvents cmdCashier As ComboBox
    Friend WithEvents txtTotalPriceForSelectedInoice As Label
    Friend WithEvents dtpStartDate As DateTimePicker
    Friend WithEvents txtTotalCost As Label
    Friend WithEvents gvAllMasterInvoice As DataGridView
    Friend WithEvents gvSlaveInvoice As DataGridView
    Friend WithEvents Invoice_No As DataGridViewTextBoxColumn
    Friend WithEvents Sell_Date As DataGridViewTextBoxColumn
    Friend WithEvents Sell_Time As DataGridViewTextBoxColumn
    Friend WithEvents TotalPrice As DataGridViewTextBoxColumn
    Friend WithEvents CB_A4Sal As CheckBox
    Friend WithEvents CB_InvPrintCustomizedA4 As CheckBox
    Friend WithEvents point_No As DataGridViewTextBoxColumn
    Friend WithEvents Col_SellInvNo As DataGridViewTextBoxColumn
    Friend WithEvents Col_SellCust As DataGridViewTextBoxColumn
    Friend WithEvents payment_type_No As DataGridViewTextBoxColumn
    Friend WithEvents DBName As DataGridViewTextBoxColumn

    ''' <summary>
    ''' Outside call-center mode this is just a refresh. In call-center mode it clears the summary
    ''' labels first and then loads either every branch or the one chosen branch.
    ''' </summary>
    Private Sub cmdAll_SelectionChangeCommitted(sender As Object, e As System.EventArgs)
        If CallCenter <> 1 Then
            btnRefresh_Click(sender, e)
        Else
            txtTotalCost.Text = FormatDecimals
            lblExpenses.Text = FormatDecimals
            lblReceipts.Text = FormatDecimals
            txtTotalPriceForSelectedInoice.Text = FormatDecimals
            lblPointValue.Text = FormatDecimals
            lblTotalNumberOfItemOfInvoice.Text = "0"
            LbNumOfAllItem.Text = "0"

            ' A SelectedValue of -1 stands for all branches; every summary label is reset before
            ' the three all-branch fills run.
            If cmd_Branch.SelectedValue = -1 Then
                txtTotalCost.Text = FormatDecimals
                lblPaymentValue.Text = FormatDecimals
                lblTotalReturnValue.Text = FormatDecimals
                lblTotalCostValue.Text = FormatDecimals
                lblTotalProfitValue.Text = FormatDecimals
                lblVisitorsNo.Text = FormatDecimals
                lblBeginValue.Text = FormatDecimals
                lblDeleveryValue.Text = FormatDecimals
                lblDeleveryCost.Text = FormatDecimals
                lblExpenses.Text = FormatDecimals
                lblGiftTotalValue.Text = FormatDecimals
                lblPointValue.Text = FormatDecimals
                lblAvgConPerson.Text = FormatDecimals
                lblCashTotal.Text = FormatDecimals
                FillExpensesBranches()
                FilldataMasterReturnProductsBranches()
                FillGV_AllMasterInvoiceAllBranches()


                ' Only an empty result changes anything here: the labels are cleared again. With
                ' rows present, nothing further is done in this method.
                If dtMasterinvoiceBranches.Rows.Count > 0 Then
                Else
                    txtTotalCost.Text = FormatDecimals
                    lblExpenses.Text = FormatDecimals
                    lblReceipts.Text = FormatDecimals
                    txtTotalPriceForSelectedInoice.Text = FormatDecimals
                    lblPointValue.Text = FormatDecimals
                    lblTotalNumberOfItemOfInvoice.Text = "0"
                    LbNumOfAllItem.Text = "0"
                End If
            Else
                ' The branch must exist in dtstore1, because drb(0) throws when no row matches the
                ' selected BranchNo.
                Dim drb() = dtstore1.Select("BranchNo=" & cmd_Branch.SelectedValue)

                ' The shared branch connection fields are set before the fill calls below, so they
                ' are in place when those calls run.
                BranchIPAddress = Decrypt(drb(0)("IPAdress"))
                BranchDBName = Decrypt(drb(0)("DBName"))
                BranchPass = Decrypt(drb(0)("Pass"))
                FillExpenses()
                FilldataMasterReturnProducts()
                FillGV_AllMasterInvoice()

                If dtAllMasterInvoice.Rows.Count > 0 Then
                Else
                    txtTotalCost.Text = FormatDecimals
                    lblExpenses.Text = FormatDecimals
                    lblReceipts.Text = FormatDecimals
                    txtTotalPriceForSelectedInoice.Text = FormatDecimals
                    lblPointValue.Text = FormatDecimals
                    lblTotalNumberOfItemOfInvoice.Text = "0"
                    LbNumOfAllItem.Text = "0"
                End If

            End If
            ' Keeps the return-products point combo on the same point as the points combo after
            ' each branch change.
            CombPointNameReturnProduct.SelectedValue = cmdPoints.SelectedValue
        End If

    End Sub

    ''' <summary>
    ''' Enter, Left and Tab all move the caret to the second invoice box, so the two boxes can be
    ''' typed as a pair.
    ''' </summary>
    Private Sub tbInvoiceID_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbInvoiceID.KeyDown
        If e.KeyCode = Keys.Return Then
            tbInvoiceID2.Focus()
        End If

        If e.KeyCode = Keys.Left Then
            tbInvoiceID2.Focus()
        End If

        If e.KeyCode = Keys.Tab Then
            tbInvoiceID2.Focus()
        End If


    End Sub

    Private Sub tbInvoiceID_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbInvoiceID.KeyUp
    End Sub

    Private Sub mtbStartDiscount_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles mtbStartDiscount.KeyPress
        numeric_(mtbStartDiscount, e, ValidType.Dob)
    End Sub

    Private Sub mtbStartDiscount_Leave(sender As Object, e As System.EventArgs) Handles mtbStartDiscount.Leave
    End Sub

    Private Sub mtbEndDiscount_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles mtbEndDiscount.KeyPress
        numeric_(mtbEndDiscount, e, ValidType.Dob)
    End Sub

    Private Sub mtbEndDiscount_Leave(sender As Object, e As System.EventArgs) Handles mtbEndDiscount.Leave
    End Sub

    ''' <summary>
    ''' Expenses are filled before the invoice grid, in the same order the other reload paths use.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As Object, e As System.EventArgs) Handles btn_Refresh.Click
        FillExpenses()
        FillGV_AllMasterInvoice()
    End Sub

    ''' <summary>
    ''' The invoice of the card payment double-clicked on the batch-number search is the report's
    ''' batch filter (InvBatchNo); a search closed without one (0) lifts it. Printing a payment's
    ''' slip there follows setting 250, as on the day's invoices.
    ''' </summary>
    Private Sub btn_BatchNoSearch_Click(sender As Object, e As EventArgs) Handles btn_BatchNoSearch.Click
        ' Setting 250 sits at index 249. Val turns its text into a number, and any nonzero value,
        ' for example "1", opens the search with True; "0" opens it with False.
        Using frm As New Frm_BatchNoSearch(Val(arrSetting(249)) <> 0)
            frm.ShowDialog()
            ' Inv_No is read after the dialog closes but before Using disposes the form; a value
            ' of 0 clears the batch filter.
            InvBatchNo = frm.Inv_No
        End Using
        ' The refresh re-queries with the new InvBatchNo, so the grid reflects the search result
        ' immediately.
        btnRefresh_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Printing needs at least one loaded invoice. The customer's points card is set only when a
    ''' grid row is selected, so otherwise the previous CustCard stays in place.
    ''' </summary>
    Private Sub btnPrintSelectedInvoice_Click(sender As Object, e As System.EventArgs) Handles btn_PrintSelectedInvoice1.Click
        If dtAllMasterInvoice.Rows.Count > 0 Then
            PrintCrystalReport.r_BranchID = LocalBranchNo
            PrintCrystalReport.r_CompID = compID
            If gvAllMasterInvoice.SelectedRows.Count > 0 Then
                Dim customerName = gvAllMasterInvoice.SelectedRows(0).Cells("Col_SellCust").Value.ToString()
                ' The customer is looked up by display name and Rows(0) must exist; a name with no
                ' match throws. A null PointsCard becomes an empty string.
                If Not IsDBNull(Customer.GetCustomerTreeInformations_ByName(customerName, compID, LocalBranchNo).Tables(0).Rows(0)("PointsCard")) Then
                    PrintCrystalReport.CustCard = Customer.GetCustomerTreeInformations_ByName(customerName, compID, LocalBranchNo).Tables(0).Rows(0)("PointsCard")
                Else
                    PrintCrystalReport.CustCard = ""
                End If
            End If
            ' The current grid row is mapped to its own table row, whatever order the grid shows.
            Dim currentInv As DataRow = CType(gvAllMasterInvoice.CurrentRow.DataBoundItem, DataRowView).Row
            ' A4 takes the invoice number from Col_SellInvNo and the point from the row.
            ' Customized A4 takes Col_InvoiceNo with the PosNo field and passes True as its last
            ' flag. Otherwise the receipt layout is used.
            If CB_A4Sal.Checked Then
                PrintCrystalReport.PrintDetailsOfInvoiceByInvoiceIDA4(gvAllMasterInvoice.CurrentRow.Cells("Col_SellInvNo").Value, True, "", currentInv("point_No"), CompanyIncludeTax, compID, LocalBranchNo, False, False)
            ElseIf CB_InvPrintCustomizedA4.Checked Then
                PrintCrystalReport.PrintDetailsOfInvoiceByInvoiceIDA4(gvAllMasterInvoice.CurrentRow.Cells("Col_InvoiceNo").Value, True, "", PosNo, CompanyIncludeTax, compID, LocalBranchNo, False, True)
            Else
                ' The receipt layout takes the invoice number and the point number from the
                ' current row.
                PrintCrystalReport.PrintDetailsOfTheLastInvoiceBySetting(currentInv("point_No"), False, currentInv("Invoice_No"), False, CompanyIncludeTax)
            End If
        End If

    End Sub

    ''' <summary>
    ''' The daily products report runs only when the grid has rows. It uses the date pickers, the
    ''' cashier and point combos and the time boxes, with -1 as the final argument.
    ''' </summary>
    Private Sub btnDailyReportTotalSalesByUsers_Click(sender As Object, e As System.EventArgs) Handles btn_DailyReportTotalSalesByUsers.Click
        If gvAllMasterInvoice.Rows.Count > 0 Then

            If AllowToClick Then
                AllowToClick = Not AllowToClick
                Dim frm = New frmCrystal_ReportsViewer
                frm.r = PrintCrystalReport.PrintDailyReportToSalesProducts(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, cmdCashier.SelectedValue, cmdPoints.SelectedValue, mtbStartTime.Text.Trim, mtbEndTime.Text.Trim, -1)
                frm.ShowDialog()
                frm.Dispose()
                AllowToClick = Not AllowToClick

            End If


        End If


    End Sub

    Private Sub btnSalesTaxReports_Click(sender As Object, e As System.EventArgs) Handles btn_SalesTaxReports.Click


        ' Settings are reread on every click, so a change saved elsewhere applies without
        ' reopening the form.
        arrSetting = programsettings.GetAllSettings(1, compID, LocalBranchNo) 'Get all Programsettings values 

        If gvAllMasterInvoice.Rows.Count > 0 Then

            Dim frm As New frm_PrinterSettings
            ' The printer-settings dialog result picks the report. Yes prints the tax report for
            ' the chosen branch, and No shows it for all branches (-1). OK prints the by-invoice
            ' tax report and Ignore shows it. Retry prints the tax returns report and Abort shows
            ' it.
            Select Case frm.ShowDialog()
                Case System.Windows.Forms.DialogResult.Yes

                    If AllowToClick Then
                        AllowToClick = Not AllowToClick

                        Dim frmrv As New frmCrystal_ReportsViewer
                        Dim dtr As New DataTable
                        dtr = SalesReportMaker.printtaxreportnew(dtpStartDate.Value, dtpEndDate.Value, cmd_Branch.SelectedValue)

                        Dim frmm = New frmCrystal_ReportsViewer
                        frmm.r = PrintCrystalReport.printtaxNew(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, cmd_Branch.SelectedValue)

                        ' One copy, collated, pages 1 through 100000, which in practice sends the
                        ' whole report straight to the default printer without showing a viewer.
                        frmm.r.PrintToPrinter(1, True, 1, 100000)
                        frmm.Dispose()
                        AllowToClick = Not AllowToClick

                    End If


                Case System.Windows.Forms.DialogResult.No


                    If AllowToClick Then
                        AllowToClick = Not AllowToClick

                        Dim frmrv As New frmCrystal_ReportsViewer
                        Dim dtr As New DataTable
                        dtr = SalesReportMaker.printtaxreportnew(dtpStartDate.Value, dtpEndDate.Value, -1)

                        Dim frmm = New frmCrystal_ReportsViewer
                        frmm.r = PrintCrystalReport.printtaxNew(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, -1)
                        frmm.ShowDialog()
                        frmm.Dispose()
                        AllowToClick = Not AllowToClick

                    End If


                Case System.Windows.Forms.DialogResult.OK

                    If AllowToClick Then
                        AllowToClick = Not AllowToClick

                        Dim frmrv = New frmCrystal_ReportsViewer
                        Dim frmm As New frmCrystal_ReportsViewer

                        ' The by-invoice report takes full timestamps: the short date string, a
                        ' space, then the trimmed time text, for example the date followed by "
                        ' 08:00".
                        frmrv.r = PrintCrystalReport.printtaxByInvoice(dtpStartDate.Value.ToShortDateString & " " & mtbStartTime.Text.Trim, dtpEndDate.Value.ToShortDateString & " " & mtbEndTime.Text.Trim, -1)
                        frmrv.r.PrintToPrinter(1, True, 1, 100000)
                        frmrv.Dispose()
                        AllowToClick = Not AllowToClick

                    End If

                Case System.Windows.Forms.DialogResult.Ignore

                    If AllowToClick Then
                        AllowToClick = Not AllowToClick

                        Dim frmrv = New frmCrystal_ReportsViewer
                        frmrv.r = PrintCrystalReport.printtaxByInvoice(dtpStartDate.Value.ToShortDateString & " " & mtbStartTime.Text.Trim, dtpEndDate.Value.ToShortDateString & " " & mtbEndTime.Text.Trim, -1)

                        frmrv.ShowDialog()
                        frmrv.Dispose()
                        AllowToClick = Not AllowToClick

                    End If
                Case System.Windows.Forms.DialogResult.Retry

                    If AllowToClick Then
                        AllowToClick = Not AllowToClick
                        Dim frmrv = New frmCrystal_ReportsViewer
                        ' Unlike the by-invoice reports, the returns report takes dates and times
                        ' as four separate arguments.
                        frmrv.r = PrintCrystalReport.printtaxReturn(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, mtbStartTime.Text.Trim, mtbEndTime.Text.Trim, -1)

                        frmrv.r.PrintToPrinter(1, True, 1, 100000)
                        frmrv.Dispose()
                        AllowToClick = Not AllowToClick

                    End If

                Case System.Windows.Forms.DialogResult.Abort

                    If AllowToClick Then
                        AllowToClick = Not AllowToClick

                        Dim frmm As New frmCrystal_ReportsViewer
                        Dim dtr As New DataTable
                        dtr = SalesReportMaker.printtaxReturn(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, mtbStartTime.Text.Trim, mtbEndTime.Text.Trim, -1)


                        Dim frmrv = New frmCrystal_ReportsViewer


                        frmrv.r = PrintCrystalReport.printtaxReturn(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, mtbStartTime.Text.Trim, mtbEndTime.Text.Trim, -1)

                        frmrv.ShowDialog()
                        frmrv.Dispose()
                        AllowToClick = Not AllowToClick

                    End If
            End Select

        End If

    End Sub

    ''' <summary>
    ''' Acts only when the grid has two or more rows and the key is Down, Up, Enter, PageDown (Next)
    ''' or PageUp (Prior).
    ''' </summary>
    Private Sub gvAllMasterInvoice_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles gvAllMasterInvoice.KeyUp
        Dim TotalAllInvoice As Double
        Dim i As Integer
        If gvAllMasterInvoice.Rows.Count > 1 Then
            If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Return Or e.KeyCode = Keys.Next Or e.KeyCode = Keys.Prior Then


                ' The index is clamped to the grid. With 5 rows at index 4, Down stays at 4; Up at
                ' 0 stays at 0; Prior jumps to 0 and Next to 4.
                If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Return Then
                    If SelectedRowIndex < gvAllMasterInvoice.Rows.Count - 1 Then
                        SelectedRowIndex += 1

                    End If


                End If
                If e.KeyCode = Keys.Up Then
                    If SelectedRowIndex <> 0 Then
                        SelectedRowIndex -= 1
                    End If


                End If
                If e.KeyCode = Keys.Prior Then
                    SelectedRowIndex = 0

                End If
                If e.KeyCode = Keys.Next Then
                    SelectedRowIndex = gvAllMasterInvoice.Rows.Count - 1

                End If
                If SelectedRowIndex > -1 Then

                    If SelectedRowIndex < gvAllMasterInvoice.Rows.Count Then
                        ' The master row is the grid's current row, mapped to its own table row
                        ' whatever order the grid shows. SelectedRowIndex only gates the reload;
                        ' the data always comes from CurrentRow.
                        Dim currentInv As DataRow = CType(gvAllMasterInvoice.CurrentRow.DataBoundItem, DataRowView).Row
                        ' Loads the invoice's lines filtered by the tax, product, all-invoice and
                        ' item-group selections, using the point number as text.
                        dtSlaveInv = SalesReportMaker.dtGetSlaveInvInformationRpt(currentInv("Invoice_No"), False, SalePriceType, currentInv("point_No").ToString, cmdTax.SelectedValue, cmdProduct.SelectedValue, CB_AllInvoice.Checked, cmbGroupItem.SelectedValue)

                        gvSlaveInvoice.DataSource = dtSlaveInv
                        TotalAllInvoice = 0
                        For i = 0 To dtSlaveInv.Rows.Count - 1
                            ' A line with a null TotalPrice is left out of the total and shows a
                            ' message naming the invoice; this happens once per such line.
                            If Not dtSlaveInv.Rows(i)("TotalPrice").Equals(DBNull.Value) Then

                                TotalAllInvoice += dtSlaveInv.Rows(i)("TotalPrice")
                            Else
                                Dim msg As New frm_Msg(ChangeMessages("IncorrectInformationInInvoiceNumber") & Environment.NewLine & " " & currentInv("Invoice_No"), False, 0)
                                msg.ShowDialog()
                            End If
                        Next
                        ' N4 rounds to four decimals, and dropping the last character leaves three
                        ' shown. For example, 12.34567 becomes "12.3457" and then "12.345". Group
                        ' separators follow the current culture.
                        txtTotalPriceForSelectedInoice.Text = TotalAllInvoice.ToString("N4")
                        txtTotalPriceForSelectedInoice.Text = txtTotalPriceForSelectedInoice.Text.Substring(0, txtTotalPriceForSelectedInoice.Text.Length - 1)
                        SelectedItemIndexInGVSlave = 0
                        lblTotalNumberOfItemOfInvoice.Text = dtSlaveInv.Rows.Count()
                        SlaveInv_No = currentInv("Invoice_No")
                        SlaveInv_DateTimeOfSell = currentInv("Sell_Date") & " " & currentInv("Sell_Time")
                        ' Updates the signature display for this invoice and its payment type
                        ' after the lines and totals are set.
                        ShowSign(currentInv("Invoice_No"), currentInv("payment_type_No"))

                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The report gets different figures depending on SalePriceType. At 1 it gets the raw delivery
    ''' value, card returns without tax and "0" for visitors and average. Otherwise delivery is
    ''' grossed up by DeliveryTaxPer, for example 50 at 14 percent gives 50 * 1.14 = 57, and the
    ''' visitor figures and with-tax card returns are sent.
    ''' </summary>
    Private Sub btnDailyReportToSalesProducts_Click_1(sender As Object, e As EventArgs) Handles btn_DailyReportToSalesProducts.Click
        If gvAllMasterInvoice.Rows.Count > 0 Then
            If AllowToClick Then
                AllowToClick = Not AllowToClick
                Dim frm As New frmCrystal_ReportsViewer
                If SalePriceType = 1 Then
                    frm.r = PrintCrystalReport.FillTheCrystal_TotalSalesByPaymentsType(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, cmdCashier.SelectedValue, cmdPoints.SelectedValue, mtbStartTime.Text.Trim, mtbEndTime.Text.Trim, TotalReturnsValueWithTax, DeliveryValue, lblExpenses.Text, CalDelValWithSalesReport, CalDelCostWithSalesReport, CompanyIncludeTax, lblGiftTotalValue.Text, cmdCashier.Text, lblBeginValue.Text, lblPointValue.Text, lblGiftCard.Text, Val(lblReceipts.Text), Val(lbl_ReceiptsCheck.Text), -1, DeliveryCost, "0", "0", TotalReturnsVisaValue, TotalReturnsMasterValue)
                Else

                    frm.r = PrintCrystalReport.FillTheCrystal_TotalSalesByPaymentsType(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, cmdCashier.SelectedValue, cmdPoints.SelectedValue, mtbStartTime.Text.Trim, mtbEndTime.Text.Trim, TotalReturnsValueWithTax, (DeliveryValue * (1 + (DeliveryTaxPer / 100))), lblExpenses.Text, CalDelValWithSalesReport, CalDelCostWithSalesReport, CompanyIncludeTax, lblGiftTotalValue.Text, cmdCashier.Text, lblBeginValue.Text, lblPointValue.Text, lblGiftCard.Text, Val(lblReceipts.Text), Val(lbl_ReceiptsCheck.Text), -1, DeliveryCost, TotalVisitors, AvgConPerson, TotalReturnsVisaValueWithTax, TotalReturnsMasterValueWithTax)
                End If

                frm.ShowDialog()
                frm.Dispose()
                AllowToClick = Not AllowToClick
            End If

        End If


    End Sub

    ''' <summary>
    ''' A non-numeric entry loses its last character. Setting Text raises this handler again, so
    ''' "a1" trims to "a" and then to "", showing the message each time, until the text is numeric
    ''' or empty.
    ''' </summary>
    Private Sub tbInvoiceID_TextChanged(sender As Object, e As EventArgs) Handles tbInvoiceID.TextChanged

        If tbInvoiceID.Text.Length > 0 Then

            If Not IsNumeric(tbInvoiceID.Text) Then
                Dim msg As New frm_Msg(ChangeMessages("EnterRealNumber"), False, 0)
                msg.ShowDialog()
                tbInvoiceID.Text = tbInvoiceID.Text.Substring(0, tbInvoiceID.Text.Length - 1)
                tbInvoiceID.SelectAll()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike a plain refresh, the order-type change also clears the opening value and points
    ''' labels before reloading.
    ''' </summary>
    Private Sub cmdOrderType_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmdOrderType.SelectionChangeCommitted
        txtTotalCost.Text = FormatDecimals
        lblExpenses.Text = FormatDecimals
        lblReceipts.Text = FormatDecimals
        txtTotalPriceForSelectedInoice.Text = FormatDecimals
        lblBeginValue.Text = FormatDecimals
        lblPointValue.Text = FormatDecimals
        FillExpenses()
        FillGV_AllMasterInvoice()
    End Sub

    Private Sub cbxAllInvoice_CheckedChanged(sender As Object, e As EventArgs)
        FillExpenses()
        FillGV_AllMasterInvoice()
    End Sub

    ''' <summary>
    ''' If building the report throws, the message is shown and the flag is set straight to True,
    ''' because the toggle back inside the Try never ran.
    ''' </summary>
    Private Sub btnShortTaxReport_Click(sender As Object, e As EventArgs) Handles btn_RelatedItem.Click
        If gvAllMasterInvoice.Rows.Count > 0 Then
            If AllowToClick Then

                Try
                    AllowToClick = Not AllowToClick
                    Dim frm = New frmCrystal_ReportsViewer
                    frm.r = PrintCrystalReport.PrintReportOfBarcodAltrativ(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, cmdCashier.SelectedValue, cmdPoints.SelectedValue, mtbStartTime.Text.Trim, mtbEndTime.Text.Trim, cmbSuppliers.SelectedValue)
                    frm.ShowDialog()
                    frm.Dispose()
                    AllowToClick = Not AllowToClick
                Catch ex As Exception
                    Dim msg As New frm_Msg(ChangeMessages("Isnotdefinedmaterialsattachedtoanyofthearticlessold"), False, 0)
                    msg.ShowDialog()
                    AllowToClick = True
                End Try


            End If
        End If

    End Sub

    ''' <summary>
    ''' Enter selects the product whose value equals the typed code, after first moving the
    ''' item-group combo to its first entry.
    ''' </summary>
    Private Sub txtItemCodeWS_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtItemCodeWS.KeyUp
        If e.KeyCode = Keys.Enter Then
            If txtItemCodeWS.Text.Length > 0 Then

                cmbGroupItem.SelectedIndex = 0
                cmdProductWS.SelectedValue = txtItemCodeWS.Text
                ' An unknown code leaves SelectedIndex at -1. Both combos are then reset to their
                ' first entry and an error page is shown without blocking; a known code loads the
                ' matching sales grid.
                If cmdProductWS.SelectedIndex = -1 Then
                    cmdProductWS.SelectedIndex = 0
                    cmbGroupItem.SelectedIndex = 0
                    Dim msgrror As New frm_ErrorsPage(True)
                    msgrror.ErrorMsg = ChangeMessages("NOSalesRecordforthisitem")
                    msgrror.Show()
                Else
                    FillGV_AllMasterInvoiceWS()
                End If


            End If
            ' The code box is cleared and refocused after every Enter, whether or not a product
            ' matched, so the next code can be typed straight away.
            txtItemCodeWS.Clear()
            txtItemCodeWS.Focus()
        End If


    End Sub

End Class
