Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Management
Imports POSDataAccess.M_DataAccessLayer

Partial Public Class PrintCrystalReport


    ''' <summary>
    ''' Parameters are untyped, so they arrive as Object and the comparisons and ToString calls
    ''' below are late-bound. Returns the filled ReportDocument after it has been printed.
    ''' </summary>
    Public Shared Function FillTheCrystal_TotalExpenseType(ByVal StartDate, ByVal EndDate, ByVal PointNumber, ByVal StartTime, ByVal EndTime, ByVal TotalReturnsValue, ByVal cmbExpenseType)
        Dim dt As New DataTable
        ' Get_VlaueOfExpense takes the times before the point number, unlike this function's own
        ' parameter order.
        dt = ExpenseReport.Get_VlaueOfExpense(StartDate, EndDate, StartTime, EndTime, PointNumber, cmbExpenseType)
        Dim rd As New ReportDocument

        Dim rpt As New TotalExpensesReportByType
        Dim rptArabic As New TotalExpensesReportByTypeArabic
        If LanguageOfReportInSalesReportPage = 1 Then
            rpt.SetDataSource(dt)
            rd = rpt
            ' Each label is wrapped in single quotes so the formula evaluates to a Crystal string
            ' literal holding the translated text.
            rd.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
            rd.DataDefinition.FormulaFields("lblExpensesReport").Text = "'" & ChangeReports("lblExpensesReport") & "'"
            rd.DataDefinition.FormulaFields("lblPointHash").Text = "'" & ChangeReports("lblPointHash") & "'"
            rd.DataDefinition.FormulaFields("lblFrom").Text = "'" & ChangeReports("lblFrom") & "'"
            rd.DataDefinition.FormulaFields("lblTo").Text = "'" & ChangeReports("lblTo") & "'"
            rd.DataDefinition.FormulaFields("lblExpensesType").Text = "'" & ChangeReports("lblExpensesType") & "'"
            rd.DataDefinition.FormulaFields("lblTotal").Text = "'" & ChangeReports("lblTotal") & "'"
            rd.DataDefinition.FormulaFields("lblTotalExpenses").Text = "'" & ChangeReports("lblTotalExpenses") & "'"
            rd.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"


        Else
            rptArabic.SetDataSource(dt)
            rd = rptArabic
            rd.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
        End If


        rd.SetParameterValue("FromDate", StartDate)
        rd.SetParameterValue("ToDate", EndDate)
        ' A time that trims to just ":" is taken as no time given, so the report shows the start
        ' as midnight.
        If StartTime.ToString.Trim <> ":" Then
            rd.SetParameterValue("FromTime", StartTime)
        Else
            rd.SetParameterValue("FromTime", "00:00 ")
        End If
        If EndTime.ToString.Trim <> ":" Then
            rd.SetParameterValue("ToTime", EndTime)
        Else
            ' With no end time, a StartDate earlier than the current moment shows "23:59". A
            ' StartDate at or after now shows the current time of day instead. The test uses
            ' StartDate, not EndDate.
            If StartDate < Date.Now Then
                rd.SetParameterValue("ToTime", "23:59")
            Else
                rd.SetParameterValue("ToTime", Date.Now.TimeOfDay)
            End If
        End If
        ' -1 stands for every point. The report then shows a label in place of a number: the
        ' ChangeReports text, or a fixed Arabic phrase in the Arabic layout.
        If PointNumber <> -1 Then
            rd.SetParameterValue("PointNumber", PointNumber)
        Else
            If LanguageOfReportInSalesReportPage = 1 Then
                rd.SetParameterValue("PointNumber", ChangeReports("lblPointNumber"))
            Else
                rd.SetParameterValue("PointNumber", "جميع نقاط البيع")

            End If
        End If
        ' Only this report takes TotalReturnsValue; the value is passed through unchanged.
        rd.SetParameterValue("TotalReturnsValue", TotalReturnsValue)
        ' Assigning an unknown printer name can throw. The catch then runs a WMI query for
        ' printers whose name contains the configured one. Backslashes and single quotes are
        ' escaped so the WQL string literal stays intact. Each match is assigned in turn, so the
        ' last one returned wins. With no match, or if the query fails, the print options keep
        ' their earlier printer and the error is swallowed.
        Try
            rd.PrintOptions.PrinterName = PrinterNameOfReportInSalesReportPage
        Catch ex As Exception
            Try
                Dim searchPrinters As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrinterNameOfReportInSalesReportPage, "\", "\\"), "'", "\'") & "%'")
                Dim slocal As ManagementObjectCollection = searchPrinters.Get()

                For Each oneprinter As ManagementObject In slocal
                    rd.PrintOptions.PrinterName = oneprinter("name")
                Next
            Catch ex1 As Exception
            End Try
        End Try
        ' Prints one collated copy of every page of the report.
        rd.PrintToPrinter(1, True, 0, 0)
        Return rd

    End Function
    ''' <summary>
    ''' Same data source, date, time and point handling as the totals report, but with a detail
    ''' layout and its own labels. It has no returns value and does not print: the caller receives
    ''' the unprinted document.
    ''' </summary>
    Public Shared Function FillTheCrystal_TotalExpenseTypeByGroup(ByVal StartDate, ByVal EndDate, ByVal PointNumber, ByVal StartTime, ByVal EndTime, ByVal cmbExpenseType)
        Dim dt As New DataTable
        dt = ExpenseReport.Get_VlaueOfExpense(StartDate, EndDate, StartTime, EndTime, PointNumber, cmbExpenseType)
        Dim rd As New ReportDocument

        Dim rpt As New DetalisExpensesReportByType
        Dim rptArabic As New DetailsExpensesReportByTypeArabic
        If LanguageOfReportInSalesReportPage = 1 Then
            rpt.SetDataSource(dt)
            rd = rpt
            ' The detail layout has its own title formula and adds value, date and note column
            ' labels.
            rd.DataDefinition.FormulaFields("lblExpensesReportByGroup").Text = "'" & ChangeReports("lblExpensesReportByGroup") & "'"

            rd.DataDefinition.FormulaFields("lblPointHash").Text = "'" & ChangeReports("lblPointHash") & "'"
            rd.DataDefinition.FormulaFields("lblFrom").Text = "'" & ChangeReports("lblFrom") & "'"
            rd.DataDefinition.FormulaFields("lblTo").Text = "'" & ChangeReports("lblTo") & "'"
            rd.DataDefinition.FormulaFields("lblExpensesType").Text = "'" & ChangeReports("lblExpensesType") & "'"
            rd.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
            rd.DataDefinition.FormulaFields("lblValue").Text = "'" & ChangeReports("lblValue") & "'"
            rd.DataDefinition.FormulaFields("lblDate").Text = "'" & ChangeReports("lblDate") & "'"
            rd.DataDefinition.FormulaFields("lblNote").Text = "'" & ChangeReports("lblNote") & "'"

        Else
            rptArabic.SetDataSource(dt)
            rd = rptArabic
            rd.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
        End If


        rd.SetParameterValue("FromDate", StartDate)
        rd.SetParameterValue("ToDate", EndDate)
        ' Time defaults follow the same rules as in the totals report: ":" means midnight for the
        ' start, and "23:59" or the current time for the end.
        If StartTime.ToString.Trim <> ":" Then
            rd.SetParameterValue("FromTime", StartTime)
        Else
            rd.SetParameterValue("FromTime", "00:00 ")
        End If
        If EndTime.ToString.Trim <> ":" Then
            rd.SetParameterValue("ToTime", EndTime)
        Else
            If StartDate < Date.Now Then
                rd.SetParameterValue("ToTime", "23:59")
            Else
                rd.SetParameterValue("ToTime", Date.Now.TimeOfDay)
            End If
        End If
        If PointNumber <> -1 Then
            rd.SetParameterValue("PointNumber", PointNumber)
        Else
            If LanguageOfReportInSalesReportPage = 1 Then
                rd.SetParameterValue("PointNumber", ChangeReports("lblPointNumber"))
            Else
                rd.SetParameterValue("PointNumber", "جميع نقاط البيع")

            End If
        End If

        ' Printer lookup and fallback match the totals report, but nothing is printed here, so the
        ' chosen name only matters if the caller prints the returned document.
        Try
            rd.PrintOptions.PrinterName = PrinterNameOfReportInSalesReportPage
        Catch ex As Exception
            Try
                Dim searchPrinters As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrinterNameOfReportInSalesReportPage, "\", "\\"), "'", "\'") & "%'")
                Dim slocal As ManagementObjectCollection = searchPrinters.Get()

                For Each oneprinter As ManagementObject In slocal
                    rd.PrintOptions.PrinterName = oneprinter("name")
                Next
            Catch ex1 As Exception
            End Try
        End Try
        Return rd

    End Function


    ''' <summary>
    ''' Loads one voucher by its ID and fills a voucher layout in the selected language. The caller
    ''' supplies the amount in words, bank, customer, the check-display flag and the remainder. It
    ''' prints one copy and returns the document.
    ''' </summary>
    Public Shared Function PrintReceiptVoucherByID(ByVal ReceiptVoucherByID, ByVal ReceiptVouchValStmt, ByVal BankName, ByVal CustName, ByVal ShowSheck, ByVal Reminder)

        Dim dt As New DataTable

        ' CInt throws if the ID cannot be converted, before any report object is made.
        dt = ReceiptVoucher.ReturnReceiptVoucherByID(CInt(ReceiptVoucherByID))
        Dim rd As New ReportDocument
        Dim rpt As ReceiptVoucherEnNew = New ReceiptVoucherEnNew
        Dim rptArabic As InvReceiptVoucher = New InvReceiptVoucher
        If LanguageOfReportInSalesReportPage = 1 Then
            rpt.SetDataSource(dt)
            rd = rpt
            rd.DataDefinition.FormulaFields("lblReceiptVoucher").Text = "'" & ChangeReports("lblReceiptVoucher") & "'"
            rd.DataDefinition.FormulaFields("lblJD").Text = "'" & ChangeReports("lblJD") & "'"
            rd.DataDefinition.FormulaFields("lblDate").Text = "'" & ChangeReports("lblDate") & "'"
            rd.DataDefinition.FormulaFields("lblFraction").Text = "'" & ChangeReports("lblFraction") & "'"
            rd.DataDefinition.FormulaFields("lblReceivedfromMrMrs").Text = "'" & ChangeReports("lblReceivedfromMrMrs") & "'"
            rd.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
            rd.DataDefinition.FormulaFields("lblValueinwords").Text = "'" & ChangeReports("lblValueinwords") & "'"
            rd.DataDefinition.FormulaFields("lblBeing").Text = "'" & ChangeReports("lblBeing") & "'"
            rd.DataDefinition.FormulaFields("lblBank").Text = "'" & ChangeReports("lblBank") & "'"
            rd.DataDefinition.FormulaFields("lblCash").Text = "'" & ChangeReports("lblCash") & "'"
            rd.DataDefinition.FormulaFields("lblDateOfExchange").Text = "'" & ChangeReports("lblDateOfExchange") & "'"
            rd.DataDefinition.FormulaFields("lblCheckNo").Text = "'" & ChangeReports("lblCheckNo") & "'"
            rd.DataDefinition.FormulaFields("lblrecipientssignature").Text = "'" & ChangeReports("lblrecipientssignature") & "'"
            rd.DataDefinition.FormulaFields("lblReminder").Text = "'" & ChangeReports("lblReminder") & "'"
        Else
            rptArabic.SetDataSource(dt)
            rd = rptArabic
            rd.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
            Dim Val As String()
            ' The Arabic layout shows the amount split at the first "." of its text form. For
            ' example, "125.500" gives Dinar_Val "125" and Fils_Val "500", while "125" gives
            ' Fils_Val "00". Rows(0) requires the lookup to have returned at least one row.
            Val = dt.Rows(0)("Receipt_Voucher_Val").ToString.Split("."c)
            rd.SetParameterValue("Dinar_Val", Val(0))
            If Val.Length > 1 Then
                rd.SetParameterValue("Fils_Val", Val(1))
            Else
                rd.SetParameterValue("Fils_Val", "00")

            End If

        End If
        ' These parameters are set for both layouts. The ShowSheck argument feeds the report
        ' parameter named ShowCheck.
        rd.SetParameterValue("ReceiptVouchValStmt", ReceiptVouchValStmt)
        rd.SetParameterValue("BankName", BankName)
        rd.SetParameterValue("CustName", CustName)
        rd.SetParameterValue("ShowCheck", ShowSheck)
        rd.SetParameterValue("Reminder", Reminder)
        Try
            ' The voucher's first choice is PrintInvoicePrinterName. The fallback search below
            ' matches on the same name.
            rd.PrintOptions.PrinterName = PrintInvoicePrinterName
        Catch ex As Exception
            Try
                ' The same name is escaped for WQL and matched with surrounding wildcards. The
                ' last matching printer is kept, and errors are ignored.
                Dim searchPrinters As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrintInvoicePrinterName, "\", "\\"), "'", "\'") & "%'")
                Dim slocal As ManagementObjectCollection = searchPrinters.Get()

                For Each oneprinter As ManagementObject In slocal
                    rd.PrintOptions.PrinterName = oneprinter("name")
                Next
            Catch ex1 As Exception
            End Try
        End Try
        ' Printing happens here, before the return, so the caller gets a document that has already
        ' been sent to the printer.
        rd.PrintToPrinter(1, True, 0, 0)
        Return rd
    End Function

End Class
