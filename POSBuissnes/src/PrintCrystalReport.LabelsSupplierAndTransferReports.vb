' Builds Crystal Reports documents for a points-card barcode, a supplier sales list, labels and
' store-transfer slips, and either prints them at once or returns them to the caller. The two Sub
' methods bind parameters, pick a printer, print, and then close and dispose the report in a
' Finally block. The two Function methods load a DataTable, bind it as the data source and return
' the report unprinted, so the caller owns its disposal. If assigning a printer name throws, a WMI
' query over Win32_Printer matches installed printers by substring, with EscapeWql quoting the
' name first.
Imports System.Data.SqlClient
Imports System.Management
Imports System.Web
Imports System.Web.UI.WebControls
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Partial Public Class PrintCrystalReport
    Public Shared Sub PrintBarcodePointsCard(ByVal BarcodeNumber, ByVal CustomerName, ByVal UserID)
        Dim PrinterStettings() As String
        ' Element 52 of this settings array is used below as the printer name.
        PrinterStettings = programsettings.GetAllSettings(POSDataAccess.PointNumber, r_CompID, r_BranchID)
        Dim report As New ReportDocument
        Dim reportSource As New PointsCard
        report = reportSource
        report.SetParameterValue("Barcode", BarcodeNumber)
        report.SetParameterValue("CustomerName", CustomerName)
        report.SetParameterValue("UserID", UserID)
        Try
            ' If the name is rejected, only a message box is shown, and printing still goes ahead
            ' on the report's current printer.
            report.PrintOptions.PrinterName = PrinterStettings(52)
        Catch ex As Exception
            MsgBox("الطابعة غير معرفة", MsgBoxStyle.Critical, "طباعة الباركود")
        End Try
        Try
            ' Prints one collated copy of page 1 only.
            report.PrintToPrinter(1, True, 1, 1)
        Finally
            ' Runs even when printing throws, so the report engine's resources are released on
            ' every path.
            report.Close()

            GC.Collect()
            report.Dispose()
        End Try
    End Sub
    Public Shared Function SP_prodectWithSuppler(ByVal Main As Integer, ByVal Sub1 As Integer)
        Dim dt1 As New DataTable
        ' The result table is bound as it is, so the report's fields must match its columns.
        dt1 = SalesReportMaker.SP_prodectWithSuppler(Main, Sub1)
        Dim report As New ReportDocument
        Dim reportSource As New SalesRepForSuppler
        If LanguageOfReportInSalesReportPage = 1 Then
            reportSource.SetDataSource(dt1)
            report = reportSource
        Else
            reportSource.SetDataSource(dt1)
            report = reportSource
        End If
        Try
            report.PrintOptions.PrinterName = PrinterNameOfReportInSalesReportPage
        Catch ex As Exception
            Try
                ' Any printer whose name contains the configured name matches, and the loop
                ' assigns each match in turn, so the last one returned wins. Errors here are
                ' swallowed, and the report keeps its previous printer.
                Dim printers = New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" + EscapeWql(PrinterNameOfReportInSalesReportPage) + "%'")
                Dim printerlist As ManagementObjectCollection = printers.Get()
                For Each printer As ManagementObject In printerlist
                    report.PrintOptions.PrinterName = printer("name")
                Next
            Catch ex2 As Exception
            End Try
        End Try

        Return report
    End Function

    Public Shared Sub Print4f6(ByVal CuntryBorn, ByVal ItemName, ByVal StartDate, ByVal EndDate, ByVal NOC)
        Dim report As New ReportDocument
        Dim PrinterStettings() As String
        PrinterStettings = Product.GetAllPrinterSettings()
        Dim reportSource As New Print4F6
        report = reportSource

        report.SetParameterValue("CuntryBorn", CuntryBorn)
        report.SetParameterValue("ItemName", ItemName)
        report.SetParameterValue("StartDate", StartDate)
        report.SetParameterValue("EndDate", EndDate)

        Try
            report.PrintOptions.PrinterName = "Label"
        Catch ex As Exception
            Try
                ' The fallback searches on the A4 barcode printer name, not on "Label".
                Dim printers = New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" + EscapeWql(BarcodePrintOption_PrinterA4Name) + "%'")
                Dim printerlist As ManagementObjectCollection = printers.Get()
                For Each printer As ManagementObject In printerlist
                    report.PrintOptions.PrinterName = printer("name")
                Next
            Catch ex2 As Exception
            End Try
        End Try
        ' NOC copies, collated, every page.
        Try
            report.PrintToPrinter(NOC, True, 0, 0)
        Finally
            report.Close()

            GC.Collect()
            report.Dispose()
        End Try
    End Sub
    Public Shared Function PrintTransMasterAndDetails(ByVal MasterID As Integer, ByVal FromStore As Integer, ByVal ToStore As Integer, ByVal A4 As Boolean)
        Dim dt1 As New DataTable

        dt1 = POSDataAccess.TransDataAccess.GetAllDataByMasterID(MasterID, FromStore, ToStore)
        Dim report As New ReportDocument
        ' Declared without a type so it can hold either layout class, and SetDataSource is then
        ' resolved at run time.
        Dim reportSource
        If A4 = True Then
            reportSource = New TransMasterDetailsA4
        Else
            reportSource = New TransMasterDetails
        End If
        If LanguageOfReportInSalesReportPage = 1 Then
            reportSource.SetDataSource(dt1)
            report = reportSource
        Else
            reportSource.SetDataSource(dt1)
            report = reportSource
        End If
        ' The text is wrapped in single quotes so that Crystal reads it as a string-literal
        ' formula.
        report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
        Try
            report.PrintOptions.PrinterName = PrinterNameOfReportInSalesReportPage
        Catch ex As Exception
            Try
                Dim printers = New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" + EscapeWql(PrinterNameOfReportInSalesReportPage) + "%'")
                Dim printerlist As ManagementObjectCollection = printers.Get()
                For Each printer As ManagementObject In printerlist
                    report.PrintOptions.PrinterName = printer("name")
                Next
            Catch ex2 As Exception
            End Try
        End Try

        ' Returned unprinted and undisposed, so the caller must print or show it and then dispose
        ' it.
        Return report
    End Function

    ''' <summary>
    ''' Backslashes are doubled before quotes are escaped. In the other order, the backslash added
    ''' before a quote would itself be doubled. Example: O'Brien\HP becomes O\'Brien\\HP, which fits
    ''' inside the quoted LIKE pattern.
    ''' </summary>
    Private Shared Function EscapeWql(ByVal value As String) As String
        Return Replace(Replace(value, "\", "\\"), "'", "\'")
    End Function
End Class
