' Builds Crystal Reports documents for the sales screen. Each function fetches a DataTable from
' the sales data layer, loads an English or Arabic .rpt file from the Rpt folder chosen by the
' shared LanguageOfReportInSalesReportPage setting, binds the table, fills named report parameters
' and returns the ReportDocument for the caller to show or print. Several functions also direct
' the report to the printer named by PrinterNameOfReportInSalesReportPage, and some fall back to a
' WMI search of installed printers when that name is rejected. Within each function, Load has to
' come before VerifyDatabase, SetDataSource and SetParameterValue, because those calls act on the
' fields and parameters of the loaded report.
Imports System.Management
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class PrintCrystalReport


    ''' <summary>
    ''' Daily product-sales report. Its rows come from Get_ReportOfAllSalesByDate with every filter
    ''' passed through, and parameters add the cashier label, time window, point, dates, cash in
    ''' drawer and delivery figures.
    ''' </summary>
    Public Shared Function PrintDailyReportToSalesProducts1111(StartDate, EndDate, CasherID, PointNumber, StartTime, EndTime, BranchNo)

        Dim dt As New DataTable

        dt = SalesReportMaker.Get_ReportOfAllSalesByDate(StartDate, EndDate, CasherID, PointNumber, StartTime, EndTime, BranchNo)
        Dim report As ReportDocument
        report = New ReportDocument
        ' Language 1 selects the English layout, and any other value selects the Arabic one.
        If LanguageOfReportInSalesReportPage = 1 Then
            report.Load("Rpt\DailyReportToSalesProducts.rpt")
        Else
            report.Load("Rpt\DailyReportToSalesProductsArabic.rpt")
        End If
        ' If VerifyDatabase throws, the catch still binds the table, so the data source is set on
        ' both paths.
        Try
            report.VerifyDatabase()
            report.SetDataSource(dt)
        Catch ex As Exception
            report.SetDataSource(dt)
        End Try

        ' A cashier filter takes the name from the first result row, or shows the cashier number
        ' when there are no rows. -1 means all cashiers.
        If CasherID <> -1 Then
            If dt.Rows.Count > 0 Then
                report.SetParameterValue("Cashier", " Cashier:" & dt.Rows(0)("User_Full_Name"))
            Else
                report.SetParameterValue("Cashier", " Cashier:" & CasherID)
            End If
        Else
            report.SetParameterValue("Cashier", "Cashier: All Users")

        End If
        ' An unset time picker gives the bare separator ":", so a trimmed value of ":" means no
        ' start time was chosen and the report shows midnight.
        If StartTime.ToString.Trim <> ":" Then
            report.SetParameterValue("FromTime", StartTime)
        Else
            report.SetParameterValue("FromTime", "00:00")
        End If
        If EndTime.ToString.Trim <> ":" Then
            report.SetParameterValue("ToTime", EndTime)
        Else
            ' With no end time, a start date earlier than the current moment gets the whole day up
            ' to 23:59. A start date of today at 00:00 is still less than Date.Now and so reads
            ' 23:59, while only a start date later than now shows the current time of day.
            If StartDate < Date.Now Then
                report.SetParameterValue("ToTime", "23:59")
            Else

                report.SetParameterValue("ToTime", Date.Now.TimeOfDay)

            End If
        End If
        report.SetParameterValue("PointNumber", PointNumber)

        report.SetParameterValue("FromDate", StartDate)
        ' Cash in drawer is calculated in the data layer from the same filters, but it uses the
        ' shared r_CompID and r_BranchID instead of the BranchNo argument.
        report.SetParameterValue("CashInDrawer", POSDataAccess.SalesReportMakerDataAcces.GetCashInDrawer(StartDate, EndDate, CasherID, PointNumber, StartTime, EndTime, r_CompID, r_BranchID))
        report.SetParameterValue("ToDate", EndDate)
        Dim CountOfDileveryOrder As DataTable
        CountOfDileveryOrder = POSDataAccess.SalesReportMakerDataAcces.CountOfDeliveryOrder(StartDate, EndDate, CasherID, PointNumber, StartTime, EndTime, r_CompID, r_BranchID)
        ' TheCostOfDelivery is a shared value that is read as it stands and is not calculated
        ' here.
        report.SetParameterValue("TheCostOfDelivery", TheCostOfDelivery)
        ' The delivery count is the first cell of the first row, and an empty result gives 0, so
        ' the parameter is assigned in both cases.
        report.SetParameterValue("CountOfDileveryOrder", If(CountOfDileveryOrder.Rows.Count > 0, CountOfDileveryOrder.Rows(0)(0), 0))
        ' Assigning PrinterName throws when the name does not match an installed printer, and the
        ' fallback then searches Win32_Printer for names that contain the configured text.
        Try
            report.PrintOptions.PrinterName = PrinterNameOfReportInSalesReportPage
        Catch ex As Exception
            Try
                ' Backslashes are doubled and single quotes escaped for the WQL string literal,
                ' and the name is wrapped in % wildcards so it matches as a substring.
                Dim query As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrinterNameOfReportInSalesReportPage, "\", "\\"), "'", "\'") & "%'")
                Dim processes As ManagementObjectCollection = query.Get
                ' Each match overwrites the earlier assignment, so with several matches the last
                ' one enumerated is kept, while no match or a failed query leaves the printer as
                ' it was.
                For Each Printer As ManagementObject In processes
                    report.PrintOptions.PrinterName = Printer("name")
                Next
            Catch exe As Exception

            End Try

        End Try


        Return report


    End Function
    ''' <summary>
    ''' Comprehensive invoice-item report built from SP_Select_InvoicesItems. It binds the table and
    ''' chooses the printer, with the same WMI fallback as the daily report, but sets no report
    ''' parameters.
    ''' </summary>
    Public Shared Function ComprehensiveReport(SalePriceType, CasherID, PointNumber, FromDate, ToDate, StarTime, EndTime, CompanyIncludeTax, BranchNo) As ReportDocument
        Dim dt As New DataTable

        dt = SalesReportMaker.SP_Select_InvoicesItems(SalePriceType, CasherID, PointNumber, FromDate, ToDate, StarTime, EndTime, CompanyIncludeTax, BranchNo)
        Dim report As ReportDocument
        report = New ReportDocument
        If LanguageOfReportInSalesReportPage = 1 Then
            report.Load("Rpt\ComprehensiveReportEn.rpt")
        Else
            report.Load("Rpt\ComprehensiveReportar.rpt")
        End If
        Try
            report.VerifyDatabase()
            report.SetDataSource(dt)
        Catch ex As Exception
            report.SetDataSource(dt)
        End Try


        Try
            report.PrintOptions.PrinterName = PrinterNameOfReportInSalesReportPage
        Catch ex As Exception
            Try
                Dim query As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrinterNameOfReportInSalesReportPage, "\", "\\"), "'", "\'") & "%'")
                Dim processes As ManagementObjectCollection = query.Get
                For Each Printer As ManagementObject In processes
                    report.PrintOptions.PrinterName = Printer("name")
                Next
            Catch exe As Exception

            End Try

        End Try


        Return report



    End Function
    ''' <summary>
    ''' Staff meals report whose rows come from StaffMealsInfoForReport, filtered by the dates and
    ''' user. The categ and items arguments reach the report only as display parameters and play no
    ''' part in the query.
    ''' </summary>
    Public Shared Function PrintStaffMealsReport(StartDat, EndDat, UserId, UserNames, categ, items) As ReportDocument

        Dim dt As New DataTable
        dt = POSDataAccess.SalesReportMakerDataAcces.StaffMealsInfoForReport(StartDat, EndDat, UserId, UserNames)

        Dim crystalReport As ReportDocument = New ReportDocument()
        ' Here a value of 1 loads the file without "Ar", while other values load the one
        ' named with it.
        If LanguageOfReportInSalesReportPage = 1 Then
            crystalReport.Load("Rpt\CrystalReportStaffMeals.rpt")
        Else
            crystalReport.Load("Rpt\CrystalReportStaffMealsAr.rpt")
        End If


        ' A VerifyDatabase failure is ignored here, and binding always follows.
        Try
            crystalReport.VerifyDatabase()
        Catch ex As Exception
        End Try


        crystalReport.SetDataSource(dt)
        crystalReport.SetParameterValue("FromDate", StartDat)
        crystalReport.SetParameterValue("ToDate", EndDat)
        crystalReport.SetParameterValue("UserNames", UserNames)
        crystalReport.SetParameterValue("categ", categ)
        crystalReport.SetParameterValue("items", items)
        ' A rejected printer name is ignored here with no WMI fallback, so the report keeps its
        ' default printer.
        Try
            crystalReport.PrintOptions.PrinterName = PrinterNameOfReportInSalesReportPage
        Catch ex As Exception
        End Try

        dt.Dispose()

        Return crystalReport

    End Function


    ''' <summary>
    ''' Returned products report whose rows come from dtAllReturnProductsForReport with the cashier
    ''' filter fixed at -1. The totals come from dtAllCostAndTotalValueOfReturnProduct, which
    ''' receives the four Double variables, and only TotalReturnCost and TotalReturnsValue are then
    ''' given to the report.
    ''' </summary>
    Public Shared Function PrintReturnProductsReport1111(StartDate, EndDate, UseriD, StartTime, EndTime, UserNameP, CashierID, WithTax) As ReportDocument


        Dim dt As New DataTable
        dt = POSDataAccess.SalesReportMakerDataAcces.dtAllReturnProductsForReport(StartDate, EndDate, UseriD, StartTime, EndTime, UserNameP, -1)

        Dim TotalValue, TotalReturnsValue, TotalCost, TotalReturnCost As Double
        SalesReportMaker.dtAllCostAndTotalValueOfReturnProduct(StartDate, EndDate, StartTime, EndTime, TotalValue, TotalReturnsValue, TotalCost, TotalReturnCost, CashierID, WithTax, SalePriceType, -1, -1, -1, -1, -1, -1, -1, 0)

        Dim crystalReport As ReportDocument = New ReportDocument()

        If LanguageOfReportInSalesReportPage = 1 Then
            crystalReport.Load("Rpt\CrystalReportReturnProductsEn.rpt")
        Else
            crystalReport.Load("Rpt\CrystalReportReturnProductsAr.rpt")
        End If
        Try
            crystalReport.VerifyDatabase()
        Catch ex As Exception
        End Try


        crystalReport.SetDataSource(dt)
        crystalReport.SetParameterValue("TotalReturnCost", TotalReturnCost)
        crystalReport.SetParameterValue("TotalReturnsValue", TotalReturnsValue)
        crystalReport.SetParameterValue("FromDate", StartDate)
        crystalReport.SetParameterValue("FromDate", StartDate)
        crystalReport.SetParameterValue("ToDate", EndDate)
        crystalReport.SetParameterValue("UserNameP", UserNameP)

        ' The times are passed on unchanged, so an unset picker reaches the report as ":".
        crystalReport.SetParameterValue("StartTime", StartTime)
        crystalReport.SetParameterValue("EndTime", EndTime)

        Try
            crystalReport.PrintOptions.PrinterName = PrinterNameOfReportInSalesReportPage
        Catch ex As Exception
        End Try

        dt.Dispose()

        Return crystalReport

    End Function
    ''' <summary>
    ''' Totals by day from SalesReport, filtered by the shared r_CompID and r_BranchID. No
    ''' parameters or printer are set, so the report uses its own defaults.
    ''' </summary>
    Public Shared Function printSalesByDay(StartDate, EndDate, StartTime, EndTime) ' SalesReport

        Dim dt As New DataTable
        Dim dtAllTaxValue As New DataTable
        dt = POSDataAccess.SalesReportMakerDataAcces.SalesReport(StartDate, EndDate, StartTime, EndTime, r_CompID, r_BranchID)

        Dim report As ReportDocument
        report = New ReportDocument
        If LanguageOfReportInSalesReportPage = 1 Then
            report.Load("Rpt\TotalSalesByDay.rpt")
        Else
            report.Load("Rpt\TotalSalesByDayArabic.rpt")
        End If

        Try
            report.VerifyDatabase()
        Catch ex As Exception
        End Try
        report.SetDataSource(dt)
        Return report
    End Function
    ''' <summary>
    ''' Purchase tax by day from printPurTax, with the date range and times shown as parameters.
    ''' </summary>
    Public Shared Function printPurTax1111(StartDate, EndDate, StartTime, EndTime)

        Dim dt As New DataTable
        dt = POSDataAccess.SalesReportMakerDataAcces.printPurTax(StartDate, EndDate, StartTime, EndTime)

        Dim report As ReportDocument
        report = New ReportDocument
        If LanguageOfReportInSalesReportPage = 1 Then
            report.Load("Rpt\PurchasesTaxByDayEn.rpt")
        Else
            report.Load("Rpt\PurchasesTaxByDayAr.rpt")
        End If

        Try
            report.VerifyDatabase()
        Catch ex As Exception
        End Try
        report.SetDataSource(dt)
        report.SetParameterValue("FromDate", StartDate)
        report.SetParameterValue("ToDate", EndDate)
        ' An unset picker, whose trimmed value is ":", is replaced after binding but before the
        ' parameters are assigned, so the report shows full-day bounds instead of the bare
        ' separator.
        If StartTime.ToString.Trim = ":" Then
            StartTime = "00.00"
        End If
        If EndTime.ToString.Trim = ":" Then
            EndTime = "23.59"
        End If

        report.SetParameterValue("StartTime", StartTime)
        report.SetParameterValue("EndTime", EndTime)
        Return report

    End Function
    ''' <summary>
    ''' Net tax by day, where only the date range filters the query and no time or printer is set.
    ''' </summary>
    Public Shared Function printNetTax(StartDate, EndDate)

        Dim dt As New DataTable
        dt = POSDataAccess.SalesReportMakerDataAcces.printNetTaxReport(StartDate, EndDate)

        Dim report As ReportDocument
        report = New ReportDocument
        If LanguageOfReportInSalesReportPage = 1 Then
            report.Load("Rpt\NetTaxByDayEn.rpt")
        Else
            report.Load("Rpt\NetTaxByDayAr.rpt")
        End If

        Try
            report.VerifyDatabase()

        Catch ex As Exception
        End Try

        report.SetDataSource(dt)
        report.SetParameterValue("FromDate", StartDate)
        report.SetParameterValue("ToDate", EndDate)
        Return report

    End Function
    ''' <summary>
    ''' Alternative-items report from PrintAlternativeItema, which takes no filter arguments, so
    ''' only the data source and printer are set.
    ''' </summary>
    Public Shared Function GetAlternativeItemaOfProducts1111()
        Dim dt As New DataTable
        dt = SalesReportMaker.PrintAlternativeItema
        Dim report As ReportDocument
        report = New ReportDocument
        If LanguageOfReportInSalesReportPage = 1 Then
            report.Load("Rpt\AltirnativeCRPRitn.rpt")
        Else
            report.Load("Rpt\AltirnativeCRPRitnAR.rpt")

        End If
        Try
            report.VerifyDatabase()
        Catch ex As Exception

        End Try

        report.SetDataSource(dt)
        Try
            report.PrintOptions.PrinterName = PrinterNameOfReportInSalesReportPage
        Catch ex As Exception
        End Try

        Return report

    End Function
    ''' <summary>
    ''' Builds its report from dtAllInformationForSolleLix and adds the delivery value and count.
    ''' </summary>
    Public Shared Function rptAllInformationForSolleLixdt1111(StartDate, EndDate, StartTime, EndTime)

        Dim dt As New DataTable
        dt = SalesReportMaker.dtAllInformationForSolleLix(StartDate, EndDate, StartTime, EndTime)

        Dim report As ReportDocument
        report = New ReportDocument
        If LanguageOfReportInSalesReportPage = 1 Then
            report.Load("Rpt\TorsaTiaEng.rpt")
        Else
            report.Load("Rpt\TorsaTiaEng.rpt")
        End If
        Try
            report.VerifyDatabase()
        Catch ex As Exception
        End Try
        Dim CountOfDileveryOrder As DataTable
        ' The delivery count covers every cashier (-1) and takes the point from
        ' POSDataAccess.SharedModule.PointNumber, not from an argument.
        CountOfDileveryOrder = POSDataAccess.SalesReportMakerDataAcces.CountOfDeliveryOrder(StartDate, EndDate, -1, POSDataAccess.SharedModule.PointNumber, StartTime, EndTime, r_CompID, r_BranchID)
        report.SetDataSource(dt)
        report.SetParameterValue("DeliveryValue", DeliveryValueInGeneral)
        ' The same first-cell-or-zero rule as in the daily report keeps an empty result from
        ' failing.
        report.SetParameterValue("DeliveryCount", If(CountOfDileveryOrder.Rows.Count > 0, CountOfDileveryOrder.Rows(0)(0), 0))
        Return report


    End Function
    ''' <summary>
    ''' Sold quantity by product group, filtered by subcategory, store and branch, with the date and
    ''' time window shown as parameters and the same printer handling, WMI fallback included, as the
    ''' daily report.
    ''' </summary>
    Public Shared Function PrintSoldQtyReportToSalesProducts1111(StartDate, EndDate, StartTime, EndTime, SubCate, StoreNo, BranchNo) As ReportDocument

        Dim dt As New DataTable

        dt = SalesReportMaker.Get_ReportOfGropSales(StartDate, EndDate, StartTime, EndTime, SubCate, StoreNo, BranchNo)
        Dim report As ReportDocument
        report = New ReportDocument
        If LanguageOfReportInSalesReportPage = 1 Then
            report.Load("Rpt\DetailsSalesProductbygroupEn.rpt")
        Else
            report.Load("Rpt\DetailsSalesProductbygroupAr.rpt")
        End If
        Try
            report.VerifyDatabase()
        Catch ex As Exception
        End Try

        report.SetDataSource(dt)

        report.SetParameterValue("FromDate", StartDate)
        report.SetParameterValue("ToDate", EndDate)
        report.SetParameterValue("StartTime", StartTime)
        report.SetParameterValue("EndTime", EndTime)
        Try
            report.PrintOptions.PrinterName = PrinterNameOfReportInSalesReportPage
        Catch ex As Exception
            Try
                Dim query As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrinterNameOfReportInSalesReportPage, "\", "\\"), "'", "\'") & "%'")
                Dim processes As ManagementObjectCollection = query.Get
                For Each Printer As ManagementObject In processes
                    report.PrintOptions.PrinterName = Printer("name")
                Next
            Catch exe As Exception

            End Try

        End Try
        dt.Dispose()
        Return report
    End Function


End Class
