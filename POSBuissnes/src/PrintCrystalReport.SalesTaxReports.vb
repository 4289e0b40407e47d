' Builds a sales tax Crystal Report for a date and time range and point number, sends it straight
' to the configured printer, and returns the loaded document. Tax rows come from
' SalesReportMaker.GetAllInformationAboutTax. The report language setting chooses between the
' English and Arabic layouts. The detail flag decides whether the English layout gets its
' translated labels.
Imports System.Data.SqlClient
Imports POSDataAccess.Connection

Partial Public Class PrintCrystalReport

    Public Shared Function PrintSelesTaxReports(ByVal InvoiceID As Integer, ByVal StartDate As String, ByVal EndDate As String, ByVal StartTime As String, ByVal EndTime As String, ByVal point_No As Integer, ByVal PrintDetailsOfTheTax As Boolean, ByVal CompanyIncludeTax As Boolean) As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim DtTaxReport As New DataTable
        ' The dates are parsed and reduced to short date strings before the query. The time
        ' strings are passed exactly as received, so this call sees them before the substitution
        ' below.
        DtTaxReport = SalesReportMaker.GetAllInformationAboutTax(CompanyIncludeTax, -1, Convert.ToDateTime(StartDate).ToShortDateString, Convert.ToDateTime(EndDate).ToShortDateString, StartTime, EndTime, point_No)
        ' A time of ":" means no time was entered, so the range widens to the whole day. This only
        ' changes the values shown on the report, not the rows already fetched.
        If StartTime.Trim = ":" Then StartTime = "00:00 "
        If EndTime.Trim = ":" Then EndTime = "23:59 "
        Dim Rptdocument As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim rptTaxReport As New SalesTaxReport
        Dim rptTaxReportArabic As New SalesTaxReportArabic
        If PrintDetailsOfTheTax = True Then
            If LanguageOfReportInSalesReportPage = 1 Then
                rptTaxReport.SetDataSource(DtTaxReport)
                Rptdocument = rptTaxReport
                ' Each value is wrapped in single quotes so Crystal evaluates the formula as a
                ' string literal.
                Rptdocument.DataDefinition.FormulaFields("lblSalesTaxReport").Text = "'" & ChangeReports("lblSalesTaxReport") & "'"
                Rptdocument.DataDefinition.FormulaFields("lblFromDate").Text = "'" & ChangeReports("lblFromDate") & "'"
                Rptdocument.DataDefinition.FormulaFields("lblToDate").Text = "'" & ChangeReports("lblToDate") & "'"
                Rptdocument.DataDefinition.FormulaFields("lblFromTime").Text = "'" & ChangeReports("lblFromTime") & "'"
                Rptdocument.DataDefinition.FormulaFields("lblToTime").Text = "'" & ChangeReports("lblToTime") & "'"
                Rptdocument.DataDefinition.FormulaFields("lblInvoiceNumber").Text = "'" & ChangeReports("lblInvoiceNumber") & "'"
                Rptdocument.DataDefinition.FormulaFields("lblCostumerName").Text = "'" & ChangeReports("lblCostumerName") & "'"
                Rptdocument.DataDefinition.FormulaFields("lblValuebeforeta").Text = "'" & ChangeReports("lblValuebeforeta") & "'"
                Rptdocument.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
            Else
                rptTaxReportArabic.SetDataSource(DtTaxReport)
                Rptdocument = rptTaxReportArabic
                Rptdocument.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
            End If
        Else
            If LanguageOfReportInSalesReportPage = 1 Then
                rptTaxReport.SetDataSource(DtTaxReport)
                Rptdocument = rptTaxReport
            Else

                rptTaxReportArabic.SetDataSource(DtTaxReport)
                Rptdocument = rptTaxReportArabic
                Rptdocument.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
            End If
        End If

        ' The report parameters receive the original date strings, not the short date forms used
        ' for the query.
        Rptdocument.SetParameterValue("StartDate", StartDate)
        Rptdocument.SetParameterValue("EndDate", EndDate)
        Rptdocument.SetParameterValue("StartTime", StartTime)
        Rptdocument.SetParameterValue("EndTime", EndTime)
        Try
            ' Assigning a printer name the report engine cannot resolve throws, which falls
            ' through to the WMI lookup.
            Rptdocument.PrintOptions.PrinterName = PrinterNameOfReportInSalesReportPage
        Catch ex As Exception

            Try


                ' Backslashes and quotes are escaped for WQL, and the LIKE pattern matches any
                ' installed printer whose name contains the configured one.
                Dim managementObjectSearcher =
            New Management.ManagementObjectSearcher(
                "Select * from Win32_Printer where name like '%" + PrinterNameOfReportInSalesReportPage.Replace("\", "\\").Replace("'", "\'") + "%'")
                Dim managementObjectCollection As Management.ManagementObjectCollection =
                        managementObjectSearcher.Get()
                ' Each match overwrites the previous one, so the last printer WMI returns is used.
                ' Any error leaves the printer setting unchanged.
                For Each printer As Management.ManagementObject In managementObjectCollection
                    Rptdocument.PrintOptions.PrinterName = printer("name")
                Next
            Catch
            End Try
        End Try
        ' Prints one copy, uncollated, every page.
        Rptdocument.PrintToPrinter(1, False, 0, 0)

        ' The document is returned after printing, so the caller can still show or reuse it.
        Return Rptdocument
    End Function

End Class
