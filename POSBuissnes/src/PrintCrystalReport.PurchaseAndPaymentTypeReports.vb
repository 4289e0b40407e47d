' Builds Crystal reports for purchases and for sales totals by payment type. Each builder picks an
' English or Arabic report design from LanguageOfReportInSalesReportPage and binds the supplied or
' fetched data to it. Only the English design gets its captions from ChangeReports. The purchase
' builder just returns the bound report. The sales builder pulls several totals from
' SalesReportMakerDataAcces, fills the report parameters, prints one page and then returns the
' report.
Imports System.Data
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports POSDataAccess
Imports System.Drawing
Imports System.Drawing.Text
Imports System.Drawing.Printing
Partial Public Class PrintCrystalReport

#Region "purchasing"

    ''' <summary>
    ''' Binds DT to a purchase report in the chosen language and returns it without printing. There
    ''' is no declared return type, so callers receive an Object that holds the ReportDocument.
    ''' </summary>
    Public Shared Function FillTheCrystal_PurchaseRpt(DT As DataTable)


        ' Both language designs are created up front, and only the one chosen below is bound and
        ' returned.
        Dim Report As New ReportDocument
        Dim englishReport As New PurchasesCrystal
        Dim arabicReport As New PurchasesCrystalArabic

        ' A value of 1 selects the English design. Any other value, including 0, falls through to
        ' the Arabic design, which keeps the captions built into its layout.
        If LanguageOfReportInSalesReportPage = 1 Then
            englishReport.SetDataSource(DT)
            Report = englishReport
            ' Each caption is wrapped in single quotes so the formula field evaluates to a Crystal
            ' string literal rather than an expression.
            Report.DataDefinition.FormulaFields("lblTransType").Text = "'" & ChangeReports("lblTransType") & "'"
            Report.DataDefinition.FormulaFields("lblVoucerNo").Text = "'" & ChangeReports("lblVoucerNo") & "'"
            Report.DataDefinition.FormulaFields("lblSupplier").Text = "'" & ChangeReports("lblSupplier") & "'"
            Report.DataDefinition.FormulaFields("lblStore").Text = "'" & ChangeReports("lblStore") & "'"
            Report.DataDefinition.FormulaFields("lblToStore").Text = "'" & ChangeReports("lblToStore") & "'"
            Report.DataDefinition.FormulaFields("lblDate").Text = "'" & ChangeReports("lblDate") & "'"
            Report.DataDefinition.FormulaFields("lblPayType").Text = "'" & ChangeReports("lblPayType") & "'"
            Report.DataDefinition.FormulaFields("lblInvoiceNo").Text = "'" & ChangeReports("lblInvoiceNo") & "'"
            Report.DataDefinition.FormulaFields("lblBarcode").Text = "'" & ChangeReports("lblBarcode") & "'"
            Report.DataDefinition.FormulaFields("lblCost").Text = "'" & ChangeReports("lblCost") & "'"
            Report.DataDefinition.FormulaFields("lblDiscount").Text = "'" & ChangeReports("lblDiscount") & "'"
            Report.DataDefinition.FormulaFields("lblExpairyDate").Text = "'" & ChangeReports("lblExpairyDate") & "'"
            Report.DataDefinition.FormulaFields("lblBouns").Text = "'" & ChangeReports("lblBouns") & "'"
            Report.DataDefinition.FormulaFields("lblNumberofitems").Text = "'" & ChangeReports("lblNumberofitems") & "'"
            Report.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
            Report.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
            Report.DataDefinition.FormulaFields("lblTax").Text = "'" & ChangeReports("lblTax") & "'"
            Report.DataDefinition.FormulaFields("lblTotal").Text = "'" & ChangeReports("lblTotal") & "'"
            Report.DataDefinition.FormulaFields("lblNet").Text = "'" & ChangeReports("lblNet") & "'"
            Report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
        Else
            arabicReport.SetDataSource(DT)
            Report = arabicReport
        End If
        Return Report

    End Function
#End Region

#Region "SalesRpt"

    ''' <summary>
    ''' Builds, prints and returns the sales summary by payment type. The parameters are untyped, so
    ''' comparisons such as CasherID &lt;&gt; -1 are resolved at run time. The last five parameters
    ''' are optional, and their defaults end up as report parameter values.
    ''' </summary>
    Public Shared Function FillTheCrystal_TotalSalesByPaymentsType(StartDate, EndDate, CasherID, PointNumber, StartTime, EndTime,
                                                      TotalReturnsValue, DeliveryValue,
                                                      ExpensesValue, CalDelValWithSalesReport, CalDelCostWithSalesReport, CompanyIncludeTax, GiftValue, Cashier_Name,
                                                      BeginValue, PointPayValue, GiftCard, Receipts, Receipts2, BranchNo,
                                                      Optional DeliveryCost = 0, Optional TotalVisitors = "0", Optional AvgConPerson = "0", Optional TotalVisaValue = 0, Optional TotalMasterValue = 0)

        Dim DT As New DataTable
        ' The last two arguments are fixed at False and -1, so the main table always comes from
        ' that same query variant for the given filters.
        DT = SalesReportMakerDataAcces.Get_VlaueOfSaleByPaymentsType(StartDate, EndDate, CasherID, PointNumber, StartTime,
                                                                         EndTime, BranchNo, False, -1)

        ' These start at 0 and are passed into dtAllReturnsByPayType before being sent as the
        ' Nocash, NoVisa and NoMaster parameters. If that call does not assign them, the report
        ' shows zero returns.
        Dim CashReturnValue, VisaRetuenValue, MasterReturnValue, CAshier_ALLValue As Double
        Dim Report As New ReportDocument
        Dim englishReport As New TotalSalesByPaymentsType
        Dim arabicReport As New TotalSalesByPaymentsTypeArabic

        If LanguageOfReportInSalesReportPage = 1 Then
            englishReport.SetDataSource(DT)
            Report = englishReport
            Report.DataDefinition.FormulaFields("lblBeginValue").Text = "'" & ChangeReports("lblBeginValue") & "'"
            Report.DataDefinition.FormulaFields("lblTotalPayments").Text = "'" & ChangeReports("lblTotalPayments") & "'"
            Report.DataDefinition.FormulaFields("lblTotalReturnValue").Text = "'" & ChangeReports("lblTotalReturnValue") & "'" '' ' Value of Return
            Report.DataDefinition.FormulaFields("lblExpensesValue").Text = "'" & ChangeReports("lblExpensesValue") & "'"
            Report.DataDefinition.FormulaFields("lblReceiptsCashValue").Text = "'" & ChangeReports("lblReceiptsCashValue") & "'" '' 'Value Of Receipts
            Report.DataDefinition.FormulaFields("lblReceiptsnotCashValue").Text = "'" & ChangeReports("lblReceiptsnotCashValue") & "'" '' ' Not Cash Receipts
            Report.DataDefinition.FormulaFields("lblGiftcard").Text = "'" & ChangeReports("lblGiftcard") & "'"
            Report.DataDefinition.FormulaFields("lblGiftValue").Text = "'" & ChangeReports("lblGiftValue") & "'" '' ''Total Gift Card in Cash Retrurn
            Report.DataDefinition.FormulaFields("lblHashDeliveryOrder").Text = "'" & ChangeReports("lblHashDeliveryOrder") & "'"
            Report.DataDefinition.FormulaFields("lblHashTaxFree").Text = "'" & ChangeReports("lblHashTaxFree") & "'"
            Report.DataDefinition.FormulaFields("lblePointValue").Text = "'" & ChangeReports("lblePointValue") & "'"
            Report.DataDefinition.FormulaFields("lblCashinDrawwer").Text = "'" & ChangeReports("lblCashinDrawwer") & "'"
            Report.DataDefinition.FormulaFields("lblFrom").Text = "'" & ChangeReports("lblFrom") & "'"
            Report.DataDefinition.FormulaFields("lblTo").Text = "'" & ChangeReports("lblTo") & "'"
            Report.DataDefinition.FormulaFields("lblPaymentType").Text = "'" & ChangeReports("lblPaymentType") & "'"
            Report.DataDefinition.FormulaFields("lblTotal").Text = "'" & ChangeReports("lblTotal") & "'"
            Report.DataDefinition.FormulaFields("lblInvoice").Text = "'" & ChangeReports("lblInvoice") & "'"
            Report.DataDefinition.FormulaFields("lblPointHash").Text = "'" & ChangeReports("lblPointHash") & "'"
            Report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
            Report.DataDefinition.FormulaFields("lblTotalvisitors").Text = "'" & ChangeReports("lblTotalvisitors") & "'"
            Report.DataDefinition.FormulaFields("lblAvgVisitors").Text = "'" & ChangeReports("lblAvgVisitors") & "'"
            Report.DataDefinition.FormulaFields("lblTotalReturnVisa").Text = "'" & ChangeReports("lblTotalReturnVisa") & "'"
            Report.DataDefinition.FormulaFields("lblTotalReturnMaster").Text = "'" & ChangeReports("lblTotalReturnMaster") & "'"
            ' Only the English design binds its first subreport to the discount totals. The Arabic
            ' branch leaves its subreports unbound here.
            Dim DT5 As New DataTable
            Report = englishReport
            DT5 = SalesReportMakerDataAcces.DiscountTotalSales(StartDate, EndDate, BranchNo)
            Report.Subreports(0).SetDataSource(DT5) 'Discount Total Sales In Sales Report
        Else
            arabicReport.SetDataSource(DT)
            Report = arabicReport
        End If

        ' The parameters from here on are set for both languages, so both report designs must
        ' declare every one of these parameter names.
        Report.SetParameterValue("FromDate", StartDate)
        Report.SetParameterValue("ToDate", EndDate)

        Report.SetParameterValue("TotalVisitors", TotalVisitors)
        Report.SetParameterValue("AvgVisitors", AvgConPerson)

        Report.SetParameterValue("TotalReturnVias", TotalVisaValue)
        Report.SetParameterValue("TotalReturnMaster", TotalMasterValue)

        SalesReportMakerDataAcces.dtAllReturnsByPayType(StartDate, EndDate, StartTime, EndTime, CashReturnValue, VisaRetuenValue,
                                                        MasterReturnValue, CAshier_ALLValue) 'Value of All Returns By Pay Type
        Report.SetParameterValue("Nocash", CashReturnValue)
        Report.SetParameterValue("NoVisa", VisaRetuenValue)
        Report.SetParameterValue("NoMaster", MasterReturnValue)
        ' A CasherID of -1 stands for all cashiers and gets a generic caption. Any other ID shows
        ' the cashier caption followed by two spaces and Cashier_Name.
        If CasherID <> -1 Then
            Report.SetParameterValue("Cashier", ChangeReports("lblCashier") & "  " & Cashier_Name)
        Else
            Report.SetParameterValue("Cashier", ChangeReports("lblCashierAllUser"))
        End If
        ' A time that trims to ":" alone is treated as no time given, and the start time then
        ' defaults to "00:00 ".
        If StartTime.ToString.Trim <> ":" Then
            Report.SetParameterValue("FromTime", StartTime)
        Else
            Report.SetParameterValue("FromTime", "00:00 ")
        End If
        If EndTime.ToString.Trim <> ":" Then
            Report.SetParameterValue("ToTime", EndTime)
        Else
            ' With no end time, a StartDate earlier than now prints 23:59. Otherwise the current
            ' time of day is printed. A StartDate of today at 00:00 is already earlier than now,
            ' so it also gets 23:59.
            If StartDate < Date.Now Then
                Report.SetParameterValue("ToTime", "23:59")
            Else
                Report.SetParameterValue("ToTime", Date.Now.TimeOfDay)
            End If
        End If
        ' A PointNumber of -1 means all points of sale. The English design takes that caption from
        ' ChangeReports, while the Arabic design gets a fixed Arabic caption.
        If PointNumber <> -1 Then
            Report.SetParameterValue("PointNumber", PointNumber)
        Else
            If LanguageOfReportInSalesReportPage = 1 Then
                Report.SetParameterValue("PointNumber", ChangeReports("lblPointNumber"))
            Else
                Report.SetParameterValue("PointNumber", "جميع نقاط البيع")
            End If
        End If
        ' This lookup filters by the shared r_CompID and r_BranchID rather than the BranchNo
        ' parameter.
        Dim ChashInDrawer As Double = SalesReportMakerDataAcces.GetCashInDrawer(StartDate, EndDate, CasherID, PointNumber, StartTime, EndTime, r_CompID, r_BranchID)  '  Cash in Drawwer
        ' The delivery value is added and the delivery cost subtracted. For example, 1000 in the
        ' drawer plus 50 delivery minus 20 cost prints 1030.
        Report.SetParameterValue("CashInDrawer", ChashInDrawer + DeliveryValue - DeliveryCost)

        Dim DT1 As DataTable
        ' This uses the same filters as the cash-in-drawer lookup. Only the first cell of the
        ' first row is read, so an empty result table would throw at Rows(0).
        DT1 = SalesReportMakerDataAcces.CountOfDeliveryOrder(StartDate, EndDate, CasherID, PointNumber, StartTime, EndTime, r_CompID, r_BranchID)
        Report.SetParameterValue("CountOfDileveryOrder", DT1.Rows(0)(0))

        Report.SetParameterValue("TotalReturnsValue", TotalReturnsValue)
        ' For a company whose prices exclude tax, including delivery cost means both the cost and
        ' DeliveryValue are shown as given. Otherwise the cost is 0, and the value is shown only
        ' when it is positive and CalDelValWithSalesReport is set.
        If CompanyIncludeTax = False Then
            If CalDelCostWithSalesReport = True Then
                ' This uses the shared TheCostOfDelivery, not the DeliveryCost parameter that was
                ' subtracted from the drawer cash above.
                Report.SetParameterValue("TheCostOfDelivery", TheCostOfDelivery)
                Report.SetParameterValue("DeleveryValue", DeliveryValue)
            Else
                Report.SetParameterValue("TheCostOfDelivery", 0)
                If CalDelValWithSalesReport = True Then
                    If DeliveryValue > 0 Then
                        Report.SetParameterValue("DeleveryValue", DeliveryValue)
                    Else
                        Report.SetParameterValue("DeleveryValue", 0)
                    End If
                Else
                    Report.SetParameterValue("DeleveryValue", 0)
                End If
            End If
        Else
            ' With tax included, the delivery cost is grossed up by DeliveryCostTaxPer unless
            ' SalePriceType is 1. For example, a cost of 20 at 15 percent becomes 20 * 1.15 = 23.
            ' The delivery value is decided separately below.
            If CalDelCostWithSalesReport = True Then
                If SalePriceType = 1 Then
                    Report.SetParameterValue("TheCostOfDelivery", TheCostOfDelivery)
                Else
                    Report.SetParameterValue("TheCostOfDelivery", TheCostOfDelivery * (1 + DeliveryCostTaxPer / 100))
                End If
            Else
                Report.SetParameterValue("TheCostOfDelivery", 0)
            End If
            If CalDelValWithSalesReport = True Then
                If DeliveryValue > 0 Then
                    Report.SetParameterValue("DeleveryValue", DeliveryValue)
                Else
                    Report.SetParameterValue("DeleveryValue", 0)
                End If
            Else
                Report.SetParameterValue("DeleveryValue", 0)
            End If
        End If
        Report.SetParameterValue("ExpensesValue", ExpensesValue)
        Report.SetParameterValue("GiftValue", GiftValue)

        Report.SetParameterValue("GiftCard", GiftCard)
        Report.SetParameterValue("Receipts", Receipts)
        '2020-07-17 
        Report.SetParameterValue("Receipts2", Receipts2)
        Report.SetParameterValue("BeginValue", BeginValue)
        Report.SetParameterValue("PointPayValue", PointPayValue)
        ' Setting PrinterName throws when the stored name does not match an installed printer. The
        ' catch block then searches for a close match.
        Try
            Report.PrintOptions.PrinterName = PrinterNameOfReportInSalesReportPage
        Catch
            Try
                'List of Printers
                Dim searcher As New System.Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrinterNameOfReportInSalesReportPage, "\", "\\"), "'", "\'") & "%'")
                Dim collection As System.Management.ManagementObjectCollection = searcher.Get()
                ' Every match is assigned in turn, so the last printer returned wins. If nothing
                ' matches or the query fails, the report keeps its default printer.
                For Each printer As System.Management.ManagementObject In collection
                    Report.PrintOptions.PrinterName = printer("name")
                Next
            Catch ex As Exception

            End Try
        End Try
        Try
            ' Prints one collated copy of page 1 only. Print errors are swallowed, so the caller
            ' still receives the report even when nothing was printed.
            Report.PrintToPrinter(1, True, 1, 1)
        Catch ex As Exception

        End Try
        ' The report is returned after printing, so the caller can also preview or export it with
        ' the same parameters.
        Return Report

    End Function


#End Region

End Class
