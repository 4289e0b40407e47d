' Handlers for a sales report form that filters invoices by invoice number range, customer and
' customer car, and prints a Z report. Pressing Enter in the second invoice box reloads the master
' invoice grid, then the first invoice's detail lines, then summary labels for cost, payment,
' profit, returns and cash. Much of the state is shared through form-level fields such as
' dtAllMasterInvoice, dtSlaveInv, CashInvoice and the return totals. Label text doubles as stored
' numbers, so later arithmetic reads values written by FillExpenses, FillGV_AllMasterInvoice or
' earlier handlers.
Imports System.Data.SqlClient
Imports POSBuissnes.CSModule
Imports POSBuissnes
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports
Imports System.Web
Partial Public Class frmSalesReport_CustomerCarsMaker_CustomerCars
    Inherits System.Windows.Forms.Form

    Private Sub tbInvoiceID2_KeyDown(sender As Object, e As KeyEventArgs) Handles tbInvoiceID2.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' Runs only when at least one of the two invoice boxes holds non-blank text; either
            ' bound may be empty.
            If Trim(tbInvoiceID.Text).Length > 0 Or Trim(tbInvoiceID2.Text).Length > 0 Then
                CashInvoice = "0.000"
                ' ":" means no time filter; a typed time is used only when the mask is filled and
                ' ErrorProviderTime reports no error for it.
                Dim sStartTime As String = ":"
                If mtbStartTime.Text.Trim <> ":" Then
                    If ErrorProviderTime.GetError(mtbStartTime).Trim = "" Then
                        sStartTime = mtbStartTime.Text
                    End If
                End If
                Dim sEndTime As String = ":"
                If mtbEndTime.Text.Trim <> ":" Then
                    If ErrorProviderTime.GetError(mtbEndTime).Trim = "" Then
                        sEndTime = mtbEndTime.Text
                    End If
                End If
                dtAllMasterInvoice = New DataTable
                dtAllMasterInvoice = SalesReport_CustomerCarsMaker.dtMasterInvoicesInformationByInvoiceNumber(Trim(tbInvoiceID.Text), Trim(tbInvoiceID2.Text))
                Dim dtAllCostAndTotalPayment As New DataTable
                dtAllCostAndTotalPayment = SalesReportUI.dtAllCostAndTotalPayment(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, sStartTime, sEndTime, cmdCashier.SelectedValue, -1, cmdCustomers.SelectedValue, cmdPaymentType.SelectedValue, cmdProduct.SelectedValue, cmbGroupItem.SelectedValue, cmdTax.SelectedValue, Val(mtbStartDiscount.Text) / 100, Val(mtbEndDiscount.Text) / 100, cmdPoints.SelectedValue, CompanyIncludeTax, SalePriceType, cmdOrderType.SelectedValue, False, -1, "Invoice_No", 0)
                ' TotalReturnCost, TotalRetuensProfit, TotalReturnsValue and
                ' TotalReturnsValueWithTax are read after this call, so it must run before the
                ' label arithmetic below.
                SalesReport_CustomerCarsMaker.dtAllCostAndTotalValueOfReturnProduct(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, sStartTime, sEndTime, TotalRetuensProfit, TotalReturnsValue, TotalReturnsValueWithTax, TotalReturnCost, cmdCashier.SelectedValue, CompanyIncludeTax, SalePriceType)
                If dtAllCostAndTotalPayment.Rows.Count > 0 Then
                    ' A DBNull in either total zeroes all four labels rather than showing partial
                    ' figures.
                    If IsDBNull(dtAllCostAndTotalPayment.Rows(0).Item("TotalCost")) Or IsDBNull(dtAllCostAndTotalPayment.Rows(0).Item("TotalPrice")) Then
                        lblTotalCostValue.Text = 0
                        lblPaymentValue.Text = 0
                        lblTotalProfitValue.Text = 0
                        lblTotalReturnValue.Text = 0
                    Else
                        lblTotalCostValue.Text = (Val(dtAllCostAndTotalPayment.Rows(0).Item("TotalCost") - TotalReturnCost)).ToString("N2")
                        lblPaymentValue.Text = (Val(dtAllCostAndTotalPayment.Rows(0).Item("TotalPrice"))).ToString("N2")
                        ' Profit is price minus cost, minus return profit, minus the expenses
                        ' label; e.g. 100 - 60 - 5 - 10 gives "25.00".
                        lblTotalProfitValue.Text = (Val(Val(dtAllCostAndTotalPayment.Rows(0).Item("TotalPrice")) - Val(dtAllCostAndTotalPayment.Rows(0).Item("TotalCost")) - TotalRetuensProfit - Val(lblExpenses.Text))).ToString("N2")
                        lblTotalReturnValue.Text = TotalReturnsValue.ToString("N2")
                    End If
                Else
                    lblTotalCostValue.Text = 0
                    lblPaymentValue.Text = 0
                    lblTotalProfitValue.Text = 0
                    lblTotalReturnValue.Text = 0
                End If
                ' Overwrites whatever the branches above set, so the return label always shows
                ' TotalReturnsValue.
                lblTotalReturnValue.Text = TotalReturnsValue.ToString("N2")

                gvAllMasterInvoice.DataSource = dtAllMasterInvoice
                lblTotalNumberOfInvoice.Text = dtAllMasterInvoice.Rows.Count
                txtTotalCost.Text = "0.000"

                If dtAllMasterInvoice.Rows.Count > 0 Then

                    dtSlaveInv = New DataTable
                    ' Detail lines are loaded only for the first master row, matching the row
                    ' selected and stored in SlaveInv_No further down.
                    dtSlaveInv = SalesReportUI.dtGetSlaveInvInformation(dtAllMasterInvoice.Rows(0).Item("Invoice_No"), cmdTax.SelectedValue, cmdProduct.SelectedValue, cbxAllInvoice.Checked, CompanyIncludeTax, SalePriceType, dtAllMasterInvoice.Rows(0).Item("point_No"), cmbGroupItem.SelectedValue)

                    Dim sum As Double = 0
                    For i = 0 To dtSlaveInv.Rows.Count - 1
                        ' Lines with a null TotalPrice are left out of the sum and raise a
                        ' warning, once per such line.
                        If Not dtSlaveInv.Rows(i).Item("TotalPrice").Equals(System.DBNull.Value) Then
                            sum = sum + dtSlaveInv.Rows(i).Item("TotalPrice")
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
                    SelectedItemIndexInGVSlave = 0
                    txtTotalPriceForSelectedInoice.Text = sum.ToString("N4")
                    ' Formats to four decimals then drops the last character, truncating to three;
                    ' e.g. 12.34567 becomes "12.3457", then "12.345".
                    txtTotalPriceForSelectedInoice.Text = txtTotalPriceForSelectedInoice.Text.Substring(0, txtTotalPriceForSelectedInoice.Text.Length - 1)
                    lblTotalNumberOfItemOfInvoice.Text = dtSlaveInv.Rows.Count
                    gvSlaveInvoice.DataSource = dtSlaveInv
                    Dim TotalPiad_Value As Double = 0.0

                    For i = 0 To dtAllMasterInvoice.Rows.Count - 1
                        ' An invoice counts as cash only when CardType is empty and
                        ' payment_type_No is not 7; every invoice still adds to TotalPiad_Value.
                        If dtAllMasterInvoice.Rows(i).Item("CardType").ToString = "" And dtAllMasterInvoice.Rows(i).Item("payment_type_No").ToString <> 7 Then  'Not Credit Card
                            CashInvoice = Val(CashInvoice) + Val(dtAllMasterInvoice.Rows(i).Item("Paid_Value").ToString)
                        End If

                        TotalPiad_Value = TotalPiad_Value + Val(dtAllMasterInvoice.Rows(i).Item("Paid_Value").ToString)
                    Next
                    txtTotalCost.Text = TotalPiad_Value.ToString("N3")
                    gvAllMasterInvoice.Rows.Item(0).Selected = True
                    SlaveInv_No = dtAllMasterInvoice.Rows(0).Item("Invoice_No")
                    SlaveInv_DateTimeOfSell = dtAllMasterInvoice.Rows(0).Item("Sell_Date") & " " & dtAllMasterInvoice.Rows(0).Item("Sell_Time")
                    Dim dtTableDiff As System.Data.DataTable
                    ' If this throws, the error is shown and no difference rows are summed.
                    Try
                        dtTableDiff = SalesReport_CustomerCarsMaker.dtGetDifferPrice()
                    Catch ex As Exception
                        ShowMessageFunction(ex.Message)
                        dtTableDiff = New System.Data.DataTable
                    End Try
                    Dim SumDiff As Double = 0.0
                    If dtTableDiff.Rows.Count > 0 Then
                        For i = 0 To dtTableDiff.Rows.Count - 1
                            For k = 0 To dtTableDiff.Columns.Count - 1
                                ' Every cell is decrypted in place before ThisDate and the numbers
                                ' can be read.
                                dtTableDiff.Rows(i).Item(k) = Decrypt(dtTableDiff.Rows(i).Item(k))
                            Next

                            ' Only rows whose date falls within the picked start and end dates,
                            ' inclusive and ignoring time, add ThisNumber times ThisNumber2 to
                            ' SumDiff.
                            If CDate(dtTableDiff.Rows(i).Item("ThisDate")).Date >= dtpStartDate.Value.Date And CDate(dtTableDiff.Rows(i).Item("ThisDate")).Date <= dtpEndDate.Value.Date Then
                                SumDiff = SumDiff + Val(dtTableDiff.Rows(i).Item("ThisNumber")) * Val(dtTableDiff.Rows(i).Item("ThisNumber2"))
                            End If

                        Next
                    End If
                    lblValueDiff.Text = SumDiff.ToString("0.000")
                Else
                    txtTotalCost.Text = "0.000"
                    ' With no matching invoices the existing detail table is emptied and rebound
                    ' so the detail grid shows nothing.
                    dtSlaveInv.Rows.Clear()
                    gvSlaveInvoice.DataSource = dtSlaveInv
                End If
                Dim sumVar As New Double
                sumVar = 0.0

                sumVar = TotalReturnsValueWithTax

                ' Label texts are converted to numbers by late binding; e.g. cash 50, expenses 5,
                ' returns 2, delivery value 3, delivery cost 1, begin 10 and the rest 0 give
                ' "55.000".
                lblCashTotal.Text = (CashInvoice - lblExpenses.Text - sumVar + lblDeleveryValue.Text - lblDeleveryCost.Text - lblGiftTotalValue.Text + lblGiftCard.Text + lblBeginValue.Text - lblPointValue.Text + lblReceipts.Text).ToString("0.000")

                ' Clearing the boxes means the next Enter does nothing until a new invoice number
                ' is typed.
                tbInvoiceID.Clear()
                tbInvoiceID.Clear()
                tbInvoiceID2.Clear()

            End If

        End If
    End Sub

    Private Sub tbInvoiceID2_TextChanged(sender As Object, e As EventArgs) Handles tbInvoiceID2.TextChanged
        If tbInvoiceID2.Text.Length > 0 Then
            ' A non-numeric entry loses its last character; e.g. "12a" becomes "12". Setting Text
            ' re-raises TextChanged, so the check repeats until the text is numeric or empty.
            If Not IsNumeric(tbInvoiceID2.Text) Then
                If InterfaceLanguage = InterfaceArabic Then
                    ShowMessageFunction(" أدخل رقم صحيح")
                Else
                    ShowMessageFunction("Enter Real Number")

                End If
                tbInvoiceID2.Text = tbInvoiceID2.Text.Substring(0, tbInvoiceID2.Text.Length - 1)
                tbInvoiceID2.SelectAll()
            End If
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Dates are stored as dd/MM/yyyy strings in the shared user fields that are passed to the
        ' report query and print call.
        userFdate = Format(dtpStartDate.Value, "dd/MM/yyyy")
        userTdate = Format(dtpEndDate.Value, "dd/MM/yyyy")
        userFtime = mtbStartTime.Text
        userTtime = mtbEndTime.Text
        Dim UserCashier As Integer = cmdCashier.SelectedValue
        Dim cName As String = cmdCashier.Text
        Dim UserPos As Integer = GetPos
        ' Refreshing first brings the summary labels up to date, because their text is passed
        ' straight into the printed report.
        FillExpenses()
        FillGV_AllMasterInvoice()

        Dim rptv As New frmCrystal_ReportsViewer
        Dim dtSearch As New DataTable
        Dim dtSearch1 As New DataTable

        dtSearch = SalesReport_CustomerCarsMaker.printZDiscountreport(userFdate, userTdate, Format(userFtime, "hh:mm:ss tt"), Format(userTtime, "hh:mm:ss tt"), UserCashier, UserPos)
        dtSearch1 = SalesReport_CustomerCarsMaker.printZDiscountreport(userFdate, userTdate, Format(userFtime, "hh:mm:ss tt"), Format(userTtime, "hh:mm:ss tt"), UserCashier, UserPos)


        Dim DiscountantTotal As Double
        Dim ServicenumberTotal As Double

        Dim Discount As Double
        Dim Sell_price As Double
        Dim Service As Double


        ' Discount and Service are summed over all returned rows to give the totals printed with
        ' the report.
        For TempNumber = 0 To dtSearch1.Rows.Count - 1
            Discount = dtSearch1.Rows(TempNumber).Item("Discount")
            Sell_price = dtSearch1.Rows(TempNumber).Item("Sell_Price")
            Service = dtSearch1.Rows(TempNumber).Item("Service")

            DiscountantTotal += Discount
            ServicenumberTotal += Service

        Next


        If InterfaceLanguage = InterfaceArabic Then
            rptv.DirectPrintZreport("SelesZByDayAr2", "Mass", userFdate, userTdate, Format(userFtime, "hh:mm:ss tt"), Format(userTtime, "hh:mm:ss tt"), lblCashTotal.Text, lblBeginValue.Text, lblDeleveryCost.Text, lblDeleveryValue.Text, lblPaymentValue.Text, lblTotalReturnValue.Text, lblTotalCostValue.Text, txtTotalCost.Text,
                               cName, DiscountantTotal, ServicenumberTotal) = dtSearch
        Else
            rptv.DirectPrintZreport("SelesZByDayAr2", "Mass", userFdate, userTdate, Format(userFtime, "hh:mm:ss tt"), Format(userTtime, "hh:mm:ss tt"), lblCashTotal.Text, lblBeginValue.Text, lblDeleveryCost.Text, lblDeleveryValue.Text, lblPaymentValue.Text, lblTotalReturnValue.Text, lblTotalCostValue.Text, txtTotalCost.Text,
                               cName, DiscountantTotal, ServicenumberTotal) = dtSearch
        End If

    End Sub

    Private Sub BRefresh_Click(sender As Object, e As EventArgs) Handles BRefresh.Click
        FillExpenses()
        FillGV_AllMasterInvoice()
    End Sub
    Private Sub cmdCustomers_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmdCustomers.SelectionChangeCommitted

        ' The car list is rebuilt for the chosen customer, with a leading row whose display text
        ' and value are both the "all cars" caption.
        dtCustomerCars = CustomerCars.SelectAll_CustomerCars_ByCustID(cmdCustomers.SelectedValue)
        Dim dr As DataRow
        dr = dtCustomerCars.NewRow
        If InterfaceLanguage = InterfaceArabic Then
            dr("Cust_CarNumber") = "جميع السيارات"
        Else
            dr("Cust_CarNumber") = "All Cars"
        End If

        dtCustomerCars.Rows.InsertAt(dr, 0)
        cmbCustomerCars.DataSource = dtCustomerCars
        cmbCustomerCars.DisplayMember = "Cust_CarNumber"
        cmbCustomerCars.ValueMember = "Cust_CarNumber"

        FillExpenses()
        FillGV_AllMasterInvoice()
        ' When no item group is chosen (-1), expenses and return value are zeroed before the
        ' second refresh.
        If cmbGroupItem.SelectedValue = -1 Then
            lblExpenses.Text = "0.000"
            lblReturnValue.Text = "0.000"
        End If
        FillExpenses()
        FillGV_AllMasterInvoice()
        ' These labels are zeroed after the refresh, so they show 0 regardless of what the refresh
        ' filled in.
        txtTotalCost.Text = "0.000"
        lblExpenses.Text = "0.000"
        lblReceipts.Text = "0.000"
        txtTotalPriceForSelectedInoice.Text = "0.000"
        lblPointValue.Text = "0.000"
    End Sub

    Private Sub cmbCustomerCars_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbCustomerCars.SelectionChangeCommitted
        ' Choosing a car only reloads the invoice grid; the summary labels keep their earlier
        ' values.
        FillGV_AllMasterInvoice()
    End Sub

End Class
