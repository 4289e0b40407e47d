Imports POSBuissnes

Public Class frm_CashInBranches
    ''' <summary>
    ''' Filled once at load from column 10 of company record 1, converted from text to Boolean. It
    ''' decides whether delivery amounts get tax added and is passed to the sales and returns
    ''' queries. Text that is not a Boolean makes the conversion throw, which the load handler's
    ''' outer Try ends silently.
    ''' </summary>
    Dim CompanyIncludeTax As Boolean = False
    ''' <summary>
    ''' These hold formatted numeric text shared by FillExpenses and FillGV_AllMasterInvoice. For
    ''' each connection string FillExpenses must run first, because the final cash sum reads the
    ''' expense, delivery, gift and begin values it leaves here and converts them back to numbers.
    ''' </summary>
    Dim lblCashTotal, lblExpenses, lblGiftTotalValue, TotalReturnsValue, lblBeginValue, lblDeleveryValue, lblDeleveryCost, CashInvoice,
        lblTotalCostValue, lblPaymentValue, lblTotalProfitValue, lblTotalReturnValue, TotalRetuensProfit, TotalReturnsValueWithTax, TotalReturnCost,
        txtTotalCost As String
    ''' <summary>
    ''' ChangeLayoutLanguage runs before InitializeComponent, so it runs before any designer control
    ''' exists.
    ''' </summary>
    Public Sub New()

        ChangeLayoutLanguage()
        ' This call is required by the designer.
        InitializeComponent()

    End Sub
    Private Sub frmCashInBranches_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        VisibleBtn(Me, Me.MdiParent)
    End Sub

    ''' <summary>
    ''' Adds one grid row per branch point, each holding a display name and a connection string,
    ''' then sets the date range and triggers Btn_Refresh. Any failure in the outer Try stops
    ''' loading quietly and leaves the rows added so far.
    ''' </summary>
    Private Sub frmCashInBranches_Load(sender As Object, e As EventArgs) Handles Me.Load
        ChangeLanguage(Me)
        Dim dt As DataSet
        ChangeLanguageGrid(GV_CashInBranch)

        Try
            dt = Company.GetCompanyInformations_ByID(1)
            If dt.Tables(0).Rows.Count > 0 Then
                CompanyIncludeTax = dt.Tables(0).Rows(0).Item(10).ToString
            End If

            Dim dto As DataTable
            Try
                ' If the branch list cannot be read, Load returns before fillDateTime and the
                ' refresh, so every Col_Value cell stays empty.
                dto = Branchs.GetBranchsInformationsToTransferPoint(CompID)
            Catch ex As Exception
                Return
            End Try
            If dto.Rows.Count > 0 Then
                For i As Integer = 0 To dto.Rows.Count - 1
                    ' The row is added before its cells are filled, so a failure inside the inner
                    ' Try leaves an empty row in the grid.
                    GV_CashInBranch.Rows.Add()
                    Try
                        If InterfaceLanguage = InterfaceArabic Then
                            GV_CashInBranch.Rows(GV_CashInBranch.Rows.Count - 1).Cells("Col_BranchName").Value = dto.Rows(i).Item("BranchNameAr").ToString + "  " + dto.Rows(i).Item("Point_AName").ToString
                        Else
                            GV_CashInBranch.Rows(GV_CashInBranch.Rows.Count - 1).Cells("Col_BranchName").Value = dto.Rows(i).Item("BranchNameEn").ToString + "  " + dto.Rows(i).Item("Point_EName").ToString
                        End If

                        ' The CS cell keeps a SQL Server connection string built from the branch's
                        ' instance, password and database. Its 5-second connect timeout limits how
                        ' long each branch query can wait to open a connection.
                        GV_CashInBranch.Rows(GV_CashInBranch.Rows.Count - 1).Cells("CS").Value =
                             "Data Source=" + dto.Rows(i).Item("InstanceName").ToString + ";User Id=sa;Password=" + dto.Rows(i).Item("Password").ToString +
                          ";Connect Timeout=5;Initial Catalog=" + dto.Rows(i).Item("DataBaseName").ToString + ";"
                    Catch ex As Exception

                    End Try
                Next
            End If
            ' Must run before the refresh click, because every branch query reads the date pickers
            ' and the time boxes.
            fillDateTime()
            Btn_Refresh.PerformClick()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub fillDateTime()

        Dim ProgramSetting As String() = POSBuissnes.programsettings.GetAllSettings(PointNumber, CompID, LocalBranchNo)
        ' Zero-padded 24-hour text compares correctly as strings. With StartTime "06:00", 03:15
        ' falls before "06:00:00", so the shift began yesterday; at 10:00 it ends tomorrow.
        If DateTime.Now.ToString("HH:mm:ss") >= "00:00:00" And DateTime.Now.ToString("HH:mm:ss") < StartTime + ":00" Then
            dtpStartDate.Value = DateAdd(DateInterval.Day, -1, dtpStartDate.Value)
        ElseIf StartTime <> "00:00" Then
            ' At or after StartTime the shift runs past midnight, so the end date moves to
            ' tomorrow. With StartTime "00:00" neither test holds, since nothing is earlier than
            ' "00:00:00", and both dates stay unchanged.
            dtpEndDate.Value = DateAdd(DateInterval.Day, 1, dtpEndDate.Value)
        End If
        mtbStartTime.Text = StartTime
        mtbEndTime.Text = EndTime

    End Sub

    ''' <summary>
    ''' Handles Btn_Refresh.Click. Branches are processed one after another on the UI thread, and
    ''' each one's connection is tested before querying it.
    ''' </summary>
    Private Sub btnMove_Click(sender As Object, e As EventArgs) Handles Btn_Refresh.Click
        For i As Integer = 0 To GV_CashInBranch.Rows.Count - 1
            If TestConniction.TestSqlBranchConn(GV_CashInBranch.Rows(i).Cells("CS").Value) = True Then
                GV_CashInBranch.Rows(i).Cells("Col_Value").Value = FillGV_AllMasterInvoice(GV_CashInBranch.Rows(i).Cells("CS").Value)
            Else
                ' An unreachable branch gets the localized no-contact message instead of a value,
                ' so Col_Value can hold either a number or text.
                GV_CashInBranch.Rows(i).Cells("Col_Value").Value = ChangeMessages("Nocontactwiththebranch")
            End If
        Next
    End Sub

    ''' <summary>
    ''' Resets four totals to "0.000" so a branch with no matching rows does not keep the previous
    ''' branch's figures; the delivery fields are always recomputed.
    ''' </summary>
    Private Sub FillExpenses(CS As String)

        lblCashTotal = "0.000"
        lblExpenses = "0.000"
        lblGiftTotalValue = "0.000"
        lblBeginValue = "0.000"
        Dim TheCostOfDeleveryPercent As Double
        Dim DeliveryValuePercent As Double
        Dim DeliveryCount As Integer = POSBuissnes.PrintCrystalReport.GetDeleveryCountBranchs(CS, dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, -1, -1, mtbStartTime.Text, mtbEndTime.Text, TotalReturnsValue, DeliveryValue, lblExpenses, CalDelValWithSalesReport, CalDelCostWithSalesReport, "")
        If CalDelCostWithSalesReport = True Then
            ' The per-delivery cost comes from a call that takes no branch connection string.
            TheCostOfDeleveryPercent = POSBuissnes.PrintCrystalReport.GetTheCostOfDelivery(1)
        Else
            TheCostOfDeleveryPercent = 0
        End If
        If CalDelValWithSalesReport = True Then
            DeliveryValuePercent = DeliveryValue
        Else
            DeliveryValuePercent = 0
        End If
        ' Expenses and begin value are filtered by date only; unlike the delivery and sales
        ' queries, they do not use the time boxes.
        Dim Exp As DataTable = Expense.GetAll_PointSalesByDateBranchs(CS, CDate(dtpStartDate.Value.ToShortDateString), CDate(dtpEndDate.Value.ToShortDateString), -1)
        If Exp.Rows.Count > 0 Then
            lblExpenses = Val(Exp.Rows(0).Item("Exp_Value").ToString).ToString("0.000")
        End If

        Exp = BeginValue.GetBeginValueFromDateToDatebranchs(CS, CDate(dtpStartDate.Value.ToShortDateString), CDate(dtpEndDate.Value.ToShortDateString), -1)
        If Exp.Rows.Count > 0 Then
            lblBeginValue = Val(Exp.Rows(0).Item("SumCashValue").ToString).ToString("0.000")
        End If


        ' Each delivery total is the per-delivery amount times the count, with tax added only when
        ' the company includes tax and SalePriceType is not 1. For example, an amount of 2,
        ' DeliveryTaxPer of 15 and 10 deliveries give 2 × 1.15 × 10 = 23.000.
        If Not CompanyIncludeTax Then
            lblDeleveryValue = ((DeliveryValuePercent) * DeliveryCount).ToString("0.000")
            lblDeleveryCost = ((TheCostOfDeleveryPercent) * DeliveryCount).ToString("0.000")
        Else
            'Calculate Delivery with or without tax If a company has tax
            If SalePriceType = 1 Then
                lblDeleveryValue = ((DeliveryValuePercent) * DeliveryCount).ToString("0.000")
                lblDeleveryCost = ((TheCostOfDeleveryPercent) * DeliveryCount).ToString("0.000")
            Else
                lblDeleveryValue = ((DeliveryValuePercent) * (1 + (DeliveryTaxPer / 100)) * DeliveryCount).ToString("0.000")
                lblDeleveryCost = ((TheCostOfDeleveryPercent) * (1 + (DeliveryCostTaxPer / 100)) * DeliveryCount).ToString("0.000")
            End If
        End If
        Dim dtt As DataTable = SalesReportUI.dtAllCostAndTotalGiftPaymentDataBranchs(CS, dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, mtbStartTime.Text, mtbEndTime.Text, -1, -1, -1, -1, -1, "Select All", -1, -1, -1, -1, "", CompanyIncludeTax, SalePriceType)
        If dtt.Rows.Count > 0 Then
            lblGiftTotalValue = Val(dtt.Rows(0).Item("TotalPrice").ToString).ToString("0.000")
        End If

    End Sub
    Public Function FillGV_AllMasterInvoice(CS As String) As Double
        ' FillExpenses must come first, because the cash formula at the end reads the expense,
        ' delivery, gift and begin values it sets.
        FillExpenses(CS)
        CashInvoice = "0.000"
        Dim dt As New DataTable
        Dim dt1 As New DataTable
        dt = SalesReportUI.dtAllCostAndTotalPaymentBranchs(CS, dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, mtbStartTime.Text, mtbEndTime.Text, -1, -1, -1, -1, -1, "Select All", -1, -1, -1, CompanyIncludeTax, SalePriceType, -1, "Invoice_No")
        dt1 = POSBuissnes.SalesReportMaker.dtAllMasterInvoicesBranchs(CS, True, dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, mtbStartTime.Text, mtbEndTime.Text, -1, -1, -1, -1, -1, "Select All", -1, -1, -1, -1, "Invoice_No")
        ' The return figures passed here are read further down, for cost, profit and the cash
        ' total.
        POSBuissnes.SalesReportMaker.dtAllCostAndTotalValueOfReturnProductBranchs(CS, dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, mtbStartTime.Text, mtbEndTime.Text, TotalRetuensProfit, TotalReturnsValue, TotalReturnsValueWithTax, TotalReturnCost, -1, CompanyIncludeTax, SalePriceType)

        If dt.Rows.Count > 0 Then
            ' If either total is null, all four results become zero.
            If IsDBNull(dt.Rows(0).Item("TotalCost")) = True Or IsDBNull(dt.Rows(0).Item("TotalPrice")) Then
                lblTotalCostValue = 0
                lblPaymentValue = 0
                lblTotalProfitValue = 0
                lblTotalReturnValue = 0
            Else
                lblTotalCostValue = (Val(dt.Rows(0).Item("TotalCost") - TotalReturnCost)).ToString("N2")
                lblPaymentValue = Val(dt.Rows(0).Item("TotalPrice")).ToString("N2")
                ' Profit is price minus cost, minus return profit, minus expenses. For example,
                ' 1000 − 600 − 20 − 50 = 330.00.
                lblTotalProfitValue = Val(Val(dt.Rows(0).Item("TotalPrice")) - Val(dt.Rows(0).Item("TotalCost")) - TotalRetuensProfit - Val(lblExpenses)).ToString("N2")
                lblTotalReturnValue = TotalReturnsValue
            End If
        Else
            lblTotalCostValue = 0
            lblPaymentValue = 0
            lblTotalProfitValue = 0
            lblTotalReturnValue = 0
        End If
        ' This overwrites both branches above, so the return value is always TotalReturnsValue.
        lblTotalReturnValue = TotalReturnsValue
        ' Calculate Total Cash In Sales For All Invoice In Sales Type ( Cash-Card )
        txtTotalCost = "0.000"
        Dim SumByGroupTotalPrice As Double = 0
        For i As Integer = 0 To dt1.Rows.Count - 1
            ' Only invoices with an empty CardType count as cash, but every invoice's Paid_Value
            ' goes into SumByGroupTotalPrice.
            If dt1.Rows(i).Item("CardType").ToString = "" Then
                If dt1.Rows(i).Item("CardType").ToString = "" Then
                    CashInvoice = Val(CashInvoice) + Val(dt1.Rows(i).Item("Paid_Value"))
                End If

            End If
            SumByGroupTotalPrice += dt1.Rows(i).Item("Paid_Value")
        Next
        txtTotalCost = SumByGroupTotalPrice.ToString("N3")
        Dim TotalReturn As Double = 0
        ' Calculate Total Cash Minus Return Cost

        TotalReturn += TotalReturnsValueWithTax

        ' The string fields are converted implicitly. For example, cash invoices 500 − expenses 50
        ' − returns 30 + delivery value 23 − delivery cost 10 − gifts 5 + begin value 100 =
        ' 528.000.
        lblCashTotal = ((CashInvoice - lblExpenses - TotalReturn) + lblDeleveryValue - lblDeleveryCost - lblGiftTotalValue + lblBeginValue).ToString("0.000")
        ' The "0.000" text is converted back to Double on return, and that number becomes the
        ' Col_Value cell.
        Return lblCashTotal
    End Function

End Class
