' Builds Crystal Reports documents for the sales screens: invoice sales per customer, and sales
' tax by day or by invoice. Each function fetches a DataTable from a data-access call and binds it
' to a report class chosen by LanguageOfReportInSalesReportPage. The tax reports also fill label
' formula fields from changeReports and set the date and time parameters. Every function then
' tries to assign a printer, falling back to a WMI printer search, and returns the report without
' printing it.
Imports System.Management
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports POSDataAccess

Partial Public Class PrintCrystalReport



    ''' <summary>
    ''' Returns the bound report as an untyped Object. PaymentType defaults to -1 and is passed
    ''' unchanged to SP_InvoicCust. Both language branches bind the same SalesReportByCust report,
    ''' so the language setting does not change the output here.
    ''' </summary>
    Public Shared Function SP_invoice(cust As Integer, D1 As Date, D2 As Date, BranchNo As Integer, Optional PaymentType As Integer = -1)
        Dim dt_SalesvalueByInvoice As New DataTable
        dt_SalesvalueByInvoice = SalesReportMaker.SP_InvoicCust(D1, D2, cust, BranchNo, PaymentType)
        Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim rptdatesales As New SalesReportByCust

        If LanguageOfReportInSalesReportPage = 1 Then
            rptdatesales.SetDataSource(dt_SalesvalueByInvoice)
            rpt = rptdatesales
        Else
            rptdatesales.SetDataSource(dt_SalesvalueByInvoice)
            rpt = rptdatesales
        End If
        ' Assigning a printer the engine does not accept throws. That error is caught so the
        ' fallback below can search installed printers by partial name instead.
        Try
            rpt.PrintOptions.PrinterName = PrinterNameOfReportInSalesReportPage
        Catch ex As Exception
            Try
                ' Backslashes are doubled and single quotes escaped so the configured name fits
                ' inside a WQL string literal. The surrounding % signs make it a substring match.
                ' If several printers match, the loop leaves the last one assigned. If none match
                ' or the query fails, the printer stays unchanged and the report is still
                ' returned.
                Dim searcher As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" + Replace(Replace(PrinterNameOfReportInSalesReportPage, "\", "\\"), "'", "\'") + "%'")
                Dim coll As ManagementObjectCollection = searcher.[Get]()
                For Each printer As ManagementObject In coll
                    rpt.PrintOptions.PrinterName = printer("name")
                Next
            Catch ex1 As Exception

            End Try
        End Try

        Return rpt
    End Function
    ''' <summary>
    ''' Same flow as SP_invoice, but it uses SalesRepInvoice and passes Type and CustomerGroups
    ''' through to SP_InvoicCust2.
    ''' </summary>
    Public Shared Function SP_invoice2(cust As Integer, D1 As Date, D2 As Date, Type As Integer, CustomerGroups As Integer, BranchNo As Integer)
        Dim dt_SalesvalueByInvoice As New DataTable
        dt_SalesvalueByInvoice = SalesReportMaker.SP_InvoicCust2(D1, D2, cust, Type, CustomerGroups, BranchNo)
        Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim rptdatesales As New SalesRepInvoice

        If LanguageOfReportInSalesReportPage = 1 Then
            rptdatesales.SetDataSource(dt_SalesvalueByInvoice)
            rpt = rptdatesales
        Else
            ' Only this branch guards the binding. If SetDataSource throws here, rpt remains the
            ' blank ReportDocument created above, and that blank document is what gets configured
            ' and returned.
            Try
                rptdatesales.SetDataSource(dt_SalesvalueByInvoice)
                rpt = rptdatesales
            Catch ex As Exception

            End Try

        End If

        ' Same printer fallback as SP_invoice, using the page-level printer name.
        Try
            rpt.PrintOptions.PrinterName = PrinterNameOfReportInSalesReportPage
        Catch ex As Exception
            Try
                Dim searcher As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" + Replace(Replace(PrinterNameOfReportInSalesReportPage, "\", "\\"), "'", "\'") + "%'")
                Dim coll As ManagementObjectCollection = searcher.[Get]()
                For Each printer As ManagementObject In coll
                    rpt.PrintOptions.PrinterName = printer("name")
                Next
            Catch ex1 As Exception

            End Try
        End Try
        Return rpt
    End Function

    ''' <summary>
    ''' The parameters are untyped, so they arrive as Object. The settings array s is read only for
    ''' its printer entry at index 56.
    ''' </summary>
    Public Shared Function printtax(StartDate, EndDate, StartTime, EndTime, BranchNo)
        Dim s As String() = programsettings.GetAllSettings(1, r_CompID, r_BranchID)
        ' Whatever times the caller passed are overwritten, so the query and the report parameters
        ' always cover the whole day from 00:00 to 23:59.
        StartTime = "00:00"
        EndTime = "23:59"
        Dim salesreports As SalesReportMakerDataAcces
        Dim dt_Repsales As New DataTable
        dt_Repsales = salesreports.printtaxreport(StartDate, EndDate, StartTime, EndTime, BranchNo)

        Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim rptdatesales As New SelesTaxByDayEn
        Dim rptdatesalesAr As New SelesTaxByDayAr
        If LanguageOfReportInSalesReportPage = 1 Then
            rptdatesales.SetDataSource(dt_Repsales)
            rpt = rptdatesales
            ' Each label formula receives text from changeReports wrapped in single quotes, so
            ' Crystal evaluates it as a string literal rather than as formula code. Every field
            ' name set here must exist in SelesTaxByDayEn, or the lookup fails with an exception
            ' this function does not catch.
            rpt.DataDefinition.FormulaFields("lblSalesTaxReport").Text = "'" & changeReports("lblSalesTaxReport") & "'"
            rpt.DataDefinition.FormulaFields("lblFromDate").Text = "'" & changeReports("lblFromDate") & "'"
            rpt.DataDefinition.FormulaFields("lblToDate").Text = "'" & changeReports("lblToDate") & "'"
            rpt.DataDefinition.FormulaFields("lblFromTime").Text = "'" & changeReports("lblFromTime") & "'"
            rpt.DataDefinition.FormulaFields("lblToTime").Text = "'" & changeReports("lblToTime") & "'"
            rpt.DataDefinition.FormulaFields("lblValuebeforeta").Text = "'" & changeReports("lblValuebeforeta") & "'"
            rpt.DataDefinition.FormulaFields("lblTotalValueOfInvoice").Text = "'" & changeReports("lblTotalValueOfInvoice") & "'"
            rpt.DataDefinition.FormulaFields("lblTotalValueof0").Text = "'" & changeReports("lblTotalValueof0") & "'"
            rpt.DataDefinition.FormulaFields("lblTotalValueof4").Text = "'" & changeReports("lblTotalValueof4") & "'"
            rpt.DataDefinition.FormulaFields("lblTotalValueof8").Text = "'" & changeReports("lblTotalValueof8") & "'"
            rpt.DataDefinition.FormulaFields("lblTotalValueof16").Text = "'" & changeReports("lblTotalValueof16") & "'"
            rpt.DataDefinition.FormulaFields("lblTotalTaxof4").Text = "'" & changeReports("lblTotalTaxof4") & "'"
            rpt.DataDefinition.FormulaFields("lblTotalTaxof8").Text = "'" & changeReports("lblTotalTaxof8") & "'"
            rpt.DataDefinition.FormulaFields("lblTotalTaxof16").Text = "'" & changeReports("lblTotalTaxof16") & "'"
            rpt.DataDefinition.FormulaFields("lblTotalOfSales").Text = "'" & changeReports("lblTotalOfSales") & "'"
            rpt.DataDefinition.FormulaFields("lblTotalOfTax").Text = "'" & changeReports("lblTotalOfTax") & "'"
            rpt.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & changeReports("lblallcopyrightsreserved") & "'"
            rpt.DataDefinition.FormulaFields("lblTotalValueof10").Text = "'" & changeReports("lblTotalValueof10") & "'"
            rpt.DataDefinition.FormulaFields("lblTotalValueof20").Text = "'" & changeReports("lblTotalValueof20") & "'"
            rpt.DataDefinition.FormulaFields("lblTotalValueof13").Text = "'" & changeReports("lblTotalValueof13") & "'"
            rpt.DataDefinition.FormulaFields("lblTotalTaxof10").Text = "'" & changeReports("lblTotalTaxof10") & "'"
            rpt.DataDefinition.FormulaFields("lblTotalTaxof20").Text = "'" & changeReports("lblTotalTaxof20") & "'"
            rpt.DataDefinition.FormulaFields("lblTotalTaxof13").Text = "'" & changeReports("lblTotalTaxof13") & "'"
            rpt.DataDefinition.FormulaFields("lblOf4").Text = "'" & changeReports("lblOf4") & "'"
            rpt.DataDefinition.FormulaFields("lblOf8").Text = "'" & changeReports("lblOf8") & "'"
            rpt.DataDefinition.FormulaFields("lblOf10").Text = "'" & changeReports("lblOf10") & "'"
            rpt.DataDefinition.FormulaFields("lblOf13").Text = "'" & changeReports("lblOf13") & "'"
            rpt.DataDefinition.FormulaFields("lblOf16").Text = "'" & changeReports("lblOf16") & "'"
            rpt.DataDefinition.FormulaFields("lblOf20").Text = "'" & changeReports("lblOf20") & "'"

        Else
            rptdatesalesAr.SetDataSource(dt_Repsales)
            rpt = rptdatesalesAr
            rpt.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & changeReports("lblallcopyrightsreserved") & "'"
        End If
        ' Parameters are set after the report object is chosen, so both report classes must
        ' declare FromDate, ToDate, StartTime and EndTime. A missing parameter would throw outside
        ' any Try.
        rpt.SetParameterValue("FromDate", StartDate)
        rpt.SetParameterValue("ToDate", EndDate)
        rpt.SetParameterValue("StartTime", StartTime)
        rpt.SetParameterValue("EndTime", EndTime)
        Try
            ' Unlike the invoice reports, the printer name comes from settings entry 56 rather
            ' than PrinterNameOfReportInSalesReportPage. The fallback below searches with that
            ' same setting.
            rpt.PrintOptions.PrinterName = s(56)
        Catch ex As Exception
            Try
                Dim searcher As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(s(56), "\", "\\"), "'", "\'") & "%'")

                Dim coll As ManagementObjectCollection = searcher.[Get]()

                For Each printer As ManagementObject In coll
                    rpt.PrintOptions.PrinterName = printer("name")
                Next

            Catch ex1 As Exception

            End Try
        End Try
        Return rpt
    End Function
    ''' <summary>
    ''' StartTime and EndTime are not parameters of this function. The assignments below therefore
    ''' write to variables of those names in an enclosing scope, and those shared values feed the
    ''' report parameters.
    ''' </summary>
    Public Shared Function printtaxByInvoice(StartDate, EndDate, BranchNo)
        Dim s As String() = programsettings.GetAllSettings(1, r_CompID, r_BranchID)
        StartTime = "00:00"
        EndTime = "23:59"
        Dim salesreports As SalesReportMakerDataAcces
        Dim dt_Repsales As New DataTable
        ' The query receives only the date range and branch. The fixed day times are used for the
        ' report parameters alone.
        dt_Repsales = salesreports.printtaxreportByInvoice(StartDate, EndDate, BranchNo)

        Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim rptdatesales As New SelesTaxByInvoiceEn
        Dim rptdatesalesAr As New SelesTaxByInvoiceAr
        If LanguageOfReportInSalesReportPage = 1 Then
            rptdatesales.SetDataSource(dt_Repsales)
            rpt = rptdatesales
            rpt.DataDefinition.FormulaFields("lblSalesTaxReport").Text = "'" & changeReports("lblSalesTaxReport") & "'"
            rpt.DataDefinition.FormulaFields("lblFromDate").Text = "'" & changeReports("lblFromDate") & "'"
            rpt.DataDefinition.FormulaFields("lblToDate").Text = "'" & changeReports("lblToDate") & "'"
            rpt.DataDefinition.FormulaFields("lblFromTime").Text = "'" & changeReports("lblFromTime") & "'"
            rpt.DataDefinition.FormulaFields("lblToTime").Text = "'" & changeReports("lblToTime") & "'"
            ' Several formula fields take text from keys with different names. lblInvNo reads
            ' "lblInvoiceNo", lblTotalValueof0 reads "lbltaxvalue", and lblTotalOfTax reads
            ' "lblTotaltax". Renaming either side breaks the pairing.
            rpt.DataDefinition.FormulaFields("lblInvNo").Text = "'" & changeReports("lblInvoiceNo") & "'"
            rpt.DataDefinition.FormulaFields("lblTotalValueOfInvoice").Text = "'" & changeReports("lblTotalValueOfInvoice") & "'"
            rpt.DataDefinition.FormulaFields("lblTotalValueof0").Text = "'" & changeReports("lbltaxvalue") & "'"
            rpt.DataDefinition.FormulaFields("lblTotalOfSales").Text = "'" & changeReports("lblTotalOfSales") & "'"
            rpt.DataDefinition.FormulaFields("lblTotalOfTax").Text = "'" & changeReports("lblTotaltax") & "'"
            rpt.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & changeReports("lblallcopyrightsreserved") & "'"
        Else
            rptdatesalesAr.SetDataSource(dt_Repsales)
            rpt = rptdatesalesAr
            rpt.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & changeReports("lblallcopyrightsreserved") & "'"
        End If
        ' Both invoice tax report classes must define these four parameters. StartTime and EndTime
        ' carry the whole-day values assigned above.
        rpt.SetParameterValue("FromDate", StartDate)
        rpt.SetParameterValue("ToDate", EndDate)
        rpt.SetParameterValue("StartTime", StartTime)
        rpt.SetParameterValue("EndTime", EndTime)
        Try
            ' Printer selection mirrors printtax: first settings entry 56 is tried, then a WMI
            ' substring search, with any failure ignored.
            rpt.PrintOptions.PrinterName = s(56)
        Catch ex As Exception
            Try
                Dim searcher As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(s(56), "\", "\\"), "'", "\'") & "%'")

                Dim coll As ManagementObjectCollection = searcher.[Get]()

                For Each printer As ManagementObject In coll
                    rpt.PrintOptions.PrinterName = printer("name")
                Next

            Catch ex1 As Exception

            End Try
        End Try
        Return rpt
    End Function

End Class
