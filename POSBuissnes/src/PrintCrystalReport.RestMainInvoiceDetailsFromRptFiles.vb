' Prints the details of one invoice as a Crystal report. It reads the invoice rows, chooses one of
' eight .rpt layouts, binds the rows, fills four report parameters, picks a printer and prints. It
' relies on shared settings that must be set before the call: invoice language and type, delivery
' value, delivery tax percentage and printer name. When the invoice returns no rows, nothing is
' printed.
Imports CrystalDecisions.CrystalReports.Engine

Imports Newtonsoft.Json
Imports System.Net.Http
Imports System.Security.Cryptography
Imports QRCoder
Imports System.Web


Partial Public Class PrintCrystalReport
    Public Shared Sub PrintDetailsOfInvoiceByInvoiceID_FromRestMain1111(InvoiceID As Integer, point_No As Integer, CompanyIncludeTax As Boolean)
        Dim dt As New DataTable
        ' Only row 0 is read for header fields such as Comp_UnderTax, Tax_Number and
        ' Order_Type_No.
        dt = SalesReportMaker.GetAllInformationAboutTax(CompanyIncludeTax, InvoiceID, "-1", "-1", ":", ":", point_No)
        If dt.Rows.Count = 0 Then Exit Sub
        Dim newReportDocument As New ReportDocument
        ' A value of 1 loads layouts without the Arabic suffix, and any other value loads the
        ' Arabic ones. Comp_UnderTax True picks taxed layouts and False picks the NU variants.
        ' NormalTwoPrintInvoice picks the full layout and every other type picks the WhitoutTDS
        ' one. The paths are relative to the working directory.
        If LanguageOfInvoiceOnClickButtonPrintInvoice = 1 Then
            If dt.Rows(0).Item("Comp_UnderTax") = True Then
                If TypeOfInvoiceOnClickButtonPrintInvoice = TypeOfInvoice.NormalTwoPrintInvoice Then
                    newReportDocument.Load("Rpt\DetailsOfInvoice.rpt")
                Else
                    newReportDocument.Load("Rpt\DetailsOfInvoiceWhitoutTDS.rpt")
                End If
            Else
                If TypeOfInvoiceOnClickButtonPrintInvoice = TypeOfInvoice.NormalTwoPrintInvoice Then
                    newReportDocument.Load("Rpt\DetailsOfInvoiceNU.rpt")
                Else
                    newReportDocument.Load("Rpt\DetailsOfInvoiceWhitoutTDSNU.rpt")
                End If
            End If
        Else
            If dt.Rows(0).Item("Comp_UnderTax") = True Then
                If TypeOfInvoiceOnClickButtonPrintInvoice = TypeOfInvoice.NormalTwoPrintInvoice Then
                    newReportDocument.Load("Rpt\DetailsOfInvoiceArabic.rpt")
                Else
                    newReportDocument.Load("Rpt\DetailsOfInvoiceWhitoutTDSArabic.rpt")
                End If
            Else
                If TypeOfInvoiceOnClickButtonPrintInvoice = TypeOfInvoice.NormalTwoPrintInvoice Then
                    newReportDocument.Load("Rpt\DetailsOfInvoiceArabicNU.rpt")
                Else
                    newReportDocument.Load("Rpt\DetailsOfInvoiceWhitoutTDSArabicNU.rpt")
                End If
            End If
        End If
        Try
            newReportDocument.SetDataSource(dt)
        Catch ex As Exception
            newReportDocument.SetDataSource(dt)
        End Try
        If dt.Rows.Count > 0 Then
            ' DBNull is tested first so that OrElse skips the string comparison, which would throw
            ' on DBNull. An empty or missing number prints as a single space.
            If dt.Rows(0).Item("Tax_Number").Equals(DBNull.Value) OrElse dt.Rows(0).Item("Tax_Number") = "" Then
                newReportDocument.SetParameterValue("TaxNumber", " ")
            Else

                ' The label language is tested against 0, separately from the layout test against
                ' 1.
                If LanguageOfInvoiceOnClickButtonPrintInvoice = 0 Then
                    newReportDocument.SetParameterValue("TaxNumber", dt.Rows(0).Item("Tax_Number") & " : الرقم الضريبي")
                Else
                    newReportDocument.SetParameterValue("TaxNumber", "Tax Number :" & dt.Rows(0).Item("Tax_Number"))

                End If
            End If
            ' Only delivery orders carry the shared delivery charge, and every other order type
            ' sends 0.
            If dt.Rows(0).Item("Order_Type_No") = OrderType.Delivery Then
                newReportDocument.SetParameterValue("DeliveryValue", DeliveryValueInGeneral)
            Else
                newReportDocument.SetParameterValue("DeliveryValue", 0)
            End If
            newReportDocument.SetParameterValue("TaxValueInGeneral", DeliveryTaxPer)

            newReportDocument.SetParameterValue("OrderNumber", InvoiceID)

            Try
                ' If the report engine rejects this name, the Catch asks WMI for printers whose
                ' name contains it. Backslashes and quotes are escaped for the WQL query, and the
                ' last match wins. Any failure is ignored, so the report keeps its stored printer.
                newReportDocument.PrintOptions.PrinterName = PrintInvoicePrinterNameWithOutTDS
            Catch ex As Exception

                Try
                    Dim searcherPDF2 = New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrintInvoicePrinterNameWithOutTDS, "\", "\\"), "'", "\'") & "%'")
                    Dim printerPDF2 = searcherPDF2.Get()
                    For Each printer2 As Management.ManagementObject In printerPDF2
                        newReportDocument.PrintOptions.PrinterName = printer2.Item("name")
                    Next
                Catch Ex1 As Exception

                End Try

            End Try

            ' One copy, collated, every page.
            Try
                newReportDocument.PrintToPrinter(1, True, 0, 0)
            Finally
                ' Finally closes and disposes the report even when printing throws.
                newReportDocument.Close()
                newReportDocument.Dispose()
            End Try
            GC.Collect()
            dt.Dispose()
        End If
    End Sub

End Class
