' Builds the all-branches sales report. For each branch row in dtstore1 it decrypts that branch's
' address, database name and password into shared fields, then runs that branch's invoice query
' with the form's filters and merges the result into one table. For the same branch it adds cost,
' payment, profit, returns, visitors and average onto the summary labels. The labels act as
' running totals between branches: each is read back with Val, increased and rewritten, and this
' method does not clear them first. After the loop it binds the merged invoices, loads the items
' of the first invoice from its own branch, recomputes paid and cash-like totals, sums in-range
' price differences and finally derives the cash total.
Imports System.Data.SqlClient

Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Button
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports POSDataAccess.modGeneral
Imports POSDataAccess.SharedModule
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Reflection.Emit
Imports System.Drawing.Imaging
Imports System.Net
Imports Microsoft.Web.WebView2.WinForms
Imports System.Security.Cryptography
Imports System.ComponentModel.Design
Imports System.Net.NetworkInformation
Partial Public Class frm_salesreportmaker
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs dtstore1 to hold one row per branch and dtreturn1 to hold at least one row on every
    ''' loop pass, since ReturnPointValue is read from its first row each time.
    ''' </summary>
    Public Sub FillGV_AllMasterInvoiceAllBranches()

        CashInvoice = FormatDecimals
        ' ":" is the masked text of an empty time box. A box's own text is used only when it has a
        ' value and ErrorProviderTime shows no error for it; otherwise ":" is passed on to every
        ' query.
        Dim TimeFrom As String = ":", TimeTo As String = ":"
        If mtbStartTime.Text.Trim <> ":" Then
            If (ErrorProviderTime.GetError(mtbStartTime).Trim = "") Then

                TimeFrom = mtbStartTime.Text
            End If
        End If

        If mtbEndTime.Text.Trim <> ":" Then
            If (ErrorProviderTime.GetError(mtbEndTime).Trim = "") Then

                TimeTo = mtbEndTime.Text
            End If
        End If

        ' Declared outside the branch loop so they total every branch; the cash total at the end
        ' uses them.
        Dim SumDeliveryValue = 0R
        Dim SumDeliveryCost = 0R
        Dim ReturnsValueWithTax = 0R
        Dim SumReturnsValue = 0R
        ' Makes lblExpenses count in profit once for all branches rather than once per branch.
        Dim ExpensesTaken As Boolean = False
        ' If dtstore1 has no rows, this empty table is what the grid is bound to after the loop.
        dtMasterinvoiceBranches = New DataTable
        For i As Integer = 0 To dtstore1.Rows.Count - 1
            ' The shared branch fields are set here, before this branch's queries. They keep the
            ' last branch's values until they are switched again after the loop.
            BranchIPAddress = Decrypt(dtstore1.Rows(i)("IPAdress"))
            BranchDBName = Decrypt(dtstore1.Rows(i)("DBName"))
            BranchPass = Decrypt(dtstore1.Rows(i)("Pass"))

            If i = 0 Then
                ' The first branch's result becomes the merged table itself, so its columns are
                ' the schema that later branches merge into.
                dtMasterinvoiceBranches = POSBuissnes.SalesReportMaker.dtAllMasterInvoices(RB_FullSearch.Checked, dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString,
        TimeFrom, TimeTo, cmdCashier.SelectedValue, CombEmply.SelectedValue, cmdCustomers.SelectedValue, cmdPaymentType.SelectedValue, cmdProduct.SelectedValue, cmbGroupItem.SelectedValue, cmdTax.SelectedValue,
        Val(mtbStartDiscount.Text) / 100, Val(mtbEndDiscount.Text) / 100, cmdPoints.SelectedValue, cmdOrderType.SelectedValue, -1, "Invoice_No", CB_Driver1.CheckState, comboEmp.SelectedValue, cmbSuppliers.SelectedValue, cmbCustomerGroups.SelectedValue, -1, -1, -1, 0)
            Else
                dtAllMasterInvoice = New DataTable
                dtAllMasterInvoice = POSBuissnes.SalesReportMaker.dtAllMasterInvoices(RB_FullSearch.Checked, dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString,
        TimeFrom, TimeTo, cmdCashier.SelectedValue, CombEmply.SelectedValue, cmdCustomers.SelectedValue, cmdPaymentType.SelectedValue, cmdProduct.SelectedValue, cmbGroupItem.SelectedValue, cmdTax.SelectedValue,
        Val(mtbStartDiscount.Text) / 100, Val(mtbEndDiscount.Text) / 100, cmdPoints.SelectedValue, cmdOrderType.SelectedValue, -1, "Invoice_No", CB_Driver1.CheckState, comboEmp.SelectedValue, cmbSuppliers.SelectedValue, cmbCustomerGroups.SelectedValue, -1, -1, -1, 0)
                ' DataTable.Merge appends this branch's rows, or replaces rows with matching
                ' primary key values if the table has a key.
                dtMasterinvoiceBranches.Merge(dtAllMasterInvoice)

            End If

            Dim dtAllTotalCostAndPayments As New DataTable
            Dim GetAllVisitors As New DataTable

            'How much cost loss, above is profit
            'Cost=   Total Cost Invoice - Total Cost Return


            'Cost loss
            'How much payment more than cost
            'Payment =  Total price - Total Price Return 

            dtAllTotalCostAndPayments = SalesReportUI.dtAllCostAndTotalPayment(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString,
        TimeFrom, TimeTo,
        cmdCashier.SelectedValue, CombEmply.SelectedValue, cmdCustomers.SelectedValue, cmdPaymentType.SelectedValue, cmdProduct.SelectedValue, cmbGroupItem.SelectedValue, cmdTax.SelectedValue,
     Val(mtbStartDiscount.Text) / 100, Val(mtbEndDiscount.Text) / 100, cmdPoints.SelectedValue, CompanyIncludeTax, SalePriceType, -1, cmdOrderType.SelectedValue, -1, "Invoice_No", 0)

            'Totoal money for cash consumper
            POSBuissnes.SalesReportMaker.dtAllCostAndTotalValueOfReturnProduct(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString,
              TimeFrom, TimeTo, TotalRetuensProfit, TotalReturnsValue, TotalReturnsValueWithTax, TotalReturnCost, cmdCashier.SelectedValue, CompanyIncludeTax, SalePriceType, -1, -1, cmdCustomers.SelectedValue, cmdPoints.SelectedValue, cmbGroupItem.SelectedValue, cmdProduct.SelectedValue, cmdPaymentType.SelectedValue, 0)

            ' Zero rows, or a null TotalCost or TotalPrice, leaves every summary label at its
            ' current numeric value. Val(...) + 0 only rewrites the text as a number, so "12.50"
            ' becomes "12.5".
            If dtAllTotalCostAndPayments.Rows.Count > 0 Then

                If IsDBNull(dtAllTotalCostAndPayments.Rows(0)("TotalCost")) Or IsDBNull(dtAllTotalCostAndPayments.Rows(0)("TotalPrice")) Then
                    lblTotalCostValue.Text = Val(lblTotalCostValue.Text) + 0
                    lblPaymentValue.Text = Val(lblPaymentValue.Text) + 0
                    lblTotalProfitValue.Text = Val(lblTotalProfitValue.Text) + 0
                    lblTotalReturnValue.Text = Val(lblTotalReturnValue.Text) + 0
                    lblAvgConPerson.Text = Val(lblAvgConPerson.Text) + 0
                    lblVisitorsNo.Text = Val(lblVisitorsNo.Text) + 0
                Else
                    ' Cost is this branch's invoice cost less TotalReturnCost, added onto the cost
                    ' from earlier branches; e.g. 600 − 40 onto 900 gives 1460.
                    lblTotalCostValue.Text = Val(lblTotalCostValue.Text) + Val(dtAllTotalCostAndPayments.Rows(0)("TotalCost") - TotalReturnCost).ToString("N2")
                    lblPaymentValue.Text = Val(lblPaymentValue.Text) + Val(dtAllTotalCostAndPayments.Rows(0)("TotalPrice")).ToString(FormatDecimals)
                    ' Profit = price − cost − profit on returns − expenses (the expenses of all
                    ' branches, taken once), e.g. 1000 − 600 − 30 − 50 adds 320.
                    lblTotalProfitValue.Text = Val(lblTotalProfitValue.Text) + Val(Val(dtAllTotalCostAndPayments.Rows(0)("TotalPrice")) - Val(dtAllTotalCostAndPayments.Rows(0)("TotalCost")) - TotalRetuensProfit - If(ExpensesTaken, 0R, Val(lblExpenses.Text))).ToString("N2")
                    ' Set after the first branch that has totals, so later branches subtract no
                    ' expenses.
                    ExpensesTaken = True
                    lblTotalReturnValue.Text = lblTotalReturnValue.Text - Val(dtreturn1.Rows(0)("ReturnPointValue").ToString).ToString(FormatDecimals)
                    GetAllVisitors = SalesReportUI.GetAllVisitors(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, TimeFrom, TimeTo, cmdCashier.SelectedValue, cmdCustomers.SelectedValue, cmdPaymentType.SelectedValue, cmdProduct.SelectedValue, cmbGroupItem.SelectedValue, cmdTax.SelectedValue,
                    Val(mtbStartDiscount.Text) / 100, Val(mtbEndDiscount.Text) / 100, cmdPoints.SelectedValue, cmdOrderType.SelectedValue, 0)
                    ' The visitor count adds up across branches and is copied into TotalVisitors.
                    lblVisitorsNo.Text = Val(lblVisitorsNo.Text) + GetAllVisitors.Rows(0)("Vositors")
                    TotalVisitors = lblVisitorsNo.Text

                    ' The average is this branch's TotalPrice per visitor, and the label adds it
                    ' to the earlier branches' averages. Two branches of 500/10 and 300/5 show 50
                    ' + 60 = 110.
                    Dim AvgTotalPerson As Double = dtAllTotalCostAndPayments.Rows(0)("TotalPrice") / GetAllVisitors.Rows(0)("Vositors")
                    lblAvgConPerson.Text = Val(lblAvgConPerson.Text) + AvgTotalPerson.ToString(FormatDecimals)
                    AvgConPerson = lblAvgConPerson.Text

                End If
            Else
                lblTotalCostValue.Text = Val(lblTotalCostValue.Text) + 0
                lblPaymentValue.Text = Val(lblPaymentValue.Text) + 0
                lblTotalProfitValue.Text = Val(lblTotalProfitValue.Text) + 0
                lblTotalReturnValue.Text = Val(lblTotalReturnValue.Text) + 0
                lblAvgConPerson.Text = Val(lblAvgConPerson.Text) + 0
                lblVisitorsNo.Text = Val(lblVisitorsNo.Text) + 0
            End If

            'حركة المبيعات TotalReturnsValue tbl master return

            lblTotalReturnValue.Text = Val(lblTotalReturnValue.Text) + TotalReturnsValue
            ' Just above, the returns label gains this branch's TotalReturnsValue; here it loses
            ' the first dtreturn1 row's ReturnPointValue. The whole label is replaced after the
            ' loop.
            lblTotalReturnValue.Text = lblTotalReturnValue.Text - Val(dtreturn1.Rows(0)("ReturnPointValue").ToString).ToString(FormatDecimals)

            txtTotalCost.Text = Val(txtTotalCost.Text) + FormatDecimals
            lblTotalReturnValue.Text = Val(lblTotalReturnValue.Text).ToString(FormatDecimals)

            Dim TotalProfitValue As Double
            Dim PaymentTypeValue As Double
            Dim CostValue As Double
            ' Turns the label text back into numbers for the multi-payment step; text that does
            ' not parse yields 0.
            Double.TryParse(lblTotalProfitValue.Text, TotalProfitValue)
            Double.TryParse(lblPaymentValue.Text, PaymentTypeValue)
            Double.TryParse(txtTotalCost.Text, CostValue)

            '1) Money that you receive on invoice when pay multicash (cash and any type) ...please add above filter  to cash report and add amount of Cash Money in cash  
            'Filter 1 , if there is a multicash with selected filters it must effect on total profit and total cost

            'From selected filters  can't make report for invoices contain multicash how can make filter to get this values?

            'Example: if we need a report for cash only we need to get this multi cash from invoices and add it to  payment type cash  in report cash
            'Cost payment type cash = 2000 
            'added multi cash to the invoices = 275

            'Now we need to see cash for this day in our office = 2275
            'This value we can not get from this select because we make filter by payment type =1



            Dim TotalCostValue As Double = 0
            Dim TotalPaymentValue As Double = 0
            Dim TotalProfitValue2 As Double = 0
            Dim Get_CashMulti As New DataTable
            Get_CashMulti = POSBuissnes.SalesReportMaker.Get_CashMulti(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, cmdCashier.SelectedValue, cmdPoints.SelectedValue, TimeFrom, TimeTo, -1, cmdCustomers.SelectedValue, cmdTax.SelectedValue, cmdPaymentType.SelectedValue, 0)

            ' Any returned row makes the count non-zero, which counts as True. The payment-type
            ' selection picks which multi-payment sum is added to payment, cost and profit alike:
            ' 1 or 2 use SumCashMulti, 3 SumVisaMulti, 11 SumFoodStampMulti and -1 all three. A
            ' payment of 2000 with 275 cash multi therefore shows 2275. With any other selection
            ' the three totals stay 0, and the labels below are set to 0.
            If Get_CashMulti.Rows.Count Then
                If cmdPaymentType.SelectedValue = 1 Or cmdPaymentType.SelectedValue = 2 Then

                    Dim Cash_Multi As Double = Get_CashMulti.Rows(0)("SumCashMulti")
                    TotalPaymentValue = PaymentTypeValue + Cash_Multi
                    ' Formatting with FormatDecimals and converting back rounds the sum to the
                    ' displayed precision.
                    TotalPaymentValue = TotalPaymentValue.ToString(FormatDecimals)
                    TotalCostValue = (CostValue + Cash_Multi)
                    TotalCostValue = TotalCostValue.ToString(FormatDecimals)
                    TotalProfitValue2 = TotalProfitValue + Cash_Multi
                    TotalProfitValue2 = TotalProfitValue2.ToString(FormatDecimals)
                ElseIf cmdPaymentType.SelectedValue = 3 Then
                    Dim Visa_Multi As Double = Get_CashMulti.Rows(0)("SumVisaMulti")
                    TotalPaymentValue = PaymentTypeValue + Visa_Multi
                    TotalPaymentValue = TotalPaymentValue.ToString(FormatDecimals)
                    TotalCostValue = (CostValue + Visa_Multi)
                    TotalCostValue = TotalCostValue.ToString(FormatDecimals)
                    TotalProfitValue2 = TotalProfitValue + Visa_Multi
                    TotalProfitValue2 = TotalProfitValue2.ToString(FormatDecimals)
                ElseIf cmdPaymentType.SelectedValue = 11 Then
                    Dim FoodStamp_Multi As Double = Get_CashMulti.Rows(0)("SumFoodStampMulti")
                    TotalPaymentValue = PaymentTypeValue + FoodStamp_Multi
                    TotalPaymentValue = TotalPaymentValue.ToString(FormatDecimals)
                    TotalCostValue = (CostValue + FoodStamp_Multi)
                    TotalCostValue = TotalCostValue.ToString(FormatDecimals)
                    TotalProfitValue2 = TotalProfitValue + FoodStamp_Multi
                    TotalProfitValue2 = TotalProfitValue2.ToString(FormatDecimals)
                ElseIf cmdPaymentType.SelectedValue = -1 Then
                    Dim Cash_Multi As Double = Get_CashMulti.Rows(0)("SumCashMulti")
                    Dim Visa_Multi As Double = Get_CashMulti.Rows(0)("SumVisaMulti")
                    Dim FoodStamp_Multi As Double = Get_CashMulti.Rows(0)("SumFoodStampMulti")
                    TotalPaymentValue = PaymentTypeValue + Visa_Multi + Cash_Multi + FoodStamp_Multi
                    TotalPaymentValue = TotalPaymentValue.ToString(FormatDecimals)
                    TotalCostValue = (CostValue + Visa_Multi + Cash_Multi + FoodStamp_Multi)
                    TotalCostValue = TotalCostValue.ToString(FormatDecimals)
                    TotalProfitValue2 = TotalProfitValue + Visa_Multi + Cash_Multi + FoodStamp_Multi
                    TotalProfitValue2 = TotalProfitValue2.ToString(FormatDecimals)
                End If

                ' These replace the label values rather than add to them; the earlier parse
                ' already carried the earlier branches' totals in.
                lblPaymentValue.Text = TotalPaymentValue
                txtTotalCost.Text = TotalCostValue
                lblTotalProfitValue.Text = TotalProfitValue2

            End If


            'Delivery Value of all sell invoices and Vistors -  Delivery value of Returns Invoices
            ReturnsValueWithTax += TotalReturnsValueWithTax
            ' Return totals with and without tax accumulate across branches; the cash total uses
            ' the taxed sum and the final returns label the untaxed one.
            SumReturnsValue += TotalReturnsValue
            Dim GetInvoicesHaveDelivary As New DataTable
            ' DeliveryValue is passed in holding the running sum from earlier branches, or its
            ' prior value on the first branch.
            GetInvoicesHaveDelivary = POSBuissnes.PrintCrystalReport.GetInvoicesHaveDelivary(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, cmdCashier.SelectedValue, cmdPoints.SelectedValue, TimeFrom, TimeTo, TotalReturnsValue, DeliveryValue, lblExpenses.Text, CalDelValWithSalesReport, CalDelCostWithSalesReport, cmdCashier.Text, InvBatchNo)


            For y As Integer = 0 To GetInvoicesHaveDelivary.Rows.Count - 1
                ' A non-zero CalcDeliveryValue or CalcDeliveryCost flag lets that row's value or
                ' cost into the sums; a row with both flags 0 adds nothing.
                If Convert.ToDouble(GetInvoicesHaveDelivary.Rows(y)("CalcDeliveryValue")) Then
                    SumDeliveryValue += Convert.ToDouble(GetInvoicesHaveDelivary.Rows(y)("DeliveryValue"))


                End If

                If Convert.ToDouble(GetInvoicesHaveDelivary.Rows(y)("CalcDeliveryCost")) Then

                    SumDeliveryCost += Convert.ToDouble(GetInvoicesHaveDelivary.Rows(y)("DeliveryCost"))

                End If

            Next

            ' The shared delivery fields are overwritten on each branch with the running sums, so
            ' after the loop they hold the all-branch totals.
            DeliveryValue = SumDeliveryValue
            DeliveryCost = SumDeliveryCost
            'Total selected return ar for takeing reference
            POSBuissnes.SalesReportMaker.dtAllCostAndTotalVisaValueOfReturnProduct(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString,
        TimeFrom, TimeTo, TotalReturnsVisaValue, TotalReturnsVisaValueWithTax, cmdCashier.SelectedValue, CompanyIncludeTax, SalePriceType, -1)

            ' Runs once per branch with the same dates, times, cashier and tax settings as the
            ' general returns query.
            POSBuissnes.SalesReportMaker.dtAllCostAndTotalMasterValueOfReturnProduct(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString,
      TimeFrom, TimeTo, TotalReturnsMasterValue, TotalReturnsMasterValueWithTax, cmdCashier.SelectedValue, CompanyIncludeTax, SalePriceType, -1)

            'حركة المبيعات TotalReturnsValue
            POSBuissnes.SalesReportMaker.dtAllCostAndTotalValueOfReturnEmericanExpress(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString,
                  TimeFrom, TimeTo, TotalReturnsAmericanValue, TotalReturnsAmericanValueWithTax, cmdCashier.SelectedValue, CompanyIncludeTax, SalePriceType, -1)


        Next


        ' Binding happens only after all branches are merged, so the grid and invoice count cover
        ' every branch.
        gvAllMasterInvoice.DataSource = dtMasterinvoiceBranches
        lblTotalNumberOfInvoice.Text = dtMasterinvoiceBranches.Rows.Count

        If dtMasterinvoiceBranches.Rows.Count > 0 Then

            ' The branch fields are switched to the branch of the first merged invoice before its
            ' items are loaded; the address and database name are stored encrypted in the invoice
            ' row, and the password is taken from the matching branch row.
            BranchIPAddress = Decrypt(dtMasterinvoiceBranches.Rows(0)("IPAddress"))
            BranchDBName = Decrypt(dtMasterinvoiceBranches.Rows(0)("DBName"))
            For Each drStore As DataRow In dtstore1.Rows
                If Decrypt(drStore("IPAdress")) = BranchIPAddress And Decrypt(drStore("DBName")) = BranchDBName Then
                    BranchPass = Decrypt(drStore("Pass"))
                End If
            Next
            dtSlaveInv = New DataTable
            ' Items are requested for the first merged invoice by its Invoice_No and point_No,
            ' after the branch fields point at that invoice's branch.
            dtSlaveInv = SalesReportUI.dtGetSlaveInvInformation(dtMasterinvoiceBranches.Rows(0)("Invoice_No"), cmdTax.SelectedValue, cmdProduct.SelectedValue, CB_AllInvoice.Checked, CompanyIncludeTax, SalePriceType,
                                                                       dtMasterinvoiceBranches.Rows(0)("point_No"), cmbGroupItem.SelectedValue)


            Dim TotalPriceForSelectedInoice As Decimal = 0
            Dim TotalProfitForSelectedInoice As Double = 0


            ' TotalPrice and Profit are summed only for items with a non-null TotalPrice. Each
            ' null-priced item shows its own modal warning, so three such items mean three
            ' dialogs.
            For y As Integer = 0 To dtSlaveInv.Rows.Count - 1
                If Not dtSlaveInv.Rows(y)("TotalPrice").Equals(DBNull.Value) Then
                    TotalPriceForSelectedInoice += dtSlaveInv.Rows(y)("TotalPrice")
                    TotalProfitForSelectedInoice += dtSlaveInv.Rows(y)("Profit")
                Else
                    Dim Msg As New frm_Msg(SharedFunction.ChangeMessages("WarningFoundInvoicewithoutPricesforsomeitems"), False, 0)
                    Msg.ShowDialog()

                End If

            Next


            ' The return label is reset here to the sum of every branch's TotalReturnsValue minus
            ' return points, replacing what the branch loop accumulated.
            lblTotalReturnValue.Text = SumReturnsValue
            lblTotalReturnValue.Text = lblTotalReturnValue.Text - Val(dtreturn1.Rows(0)("ReturnPointValue").ToString).ToString(FormatDecimals)
            lblTotalReturnValue.Text = Val(lblTotalReturnValue.Text).ToString(FormatDecimals)

            lblTotalNumberOfInvoice.Text = dtMasterinvoiceBranches.Rows.Count

            LbNumOfAllItem.Text = 0

            ' The item selection index restarts at the first row of the freshly bound item grid.
            SelectedItemIndexInGVSlave = 0

            txtTotalPriceForSelectedInoice.Text = TotalPriceForSelectedInoice.ToString("N4")
            txtTotalProfitSelectedInvoice.Text = TotalProfitForSelectedInoice.ToString("N4")
            ' Dropping the last character of the N4 text shows three decimals by truncation, so
            ' 12.3456 gives "12.345"; the profit text keeps four.
            txtTotalPriceForSelectedInoice.Text = txtTotalPriceForSelectedInoice.Text.Substring(0, txtTotalPriceForSelectedInoice.Text.Length - 1)

            lblTotalNumberOfItemOfInvoice.Text = dtSlaveInv.Rows.Count

            gvSlaveInvoice.DataSource = dtSlaveInv


            Dim TotalCost As Double = 0

            For m As Integer = 0 To dtMasterinvoiceBranches.Rows.Count - 1

                ' Paid_Value of every invoice goes into TotalCost. CashInvoice only takes invoices
                ' whose payment type is not 3, 4, 7, 8, 10 or 11. An invoice paid 100 with type 1
                ' and one paid 50 with type 3 give TotalCost 150 and raise CashInvoice by 100.
                If Not Val(dtMasterinvoiceBranches.Rows(m)("payment_type_No").ToString) = 3 And Not Val(dtMasterinvoiceBranches.Rows(m)("payment_type_No").ToString) = 4 And Not Val(dtMasterinvoiceBranches.Rows(m)("payment_type_No").ToString) = 7 And Not Val(dtMasterinvoiceBranches.Rows(m)("payment_type_No").ToString) = 8 And Not Val(dtMasterinvoiceBranches.Rows(m)("payment_type_No").ToString) = 10 And Not Val(dtMasterinvoiceBranches.Rows(m)("payment_type_No").ToString) = 11 Then
                    CashInvoice = Val(CashInvoice) + Val(dtMasterinvoiceBranches.Rows(m)("Paid_Value").ToString)

                End If
                TotalCost = TotalCost + Val(dtMasterinvoiceBranches.Rows(m)("Paid_Value").ToString)

            Next

            ' Replaces the cost text set during the branch loop, including any multi-payment
            ' addition, with the sum of Paid_Value.
            txtTotalCost.Text = TotalCost.ToString(FormatDecimals)

            gvAllMasterInvoice.Rows(0).Selected = True
            ' Selecting the first row keeps the grid in step with the items already loaded for
            ' that invoice. SlaveInv_DateTimeOfSell joins the date and time text with a space.
            SlaveInv_No = dtMasterinvoiceBranches.Rows(0)("Invoice_No")
            SlaveInv_DateTimeOfSell = dtMasterinvoiceBranches.Rows(0)("Sell_Date") & " " & dtMasterinvoiceBranches.Rows(0)("Sell_Time")

            Dim dtDiffer As DataTable
            ' If the price-difference query throws, the error is shown and no difference rows are
            ' summed, so lblValueDiff, lblCashTotal and tbInvoiceID are still refreshed.
            Try
                dtDiffer = POSBuissnes.SalesReportMaker.dtGetDifferPrice()
            Catch ex As Exception
                ShowMessageFunction(ex.Message)
                dtDiffer = New DataTable
            End Try
            Dim differSum As Double = 0

            If dtDiffer.Rows.Count > 0 Then
                For i As Integer = 0 To dtDiffer.Rows.Count - 1
                    For f As Integer = 0 To dtDiffer.Columns.Count - 1
                        ' Every cell of a difference row is decrypted in place, so that ThisDate
                        ' can then be read as a date.
                        dtDiffer.Rows(i)(f) = Decrypt(dtDiffer.Rows(i)(f))
                    Next
                    ' Only rows dated within the chosen range, inclusive and ignoring time of day,
                    ' add ThisNumber × ThisNumber2; e.g. 4 × 2.5 adds 10.
                    If CDate(dtDiffer.Rows(i)("ThisDate")).Date >= dtpStartDate.Value.Date And CDate(dtDiffer.Rows(i)("ThisDate")).Date <= dtpEndDate.Value.Date Then
                        differSum = differSum + Val(dtDiffer.Rows(i)("ThisNumber")) * Val(dtDiffer.Rows(i)("ThisNumber2"))

                    End If

                Next

            End If

            ' Shown even when no row falls in range, as 0 in the display format.
            lblValueDiff.Text = differSum.ToString(FormatDecimals)

        Else

            txtTotalCost.Text = FormatDecimals

            ' Clearing rows needs dtSlaveInv to already hold a table from an earlier load; the
            ' item grid is then rebound to it empty.
            dtSlaveInv.Rows.Clear()
            gvSlaveInvoice.DataSource = dtSlaveInv
            LbNumOfAllItem.Text = 0
            lblValueDiff.Text = CDbl(0).ToString(FormatDecimals)

        End If


        ' With a product group chosen, the cash total starts from lblPaymentValue; otherwise it
        ' starts from CashInvoice. Both versions then subtract expenses and taxed returns, add
        ' delivery value less delivery cost, add the opening value, receipts and gift cards,
        ' subtract gift totals and add back return points: 1000 − 50 − 30 + 20 − 5 + 200 + 10 =
        ' 1145.
        If cmbGroupItem.SelectedValue <> -1 Then
            ' Any exception here, such as dtreturn1 having no rows, is swallowed, and lblCashTotal
            ' keeps its previous text.
            Try
                lblCashTotal.Text = (Val(lblPaymentValue.Text) - Val(lblExpenses.Text) - ReturnsValueWithTax) + SumDeliveryValue - SumDeliveryCost + Val(lblBeginValue.Text) + Val(lblReceipts.Text) + Val(lblGiftCard.Text) - Val(lblGiftTotalValue.Text) + Val(dtreturn1.Rows(0)("ReturnPointValue").ToString).ToString(FormatDecimals)

            Catch ex As Exception

            End Try

        Else
            Try
                lblCashTotal.Text = (Val(CashInvoice) - Val(lblExpenses.Text) - ReturnsValueWithTax) + SumDeliveryValue - SumDeliveryCost + Val(lblBeginValue.Text) + Val(lblReceipts.Text) + Val(lblGiftCard.Text) - Val(lblGiftTotalValue.Text) + Val(dtreturn1.Rows(0)("ReturnPointValue")).ToString(FormatDecimals)

            Catch ex As Exception

            End Try

        End If


        ' SumCashMulti is a field set outside this method, not the per-branch Get_CashMulti
        ' result; only a positive value changes the cash total.
        If SumCashMulti > 0 Then
            lblCashTotal.Text = (Val(lblCashTotal.Text) + SumCashMulti).ToString(FormatDecimals)

        End If

        ' The invoice search box is emptied once the report has been filled.
        tbInvoiceID.Clear()

    End Sub
End Class
