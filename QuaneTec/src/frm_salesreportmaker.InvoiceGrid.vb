' Fills the sales report's invoice grid, detail grid and summary labels from the form's filter
' controls. It reads the dates, the optional times, cashier, customer, payment type and other
' selections. With these it queries SalesReportMaker, SalesReportUI and PrintCrystalReport for
' invoices, cost and price totals, returns, visitors, multi-payment sums, transferred cost,
' delivery and mixed payments. It depends on form state set outside the method, such as
' FormatDecimals, InvBatchNo, dtreturn1 (its first row is read unconditionally) and label values
' like lblExpenses and lblBeginValue. Order matters: payment, profit and total cost are written to
' labels first, then parsed back and adjusted by multi-payment and mixed-payment sums before the
' cash total is built.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DGVPrinterHelper
Imports System.Drawing.Printing
Imports Newtonsoft.Json
Imports System.Web
Imports System.Net.Http
Imports POSBuissnes

Partial Public Class frm_salesreportmaker
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds every figure on the report in one pass, so any filter change is applied by calling
    ''' this again rather than by patching individual labels.
    ''' </summary>
    Public Sub FillGV_AllMasterInvoice()
        ' CashInvoice is later read through Val and increased by the paid value of each invoice
        ' whose payment type is not excluded from cash.
        CashInvoice = FormatDecimals
        Dim dblProfit, dblPayment, dblTotalCost As Double

        ' ":" is what an empty time mask reads as; the typed time is used only when the mask holds
        ' more than that and ErrorProviderTime shows no error for it, otherwise ":" itself is
        ' passed on to the queries.
        Dim _TimeStart As String = ":"

        If Not mtbStartTime.Text.Trim = ":" Then
            If ErrorProviderTime.GetError(mtbStartTime).Trim = "" Then
                _TimeStart = mtbStartTime.Text
            End If
        End If
        Dim _TimeEnd As String = ":"

        If Not mtbEndTime.Text.Trim = ":" Then
            If ErrorProviderTime.GetError(mtbEndTime).Trim = "" Then
                _TimeEnd = mtbEndTime.Text
            End If
        End If

        dtAllMasterInvoice = New DataTable
        ' Discount bounds are entered as percentages and passed as fractions, so typing 15 sends
        ' 0.15.
        dtAllMasterInvoice = SalesReportMaker.dtAllMasterInvoices(RB_FullSearch.Checked, dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, _TimeStart, _TimeEnd, cmdCashier.SelectedValue,
                                                                  CombEmply.SelectedValue, cmdCustomers.SelectedValue, cmdPaymentType.SelectedValue, cmdProduct.SelectedValue, cmbGroupItem.SelectedValue, cmdTax.SelectedValue, Val(mtbStartDiscount.Text) / 100, Val(mtbEndDiscount.Text) / 100, cmdPoints.SelectedValue, CB_Bypass.Checked, cmdOrderType.SelectedValue, "Invoice_No", "", CB_Driver1.CheckState,
                                                                  comboEmp.SelectedValue, cmbSuppliers.SelectedValue,
                                                                 cmbCustomerGroups.SelectedValue, -1, -1, InvBatchNo)
        Dim dt As New DataTable
        Dim dtPerson As New DataTable
        dt = SalesReportUI.dtAllCostAndTotalPayment(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, _TimeStart, _TimeEnd, cmdCashier.SelectedValue,
                                                    CombEmply.SelectedValue, cmdCustomers.SelectedValue, cmdPaymentType.SelectedValue, cmdProduct.SelectedValue, cmbGroupItem.SelectedValue, cmdTax.SelectedValue, Val(mtbStartDiscount.Text) / 100, Val(mtbEndDiscount.Text) / 100, cmdPoints.SelectedValue, CompanyIncludeTax, SalePriceType, -1, CB_Bypass.Checked, cmdOrderType.SelectedValue, "Invoice_No", InvBatchNo)
        '''********************get total retuens profit,valu and value wiht tax********************

        SalesReportMaker.dtAllCostAndTotalValueOfReturnProduct(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, _TimeStart, _TimeEnd,
                                                                    TotalRetuensProfit, TotalReturnsValue, TotalReturnsValueWithTax, TotalReturnCost, cmdCashier.SelectedValue, CompanyIncludeTax, SalePriceType, -1, -1, cmdCustomers.SelectedValue, cmdPoints.SelectedValue, cmbGroupItem.SelectedValue, cmdProduct.SelectedValue, cmdPaymentType.SelectedValue, InvBatchNo)

        '''********************End get total retuens profit,valu and value wiht tax********************

        If dt.Rows.Count > 0 Then

            ' If either total is null, all six summary labels are set to zero, including visitors
            ' and average per person.
            If IsDBNull(dt.Rows(0)("TotalCost")) Or IsDBNull(dt.Rows(0)("TotalPrice")) Then

                lblTotalCostValue.Text = 0
                lblPaymentValue.Text = 0
                lblTotalProfitValue.Text = 0
                lblTotalReturnValue.Text = 0
                lblAvgConPerson.Text = 0
                lblVisitorsNo.Text = 0
            Else
                ' Cost is shown net of returned cost: TotalCost 500 and TotalReturnCost 40 give
                ' "460.00".
                lblTotalCostValue.Text = Val(dt.Rows(0)("TotalCost") - TotalReturnCost).ToString("N2")

                lblPaymentValue.Text = Val(dt.Rows(0)("TotalPrice")).ToString(FormatDecimals)

                ' Profit subtracts the gross TotalCost, the returns profit and the expenses label
                ' from TotalPrice: 1000 - 600 - 30 - 50 gives "320.00".
                lblTotalProfitValue.Text = (Val((Val(dt.Rows(0)("TotalPrice")) - Val(dt.Rows(0)("TotalCost")) - TotalRetuensProfit - Val(lblExpenses.Text)))).ToString("N2")

                lblTotalReturnValue.Text = TotalReturnsValue.ToString(FormatDecimals)
                ' Subtracts the point value of returns, relying on VB converting both strings to
                ' numbers.
                lblTotalReturnValue.Text = lblTotalReturnValue.Text - Val(dtreturn1.Rows(0)("ReturnPointValue").ToString).ToString(FormatDecimals)

                dtPerson = SalesReportUI.GetAllVisitors(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, _TimeStart, _TimeEnd, cmdCashier.SelectedValue, cmdCustomers.SelectedValue, cmdPaymentType.SelectedValue, cmdProduct.SelectedValue, cmbGroupItem.SelectedValue, cmdTax.SelectedValue, Val(mtbStartDiscount.Text) / 100, Val(mtbEndDiscount.Text) / 100, cmdPoints.SelectedValue, cmdOrderType.SelectedValue, InvBatchNo)
                ' TotalVisitors keeps the count for use outside this method.
                lblVisitorsNo.Text = dtPerson.Rows(0)("Vositors")
                TotalVisitors = lblVisitorsNo.Text

                ' Average spend per visitor, for example 1200 over 40 visitors gives 30.
                Dim dsa As Double = dt.Rows(0)("TotalPrice") / dtPerson.Rows(0)("Vositors")


                lblAvgConPerson.Text = (dsa).ToString(FormatDecimals)
                AvgConPerson = lblAvgConPerson.Text
            End If

        Else
            lblTotalCostValue.Text = 0
            lblPaymentValue.Text = 0
            lblTotalProfitValue.Text = 0
            lblTotalReturnValue.Text = 0
            lblAvgConPerson.Text = 0
            lblVisitorsNo.Text = 0

        End If
        ' Recomputed whether or not totals were found: a TotalReturnsValue of 150 and a
        ' ReturnPointValue of 20 give 130, then formatted with FormatDecimals.
        lblTotalReturnValue.Text = TotalReturnsValue
        lblTotalReturnValue.Text = lblTotalReturnValue.Text - Val(dtreturn1.Rows(0)("ReturnPointValue").ToString).ToString(FormatDecimals)
        lblTotalReturnValue.Text = Val(lblTotalReturnValue.Text).ToString(FormatDecimals)

        ' The QR column's nulls are handled before binding, and the grid rows are then coloured by
        ' the Col_QR column.
        ProcessingQRColumnWithNullValueInDataTable(dtAllMasterInvoice)
        gvAllMasterInvoice.DataSource = dtAllMasterInvoice
        SetBackgroundRowContaineDataInvoiceTransferedToTax(gvAllMasterInvoice, "Col_QR")
        lblTotalNumberOfInvoice.Text = dtAllMasterInvoice.Rows.Count
        txtTotalCost.Text = FormatDecimals
        If dtAllMasterInvoice.Rows.Count > 0 Then
            dtSlaveInv = New DataTable
            ' Only the first invoice's lines are loaded, using its Invoice_No and point_No, so the
            ' detail grid starts on that invoice.
            dtSlaveInv = SalesReportUI.dtGetSlaveInvInformation(dtAllMasterInvoice.Rows(0)("Invoice_No"), cmdTax.SelectedValue, cmdProduct.SelectedValue, CB_AllInvoice.Checked, CompanyIncludeTax, SalePriceType, dtAllMasterInvoice.Rows(0)("point_No"), cmbGroupItem.SelectedValue)

            Dim _TotalPrice = 0.0
            Dim _TotalProfit = 0.0
            ' Line totals are summed; a line with a null TotalPrice shows a warning dialog for
            ' each such line and its profit is skipped too.
            For I = 0 To dtSlaveInv.Rows.Count - 1
                If Not dtSlaveInv.Rows(I)("TotalPrice").Equals(System.DBNull.Value) Then
                    _TotalPrice += dtSlaveInv.Rows(I)("TotalPrice")
                    _TotalProfit += dtSlaveInv.Rows(I)("Profit")
                Else
                    Dim msg As New frm_Msg(ChangeMessages("WarningFoundInvoicewithoutPricesforsomeitems"), False, enuMSG.MSGSTOCK)
                    msg.ShowDialog()
                End If
            Next
            lblTotalReturnValue.Text = TotalReturnsValue
            lblTotalReturnValue.Text = lblTotalReturnValue.Text - Val(dtreturn1.Rows(0)("ReturnPointValue").ToString).ToString(FormatDecimals)
            lblTotalReturnValue.Text = Val(lblTotalReturnValue.Text).ToString(FormatDecimals)
            lblTotalNumberOfInvoice.Text = dtAllMasterInvoice.Rows.Count
            LbNumOfAllItem.Text = 0
            SelectedItemIndexInGVSlave = 0
            txtTotalPriceForSelectedInoice.Text = _TotalPrice.ToString("N4")
            txtTotalProfitSelectedInvoice.Text = _TotalProfit.ToString("N4")
            ' Drops the last character of the N4 text, so "1,234.5600" is shown as "1,234.560".
            txtTotalPriceForSelectedInoice.Text = txtTotalPriceForSelectedInoice.Text.Substring(0, txtTotalPriceForSelectedInoice.Text.Length - 1)
            lblTotalNumberOfItemOfInvoice.Text = dtSlaveInv.Rows.Count
            gvSlaveInvoice.DataSource = dtSlaveInv
            Dim InvoicePartialTotal As Double = 0
            For i = 0 To dtAllMasterInvoice.Rows.Count - 1
                ' Payment types 3, 4, 7, 8, 10 and 11 are left out of the cash figure, while every
                ' invoice's Paid_Value goes into InvoicePartialTotal.
                If Not dtAllMasterInvoice.Rows(i)("payment_type_No").ToString = 3 And Not dtAllMasterInvoice.Rows(i)("payment_type_No").ToString = 4 And Not dtAllMasterInvoice.Rows(i)("payment_type_No").ToString = 7 And Not dtAllMasterInvoice.Rows(i)("payment_type_No").ToString = 8 And Not dtAllMasterInvoice.Rows(i)("payment_type_No").ToString = 10 And Not dtAllMasterInvoice.Rows(i)("payment_type_No").ToString = 11 Then
                    CashInvoice = Val(CashInvoice) + Val(dtAllMasterInvoice.Rows(i)("Paid_Value").ToString)
                End If
                InvoicePartialTotal = InvoicePartialTotal + Val(dtAllMasterInvoice.Rows(i)("Paid_Value").ToString)
            Next
            txtTotalCost.Text = InvoicePartialTotal.ToString(FormatDecimals)
            ' Selects the first row to match the detail grid loaded above, and ShowSign gets that
            ' invoice's number and payment type.
            gvAllMasterInvoice.Rows(0).Selected = True
            ShowSign(dtAllMasterInvoice.Rows(0)("Invoice_No"), dtAllMasterInvoice.Rows(0)("payment_type_No"))
            ' These parsed values are the base that the multi-payment sums below are added to.
            Double.TryParse(lblTotalProfitValue.Text, dblProfit)
            Double.TryParse(lblPaymentValue.Text, dblPayment)
            Double.TryParse(txtTotalCost.Text, dblTotalCost)
            '*********************CashMulti Total**********************************

            Dim dtCashMulti As New DataTable
            ' Uses the checked _TimeStart/_TimeEnd, like the main queries.
            dtCashMulti = SalesReportMaker.Get_CashMulti(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, cmdCashier.SelectedValue, cmdPoints.SelectedValue, _TimeStart, _TimeEnd, -1, cmdCustomers.SelectedValue, cmdTax.SelectedValue, cmdPaymentType.SelectedValue, InvBatchNo)
            ' Any nonzero row count is treated as True.
            If dtCashMulti.Rows.Count Then
                ' Types 1 and 2 add SumCashMulti, 3 adds SumVisaMulti, 11 adds SumFoodStampMulti,
                ' and -1 adds all three; the same amount is added to payment, total cost and
                ' profit, so 1000 paid plus 200 gives 1200.
                If cmdPaymentType.SelectedValue = 1 Or cmdPaymentType.SelectedValue = 2 Then
                    Dim CashMulti As Double = dtCashMulti.Rows(0)("SumCashMulti")
                    lblPaymentValue.Text = (dblPayment + CashMulti).ToString(FormatDecimals)
                    txtTotalCost.Text = (dblTotalCost + CashMulti).ToString(FormatDecimals)
                    lblTotalProfitValue.Text = (dblProfit + CashMulti).ToString(FormatDecimals)
                ElseIf cmdPaymentType.SelectedValue = 3 Then

                    Dim VisaMulti As Double = dtCashMulti.Rows(0)("SumVisaMulti")
                    lblPaymentValue.Text = (dblPayment + VisaMulti).ToString(FormatDecimals)
                    txtTotalCost.Text = (dblTotalCost + VisaMulti).ToString(FormatDecimals)
                    lblTotalProfitValue.Text = (dblProfit + VisaMulti).ToString(FormatDecimals)
                ElseIf cmdPaymentType.SelectedValue = 11 Then
                    Dim FoodStampMulti As Double = dtCashMulti.Rows(0)("SumFoodStampMulti")
                    lblPaymentValue.Text = (dblPayment + FoodStampMulti).ToString(FormatDecimals)
                    txtTotalCost.Text = (dblTotalCost + FoodStampMulti).ToString(FormatDecimals)
                    lblTotalProfitValue.Text = (dblProfit + FoodStampMulti).ToString(FormatDecimals)

                ElseIf cmdPaymentType.SelectedValue = -1 Then
                    Dim CashVisaMulti As Double = dtCashMulti.Rows(0)("SumCashMulti") + dtCashMulti.Rows(0)("SumVisaMulti") + dtCashMulti.Rows(0)("SumFoodStampMulti")
                    lblPaymentValue.Text = (dblPayment + CashVisaMulti).ToString(FormatDecimals)
                    txtTotalCost.Text = (dblTotalCost + CashVisaMulti).ToString(FormatDecimals)
                    lblTotalProfitValue.Text = (dblProfit + CashVisaMulti).ToString(FormatDecimals)

                End If
            End If


            '*********************End CashMulti Total**********************************
            SlaveInv_No = dtAllMasterInvoice.Rows(0)("Invoice_No")
            ' Sell date and time are joined with a single space into one text value.
            SlaveInv_DateTimeOfSell = dtAllMasterInvoice.Rows(0)("Sell_Date") & " " & dtAllMasterInvoice.Rows(0)("Sell_Time")
            '1******************** get transfered cost

            Dim dtTransfered As DataTable
            ' If this call throws, the error is shown and no difference rows are summed, so
            ' delivery, mixed payment, cash total and card returns are still updated.
            Try
                dtTransfered = SalesReportMaker.dtGetDifferPrice()
            Catch ex As Exception
                ShowMessageFunction(ex.Message)
                dtTransfered = New DataTable
            End Try
            Dim SumTransferedCost As Double = 0

            If dtTransfered.Rows.Count > 0 Then
                For I = 0 To dtTransfered.Rows.Count - 1
                    For y = 0 To dtTransfered.Columns.Count - 1
                        ' Every cell is decrypted in place, so the date and number columns can
                        ' only be read after this inner loop.
                        dtTransfered.Rows(I)(y) = Decrypt(dtTransfered.Rows(I)(y))
                    Next
                    ' Only rows whose date falls within the picked dates, both ends included,
                    ' count; the time of day is ignored here.
                    If CDate(dtTransfered.Rows(I)("ThisDate")).Date >= dtpStartDate.Value.Date And CDate(dtTransfered.Rows(I)("ThisDate")).Date <= dtpEndDate.Value.Date Then
                        ' Each row adds ThisNumber times ThisNumber2, for example 3 × 12.5 adds
                        ' 37.5.
                        SumTransferedCost = SumTransferedCost + (Val((dtTransfered.Rows(I)("ThisNumber"))) * Val((dtTransfered.Rows(I)("ThisNumber2"))))
                    End If
                Next
            End If
            ' Runs only when invoices were found. Otherwise lblValueDiff is set to zero below.
            lblValueDiff.Text = SumTransferedCost.ToString(FormatDecimals)

            '1******************** End transfered cost
        Else
            txtTotalCost.Text = FormatDecimals
            ' With no invoices found, the detail grid is emptied, which needs dtSlaveInv to exist
            ' already from an earlier fill.
            dtSlaveInv.Rows.Clear()
            gvSlaveInvoice.DataSource = dtSlaveInv
            LbNumOfAllItem.Text = 0
            lblValueDiff.Text = CDbl(0).ToString(FormatDecimals)


        End If


        '********************Daily burned Values
        Dim SumDailyBurned As Double = 0.0
        ' Returns with tax are carried into the cash total as an amount to subtract.
        SumDailyBurned = TotalReturnsValueWithTax
        ' The delivery query gets the current return value, delivery value, expenses text and the
        ' two delivery flags of the form.
        Dim dtInvoicesHaveDelivary As DataTable = POSBuissnes.PrintCrystalReport.GetInvoicesHaveDelivary(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, cmdCashier.SelectedValue, cmdPoints.SelectedValue, _TimeStart, _TimeEnd, TotalReturnsValue, DeliveryValue, lblExpenses.Text, CalDelValWithSalesReport, CalDelCostWithSalesReport, cmdCashier.Text, InvBatchNo)
        Dim SumValueDel As Double = 0
        Dim SumCostDel As Double = 0
        For i = 0 To dtInvoicesHaveDelivary.Rows.Count - 1


            ' The flag columns are converted to numbers, and any nonzero value lets that row's
            ' delivery value or cost be summed.
            If Convert.ToDouble(dtInvoicesHaveDelivary.Rows(i)("CalcDeliveryValue")) Then
                SumValueDel = SumValueDel + Convert.ToDouble(dtInvoicesHaveDelivary.Rows(i)("DeliveryValue"))
            End If
            If Convert.ToDouble(dtInvoicesHaveDelivary.Rows(i)("CalcDeliveryCost")) Then
                SumCostDel = SumCostDel + Convert.ToDouble(dtInvoicesHaveDelivary.Rows(i)("DeliveryCost"))
            End If

        Next
        ' Delivery totals are kept in form fields as well as being used in the cash total below.
        DeliveryValue = SumValueDel
        DeliveryCost = SumCostDel
        '********************end Daily burned Values

        '********************start get mixed payment********************

        Dim SumCash As Double = 0.0
        Dim SumNonCash As Double = 0.0

        ' Labels are parsed again because the multi-payment step may have changed them since the
        ' first parse.
        dblProfit = 0.0
        dblPayment = 0.0
        dblTotalCost = 0.0

        Double.TryParse(lblTotalProfitValue.Text, dblProfit)
        Double.TryParse(lblPaymentValue.Text, dblPayment)
        Double.TryParse(txtTotalCost.Text, dblTotalCost)

        ' Cash from mixed payments is fetched only for payment types -1, 1, 2 and 8.
        If cmdPaymentType.SelectedValue = -1 Or cmdPaymentType.SelectedValue = 1 Or cmdPaymentType.SelectedValue = 2 Or cmdPaymentType.SelectedValue = 8 Then
            SumCash = SalesReportMaker.Get_SumCashMixPayment(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, cmdCashier.SelectedValue, cmdPoints.SelectedValue, _TimeStart, _TimeEnd, -1, cmdCustomers.SelectedValue, cmdTax.SelectedValue, cmdPaymentType.SelectedValue, InvBatchNo)
        End If
        ' Non-cash mixed payments are fetched for any specific type; for -1 the sum stays zero, so
        ' the payment label is unchanged.
        If cmdPaymentType.SelectedValue <> -1 Then
            SumNonCash = SalesReportMaker.Get_MixPayment(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, cmdCashier.SelectedValue, cmdPoints.SelectedValue, _TimeStart, _TimeEnd, -1, cmdCustomers.SelectedValue, cmdTax.SelectedValue, cmdPaymentType.SelectedValue, InvBatchNo)
        End If

        lblPaymentValue.Text = (dblPayment + SumNonCash).ToString(FormatDecimals)
        '********************end get mixed payment********************


        If cmbGroupItem.SelectedValue <> -1 Then
            Try
                ' The inner part is formatted and then converted back to a number before the gift
                ' card, gift total and return points are added.
                lblCashTotal.Text = CDbl((CDbl(lblPaymentValue.Text) - CDbl(lblExpenses.Text) - SumDailyBurned + SumValueDel - SumCostDel + CDbl(lblBeginValue.Text) + CDbl(lblReceipts.Text)).ToString(FormatDecimals)) + CDbl(lblGiftCard.Text) - CDbl(lblGiftTotalValue.Text) + CDbl(Val(CDbl(dtreturn1.Rows(0)("ReturnPointValue").ToString) + Math.Round(SumCash, 2)).ToString(FormatDecimals))
            Catch ex As Exception

            End Try
        Else
            Try
                ' Example: CashInvoice 800 - expenses 50 - returns 30 + delivery value 20 -
                ' delivery cost 10 + begin 100 + return points 5 + SumCash 12.345 rounded to 12.35
                ' gives 847.35, with receipts and gift amounts at zero.
                lblCashTotal.Text = (CDbl(CashInvoice) - CDbl(lblExpenses.Text) - SumDailyBurned + SumValueDel - SumCostDel + CDbl(lblBeginValue.Text) + CDbl(lblReceipts.Text) + CDbl(lblGiftCard.Text) - CDbl(lblGiftTotalValue.Text) + Val(dtreturn1.Rows(0)("ReturnPointValue")) + Math.Round(SumCash, 2)).ToString(FormatDecimals)
            Catch ex As Exception
            End Try
        End If

        ' SumCashMulti is a form field, not the local CashMulti above, and is added only when
        ' positive.
        If SumCashMulti > 0 Then
            lblCashTotal.Text = (Val(lblCashTotal.Text) + SumCashMulti).ToString(FormatDecimals)
        End If
        ' The card return calls get the date, time and cashier window but not the customer, point,
        ' product or batch filters of the main queries.
        SalesReportMaker.dtAllCostAndTotalVisaValueOfReturnProduct(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, _TimeStart, _TimeEnd, TotalReturnsVisaValue, TotalReturnsVisaValueWithTax, cmdCashier.SelectedValue, CompanyIncludeTax, SalePriceType, -1)


        SalesReportMaker.dtAllCostAndTotalMasterValueOfReturnProduct(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, _TimeStart, _TimeEnd, TotalReturnsMasterValue, TotalReturnsMasterValueWithTax, cmdCashier.SelectedValue, CompanyIncludeTax, SalePriceType, -1)

        SalesReportMaker.dtAllCostAndTotalValueOfReturnEmericanExpress(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, _TimeStart, _TimeEnd, TotalReturnsAmericanValue, TotalReturnsAmericanValueWithTax, cmdCashier.SelectedValue, CompanyIncludeTax, SalePriceType, -1)
        ' The invoice ID search box is cleared after each refresh.
        tbInvoiceID.Clear()


    End Sub

End Class
