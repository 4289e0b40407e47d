' Builds Crystal Reports documents for printing: one shows product quantities from a table the
' caller supplies, and one shows car repair data queried by date, time, cashier, customer, payment
' type, point and car number. Each function binds its table to a report class chosen by
' LanguageOfReportInSalesReportPage. It then fills label formula fields with text from
' ChangeReports and points the report at PrinterNameOfReportInSalesReportPage. If setting the
' printer throws, a WMI search for installed printers whose names contain that value supplies the
' name instead. Any failure in that search is ignored, so the report is still returned.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports System.Management
Imports System.Security.Principal
Imports System.Runtime.InteropServices
Imports POSDataAccess

Partial Public Class PrintCrystalReport
    Public Shared Function SubC(ByVal dtProduct As Object) As ReportDocument
        Dim dt As New DataTable
        ' The argument is converted to DataTable at run time, so a value that cannot be converted
        ' throws here before any report is built.
        dt = dtProduct
        Dim ReportSelection As New ReportDocument
       
            Dim rb As New SubQty
        If LanguageOfReportInSalesReportPage = 1 Then
            rb.SetDataSource(dt)
            ReportSelection = rb
        Else
            rb.SetDataSource(dt)
            ReportSelection = rb

        End If
        ' The text is wrapped in single quotes so Crystal reads the formula as a string literal
        ' rather than as an expression.
        ReportSelection.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"


        Try
            ReportSelection.PrintOptions.PrinterName = PrinterNameOfReportInSalesReportPage
        Catch ex As Exception
            Try

                ' Backslashes and single quotes in the printer name are escaped for the WQL LIKE
                ' pattern, and the % on both sides makes it a contains match; for example "HP"
                ' would match "Office HP Laser".
                Using printerQuery As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" + Replace(Replace(PrinterNameOfReportInSalesReportPage, "\", "\\"), "'", "\'") + "%'")
                Using printers As ManagementObjectCollection = printerQuery.Get()
                For Each printer As ManagementObject In printers
                    ' Each match overwrites the previous one, so when several printers match, the
                    ' last one returned by the query is used.
                    ReportSelection.PrintOptions.PrinterName = printer("name")
                Next
                End Using
                End Using
            Catch ex1 As Exception

            End Try

        End Try

        Return ReportSelection
    End Function

    ''' <summary>
    ''' Parameters and return type are untyped; the arguments pass unchanged to the data access
    ''' query, and the value returned is a ReportDocument.
    ''' </summary>
    Public Shared Function ReportCarsByDateAndCustAndCashierAndPointAndPaymentType(ByVal StartDate, ByVal EndDate, ByVal StarTime, ByVal EndTime, ByVal Cashier_No, ByVal Customer_No, ByVal payment_type_No, ByVal Point_Number, ByVal Cust_CarNumber)

        Dim dt As New DataTable
        dt = QueryingAboutCarDataAccess.dtDataForReportCarsByDateAndCustAndCashierAndPointAndPaymentType(StartDate, EndDate, StarTime, EndTime, Cashier_No, Customer_No, payment_type_No, Point_Number, Cust_CarNumber)

        Dim ReportSelection As New ReportDocument
        Dim rb_ar As New rbRepairCar_ar
        Dim rb As New rbRepairCar
        If LanguageOfReportInSalesReportPage = 1 Then
            rb_ar.SetDataSource(dt)
            ReportSelection = rb_ar
            ReportSelection.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

        Else
            rb.SetDataSource(dt)
            ReportSelection = rb

            ReportSelection.DataDefinition.FormulaFields("lblCarsReportsByCustomerDate").Text = "'" & ChangeReports("lblCarsReportsByCustomerDate") & "'"
            ReportSelection.DataDefinition.FormulaFields("lblCostumerName").Text = "'" & ChangeReports("lblCostumerName") & "'"
            ReportSelection.DataDefinition.FormulaFields("lblCarNumber").Text = "'" & ChangeReports("lblCarNumber") & "'"
            ReportSelection.DataDefinition.FormulaFields("lblDate").Text = "'" & ChangeReports("lblDate") & "'"
            ReportSelection.DataDefinition.FormulaFields("lblGroupName").Text = "'" & ChangeReports("lblGroupName") & "'"
            ReportSelection.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
            ReportSelection.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
            ReportSelection.DataDefinition.FormulaFields("lblSellPrice").Text = "'" & ChangeReports("lblSellPrice") & "'"
            ReportSelection.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

        End If

        ' Same printer selection and WMI name-search fallback as in SubC.
        Try
            ReportSelection.PrintOptions.PrinterName = PrinterNameOfReportInSalesReportPage
        Catch ex As Exception
            Try

                Using printerQuery As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" + Replace(Replace(PrinterNameOfReportInSalesReportPage, "\", "\\"), "'", "\'") + "%'")
                Using printers As ManagementObjectCollection = printerQuery.Get()
                For Each printer As ManagementObject In printers
                    ReportSelection.PrintOptions.PrinterName = printer("name")
                Next
                End Using
                End Using
            Catch ex1 As Exception

            End Try

        End Try

        Return ReportSelection

    End Function

End Class
