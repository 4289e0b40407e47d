''' <summary>
''' Works out how much cash a point-of-sale drawer should hold for a chosen date and time window. It
''' then records a cash close against that amount and prints Z reports. GetCashBox does the core
''' work: it resets the form-level totals and queries invoices, returns, expenses, vouchers, the
''' opening balance, delivery, gift and point data, then combines them into lblCashTotal. The load,
''' date and time events each call it again to refresh txtCashInDrawer. printZcash,
''' FillGV_AllMasterInvoice and the save handler later read the fields it fills, including
''' CashInvoice, RetSal, the delivery strings, StartTime/EndTime and the userFdate..userTtime
''' window, so GetCashBox has to run before them. On save the handler checks the entered receipt
''' value against the drawer, saves while calling GetCashBox once more, prints, and closes the form
''' only when the save returns 1.
''' </summary>
Public Class frmReceiptCash
    ''' <summary>
    ''' Passed to SaveRecepitCash as the user who opened this form. It is kept apart from
    ''' My.Settings.UserId, which filters the sales data.
    ''' </summary>
    Public nUserIDThatOpenThisForm As Integer
    Dim lblReceipts2 As String = "0.000"
    Dim lblTotalCostValue As Double = 0.0
    Dim lblPaymentValue As Double = 0.0
    Dim lblTotalProfitValue As Double = 0.0
    Dim lblTotalReturnValue As Double = 0.0
    Dim TotalReturnCost As Double = 0.0
    Dim TotalReturnsValue As Double = 0.0
    Dim TotalRetuensProfit As Double = 0.0
    Dim TotalReturnsValueWithTax As Double = 0.0
    Dim lblExpenses As Double = 0.0
    Dim lblCashTotal As Double = 0.0
    ''' <summary>
    ''' Cash taken on invoices in the window, kept as a string and rebuilt by adding Val of each
    ''' paid value. It is Friend so code outside the form can read it after GetCashBox has run.
    ''' </summary>
    Friend CashInvoice As String = "0.000"
    Dim txtTotalCost As String = "0.000"
    ''' <summary>
    ''' Refunds subtracted from the drawer, taken from TotalReturnsValueWithTax. It is also sent to
    ''' SaveRecepitCash.
    ''' </summary>
    Friend RetSal As Double = 0.0
    Dim lblReceipts As String = "0.000"
    Dim lblGiftTotalValue As String = "0.000"
    Dim lblPointValue As String = "0.000"
    Dim CostOfDelivery As Double
    Dim ValueOfDelivery As Double
    ''' <summary>
    ''' Declared As Object because these fields hold the integer 0 first and then an "N2" string.
    ''' They pass through CDbl wherever they enter a sum.
    ''' </summary>
    Dim lblBeginValue As Object = ""
    Dim lblDeleveryValue As Object = ""
    Dim lblDeleveryCost As Object = ""
    Dim lblGiftCard As String = ""
    Dim FromDate As String
    Dim ToDate As String
    ''' <summary>
    ''' ":" is what the masked time boxes show when empty (only the literal). GetCashBox replaces it
    ''' with a full-day default before any query.
    ''' </summary>
    Dim StartTime As String = ":"
    Dim EndTime As String = ":"
    Dim dTotalReceiptValue As Double = 0.0

    ''' <summary>
    ''' The UI culture is set before InitializeComponent so that the form's localised resources load
    ''' in Arabic or English to match modGame.InterfaceLanguage.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        If modGame.InterfaceLanguage = modGame.InterfaceArabic Then
            System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("ar")
        Else
            System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("en")
        End If
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Filled by FillGV_AllMasterInvoice. GetCashBox declares its own local of the same name and
    ''' leaves this field untouched.
    ''' </summary>
    Dim dtAllMasterInvoice As DataTable
    Friend Function GetCashBox() As Double
        ' Every total is zeroed first because the date and time events call this repeatedly, and a
        ' query that returns no rows must not leave the figures from the previous window in place.
        lblTotalCostValue = 0.0
        lblPaymentValue = 0.0
        lblTotalProfitValue = 0.0
        lblTotalReturnValue = 0.0
        TotalReturnCost = 0.0
        TotalReturnsValue = 0.0
        TotalRetuensProfit = 0.0
        TotalReturnsValueWithTax = 0.0
        lblExpenses = 0.0
        lblCashTotal = 0.0
        CashInvoice = "0.000"
        ' A time box is used only if it is not empty and ErrorProviderTime holds no error for it.
        ' A time rejected by the validation handlers therefore falls back to the whole day:
        ' 00:00:00 to 23:59:59.
        If mtbStartTime.Text.Trim <> ":" AndAlso ErrorProviderTime.GetError(mtbStartTime).Trim = "" Then
            StartTime = mtbStartTime.Text
        Else
            StartTime = "00:00:00"
        End If
        If mtbEndTime.Text.Trim <> ":" AndAlso ErrorProviderTime.GetError(mtbEndTime).Trim = "" Then
            EndTime = mtbEndTime.Text
        Else
            EndTime = "23:59:59"
        End If

        ' Only the date part of each picker is used, formatted as day/month/year text. The times
        ' travel separately as StartTime and EndTime.
        FromDate = dtpStartDate.Value.Date.ToString("dd/MM/yyyy")
        ToDate = dtpEndDate.Value.Date.ToString("dd/MM/yyyy")
        Dim dtAllCostAndTotalPayment As DataTable = New DataTable
        Dim dtAllMasterInvoice As DataTable = POSBuissnes.SalesReportMaker.dtAllMasterInvoices(True, FromDate, ToDate, StartTime, EndTime, My.Settings.UserId, -1, -1, -1, -1, -1, "Select All", 0, 0, POSBuissnes.CSModule.GetPos, -1, -1, "Invoice_No", "", 0, 0, 0, 0, -1, -1, 0)
        ' These window values are shared with the save handler, which passes them to printZcash.
        ' The end date is the current moment, not the picked end date.
        userFdate = FromDate
        userTdate = Date.Now
        userFtime = StartTime
        userTtime = EndTime
        Dim payVal As Double = 0
        For i = 0 To dtAllMasterInvoice.Rows.Count - 1
            ' Only rows with an empty CardType count as cash in the drawer. Card payments and credit
            ' sales (payment type 7) stay out of CashInvoice, as in the Z report's total.
            If dtAllMasterInvoice.Rows(i)("CardType").ToString = "" Then
                If dtAllMasterInvoice.Rows(i)("payment_type_No").ToString <> 7 Then
                    CashInvoice = Val(CashInvoice) + Val(dtAllMasterInvoice.Rows(i)("Paid_Value"))
                End If
            End If
            payVal += dtAllMasterInvoice.Rows(i)("Paid_Value")

        Next
        ' Sales totals come back as one row with TotalCost and TotalPrice. The four return totals
        ' are passed to the next call and read after it.
        dtAllCostAndTotalPayment = SalesReportUI.dtAllCostAndTotalPayment(FromDate, ToDate, StartTime, EndTime, My.Settings.UserId, -1, -1, -1, -1, -1, "Select All", 0, 0, POSBuissnes.CSModule.GetPos, modGame.CompanyIncludeTax, modGame.SalePriceType, -1, False, -1, "Invoice_No", 0)
        POSBuissnes.SalesReportMaker.dtAllCostAndTotalValueOfReturnProduct(FromDate, ToDate, StartTime, EndTime, TotalRetuensProfit, TotalReturnsValue, TotalReturnsValueWithTax, TotalReturnCost, My.Settings.UserId, modGame.CompanyIncludeTax, modGame.SalePriceType, -1, -1, -1, -1, -1, -1, -1, 0)


        If dtAllCostAndTotalPayment.Rows.Count > 0 Then
            ' If either total is DBNull, all four figures are zeroed rather than mixing a real
            ' cost with a missing price.
            If IsDBNull(dtAllCostAndTotalPayment.Rows(0)("TotalCost")) Or IsDBNull(dtAllCostAndTotalPayment.Rows(0)("TotalPrice")) Then
                lblTotalCostValue = 0.0
                lblPaymentValue = 0.0
                lblTotalProfitValue = 0.0
                lblTotalReturnValue = 0.0


            Else
                lblTotalCostValue = Val(dtAllCostAndTotalPayment.Rows(0)("TotalCost") - TotalReturnCost).ToString("N2")
                lblPaymentValue = Val(dtAllCostAndTotalPayment.Rows(0)("TotalPrice")).ToString("N2")
                ' lblExpenses is still 0.0 here, because it was reset at the top and is only
                ' loaded further down. Profit is therefore price minus cost minus return profit:
                ' 1000 - 600 - 50 gives 350.
                lblTotalProfitValue = Val((Val(dtAllCostAndTotalPayment.Rows(0)("TotalPrice")) - Val(dtAllCostAndTotalPayment.Rows(0)("TotalCost")) - TotalRetuensProfit) - Val(lblExpenses)).ToString("N2")
                lblTotalReturnValue = TotalReturnsValue.ToString("N2")
            End If
        Else
            lblTotalCostValue = 0.0
            lblPaymentValue = 0.0
            lblTotalProfitValue = 0.0
            lblTotalReturnValue = 0.0
        End If
        ' Set again outside the branches so that returns show even when no sales row was found.
        lblTotalReturnValue = TotalReturnsValue.ToString("N2")
        txtTotalCost = "0.000"
        RetSal = 0.0
        lblReceipts = "0.000"
        lblGiftTotalValue = "0.000"
        lblPointValue = "0.000"
        CostOfDelivery = 0.0
        ValueOfDelivery = 0.0

        ' The tax-inclusive return value is what goes back to customers in cash, so that is the
        ' figure deducted from the drawer.
        RetSal = TotalReturnsValueWithTax
        lblCashTotal = "0.000"
        lblExpenses = "0.000"

        ' The delivery count becomes the multiplier for the per-delivery value and cost below. The
        ' two modGame flags decide whether value and cost count at all; when a flag is off, that
        ' figure is 0.
        Dim countOfDelevery As Integer = POSBuissnes.PrintCrystalReport.GetDeleveryCount(FromDate, ToDate, My.Settings.UserId, POSBuissnes.CSModule.GetPos, StartTime, EndTime, TotalReturnsValue, modGame.DeliveryValue, lblExpenses, modGame.CalDelValWithSalesReport, modGame.CalDelCostWithSalesReport, -1)
        If modGame.CalDelCostWithSalesReport = True Then
            CostOfDelivery = POSBuissnes.PrintCrystalReport.GetTheCostOfDelivery(1)
        Else
            CostOfDelivery = 0
        End If
        If modGame.CalDelValWithSalesReport = True Then
            ValueOfDelivery = modGame.DeliveryValue
        Else
            ValueOfDelivery = 0
        End If
        Dim dst As DataTable
        dst = POSBuissnes.Expense.GetAll_PointSalesByDate(FromDate, ToDate, POSBuissnes.CSModule.GetPos, My.Settings.UserId)
        If dst.Rows.Count > 0 Then
            ' Expenses, cash receipt vouchers and cheque receipt vouchers each read the first row
            ' only. A missing row leaves the "0.000" set above.
            lblExpenses = Val(dst.Rows(0)("Exp_Value").ToString).ToString("0.000")
        End If
        dst = POSBuissnes.ReceiptVoucher.GetAll_PointreceiptsByDate(FromDate, ToDate, POSBuissnes.CSModule.GetPos, My.Settings.UserId)
        If dst.Rows.Count > 0 Then
            lblReceipts = Val(dst.Rows(0)("Receipt_Voucher_Val").ToString).ToString("0.000")
        End If
        dst = POSBuissnes.ReceiptVoucher.GetAll_PointreceiptsByDateCheck(FromDate, ToDate, POSBuissnes.CSModule.GetPos, My.Settings.UserId)
        If dst.Rows.Count > 0 Then
            lblReceipts2 = Val(dst.Rows(0)("Receipt_Voucher_Val").ToString).ToString("0.000")
        End If
        dst = POSBuissnes.BeginValue.GetBeginValueFromDateToDate(FromDate, ToDate, POSBuissnes.CSModule.GetPos)
        ' Reset before the opening-balance and delivery lookups so a window with no rows gives 0
        ' instead of the last window's text.
        lblBeginValue = 0
        lblDeleveryValue = 0
        lblDeleveryCost = 0
        lblGiftCard = 0
        If dst.Rows.Count > 0 Then
            lblBeginValue = Val(dst.Rows(0)("SumCashValue").ToString).ToString("N2")

        End If
        'delevery
        If modGame.CompanyIncludeTax = False Then
            lblDeleveryValue = Val(ValueOfDelivery * countOfDelevery).ToString("N2")
            lblDeleveryCost = Val(CostOfDelivery * countOfDelevery).ToString("N2")
        Else
            ' Prices that already include tax (SalePriceType 1) keep delivery as it is. Otherwise
            ' the tax percentages are added: value 2, DeliveryTaxPer 16 and 5 deliveries give 2 ×
            ' 1.16 × 5 = 11.60.
            If modGame.SalePriceType = 1 Then
                lblDeleveryValue = Val(ValueOfDelivery * countOfDelevery).ToString("N2")
                lblDeleveryCost = Val(CostOfDelivery * countOfDelevery).ToString("N2")
            Else
                lblDeleveryValue = Val(ValueOfDelivery * (1 + (modGame.DeliveryTaxPer / 100)) * countOfDelevery).ToString("N2")
                lblDeleveryCost = Val(CostOfDelivery * (1 + (modGame.DeliveryCostTaxPer / 100)) * countOfDelevery).ToString("N2")
            End If
        End If
        'gift Cart
        Dim dtAllCostAndTotalGiftPaymentData As DataTable = SalesReportUI.dtAllCostAndTotalGiftPaymentData(FromDate, ToDate, StartTime, EndTime, My.Settings.UserId, -1, -1, -1, -1, "Select All", 0, 0, POSBuissnes.CSModule.GetPos, -1, "", modGame.CompanyIncludeTax, modGame.SalePriceType)
        If dtAllCostAndTotalGiftPaymentData.Rows.Count > 0 Then
            lblGiftTotalValue = Val(dtAllCostAndTotalGiftPaymentData.Rows(0)("TotalPrice").ToString).ToString("N2")
        End If
        'PointValue
        Dim dtAllPointValueData As DataTable = SalesReportUI.dtAllPointValueData(FromDate, ToDate, StartTime, EndTime, My.Settings.UserId, -1, -1, -1, -1, "Select All", 0, 0, POSBuissnes.CSModule.GetPos, -1, "", modGame.CompanyIncludeTax, modGame.SalePriceType)
        If dtAllPointValueData.Rows.Count > 0 Then
            lblPointValue = Val(dtAllPointValueData.Rows(0)("PointValue").ToString).ToString("N2")
        End If
        'Gift Card
        Dim DtTotalGiftCard As DataTable = SalesReportUI.TotalGiftCardData(FromDate, ToDate, StartTime, EndTime, -1, -1, -1, POSBuissnes.CSModule.GetPos)
        If DtTotalGiftCard.Rows.Count > 0 Then
            lblGiftCard = Val(DtTotalGiftCard.Rows(0)("TotalGift_Value").ToString).ToString("N2")
        End If
        ' Cash already received by earlier receipts in the window. It is subtracted so the result
        ' is what is still in the drawer.
        dTotalReceiptValue = POSBuissnes.RecepitCash.GetValueOfReceiptValue(FromDate, ToDate, StartTime, EndTime)
        ' Cash = invoice cash − expenses − refunds + delivery value − delivery cost − gift
        ' payments + gift cards sold + opening balance − points + receipt vouchers − cash already
        ' received. Example: 500 − 50 − 20 + 30 − 10 − 0 + 0 + 100 − 0 + 40 − 200 = 390. The
        ' string terms are converted to numbers by the arithmetic.
        lblCashTotal = Val(CashInvoice - lblExpenses - RetSal + CDbl(lblDeleveryValue) - CDbl(lblDeleveryCost) - lblGiftTotalValue + lblGiftCard + CDbl(lblBeginValue) - lblPointValue + lblReceipts - dTotalReceiptValue).ToString("N2")
        ' The function returns the value by assigning to its own name, so the "N2" text is
        ' converted back to Double on return.
        GetCashBox = lblCashTotal
    End Function
    Private Sub frmReceiptCash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The drawer figure is worked out before the keypad opens, so the user sees the expected
        ' cash while entering the received amount.
        txtCashInDrawer.Text = GetCashBox()

        ReadValue(True)
        ' Setting MinDate and Value below can change the pickers' values. Their ValueChanged
        ' handlers then call GetCashBox again for the narrowed range.
        dtpStartDate.MaxDate = Date.Now
        dtpEndDate.MaxDate = Date.Now
        lblReceiptCashLastTime.Text = POSBuissnes.RecepitCash.GetDateMaxRecepitCashValue()
        ' The pickers cannot go earlier than the last saved cash close, so each close covers only
        ' the sales after the previous one.
        dtpStartDate.MinDate = lblReceiptCashLastTime.Text
        dtpEndDate.MinDate = lblReceiptCashLastTime.Text
        dtpStartDate.Value = lblReceiptCashLastTime.Text
    End Sub
    ''' <summary>
    ''' The parameters are untyped. Dates are reformatted as day/month/year text into the shared
    ''' variables module, and the times are stored as given.
    ''' </summary>
    Friend Sub printZcash(ByVal userFdate, ByVal userTdate, ByVal userFtime, ByVal userTtime, ByVal Capten_No, ByVal Pno)
        variables.userFdate = Format(userFdate, "dd/MM/yyyy")

        variables.userTdate = Format(userTdate, "dd/MM/yyyy")
        variables.userFtime = userFtime
        variables.userTtime = userTtime
        ' FillExpenses and FillGV_AllMasterInvoice run before the report because
        ' FillGV_AllMasterInvoice rebuilds CashInvoice, txtTotalCost and lblCashTotal, which are
        ' passed to the report header.
        FillExpenses(variables.userFdate, variables.userTdate, userFtime, userTtime, Capten_No, Pno) ' outlay
        FillGV_AllMasterInvoice(variables.userFdate, variables.userTdate, userFtime, userTtime, Capten_No, Pno) ' cash Total


        FilldataMasterReturnProducts(variables.userFdate, variables.userTdate, userFtime, userTtime, Capten_No, Pno)
        Dim form As New QuaneTec.frmCrystal_ReportsViewer
        Dim dt As New DataTable
        Dim dtZdiscount As New DataTable
        ' dt becomes the report's data source. The copy in dtZdiscount is walked below to total
        ' the discount and service columns.
        dt = POSBuissnes.SalesReportMaker.printZDiscountreport(variables.userFdate, variables.userTdate, Format(variables.userFtime, "hh:mm:ss tt"), Format(variables.userTtime, "hh:mm:ss tt"), Capten_No, Pno)
        dtZdiscount = POSBuissnes.SalesReportMaker.printZDiscountreport(variables.userFdate, variables.userTdate, Format(variables.userFtime, "hh:mm:ss tt"), Format(variables.userTtime, "hh:mm:ss tt"), Capten_No, Pno)
        Dim DiscountValue, ServiceValue As Double
        Dim Discount, Sell_Price, Service As Double
        ' DiscountValue and ServiceValue start at 0 and add up the Discount and Service columns of
        ' every row. With no rows, both stay 0.
        For c = 0 To dtZdiscount.Rows.Count - 1
            Discount = dtZdiscount.Rows(c)("Discount")
            Sell_Price = dtZdiscount.Rows(c)("Sell_Price")
            Service = dtZdiscount.Rows(c)("Service")
            DiscountValue += Discount
            ServiceValue += Service
        Next
        If modGame.InterfaceLanguage = modGame.InterfaceArabic Then
            ' DirectPrintZreport is a property taking the header values as arguments. Assigning dt
            ' to it sends the data to the printer.
            form.DirectPrintZreport("SelesZByDayAr2", "Mass", variables.userFdate, variables.userTdate, Format(variables.userFtime, "hh:mm:ss tt"), Format(variables.userTtime, "hh:mm:ss tt"), lblCashTotal, lblBeginValue, lblDeleveryCost, lblDeleveryValue, lblPaymentValue, lblTotalReturnValue, lblTotalCostValue, txtTotalCost, " ", DiscountValue, ServiceValue) = dt
        Else
            form.DirectPrintZreport("SelesZByDayAr2", "Mass", variables.userFdate, variables.userTdate, Format(variables.userFtime, "hh:mm:ss tt"), Format(variables.userTtime, "hh:mm:ss tt"), lblCashTotal, lblBeginValue, lblDeleveryCost, lblDeleveryValue, lblPaymentValue, lblTotalReturnValue, lblTotalCostValue, txtTotalCost, " ", DiscountValue, ServiceValue) = dt
        End If
    End Sub
    ''' <summary>
    ''' Works out delivery value and cost for the given captain and point in locals. These locals
    ''' share their names with form fields and hide them inside this method.
    ''' </summary>
    Private Sub FillExpenses(ByVal userFdate As Date, ByVal userTdate As Date, ByVal userFtime As Date, ByVal userTtime As Date, ByVal Capten_No As Integer, ByVal Pno As Integer)
        Dim lblBeginValue As String = "0.000"
        Dim lblExpenses As Double = "0.000"
        Dim lblReceipts As Double = "0.000"
        Dim lblDeleveryValue As String = "0.000"
        Dim lblDeleveryCost As String = "0.000"
        Dim CostOfDelivery As Double
        Dim ValueOfDelivery As Double
        ' TotalReturnsValue, modGame.DeliveryValue and lblExpenses are passed to the count lookup,
        ' as in GetCashBox. The returned count multiplies the per-delivery figures below.
        Dim countOfDelevery As Integer = POSBuissnes.PrintCrystalReport.GetDeleveryCount(userFdate, userTdate, Capten_No, Pno, userFtime, userFtime, TotalReturnsValue, modGame.DeliveryValue, lblExpenses, modGame.CalDelValWithSalesReport, modGame.CalDelCostWithSalesReport, "")

        If modGame.CalDelCostWithSalesReport = True Then
            CostOfDelivery = POSBuissnes.PrintCrystalReport.GetTheCostOfDelivery(1)
        Else
            CostOfDelivery = 0
        End If
        If modGame.CalDelValWithSalesReport = True Then
            ValueOfDelivery = modGame.DeliveryValue
        Else
            ValueOfDelivery = 0
        End If

        Dim dst As DataTable
        dst = POSBuissnes.Expense.GetAll_PointSalesByDate(userFdate, userTdate, Capten_No, Pno)
        If dst.Rows.Count > 0 Then
            lblExpenses = Val(dst.Rows(0)("Exp_Value").ToString).ToString("N2")
        End If

        dst = POSBuissnes.ReceiptVoucher.GetAll_PointreceiptsByDate(userFdate, userTdate, Capten_No, Pno)
        If dst.Rows.Count > 0 Then
            lblReceipts = Val(dst.Rows(0)("Receipt_Voucher_Val").ToString).ToString("N2")
        End If
        dst = POSBuissnes.BeginValue.GetBeginValueFromDateToDate(userFdate, userTdate, Pno)
        If dst.Rows.Count > 0 Then
            lblBeginValue = Val(dst.Rows(0)("SumCashValue").ToString).ToString("N2")
        End If
        'delevery
        If modGame.CompanyIncludeTax = False Then
            lblDeleveryValue = (ValueOfDelivery * countOfDelevery).ToString("N2")
            lblDeleveryCost = (CostOfDelivery * countOfDelevery).ToString("N2")
        Else
            If modGame.SalePriceType = 1 Then
                lblDeleveryValue = (ValueOfDelivery * countOfDelevery).ToString("N2")
                lblDeleveryCost = (CostOfDelivery * countOfDelevery).ToString("N2")
            Else
                lblDeleveryValue = (ValueOfDelivery * (1 + (modGame.DeliveryTaxPer / 100)) * countOfDelevery).ToString("N2")
                lblDeleveryCost = (CostOfDelivery * (1 + (modGame.DeliveryCostTaxPer / 100)) * countOfDelevery).ToString("N2")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Recomputes invoice cash and the total paid for the Z print. The time window comes from the
    ''' StartTime/EndTime fields that GetCashBox set, not from userFtime/userTtime.
    ''' </summary>
    Public Sub FillGV_AllMasterInvoice(ByVal userFdate As Date, ByVal userTdate As Date, ByVal userFtime As Date, ByVal userTtime As Date, ByVal Capten_No As Integer, ByVal Pno As Integer)
        ' These Integer locals have the same names as the form fields and hide them. The figures
        ' below are stored only here.
        Dim lblTotalCostValue As Integer
        Dim lblPaymentValue As Integer
        Dim lblTotalProfitValue As Integer
        Dim lblTotalReturnValue As Integer
        Dim CountInvoice As Integer
        Dim NoReturnInvoice As Integer
        Dim payRow As Integer
        Dim TotalSaleInvoice As String
        CashInvoice = "0.000"
        dtAllMasterInvoice = New DataTable
        dtAllMasterInvoice = POSBuissnes.SalesReportMaker.dtAllMasterInvoices(True, userFdate, userTdate, StartTime, EndTime, Capten_No, -1, -1, -1, -1, -1, -1, Val("") / 100, Val("") / 100, Pno, -1, -1, "Invoice_No", "", 0, 0, 0, 0, -1, -1, 0)
        Dim dtAllCostAndTotalPayment As DataTable = New DataTable
        ' Val("") is 0, so both amount bounds passed to the query are 0 / 100 = 0.
        dtAllCostAndTotalPayment = SalesReportUI.dtAllCostAndTotalPayment(userFdate, userTdate, StartTime, EndTime, Capten_No, -1, -1, -1, -1, -1, "Select All", Val("") / 100, Val("") / 100, Pno, modGame.CompanyIncludeTax, modGame.SalePriceType, -1, False, -1, "Invoice_No", 0)
        POSBuissnes.SalesReportMaker.dtAllCostAndTotalValueOfReturnProduct(userFdate, userTdate, StartTime, EndTime, TotalRetuensProfit, TotalReturnsValue, TotalReturnsValueWithTax, TotalReturnCost, Capten_No, modGame.CompanyIncludeTax, modGame.SalePriceType, -1, -1, -1, -1, -1, -1, -1, 0)


        If dtAllCostAndTotalPayment.Rows.Count > 0 Then
            If IsDBNull(dtAllCostAndTotalPayment.Rows(0)("TotalCost")) Or IsDBNull(dtAllCostAndTotalPayment.Rows(0)("TotalPrice")) Then
                lblTotalCostValue = 0
                lblPaymentValue = 0
                lblTotalProfitValue = 0
                lblTotalReturnValue = 0


            Else
                lblTotalCostValue = Val(dtAllCostAndTotalPayment.Rows(0)("TotalCost") - TotalReturnCost).ToString("N2")
                lblPaymentValue = Val(dtAllCostAndTotalPayment.Rows(0)("TotalPrice")).ToString("N2")
                lblTotalProfitValue = Val((Val(dtAllCostAndTotalPayment.Rows(0)("TotalPrice")) - Val(dtAllCostAndTotalPayment.Rows(0)("TotalCost")) - TotalRetuensProfit) - Val(lblExpenses)).ToString("N2")
                lblTotalReturnValue = TotalReturnsValue.ToString("N2")
            End If
        Else
            lblTotalCostValue = 0
            lblPaymentValue = 0
            lblTotalProfitValue = 0
            lblTotalReturnValue = 0
        End If
        ' Later lines read the return and credit totals from the fields that the return-product
        ' call above received.
        lblTotalReturnValue = TotalReturnsValue.ToString("N2")
        CountInvoice = dtAllMasterInvoice.Rows.Count
        txtTotalCost = "0.000"
        If dtAllMasterInvoice.Rows.Count > 0 Then
            Dim TotalInvoice As Double = 0S
            lblTotalReturnValue = TotalReturnsValue.ToString("N2")
            CountInvoice = dtAllMasterInvoice.Rows.Count
            NoReturnInvoice = 0
            ' TotalInvoice is 0, so "N4" gives "0.0000" and dropping the last character leaves
            ' "0.000".
            TotalSaleInvoice = TotalInvoice.ToString("N4")

            TotalSaleInvoice = TotalSaleInvoice.Substring(0, TotalSaleInvoice.Length - 1)

            Dim TotalSaleInvoiceValue As Double = 0S
            For i = 0 To dtAllMasterInvoice.Rows.Count - 1
                ' Credit sales (payment_type_No 7) are left out of CashInvoice, as in GetCashBox.
                If (dtAllMasterInvoice.Rows(i)("CardType").ToString = "" And dtAllMasterInvoice.Rows(i)("payment_type_No").ToString <> 7) Then
                    CashInvoice = Val(CashInvoice) + Val(dtAllMasterInvoice.Rows(i)("Paid_Value").ToString)
                End If
                TotalSaleInvoiceValue = TotalSaleInvoiceValue + Val(dtAllMasterInvoice.Rows(i)("Paid_Value").ToString)

            Next

            ' "N3" shows the full paid total to three decimals with group separators, for example
            ' 1234.5 becomes "1,234.500" under an English culture.
            txtTotalCost = TotalSaleInvoiceValue.ToString("N3")

            ' If dtGetDifferPrice throws, the method exits here and Me.lblCashTotal keeps whatever
            ' value GetCashBox gave it.
            Try
                Dim TotalSaleInvoiceProfit = POSBuissnes.SalesReportMaker.dtGetDifferPrice()
            Catch ex As Exception
                Exit Sub
            End Try
        Else

            txtTotalCost = "0.000"
        End If

        Dim retSalary As Double = 0.0
        retSalary = TotalReturnsValueWithTax
        ' Expenses, delivery, gifts, opening balance, points and receipts are the form fields last
        ' set by GetCashBox. It uses the same terms as GetCashBox except dTotalReceiptValue, and
        ' formats to three decimals.
        Me.lblCashTotal = (CashInvoice - lblExpenses - retSalary + CDbl(lblDeleveryValue) - CDbl(lblDeleveryCost) - lblGiftTotalValue + lblGiftCard + CDbl(lblBeginValue) - lblPointValue + lblReceipts).ToString("0.000")

    End Sub
    ''' <summary>
    ''' Adds up the TotalRetInv column of the return invoices in the window, using the
    ''' StartTime/EndTime fields for the times.
    ''' </summary>
    Private Sub FilldataMasterReturnProducts(ByVal userFdate As Date, ByVal userTdate As Date, ByVal userFtime As Date, ByVal userTtime As Date, ByVal Capten_No As Integer, ByVal Pno As Integer)
        Dim i As Integer
        Dim CountRetInv As Integer
        Dim TotalSelesVal As Double = 0.0
        Dim dt As DataTable
        dt = POSBuissnes.SalesReportMaker.dtAllMasterReturnProducts1(userFdate, userTdate, -1, Capten_No, StartTime, EndTime, -1, -1, modGame.CompanyIncludeTax, modGame.SalePriceType, -1)

        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                ' Each running sum is rounded to three decimals as text and converted back: 2.5 +
                ' 1.25 gives "3.750", which is 3.75.
                TotalSelesVal = (Val(TotalSelesVal) + Val(dt.Rows(i)("TotalRetInv").ToString)).ToString("0.000")
            Next
            CountRetInv = dt.Rows.Count
        Else
            CountRetInv = 0
        End If
    End Sub

    Private Sub brnDoeAndSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles brnDoeAndSave.Click
        ' A drawer value of 0 stops the close before anything is saved or printed.
        If Val(txtCashInDrawer.Text) = 0.0 Then
            If modGame.InterfaceLanguage = modGame.InterfaceArabic Then
                SharedFunction.ShowMessageFunction("قيمة النقد في الكاش لا تسمح باغلاق الكاش ")
            Else
                SharedFunction.ShowMessageFunction("Cash In Drawer Equal 0 , Please Check Date And Value")
            End If
            Exit Sub
        End If

        ' The received amount may not exceed the drawer: 390 in the drawer with 400 entered gives
        ' −10, so the close is refused and focus returns to the entry box.
        If Val(txtCashInDrawer.Text) - Val(txtReceiptValue.Text) < 0 Then
            If modGame.InterfaceLanguage = modGame.InterfaceArabic Then
                SharedFunction.ShowMessageFunction(" قيمة النقد المستلم اكبر من القيمة الموجودة بالدرج , يجب ادخال القيمة بشكل صحيح")
            Else
                SharedFunction.ShowMessageFunction("Receipt Value More Than  Of Cash In Drawer , Please Check Receipt Value")
            End If

            txtReceiptValue.SelectAll()
            txtReceiptValue.Focus()
            Exit Sub
        End If

        ' Arguments are evaluated left to right, so GetCashBox() runs again before CashInvoice and
        ' RetSal are read. All three saved figures come from the same fresh calculation.
        Result = POSBuissnes.RecepitCash.SaveRecepitCash(POSBuissnes.RecepitCash.GetMaxRecepitCash, Date.Now, My.Settings.UserId, POSBuissnes.CSModule.GetPos, txtReceiptValue.Text, "", nUserIDThatOpenThisForm, GetCashBox(), CashInvoice, RetSal)
        Dim Capten_No As Integer = My.Settings.UserId
        Dim Pno As Integer = POSBuissnes.CSModule.GetPos
        ' A printing failure is caught and ignored, so whether the close succeeded is still
        ' decided by Result alone.
        Try
            printZcash(userFdate, userTdate, userFtime, userTtime, Capten_No, Pno)

        Catch ex As Exception

        End Try
        ' SaveRecepitCash returns 1 when the close is saved. Only then is the form closed.
        If Result = 1 Then
            ' The optional short report covers today's date with the current time window. When
            ' SalePriceType is not 1, it receives the delivery value with DeliveryTaxPer added.
            If modGame.PrintShortReportInCloseCash = True Then
                Dim r As New frmCrystal_ReportsViewer
                If modGame.SalePriceType = 1 Then
                    r.r = POSBuissnes.PrintCrystalReport.FillTheCrystal_TotalSalesByPaymentsType(Date.Now.ToShortDateString, Date.Now.ToShortDateString, My.Settings.UserId, POSBuissnes.CSModule.GetPos, StartTime, EndTime, TotalReturnsValueWithTax, modGame.DeliveryValue, lblExpenses, modGame.CalDelValWithSalesReport, modGame.CalDelCostWithSalesReport, modGame.CompanyIncludeTax, lblGiftTotalValue, "", lblBeginValue, lblPointValue, lblGiftCard, lblReceipts, lblReceipts2, 0, 0, "0", "0", 0, 0)
                Else
                    r.r = POSBuissnes.PrintCrystalReport.FillTheCrystal_TotalSalesByPaymentsType(Date.Now.ToShortDateString, Date.Now.ToShortDateString, My.Settings.UserId, POSBuissnes.CSModule.GetPos, StartTime, EndTime, TotalReturnsValueWithTax, (modGame.DeliveryValue * (1 + (modGame.DeliveryTaxPer / 100))), lblExpenses, modGame.CalDelValWithSalesReport, modGame.CalDelCostWithSalesReport, modGame.CompanyIncludeTax, lblGiftTotalValue, "", lblBeginValue, lblPointValue, lblGiftCard, lblReceipts, lblReceipts2, 0, 0, "0", "0", 0, 0)
                End If


                ' Shown modally and then disposed, so the close continues only after the user
                ' dismisses the report.
                r.ShowDialog()
                r.Dispose()
            End If
            Try
                Dim frm1 As New frmCrystal_ReportsViewer

                ' The Z reading asks for the close keyed by GetMaxRecepitCash minus one, read
                ' after the save above.
                dt = POSBuissnes.SalesReportMaker.ZReading(POSBuissnes.RecepitCash.GetMaxRecepitCash - 1)
                If modGame.InterfaceLanguage = modGame.InterfaceArabic Then
                    frm1.DirectPrint("ZreadingArabic", modGame.CashPriterName, "", "", "", "") = dt
                Else
                    frm1.DirectPrint("Zreading", modGame.CashPriterName, "", "", "", "") = dt
                End If

            Catch ex As Exception

            End Try

            If modGame.InterfaceLanguage = modGame.InterfaceArabic Then
                SharedFunction.ShowMessageFunction("تمت عمليه اغلاق النقطة وتصفير الكاش")
            Else
                SharedFunction.ShowMessageFunction("Has the process of closing point and reset Cache")
            End If
            ' The form closes only on a successful save. After a failure it stays open so the user
            ' can try again.
            Me.Close()
        Else
            If modGame.InterfaceLanguage = modGame.InterfaceArabic Then
                SharedFunction.ShowMessageFunction("لم تتم عملية الاغلاق")
            Else
                SharedFunction.ShowMessageFunction("Fail process of closing point")
            End If
        End If
    End Sub
    ''' <summary>
    ''' dt is the Z reading table used by the save handler. Result holds SaveRecepitCash's return
    ''' value.
    ''' </summary>
    Dim dt As DataTable
    Dim Result As Integer
    ''' <summary>
    ''' Opens the numeric keypad. When called from Load, a prompt appears first. Only a value above
    ''' 0 replaces txtReceiptValue, so cancelling or entering 0 keeps the previous amount.
    ''' </summary>
    Private Sub ReadValue(Optional ByVal bCallFromLoad As Boolean = False)
        Using frm As New QuaneTec.frm_Keypad(-1)
            If bCallFromLoad = True Then
                If modGame.InterfaceLanguage = modGame.InterfaceArabic Then
                    SharedFunction.ShowMessageFunction("ادخل قيمة النقد المستلم")
                Else
                    SharedFunction.ShowMessageFunction("Enter the recipient's cash value")
                End If
            End If
            ' Set just before the keypad is shown, so the keypad runs with this flag on.
            modGame.bAllowSetMinimumAmountForKeypad = True
            frm.ShowDialog()
            If Val(frm.returnVlue) > 0 Then
                txtReceiptValue.Text = frm.returnVlue
            End If
        End Using
    End Sub
    ''' <summary>
    ''' Runs on txtReceiptValue key presses whatever the handler's name. gModule.numeric_ receives
    ''' the event args together with ValidType.Number.
    ''' </summary>
    Private Sub mtbStartDiscount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtReceiptValue.KeyPress
        gModule.numeric_(Me.txtReceiptValue, e, gModule.ValidType.Number)
    End Sub
    Private Sub mtbStartTime_TypeValidationCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.TypeValidationEventArgs) Handles mtbStartTime.TypeValidationCompleted

        ' An invalid non-empty time is flagged in ErrorProviderTime and the total is not
        ' refreshed. While the error stays, GetCashBox ignores this box and uses 00:00:00.
        If e.IsValidInput = False Then
            If mtbStartTime.Text.Trim <> ":" Then
                ErrorProviderTime.SetError(mtbStartTime, "IncorrectTime")
                If modGame.InterfaceLanguage = modGame.InterfaceArabic Then
                    SharedFunction.ShowMessageFunction("وقت غير صحيح")
                Else
                    SharedFunction.ShowMessageFunction("Incorrect Time")
                End If
            Else

                ' An empty mask is not a mistake: the error is cleared and the total is recomputed
                ' from the start of the day.
                ErrorProviderTime.SetError(mtbStartTime, "")
                txtCashInDrawer.Text = GetCashBox()
            End If
        Else
            ErrorProviderTime.SetError(mtbStartTime, "")
            txtCashInDrawer.Text = GetCashBox()
        End If
    End Sub

    Private Sub mtbEndTime_TypeValidationCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.TypeValidationEventArgs) Handles mtbEndTime.TypeValidationCompleted

        If e.IsValidInput = False Then
            If mtbEndTime.Text.Trim <> ":" Then
                ' Same rule as the start time. While this error is set, GetCashBox uses 23:59:59
                ' for the end.
                ErrorProviderTime.SetError(mtbEndTime, "IncorrectTime")
                If modGame.InterfaceLanguage = modGame.InterfaceArabic Then
                    SharedFunction.ShowMessageFunction("وقت غير صحيح")
                Else
                    SharedFunction.ShowMessageFunction("Incorrect Time")
                End If
            Else
                ErrorProviderTime.SetError(mtbEndTime, "")
                txtCashInDrawer.Text = GetCashBox()
            End If

        Else
            ErrorProviderTime.SetError(mtbEndTime, "")
            txtCashInDrawer.Text = GetCashBox()
        End If
    End Sub
    ''' <summary>
    ''' Every change to the window recomputes the drawer figure so txtCashInDrawer always matches
    ''' the selected range.
    ''' </summary>
    Private Sub dtpStartDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpStartDate.ValueChanged
        txtCashInDrawer.Text = GetCashBox()
    End Sub
    Private Sub dtpStartDate_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpStartDate.CloseUp
        txtCashInDrawer.Text = GetCashBox()
    End Sub
    Private Sub dtpEndDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpEndDate.ValueChanged
        txtCashInDrawer.Text = GetCashBox()
    End Sub
    ''' <summary>
    ''' This handler is wired to dtpEndDate.ValueChanged, like the one above, so a change to the end
    ''' date runs GetCashBox twice.
    ''' </summary>
    Private Sub dtpEndDate_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpEndDate.ValueChanged
        txtCashInDrawer.Text = GetCashBox()
    End Sub
    ''' <summary>
    ''' Clicking the receipt box reopens the keypad without the Load prompt.
    ''' </summary>
    Private Sub txtReceiptValue_Click(sender As Object, e As EventArgs) Handles txtReceiptValue.Click
        ReadValue()
    End Sub

End Class
