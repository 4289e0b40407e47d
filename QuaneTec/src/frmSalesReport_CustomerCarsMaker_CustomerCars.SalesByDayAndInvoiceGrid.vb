' Handlers for a sales report form: printing or previewing a sales-by-day Crystal report,
' exporting sales by date to an Excel workbook, and browsing invoices in a master grid with their
' items in a detail grid. FillGV_AllMasterInvoice does the main refresh. It reads the date, time
' and filter controls, loads the invoice list and payment totals, shows the first invoice's items,
' and computes the cost, profit, return, price-difference and cash labels. The key handler reloads
' the detail grid for the current invoice and formats the per-invoice total the same way. The
' invoice number and sale date and time of the invoice shown in the detail grid are kept in the
' shared fields SlaveInv_No and SlaveInv_DateTimeOfSell.
Imports System.IO
Imports Microsoft.Office.Interop
Imports POSBuissnes

Partial Public Class frmSalesReport_CustomerCarsMaker_CustomerCars
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The printer-settings dialog's result chooses the path: Yes prints straight away, No
    ''' previews, and any other result does nothing. Any exception inside is caught and dropped, so
    ''' a failed report leaves the form as it was.
    ''' </summary>
    Private Sub btnSalesByDay_Click(sender As Object, e As EventArgs) Handles btnSalesByDay.Click
        Try
            Dim frmPrinterSett As New frm_PrinterSettings
            Dim dlgRes As DialogResult = frmPrinterSett.ShowDialog()

            Select Case dlgRes
                Case DialogResult.Yes
                    Dim RVF As New frmCrystal_ReportsViewer
                    Dim dt As New DataTable
                    dt = SalesReport_CustomerCarsMaker.SalesReport(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, mtbStartTime.Text.Trim, mtbEndTime.Text.Trim)
                    ' The Arabic report layout is chosen when the interface is in Arabic; the data
                    ' table is the same for both layouts.
                    If InterfaceLanguage = InterfaceArabic Then
                        RVF.DirectPrint("TotalSalesByDayArabic", "Mass") = dt
                    Else
                        RVF.DirectPrint("TotalSalesByDay", "Mass") = dt
                    End If
                Case DialogResult.No
                    Dim RVF As New frmCrystal_ReportsViewer
                    Dim dt As New DataTable
                    dt = SalesReport_CustomerCarsMaker.SalesReport(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, mtbStartTime.Text.Trim, mtbEndTime.Text.Trim)
                    If InterfaceLanguage = InterfaceArabic Then
                        RVF.ShowWithParameter("TotalSalesByDayArabic", , , , , dt)
                    Else
                        RVF.ShowWithParameter("TotalSalesByDay", , , , , dt)
                    End If

                    ' After the first preview, a second viewer is filled from
                    ' PrintCrystalReport.printSalesByDay with the same dates and times and shown
                    ' modally. It is disposed once closed, and AllowToClick is flipped each time
                    ' this path runs.
                    Dim frmCrystalReportsViewer As New frmCrystal_ReportsViewer
                    frmCrystalReportsViewer.r = PrintCrystalReport.printSalesByDay(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, mtbStartTime.Text.Trim, mtbEndTime.Text.Trim)
                    frmCrystalReportsViewer.ShowDialog()
                    frmCrystalReportsViewer.Dispose()
                    AllowToClick = Not AllowToClick
            End Select
        Catch ex As Exception
        End Try
    End Sub
    Private Sub btnSalesByDate_Click(sender As Object, e As EventArgs) Handles btnSalesByDate.Click
        ' The Excel application, workbook and sheet are created before the Try so the Finally
        ' block can reach all three and quit and release them whether the export is saved,
        ' cancelled or fails.
        Dim app As Microsoft.Office.Interop.Excel.Application = New Microsoft.Office.Interop.Excel.Application()
        Dim Sbook As Microsoft.Office.Interop.Excel.Workbook = app.Workbooks.Add()
        Dim Sheet As Microsoft.Office.Interop.Excel.Worksheet = Sbook.ActiveSheet
        Try
        Sheet.DisplayRightToLeft = True
        Dim dtTotalSales As DataTable = SalesReportUI.GetSalesByDate(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString())

        Dim col As DataColumn
        Dim row As DataRow
        Dim colItem As Integer = 0
        Dim rowItem As Integer = 0
        ' Row 1 holds the column names; Excel cells are 1-based, so the first data column is
        ' column 1.
        For Each col In dtTotalSales.Columns
            colItem += 1
            app.Cells(1, colItem) = col.ColumnName
        Next

        app.Columns(1).NumberFormat = "dd/MM/yyyy"
        ' Each table row goes one row below its count, so the first table row lands in sheet row 2
        ' under the header.
        For Each row In dtTotalSales.Rows
            rowItem += 1
            colItem = 0
            For Each col In dtTotalSales.Columns
                colItem += 1
                app.Cells(rowItem + 1, colItem) = row(col.ColumnName)
            Next
        Next
        Sheet.Columns.AutoFit()
        Dim filePath As String

        ' The dialog opens with "Mass" as the suggested name. On cancel filePath stays Nothing,
        ' and Visual Basic compares a Nothing string as equal to an empty string, so the check
        ' below skips saving.
        SaveFileDialog.FileName = "Mass"
        Dim result As DialogResult = SaveFileDialog.ShowDialog()

        If result = DialogResult.OK Then
            filePath = SaveFileDialog.FileName
        End If
        If filePath <> "" Then
            ' Any existing file at the chosen path is deleted first, so SaveAs writes a new file
            ' rather than meeting one of the same name.
            If File.Exists(filePath) Then
                File.Delete(filePath)
            End If
            Sbook.SaveAs(filePath)
            Sbook.Close()
        End If

        Finally
        ' Alerts are turned off before Quit so Excel does not ask about a workbook left unsaved
        ' after a cancel. The sheet, workbook and application are then released, innermost first.
        app.DisplayAlerts = False
        app.Quit()
        releaseObject(Sheet)
        releaseObject(Sbook)
        releaseObject(app)
        End Try

    End Sub
    ''' <summary>
    ''' ReleaseComObject throws for an object that is not a COM object; that error is ignored.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Arrow, Enter, Page Up and Page Down keys move SelectedRowIndex and reload the detail grid;
    ''' other keys are ignored, and nothing happens when the grid has one row or fewer.
    ''' </summary>
    Private Sub gvAllMasterInvoice_KeyUp(sender As Object, e As KeyEventArgs) Handles gvAllMasterInvoice.KeyUp
        If gvAllMasterInvoice.Rows.Count > 1 Then
            ' Keys.Next has the same value as Keys.PageDown, so this filter lets Page Down through
            ' to its check further down.
            If e.KeyCode <> Keys.Down AndAlso e.KeyCode <> Keys.Up AndAlso e.KeyCode <> Keys.Enter AndAlso e.KeyCode <> Keys.Next AndAlso e.KeyCode <> Keys.PageUp Then
                Exit Sub
            End If
            If e.KeyCode = Keys.Down OrElse e.KeyCode = Keys.Enter Then
                ' Down and Enter stop at the last row and Up stops at 0: with 5 rows and the index
                ' at 4, Down leaves it at 4.
                If SelectedRowIndex < gvAllMasterInvoice.Rows.Count - 1 Then
                    SelectedRowIndex += 1
                End If
            End If
            If e.KeyCode = Keys.Up Then
                If Not SelectedRowIndex = 0 Then
                    SelectedRowIndex -= 1
                End If
            End If
            If e.KeyCode = Keys.PageUp Then
                SelectedRowIndex = 0
            End If
            If e.KeyCode = Keys.PageDown Then
                SelectedRowIndex = gvAllMasterInvoice.Rows.Count - 1
            End If
            If SelectedRowIndex > -1 AndAlso SelectedRowIndex < gvAllMasterInvoice.Rows.Count Then
                ' The invoice is read from the grid's current row, mapped to its own table row
                ' whatever order the grid shows. SelectedRowIndex only decides whether this reload
                ' runs.
                Dim currentInv As DataRow = CType(gvAllMasterInvoice.CurrentRow.DataBoundItem, DataRowView).Row
                dtSlaveInv = SalesReport_CustomerCarsMaker.dtGetSlaveInvInformationRpt(currentInv.Item("Invoice_No"), CompanyIncludeTax, SalePriceType, currentInv.Item("point_No").ToString(), cmdTax.SelectedValue, cmdProduct.SelectedValue, cbxAllInvoice.Checked, cmbGroupItem.SelectedValue)
                gvSlaveInvoice.DataSource = dtSlaveInv

                ' Items with a null TotalPrice are left out of the sum, and each one raises its
                ' own message, so an invoice with two such items shows two messages.
                Dim TotalNumberPayment As Double = 0
                For g As Integer = 0 To dtSlaveInv.Rows.Count - 1
                    If Not dtSlaveInv.Rows(g).Item("TotalPrice").Equals(DBNull.Value) Then
                        TotalNumberPayment += dtSlaveInv.Rows(g).Item("TotalPrice")
                    Else
                        If InterfaceLanguage = InterfaceArabic Then
                            ShowMessageFunction(" بيانات غير صحيحة في الفاتورة رقم" & Environment.NewLine & " " & currentInv.Item("Invoice_No"))
                        Else
                            ShowMessageFunction(" Incorrect Information In Invoice Number" & Environment.NewLine & " " & currentInv.Item("Invoice_No"))
                        End If
                    End If
                Next
                ' Formatting with N4 and dropping the final character leaves three decimals cut
                ' from the four-decimal rounding: 12.34567 becomes "12.3457" and then "12.345". N4
                ' follows the current culture, so thousands separators may appear.
                txtTotalPriceForSelectedInoice.Text = TotalNumberPayment.ToString("N4")
                txtTotalPriceForSelectedInoice.Text = txtTotalPriceForSelectedInoice.Text.Substring(0, txtTotalPriceForSelectedInoice.Text.Length - 1)
                SelectedItemIndexInGVSlave = 0
                lblTotalNumberOfItemOfInvoice.Text = dtSlaveInv.Rows.Count
                SlaveInv_No = currentInv.Item("Invoice_No")
                ' Date and time are joined with a space into the shared field for the invoice
                ' shown in the detail grid.
                SlaveInv_DateTimeOfSell = currentInv.Item("Sell_Date") & " " &
                                          currentInv.Item("Sell_Time")
            End If
        End If
    End Sub
    ''' <summary>
    ''' When the text is not numeric, the last character is removed. Setting Text raises TextChanged
    ''' again, so pasted "ab" gives a message, becomes "a", gives a second message and ends empty,
    ''' while "12x" becomes "12".
    ''' </summary>
    Private Sub tbInvoiceID_TextChanged(sender As Object, e As EventArgs) Handles tbInvoiceID.TextChanged
        If tbInvoiceID.Text.Length > 0 Then
            If Not IsNumeric(tbInvoiceID.Text) Then
                If InterfaceLanguage = InterfaceArabic Then
                    ShowMessageFunction(" أدخل رقم صحيح")
                Else
                    ShowMessageFunction("Enter Real Number")
                End If
                tbInvoiceID.Text = tbInvoiceID.Text.Substring(0, tbInvoiceID.Text.Length - 1)
                tbInvoiceID.SelectAll()
            End If
        End If
    End Sub
    ''' <summary>
    ''' The labels reset to "0.000" here are read later by FillGV_AllMasterInvoice. FillExpenses
    ''' runs first because the refresh reads lblExpenses into the profit and cash totals.
    ''' </summary>
    Private Sub cmdOrderType_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmdOrderType.SelectionChangeCommitted
        txtTotalCost.Text = "0.000"
        lblExpenses.Text = "0.000"
        lblReceipts.Text = "0.000"
        txtTotalPriceForSelectedInoice.Text = "0.000"
        lblBeginValue.Text = "0.000"
        lblPointValue.Text = "0.000"
        FillExpenses()
        FillGV_AllMasterInvoice()
    End Sub
    ''' <summary>
    ''' Unlike the order type handler, this one keeps the current label values and only reloads
    ''' expenses and invoices.
    ''' </summary>
    Private Sub cbxAllInvoice_CheckedChanged(sender As Object, e As EventArgs) Handles cbxAllInvoice.CheckedChanged
        FillExpenses()
        FillGV_AllMasterInvoice()
    End Sub
    Sub FillGV_AllMasterInvoice()
        ' CashInvoice starts from zero on each refresh and is rebuilt by the cash loop below.
        CashInvoice = "0.000"
        Dim StartTime As String = ":"
        ' The typed time is used only when its trimmed text is not ":" and its error provider
        ' shows no error; otherwise ":" itself is passed on.
        If mtbStartTime.Text.Trim <> ":" AndAlso ErrorProviderTime.GetError(mtbStartTime).Trim = "" Then
            StartTime = mtbStartTime.Text
        End If
        Dim EndTime As String = ":"
        If mtbEndTime.Text.Trim <> ":" AndAlso ErrorProviderTime.GetError(mtbEndTime).Trim = "" Then
            EndTime = mtbEndTime.Text
        End If
        dtAllMasterInvoice = New DataTable
        ' Discount boxes hold percentages: Val("15") / 100 gives 0.15, and an empty box gives 0.
        ' Tax passes -1 and customer car passes an empty string when the first entry of its list
        ' is selected.
        dtAllMasterInvoice = SalesReport_CustomerCarsMaker.dtAllMasterInvoices(rbtFullSearch.Checked, dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, StartTime, EndTime, cmdCashier.SelectedValue, cmdCustomers.SelectedValue, cmdPaymentType.SelectedValue, cmdProduct.SelectedValue, cmbGroupItem.SelectedValue, IIf(cmdTax.SelectedIndex = 0, -1, cmdTax.SelectedValue), Val(mtbStartDiscount.Text) / 100, Val(mtbEndDiscount.Text) / 100, cmdPoints.SelectedValue, cmdOrderType.SelectedValue, "Invoice_No", IIf(cmbCustomerCars.SelectedIndex = 0, "", cmbCustomerCars.SelectedValue))
        Dim dt As DataTable = SalesReportUI.dtAllCostAndTotalPayment(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, StartTime, EndTime, cmdCashier.SelectedValue, -1, cmdCustomers.SelectedValue, cmdPaymentType.SelectedValue, cmdProduct.SelectedValue, cmbGroupItem.SelectedValue, cmdTax.SelectedValue, Val(mtbStartDiscount.Text) / 100, Val(mtbEndDiscount.Text) / 100, cmdPoints.SelectedValue, CompanyIncludeTax, SalePriceType, cmdOrderType.SelectedValue, False, -1, "Invoice_No", 0)
        ' The return value is discarded. The code below reads TotalReturnCost, TotalRetuensProfit,
        ' TotalReturnsValue and TotalReturnsValueWithTax, which are passed into this call.
        Call SalesReport_CustomerCarsMaker.dtAllCostAndTotalValueOfReturnProduct(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, StartTime, EndTime, TotalRetuensProfit, TotalReturnsValue, TotalReturnsValueWithTax, TotalReturnCost, cmdCashier.SelectedValue, CompanyIncludeTax, SalePriceType)

        If dt.Rows.Count > 0 Then
            ' A null cost or price in the first row zeroes all four labels. Otherwise profit is
            ' price minus cost minus return profit minus expenses: 1000 - 600 - 50 - 30 gives
            ' 320.00, and the cost label shows the cost minus the return cost.
            If IsDBNull(dt.Rows(0).Item("TotalCost")) Or IsDBNull(dt.Rows(0).Item("TotalPrice")) Then
                lblTotalCostValue.Text = 0
                lblPaymentValue.Text = 0
                lblTotalProfitValue.Text = 0
                lblTotalReturnValue.Text = 0
            Else
                lblTotalCostValue.Text = Val(dt.Rows(0).Item("TotalCost") - TotalReturnCost).ToString("N2")
                lblPaymentValue.Text = Val(dt.Rows(0).Item("TotalPrice")).ToString("N2")
                lblTotalProfitValue.Text = Val(Val(dt.Rows(0).Item("TotalPrice")) - Val(dt.Rows(0).Item("TotalCost")) - TotalRetuensProfit - Val(lblExpenses.Text)).ToString("N2")
                lblTotalReturnValue.Text = TotalReturnsValue.ToString("N2")
            End If
        Else
            lblTotalCostValue.Text = 0
            lblPaymentValue.Text = 0
            lblTotalProfitValue.Text = 0
            lblTotalReturnValue.Text = 0
        End If
        ' The return label is written again here on every path, so the zero set in either fallback
        ' does not remain.
        lblTotalReturnValue.Text = TotalReturnsValue.ToString("N2")
        gvAllMasterInvoice.DataSource = dtAllMasterInvoice
        lblTotalNumberOfInvoice.Text = dtAllMasterInvoice.Rows.Count
        txtTotalCost.Text = "0.000"
        If dtAllMasterInvoice.Rows.Count > 0 Then
            ' The first invoice's items fill the detail grid through SalesReportUI rather than the
            ' function the key handler uses, with the same total and trimming rules.
            dtSlaveInv = New DataTable
            dtSlaveInv = SalesReportUI.dtGetSlaveInvInformation(dtAllMasterInvoice.Rows(0).Item("Invoice_No"), cmdTax.SelectedValue, cmdProduct.SelectedValue, cbxAllInvoice.Checked, CompanyIncludeTax, SalePriceType, dtAllMasterInvoice.Rows(0).Item("point_No"), cmbGroupItem.SelectedValue)

            Dim TotalNumberPayment As Double = 0
            For g As Integer = 0 To dtSlaveInv.Rows.Count - 1
                If Not dtSlaveInv.Rows(g).Item("TotalPrice").Equals(DBNull.Value) Then
                    TotalNumberPayment += dtSlaveInv.Rows(g).Item("TotalPrice")
                Else
                    If InterfaceLanguage = InterfaceArabic Then
                        ShowMessageFunction("ملاحظة هامة تم العثور على فاتورة تحتوي مواد غير مدخل الاسعار بها")
                    Else
                        ShowMessageFunction("Warning : Found Invoice without Prices for some items")
                    End If
                End If
            Next
            lblTotalReturnValue.Text = TotalReturnsValue.ToString("N2")
            lblTotalNumberOfInvoice.Text = dtAllMasterInvoice.Rows.Count
            LbNumOfAllItem.Text = 0

            SelectedItemIndexInGVSlave = 0
            txtTotalPriceForSelectedInoice.Text = TotalNumberPayment.ToString("N4")
            txtTotalPriceForSelectedInoice.Text = txtTotalPriceForSelectedInoice.Text.Substring(0, txtTotalPriceForSelectedInoice.Text.Length - 1)
            lblTotalNumberOfItemOfInvoice.Text = dtSlaveInv.Rows.Count
            gvSlaveInvoice.DataSource = dtSlaveInv
            Dim TotalCost As Double = 0
            ' Every invoice adds its Paid_Value to TotalCost. CashInvoice adds it only for
            ' invoices with an empty CardType and a payment_type_No other than 7. Val turns an
            ' empty or non-numeric value into 0.
            For h As Integer = 0 To dtAllMasterInvoice.Rows.Count - 1
                If dtAllMasterInvoice.Rows(h).Item("CardType").ToString = "" And dtAllMasterInvoice.Rows(h).Item("payment_type_No").ToString <> 7 Then
                    CashInvoice = Val(
                    CashInvoice) + Val(dtAllMasterInvoice.Rows(h).Item("Paid_Value").ToString)
                End If
                TotalCost += Val(dtAllMasterInvoice.Rows(h).Item("Paid_Value").ToString)
            Next
            txtTotalCost.Text = TotalCost.ToString("N3")
            ' Row 0 is selected to match the items shown, and its number and sale date and time go
            ' into the shared fields.
            gvAllMasterInvoice.Rows(0).Selected = True
            SlaveInv_No = dtAllMasterInvoice.Rows(0).Item("Invoice_No")
            SlaveInv_DateTimeOfSell = dtAllMasterInvoice.Rows(0).Item("Sell_Date") & " " &
                                      dtAllMasterInvoice.Rows(0).Item("Sell_Time")

            Dim dtDiffPrice As DataTable
            ' If the lookup throws, a message is shown and no difference is added, so the
            ' remaining totals are still refreshed.
            Try
                dtDiffPrice = SalesReport_CustomerCarsMaker.dtGetDifferPrice()
            Catch ex As Exception
                ShowMessageFunction(ex.Message)
                dtDiffPrice = New DataTable
            End Try
            Dim sumDiffPrice As Double = 0
            If dtDiffPrice.Rows.Count > 0 Then
                For k As Integer = 0 To dtDiffPrice.Rows.Count - 1
                    For l As Integer = 0 To dtDiffPrice.Columns.Count - 1
                        ' Every cell is decrypted in place before use, because the date and the
                        ' two numbers are read from the decrypted values.
                        dtDiffPrice.Rows(k).Item(l) = Decrypt(dtDiffPrice.Rows(k).Item(l))
                    Next
                    ' Only the date parts are compared, so both ends of the picked range are
                    ' included whatever the time of day. A row with ThisNumber 2 and ThisNumber2
                    ' 1.5 adds 3, shown as 3.000.
                    If CDate(dtDiffPrice.Rows(k).Item("ThisDate")).Date >= dtpStartDate.Value.Date And CDate(dtDiffPrice.Rows(k).Item("ThisDate")).Date <= dtpEndDate.Value.Date Then
                        sumDiffPrice += Val(dtDiffPrice.Rows(k).Item("ThisNumber")) * Val(dtDiffPrice.Rows(k).Item("ThisNumber2"))
                    End If
                Next
            End If
            lblValueDiff.Text = sumDiffPrice.ToString("0.000")
        Else
            txtTotalCost.Text = "0.000"
            ' This branch needs dtSlaveInv to already hold a table from an earlier load.
            dtSlaveInv.Rows.Clear()
            gvSlaveInvoice.DataSource = dtSlaveInv
            LbNumOfAllItem.Text = 0
        End If

        Dim TotalInvoicesReturnValue As Double
        TotalInvoicesReturnValue = 0

        TotalInvoicesReturnValue = TotalReturnsValueWithTax
        ' Cash total is cash invoices minus expenses minus returns with tax, plus delivery value
        ' minus delivery cost, plus begin value minus point value plus receipts. That result is
        ' rounded to three decimals, then gift card is added and gift total subtracted. Example:
        ' 500 - 30 - 20 + 10 - 4 + 100 - 5 + 0 = 551, then + 25 - 15 = 561. Every label read must
        ' hold text CDbl can convert, or the exception leaves this method.
        Dim CashTotal As Double = CDbl(CashInvoice) - CDbl(lblExpenses.Text) - TotalInvoicesReturnValue +
                            CDbl(lblDeleveryValue.Text) - CDbl(lblDeleveryCost.Text) + CDbl(lblBeginValue.Text) - CDbl(lblPointValue.Text) + CDbl(lblReceipts.Text)
        lblCashTotal.Text = (CDbl(CashTotal.ToString("0.000")) + CDbl(lblGiftCard.Text)) - CDbl(lblGiftTotalValue.Text)
        ' Clearing the invoice box raises TextChanged with empty text, which its handler ignores.
        tbInvoiceID.Clear()

    End Sub
End Class
