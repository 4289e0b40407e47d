' Builds Crystal Reports documents for sales by customer, sales-representative invoices, daily
' sales tax, employee daily work, wasted and sample items, and gift vouchers. Each method gets a
' DataTable from the data-access layer, loads an .rpt file, binds the table, sets any report
' parameters and points the report at a configured printer. When assigning the configured printer
' name throws, a WMI query over Win32_Printer looks for installed printers whose name contains
' that text and assigns the matches instead. Most methods return the document for the caller to
' show or print, while the employee and gift-voucher methods print it themselves.
Imports POSDataAccess
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Management

Partial Public Class PrintCrystalReport
    ''' <summary>
    ''' Returns a sales-by-customer report for the D1 to D2 range and branch; PaymentType defaults
    ''' to -1 and is passed unchanged to SP_InvoicCust.
    ''' </summary>
    Public Shared Function SP_invoice1111(
                                           cust As Integer,
                                           D1 As Date, D2 As Date, BranchNo As Integer, Optional PaymentType As Integer = -1)

        Dim DT1 As New DataTable
        DT1 = SalesReportMaker.SP_InvoicCust(D1, D2, cust, BranchNo, PaymentType)

        Dim Report As New CrystalDecisions.CrystalReports.Engine.ReportDocument

        If LanguageOfReportInSalesReportPage = 1 Then
            Report.Load("Rpt\SalesReportByCust.rpt",
             CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
        Else
            Report.Load("Rpt\SalesReportByCust.rpt",
             CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
        End If

        ' If VerifyDatabase throws, the catch still binds DT1, so the report gets its data whether
        ' or not verification succeeds; a throw from SetDataSource inside the try is also retried
        ' once in the catch.
        Try
            Report.VerifyDatabase()
            Report.SetDataSource(DT1)
        Catch ex As Exception
            Report.SetDataSource(DT1)
        End Try

        ' A name the print engine cannot resolve makes this assignment throw, which starts the WMI
        ' fallback; any failure there is swallowed, and the report keeps whatever printer it
        ' already had.
        Try
            Report.PrintOptions.PrinterName = SharedModule.PrinterNameOfReportInSalesReportPage
        Catch ex As Exception
            Try
                ' Backslashes are doubled and single quotes escaped because both are special
                ' inside a WQL string literal; the % wildcards on both sides make this a contains
                ' match, so a configured 'Kitchen' matches a printer named 'Kitchen Laser'.
                Using query As New ManagementObjectSearcher(
            "Select * from Win32_Printer where name like '%" & Replace(Replace(SharedModule.PrinterNameOfReportInSalesReportPage, "\", "\\"), "'", "\'") & "%'")
                Using searchedPrinters As ManagementObjectCollection = query.Get()

                ' Each match overwrites the previous assignment, so the last printer WMI
                ' enumerates wins, and with no match the name is never set; the Using blocks and
                ' the per-item Dispose release the WMI objects.
                For Each printer As ManagementObject In searchedPrinters
                    Report.PrintOptions.PrinterName = printer("name")
                    printer.Dispose()
                Next printer
                End Using
                End Using
            Catch ex1 As Exception
            End Try
        End Try

        Return Report
    End Function

    ''' <summary>
    ''' Follows the same flow as SP_invoice1111 for the representative invoice layout, filtered by
    ''' Type and CustomerGroups instead of a branch.
    ''' </summary>
    Public Shared Function SP_invoice21111(
                                           cust As Integer,
                                           D1 As Date, D2 As Date, Type As Integer, CustomerGroups As Integer)

        Dim DT1 As New DataTable
        ' -1 is passed in the position where SP_invoice1111 passes its PaymentType, so this report
        ' always uses that default.
        DT1 = SalesReportMaker.SP_InvoicCust2(D1, D2, cust, Type, CustomerGroups, -1)

        Dim Report As New CrystalDecisions.CrystalReports.Engine.ReportDocument

        If LanguageOfReportInSalesReportPage = 1 Then
            Report.Load("Rpt\SalesRepInvoice.rpt",
             CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
        Else
            Report.Load("Rpt\SalesRepInvoice.rpt",
             CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
        End If

        Try
            Report.VerifyDatabase()
            Report.SetDataSource(DT1)
        Catch ex As Exception
            Report.SetDataSource(DT1)
        End Try

        ' Same printer assignment and contains-match WMI fallback as in SP_invoice1111.
        Try
            Report.PrintOptions.PrinterName = SharedModule.PrinterNameOfReportInSalesReportPage
        Catch ex As Exception
            Try
                Dim query As New ManagementObjectSearcher(
                "Select * from Win32_Printer where name like '%" & Replace(Replace(SharedModule.PrinterNameOfReportInSalesReportPage, "\", "\\"), "'", "\'") & "%'")
                Dim searchedPrinters As ManagementObjectCollection = query.Get()

                For Each printer As ManagementObject In searchedPrinters
                    Report.PrintOptions.PrinterName = printer("name")
                Next printer
            Catch ex1 As Exception
            End Try
        End Try

        Return Report
    End Function

    ''' <summary>
    ''' Builds the daily sales-tax report; the parameters are untyped, so dates and branch reach
    ''' printtaxreport and the report parameters as given.
    ''' </summary>
    Public Shared Function printtax1111(ByVal StartDate, ByVal EndDate, ByVal StartTime, ByVal EndTime, ByVal BranchNo)
        ' The incoming StartTime and EndTime are replaced before use, so both the query and the
        ' StartTime and EndTime parameters always cover whole days, 00:00 to 23:59.
        StartTime = "00:00"
        EndTime = "23:59"
        Dim DT As New DataTable
        DT = SalesReportMakerDataAcces.printtaxreport(StartDate, EndDate, StartTime, EndTime, BranchNo)
        Dim Report As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        If LanguageOfReportInSalesReportPage = 1 Then
            Report.Load("POSBuissnes\RptInt\SelesTaxByDayEn.rpt", CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
            ' The English layout receives its captions at run time: each formula field is set to
            ' the ChangeReports text wrapped in single quotes, which makes it a string literal in
            ' Crystal formula syntax. The Arabic layout gets no caption overrides and keeps the
            ' text stored in its file.
            Report.DataDefinition.FormulaFields.Item("lblSalesTaxReport").Text = "'" & ChangeReports("lblSalesTaxReport") & "'"
            Report.DataDefinition.FormulaFields.Item("lblFromDate").Text = "'" & ChangeReports("lblFromDate") & "'"
            Report.DataDefinition.FormulaFields.Item("lblToDate").Text = "'" & ChangeReports("lblToDate") & "'"
            Report.DataDefinition.FormulaFields.Item("lblFromTime").Text = "'" & ChangeReports("lblFromTime") & "'"
            Report.DataDefinition.FormulaFields.Item("lblToTime").Text = "'" & ChangeReports("lblToTime") & "'"
            Report.DataDefinition.FormulaFields.Item("lblValuebeforeta").Text = "'" & ChangeReports("lblValuebeforeta") & "'"
            Report.DataDefinition.FormulaFields.Item("lblTotalValueOfInvoice").Text = "'" & ChangeReports("lblTotalValueOfInvoice") & "'"
            Report.DataDefinition.FormulaFields.Item("lblTotalValueof0").Text = "'" & ChangeReports("lblTotalValueof0") & "'"
            Report.DataDefinition.FormulaFields.Item("lblTotalValueof4").Text = "'" & ChangeReports("lblTotalValueof4") & "'"
            Report.DataDefinition.FormulaFields.Item("lblTotalValueof8").Text = "'" & ChangeReports("lblTotalValueof8") & "'"
            Report.DataDefinition.FormulaFields.Item("lblTotalValueof16").Text = "'" & ChangeReports("lblTotalValueof16") & "'"
            Report.DataDefinition.FormulaFields.Item("lblTotalTaxof4").Text = "'" & ChangeReports("lblTotalTaxof4") & "'"
            Report.DataDefinition.FormulaFields.Item("lblTotalTaxof8").Text = "'" & ChangeReports("lblTotalTaxof8") & "'"
            Report.DataDefinition.FormulaFields.Item("lblTotalTaxof16").Text = "'" & ChangeReports("lblTotalTaxof16") & "'"
            Report.DataDefinition.FormulaFields.Item("lblTotalOfSales").Text = "'" & ChangeReports("lblTotalOfSales") & "'"
            Report.DataDefinition.FormulaFields.Item("lblTotalOfTax").Text = "'" & ChangeReports("lblTotalOfTax") & "'"
            Report.DataDefinition.FormulaFields.Item("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
            Report.DataDefinition.FormulaFields.Item("lblTotalValueof10").Text = "'" & ChangeReports("lblTotalValueof10") & "'"
            Report.DataDefinition.FormulaFields.Item("lblTotalValueof20").Text = "'" & ChangeReports("lblTotalValueof20") & "'"
            Report.DataDefinition.FormulaFields.Item("lblTotalValueof13").Text = "'" & ChangeReports("lblTotalValueof13") & "'"
            Report.DataDefinition.FormulaFields.Item("lblTotalTaxof10").Text = "'" & ChangeReports("lblTotalTaxof10") & "'"
            Report.DataDefinition.FormulaFields.Item("lblTotalTaxof20").Text = "'" & ChangeReports("lblTotalTaxof20") & "'"
            Report.DataDefinition.FormulaFields.Item("lblTotalTaxof13").Text = "'" & ChangeReports("lblTotalTaxof13") & "'"
            Report.DataDefinition.FormulaFields.Item("lblOf4").Text = "'" & ChangeReports("lblOf4") & "'"
            Report.DataDefinition.FormulaFields.Item("lblOf8").Text = "'" & ChangeReports("lblOf8") & "'"
            Report.DataDefinition.FormulaFields.Item("lblOf10").Text = "'" & ChangeReports("lblOf10") & "'"
            Report.DataDefinition.FormulaFields.Item("lblOf13").Text = "'" & ChangeReports("lblOf13") & "'"
            Report.DataDefinition.FormulaFields.Item("lblOf16").Text = "'" & ChangeReports("lblOf16") & "'"
            Report.DataDefinition.FormulaFields.Item("lblOf20").Text = "'" & ChangeReports("lblOf20") & "'"

        Else
            Report.Load("POSBuissnes\RptInt\SelesTaxByDayAr.rpt", CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
        End If
        ' A VerifyDatabase failure is ignored here, and unlike the other methods the data source
        ' and parameters are then set outside any Try.
        Try
            Report.VerifyDatabase()
        Catch ex As Exception
        End Try
        Report.SetDataSource(DT)
        ' FromDate and ToDate take the raw arguments, while the time parameters receive the fixed
        ' whole-day values assigned at the top.
        Report.SetParameterValue("FromDate", StartDate)
        Report.SetParameterValue("ToDate", EndDate)
        Report.SetParameterValue("StartTime", StartTime)
        Report.SetParameterValue("EndTime", EndTime)
        Return Report
    End Function

    ''' <summary>
    ''' Binds the caller's table to the employee daily-work layout, sends it straight to the
    ''' sales-report printer and still returns the document.
    ''' </summary>
    Public Shared Function PrintEmployeeDialyWork1111(EmployeeDialyWork As DataTable, ByVal DisplayEmployee As String)
        Dim Report As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim CanPrint As Boolean = False


        ' The Arabic layout is loaded whatever the language setting is.
        Report.Load("Rpt\EmployeeDailyWorkArabic.rpt",
                        CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)

        Try
            Report.VerifyDatabase()
            Report.SetDataSource(EmployeeDialyWork)
        Catch ex As Exception
            Report.SetDataSource(EmployeeDialyWork)
        End Try

        ' Same printer assignment and contains-match WMI fallback as the methods above.
        Try
            Report.PrintOptions.PrinterName = SharedModule.PrinterNameOfReportInSalesReportPage
        Catch ex As Exception
            Try
                Dim query As New ManagementObjectSearcher(
                "Select * from Win32_Printer where name like '%" & Replace(Replace(SharedModule.PrinterNameOfReportInSalesReportPage, "\", "\\"), "'", "\'") & "%'")
                Dim searchedPrinters As ManagementObjectCollection = query.Get()

                For Each printer As ManagementObject In searchedPrinters
                    Report.PrintOptions.PrinterName = printer("name")
                Next printer
            Catch ex1 As Exception
            End Try
        End Try
        ' One copy, collated, every page of the report.
        Report.PrintToPrinter(1, True, 0, 0)

        Return Report
    End Function

    ''' <summary>
    ''' Builds the wasted and sample items report from the caller's filters plus r_CompID and
    ''' r_BranchID, which come from outside the method rather than from its arguments.
    ''' </summary>
    Public Shared Function PrintAllMasterWastedAndSampleInformationReport(StartDate, EndDate, StarTime, EndTime, Cashier_No, Item_Barcode, Sub_Cat_ID, Tax_Per, Point_Number, MasterWS_Type, Cashier) As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim dr As New IO.DirectoryInfo(IO.Path.Combine(Environment.CurrentDirectory, ".."))

        Dim CanPrint As Integer = 0
        Dim dt As New DataTable
        dt = SalesReportMakerDataAcces.dtAllMasterWastedAndSampleInformationForReport(StartDate, EndDate, StarTime, EndTime, Cashier_No, Item_Barcode, Sub_Cat_ID, Tax_Per, Point_Number, MasterWS_Type, r_CompID, r_BranchID)
        Dim Report As New CrystalDecisions.CrystalReports.Engine.ReportDocument

        ' Language here comes from PrintInvoiceLanguage, not the sales-report language setting
        ' used by the other report methods, and the same setting picks the Cashier caption below.
        If SharedModule.PrintInvoiceLanguage = 1 Then
            Report.Load("Rpt\WastedAndSampleCrystalReport.rpt",
                            CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
        Else
            Report.Load("Rpt\WastedAndSampleCrystalReport.rpt",
            CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
        End If

        Try
            Report.VerifyDatabase()
            Report.SetDataSource(dt)
        Catch ex As Exception
            Report.SetDataSource(dt)
        End Try
        ' Parameters and printer are set only when the query returned rows; with an empty table
        ' the report is returned bound but with its parameters unset and its printer unchanged.
        If dt.Rows.Count > 0 Then
            Report.SetParameterValue("FromDate", StartDate)
            Report.SetParameterValue("ToDate", EndDate)
            If PrintInvoiceLanguage = 1 Then
                ' A Cashier_No of -1 means no cashier filter, so the caption reads All Users;
                ' otherwise it shows the Cashier argument after the label, and the Arabic caption
                ' places the name before the label instead.
                If Cashier_No <> -1 Then
                    Report.SetParameterValue("Cashier", "Cashier: " & Cashier)
                Else
                    Report.SetParameterValue("Cashier", "Cashier: All Users")
                End If

            Else
                If Cashier_No <> -1 Then
                    Report.SetParameterValue("Cashier", Cashier & ": الكاشير")
                Else
                    Report.SetParameterValue("Cashier", "الكاشير : جميع الموظفين")
                End If
            End If

            ' Same printer assignment and contains-match WMI fallback as the methods above.
            Try
                Report.PrintOptions.PrinterName = SharedModule.PrinterNameOfReportInSalesReportPage
            Catch ex As Exception
                Try
                    Dim query As New ManagementObjectSearcher(
"Select * from Win32_Printer where name like '%" & Replace(Replace(SharedModule.PrinterNameOfReportInSalesReportPage, "\", "\\"), "'", "\'") & "%'")
                    Dim searchedPrinters As ManagementObjectCollection = query.Get()

                    For Each printer As ManagementObject In searchedPrinters
                        Report.PrintOptions.PrinterName = printer("name")
                    Next printer
                Catch ex1 As Exception
                End Try
            End Try

        End If
        ' The table is disposed after binding and before the report is handed back to the caller.
        dt.Dispose()
        Return Report

    End Function

    ''' <summary>
    ''' Prints the most recently issued gift voucher on the cash printer and releases the report;
    ''' nothing is returned.
    ''' </summary>
    Public Shared Sub PrintGiftVoucher1111()

        Dim dt As New DataTable
        dt = GiftVoucher.dtGetLastGiftVoucher
        Dim Report As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        If SharedModule.LanguageOfReportInSalesReportPage = 1 Then
            Report.Load("Rpt\GiftVoucherCR.rpt", CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
        Else
            Report.Load("Rpt\GiftVoucherCRArabic.rpt", CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
        End If

        ' Data is bound before VerifyDatabase here, and an exception from either call is
        ' swallowed, so printing goes ahead even if binding failed.
        Try
            Report.SetDataSource(dt)
            Report.VerifyDatabase()
        Catch ex As Exception

        End Try

        ' EndDate is today's date at midnight plus ValidDate days: with ValidDate 30 it falls 30
        ' days after today, and 0 gives today itself.
        Report.SetParameterValue("EndDate", Date.Now.Date.AddDays(SharedModule.ValidDate))
        Try
            ' Uses the cash printer rather than the sales-report printer, with the same
            ' contains-match WMI fallback on failure.
            Report.PrintOptions.PrinterName = SharedModule.CashPrinterName
        Catch ex As Exception
            Try
                Dim query As New ManagementObjectSearcher(
             "Select * from Win32_Printer where name like '%" & Replace(Replace(SharedModule.CashPrinterName, "\", "\\"), "'", "\'") & "%'")
                Dim searchedPrinters As ManagementObjectCollection = query.Get()

                For Each printer As ManagementObject In searchedPrinters
                    Report.PrintOptions.PrinterName = printer("name")
                Next printer
            Catch ex1 As Exception
            End Try
        End Try

        ' As above, prints one collated copy of every page.
        Try
            ' The Finally closes and disposes the report even if printing throws, but the
            ' exception still reaches the caller, and in that case dt is not disposed.
            Report.PrintToPrinter(1, True, 0, 0)
        Finally
            Report.Close()
            Report.Dispose()
        End Try

        dt.Dispose()


    End Sub


End Class
