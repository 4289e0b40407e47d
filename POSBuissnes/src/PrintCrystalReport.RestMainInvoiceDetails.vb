Imports System.Management
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports POSDataAccess
Imports Newtonsoft
Imports System.Net.Http
Imports Newtonsoft.Json
Imports System.Web

Partial Public Class PrintCrystalReport

    ''' <summary>
    ''' Reads shared state that must be set before the call: the invoice language and type, the
    ''' delivery value and tax percent, CustCard, and the printer name. When the tax query returns
    ''' no rows, the method returns without printing anything.
    ''' </summary>
    Public Shared Sub PrintDetailsOfInvoiceByInvoiceID_FromRestMain(ByVal InvoiceID As Integer, point_No As Integer, CompanyIncludeTax As Boolean)
        ' Settings are read by position. Index 137 and index 206 are read later, so the array
        ' needs at least 207 entries or those reads throw.
        Dim ProgSettings() As String = programsettings.GetAllSettings(POSDataAccess.SharedModule.PointNumber, r_CompID, r_BranchID)
        Dim dt As New DataTable
        ' Only InvoiceID, point_No and CompanyIncludeTax vary between calls. The other arguments
        ' are always passed as the same fixed values.
        dt = SalesReportMaker.GetAllInformationAboutTax(CompanyIncludeTax, InvoiceID, "-1", "-1", ":", ":", point_No)
        ' Every later step reads Rows(0), so an empty result must stop here. Only the table exists
        ' at this point, so it is the only thing disposed.
        If dt.Rows.Count = 0 Then
            dt.Dispose()
            Return
        End If
        ' MyReport is replaced in every branch below. All eight templates are created up front so
        ' the final loop can dispose the seven that were not chosen.
        Dim MyReport As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim MyReportWithTDS As New DetailsOfInvoice
        Dim MyReportNUWithTDS As New DetailsOfInvoiceNU
        Dim MyReportWithoutTDS As New DetailsOfInvoiceWhitoutTDS
        Dim MyReportNUWithoutTDS As New DetailsOfInvoiceWhitoutTDSNU
        Dim MyReportArabic As New DetailsOfInvoiceArabic
        Dim MyReportArabicWithoutTDS As New DetailsOfInvoiceWhitoutTDSArabic
        Dim MyReportNUArabic As New DetailsOfInvoiceArabicNU
        Dim MyReportNUArabicWithoutTDS As New DetailsOfInvoiceWhitoutTDSArabicNU
        ' QR processing runs only when the column exists and the first row holds a value. It runs
        ' before SetDataSource, so any change it makes to the table reaches the chosen report.
        If dt.Columns.Contains("QR_Code") AndAlso Not IsDBNull(dt.Rows(0)("QR_Code")) Then
            ColumnQRProcessing(dt, InvoiceID)
        End If

        If LanguageOfInvoiceOnClickButtonPrintInvoice = 1 Then
            If dt.Rows(0)("Comp_UnderTax") = True Then
                If TypeOfInvoiceOnClickButtonPrintInvoice = TypeOfInvoice.NormalTwoPrintInvoice Then
                    MyReportWithTDS.SetDataSource(dt)
                    MyReport = MyReportWithTDS
                    ' Each text is wrapped in single quotes so Crystal evaluates the formula as a
                    ' string literal. Every formula name used must exist in the chosen template.
                    MyReport.DataDefinition.FormulaFields("lblInvoiceNo").Text = "'" & ChangeReports("lblInvoiceNo") & "'"
                    MyReport.DataDefinition.FormulaFields("lblP").Text = "'" & ChangeReports("lblP") & "'"
                    MyReport.DataDefinition.FormulaFields("lblInvoiceDate").Text = "'" & ChangeReports("lblInvoiceDate") & "'"
                    ' The template's formula names and the ChangeReports keys do not always match.
                    ' Here lblCustomer is filled from the lblCustomerName key.
                    MyReport.DataDefinition.FormulaFields("lblCustomer").Text = "'" & ChangeReports("lblCustomerName") & "'"
                    MyReport.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                    MyReport.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                    MyReport.DataDefinition.FormulaFields("lblPrice").Text = "'" & ChangeReports("lblPrice") & "'"
                    MyReport.DataDefinition.FormulaFields("lblAmount").Text = "'" & ChangeReports("lblAmount") & "'"
                    MyReport.DataDefinition.FormulaFields("lblNumberofitems").Text = "'" & ChangeReports("lblNumberofitems") & "'"
                    MyReport.DataDefinition.FormulaFields("lblPaid").Text = "'" & ChangeReports("lblPaid") & "'"
                    MyReport.DataDefinition.FormulaFields("lblCh").Text = "'" & ChangeReports("lblCh") & "'"
                    MyReport.DataDefinition.FormulaFields("lblCashier").Text = "'" & ChangeReports("lblCashier") & "'"
                    MyReport.DataDefinition.FormulaFields("lblTotalPrice").Text = "'" & ChangeReports("lblTotalPrice") & "'"
                    MyReport.DataDefinition.FormulaFields("lblAllPricesincludestax").Text = "'" & ChangeReports("lblAllPricesincludestax") & "'"
                    MyReport.DataDefinition.FormulaFields("lblHAVEANICEDAY").Text = "'" & ChangeReports("lblHAVEANICEDAY") & "'"
                    MyReport.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                    MyReport.DataDefinition.FormulaFields("lblTotaltax").Text = "'" & ChangeReports("lblTotaltax") & "'"
                    ' The discount-points formula takes its text from the lblDiscountpoint key.
                    MyReport.DataDefinition.FormulaFields("F_DiscontPoints").Text = "'" & ChangeReports("lblDiscountpoint") & "'"
                    ' Values 1 to 8 identify which of the eight template branches ran. WriteError
                    ' later receives this number.
                    LineNo = 1
                Else
                    MyReportWithoutTDS.SetDataSource(dt)
                    MyReport = MyReportWithoutTDS
                    MyReport.DataDefinition.FormulaFields("lblInvoiceNumber").Text = "'" & ChangeReports("lblInvoiceNumber") & "'"
                    MyReport.DataDefinition.FormulaFields("lblP").Text = "'" & ChangeReports("lblP") & "'"
                    MyReport.DataDefinition.FormulaFields("lblCashier").Text = "'" & ChangeReports("lblCashier") & "'"
                    ' In this template the customer label uses the lblCustNm key, unlike the other
                    ' branches.
                    MyReport.DataDefinition.FormulaFields("lblCustomerName").Text = "'" & ChangeReports("lblCustNm") & "'"
                    MyReport.DataDefinition.FormulaFields("lblInvoiceDate").Text = "'" & ChangeReports("lblInvoiceDate") & "'"
                    MyReport.DataDefinition.FormulaFields("lblAddress").Text = "'" & ChangeReports("lblAddress") & "'"
                    MyReport.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                    MyReport.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                    MyReport.DataDefinition.FormulaFields("lblTotal").Text = "'" & ChangeReports("lblTotal") & "'"
                    MyReport.DataDefinition.FormulaFields("lblNumberofitems").Text = "'" & ChangeReports("lblNumberofitems") & "'"
                    MyReport.DataDefinition.FormulaFields("lblPaid").Text = "'" & ChangeReports("lblPaid") & "'"
                    MyReport.DataDefinition.FormulaFields("lblCh").Text = "'" & ChangeReports("lblCh") & "'"
                    MyReport.DataDefinition.FormulaFields("lblPaymentType").Text = "'" & ChangeReports("lblPaymentType") & "'"
                    MyReport.DataDefinition.FormulaFields("lblUnitPrice").Text = "'" & ChangeReports("lblPrice") & "'"
                    ' The service label is set only when the first row's TotalServices converts to
                    ' True; a value of 0 counts as False. Otherwise the template keeps its
                    ' designed formula text.
                    If dt.Rows(0)("TotalServices") Then
                        MyReport.DataDefinition.FormulaFields("lblService").Text = "'" & ChangeReports("lblService") & "'"
                    End If
                    MyReport.DataDefinition.FormulaFields("lblTotalPrice").Text = "'" & ChangeReports("lblTotalPrice") & "'"
                    MyReport.DataDefinition.FormulaFields("lblSubTotal").Text = "'" & ChangeReports("lblSubTotal") & "'"
                    ' The tax label is translated only when TotalTax is nonzero. For example, a
                    ' TotalTax of 0 leaves the designed label in place.
                    If dt.Rows(0)("TotalTax") <> 0 Then
                        MyReport.DataDefinition.FormulaFields("lblTax").Text = "'" & ChangeReports("lblTax") & "'"
                    End If
                    MyReport.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                    LineNo = 2
                End If
            Else
                If TypeOfInvoiceOnClickButtonPrintInvoice = TypeOfInvoice.NormalTwoPrintInvoice Then
                    MyReportNUWithTDS.SetDataSource(dt)
                    MyReport = MyReportNUWithTDS
                    MyReport.DataDefinition.FormulaFields("lblInvoiceNumber").Text = "'" & ChangeReports("lblInvoiceNumber") & "'"
                    MyReport.DataDefinition.FormulaFields("lblP").Text = "'" & ChangeReports("lblP") & "'"
                    MyReport.DataDefinition.FormulaFields("lblInvoiceDate").Text = "'" & ChangeReports("lblInvoiceDate") & "'"
                    MyReport.DataDefinition.FormulaFields("lblCustomerName").Text = "'" & ChangeReports("lblCustomerName") & "'"
                    MyReport.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                    MyReport.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                    MyReport.DataDefinition.FormulaFields("lblPrice").Text = "'" & ChangeReports("lblPrice") & "'"
                    MyReport.DataDefinition.FormulaFields("lblNumberofitems").Text = "'" & ChangeReports("lblNumberofitems") & "'"
                    MyReport.DataDefinition.FormulaFields("lblPaid").Text = "'" & ChangeReports("lblPaid") & "'"
                    MyReport.DataDefinition.FormulaFields("lblCh").Text = "'" & ChangeReports("lblCh") & "'"
                    MyReport.DataDefinition.FormulaFields("lblPaymentType").Text = "'" & ChangeReports("lblPaymentType") & "'"
                    MyReport.DataDefinition.FormulaFields("lblCashier").Text = "'" & ChangeReports("lblCashier") & "'"
                    MyReport.DataDefinition.FormulaFields("lblTotalPrice").Text = "'" & ChangeReports("lblTotalPrice") & "'"
                    ' This template sets the service label unconditionally, unlike the under-tax
                    ' template without TDS.
                    MyReport.DataDefinition.FormulaFields("lblService").Text = "'" & ChangeReports("lblService") & "'"
                    MyReport.DataDefinition.FormulaFields("lblAddress").Text = "'" & ChangeReports("lblAddress") & "'"
                    MyReport.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                    LineNo = 3
                Else
                    MyReportNUWithoutTDS.SetDataSource(dt)
                    MyReport = MyReportNUWithoutTDS
                    MyReport.DataDefinition.FormulaFields("lblInvoiceNumber").Text = "'" & ChangeReports("lblInvoiceNumber") & "'"
                    MyReport.DataDefinition.FormulaFields("lblCashier").Text = "'" & ChangeReports("lblCashier") & "'"
                    MyReport.DataDefinition.FormulaFields("lblCustomerName").Text = "'" & ChangeReports("lblCustomerName") & "'"
                    MyReport.DataDefinition.FormulaFields("lblAddress").Text = "'" & ChangeReports("lblAddress") & "'"
                    MyReport.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                    MyReport.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                    ' Here lblTotal is filled from the lblPrice key. The under-tax template
                    ' without TDS uses the lblTotal key instead.
                    MyReport.DataDefinition.FormulaFields("lblTotal").Text = "'" & ChangeReports("lblPrice") & "'"
                    MyReport.DataDefinition.FormulaFields("lblNumberofitems").Text = "'" & ChangeReports("lblNumberofitems") & "'"
                    MyReport.DataDefinition.FormulaFields("lblPaid").Text = "'" & ChangeReports("lblPaid") & "'"
                    MyReport.DataDefinition.FormulaFields("lblCh").Text = "'" & ChangeReports("lblCh") & "'"
                    MyReport.DataDefinition.FormulaFields("lblPaymentType").Text = "'" & ChangeReports("lblPaymentType") & "'"
                    MyReport.DataDefinition.FormulaFields("lblService").Text = "'" & ChangeReports("lblService") & "'"
                    MyReport.DataDefinition.FormulaFields("lblTotalPrice").Text = "'" & ChangeReports("lblTotalPrice") & "'"
                    MyReport.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                    LineNo = 4
                End If
            End If
        Else
            If dt.Rows(0)("Comp_UnderTax") = True Then
                If TypeOfInvoiceOnClickButtonPrintInvoice = TypeOfInvoice.NormalTwoPrintInvoice Then
                    ' The Arabic under-tax templates get no formula overrides and print with their
                    ' designed labels.
                    MyReportArabic.SetDataSource(dt)
                    MyReport = MyReportArabic
                    LineNo = 5
                Else
                    MyReportArabicWithoutTDS.SetDataSource(dt)
                    MyReport = MyReportArabicWithoutTDS
                    LineNo = 6
                End If
            Else
                If TypeOfInvoiceOnClickButtonPrintInvoice = TypeOfInvoice.NormalTwoPrintInvoice Then
                    MyReportNUArabic.SetDataSource(dt)
                    MyReport = MyReportNUArabic
                    MyReport.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                    LineNo = 7
                Else
                    MyReportNUArabicWithoutTDS.SetDataSource(dt)
                    MyReport = MyReportNUArabicWithoutTDS
                    LineNo = 8
                End If
            End If
        End If

        ' This condition always holds, because an empty table already returned early. The
        ' parameters, printing and cleanup below all sit inside it.
        If dt.Rows.Count > 0 Then
            ' OrElse stops at DBNull before the string comparison runs. A missing or empty tax
            ' number becomes a single space.
            If dt.Rows(0)("Tax_Number").Equals(DBNull.Value) OrElse dt.Rows(0)("Tax_Number") = "" Then
                MyReport.SetParameterValue("TaxNumber", " ")
                LineNo = 9
            Else
                ' Language 0 puts the number before a fixed Arabic label. Any other value puts the
                ' translated ParamTaxNumber prefix before the number. For example, language 2
                ' prints an Arabic template but uses the translated prefix.
                If LanguageOfInvoiceOnClickButtonPrintInvoice = 0 Then
                    MyReport.SetParameterValue("TaxNumber", dt.Rows(0)("Tax_Number") & " : الرقم الضريبي")
                Else
                    MyReport.SetParameterValue("TaxNumber", ChangeReports("ParamTaxNumber") & dt.Rows(0)("Tax_Number"))
                End If
                LineNo = 10
            End If

            'جلب من القاعدة وحط هنا مؤقتا وظيفتها توضيح التفصيلي
            If dt.Rows(0)("Order_Type_No") = OrderType.Delivery Then
                ' Only delivery orders show the shared delivery value. Every other order type gets
                ' 0.
                MyReport.SetParameterValue("DeliveryValue", DeliveryValueInGeneral)
            Else
                MyReport.SetParameterValue("DeliveryValue", 0)
            End If

            ' The delivery tax percent is passed whatever the order type, and the order number
            ' parameter is the invoice ID.
            MyReport.SetParameterValue("TaxValueInGeneral", DeliveryTaxPer)
            MyReport.SetParameterValue("OrderNumber", InvoiceID)
            LineNo = 11
            ' Points are looked up only when the setting at index 137 equals 1. Otherwise both
            ' points parameters become the string "0".
            If ProgSettings(137) = 1 Then
                ' The card lookup uses the shared CustCard, not the card stored on the invoice
                ' row. It also sits outside the Try below, so its failures are not caught there.
                Dim dtcust As DataTable = Invoice.GetPointCard(CustCard)
                Try
                    ' Both a DBNull value and an empty string count as no card, which leads to the
                    ' zero branch.
                    If dt.Rows(0)("PointsCard") IsNot DBNull.Value AndAlso Not String.IsNullOrEmpty(dt.Rows(0)("PointsCard").ToString()) Then
                        Dim CustPoint As String = ""
                        ' TotalPoints comes from GetCustomerPoint, using the row's card and
                        ' customer. CountPoints comes from TotalOfPoint in the first row of the
                        ' card lookup, or stays 0 when that lookup returns no rows.
                        CustPoint = GetCustomerPoint(dt.Rows(0)("PointsCard"), dt.Rows(0)("Cust_ID"), r_CompID, r_BranchID)
                        MyReport.SetParameterValue("TotalPoints", CustPoint)
                        Dim RemainPoint As Decimal = 0
                        If dtcust.Rows.Count > 0 Then
                            RemainPoint = dtcust.Rows(0)("TotalOfPoint")
                        End If
                        MyReport.SetParameterValue("CountPoints", RemainPoint)
                        LineNo = 12
                    Else
                        MyReport.SetParameterValue("TotalPoints", "0")
                        MyReport.SetParameterValue("CountPoints", "0")
                        LineNo = 13
                    End If
                Catch ex As Exception
                    ' Any failure in the points lookup still lets the invoice print, with both
                    ' values set to "0". The log line includes CustCard, CustNo and the row's
                    ' PointsCard. If the failure came before the success marker, LineNo is still
                    ' 11.
                    Debug.Print(ex.Message)
                    MyReport.SetParameterValue("TotalPoints", "0")
                    MyReport.SetParameterValue("CountPoints", "0")
                    WriteError(ex.Message, LineNo, "PrintDetailsOfInvoiceByInvoiceID_FromRestMain, CustCard=" & CustCard & " CustNo=" & CustNo & " PointsCard=" & dt.Rows(0)("PointsCard").ToString, InvoiceID)
                End Try
            Else
                MyReport.SetParameterValue("TotalPoints", "0")
                MyReport.SetParameterValue("CountPoints", "0")
            End If
            Try
            Catch ex As Exception
                MyReport.SetParameterValue("TotalPoints", "0")
                WriteError(ex.Message, LineNo, "PrintDetailsOfInvoiceByInvoiceID_FromRestMain, CustCard=" & CustCard & " CustNo=" & CustNo & " PointsCard=" & dt.Rows(0)("PointsCard").ToString, InvoiceID)
            End Try
            If ProgSettings(206) Then
                MyReport.SetParameterValue("ShowCopyRight", True)
            Else
                MyReport.SetParameterValue("ShowCopyRight", False)
            End If
            LineNo = 15
            Try
                ' Assigning a printer name that Crystal rejects throws. The catch then tries to
                ' find a matching installed printer.
                MyReport.PrintOptions.PrinterName = PrintInvoicePrinterNameWithOutTDS
                LineNo = 16
            Catch ex As Exception
                Debug.Print(ex.Message)
                Try
                    WriteError(ex.Message, LineNo, "PrintDetailsOfInvoiceByInvoiceID", InvoiceID)
                    ' The printer name is matched with a WQL LIKE wildcard on both sides.
                    ' Backslashes are doubled and single quotes escaped for the query, so
                    ' "\\srv\Kitchen" is searched as "\\\\srv\\Kitchen". When several printers
                    ' match, each assignment overwrites the last, so the last match wins.
                    Dim Windows_Query = New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrintInvoicePrinterNameWithOutTDS, "\", "\\"), "'", "\'") & "%'")
                    Dim s = Windows_Query.Get()
                    For Each Mo_o As ManagementObject In s
                        LineNo = 17
                        MyReport.PrintOptions.PrinterName = Mo_o("name")
                    Next
                    ' A second log entry follows the fallback search. Its LineNo is 17 if any
                    ' printer matched, or still 15 if none did; in that case the printer name is
                    ' left as it was.
                    WriteError(ex.Message, LineNo, "PrintDetailsOfInvoiceByInvoiceID", InvoiceID)
                Catch ex2 As Exception
                    LineNo = 18
                    ' Failures in the WMI search itself are logged under marker 18 and printing
                    ' still goes ahead.
                    WriteError(ex2.Message, LineNo, "PrintDetailsOfInvoiceByInvoiceID", InvoiceID)
                End Try
            End Try
            LineNo = 19

            Try
                ' One collated copy of every page is printed.
                MyReport.PrintToPrinter(1, True, 0, 0)
            Catch ex As Exception
                Debug.Print(ex.Message)
                ' A print failure is logged only, so the cleanup below still runs.
                WriteError(ex.Message, LineNo, "PrintDetailsOfInvoiceByInvoiceID", InvoiceID)

            End Try
            LineNo = 20
            ' The chosen report is closed and disposed here. The loop below disposes the other
            ' seven, and the reference check keeps the chosen one from being disposed twice.
            MyReport.Close()
            MyReport.Dispose()
            For Each Rpt As ReportDocument In New ReportDocument() {MyReportWithTDS, MyReportNUWithTDS, MyReportWithoutTDS, MyReportNUWithoutTDS, MyReportArabic, MyReportArabicWithoutTDS, MyReportNUArabic, MyReportNUArabicWithoutTDS}
                If Rpt IsNot MyReport Then Rpt.Dispose()
            Next
            LineNo = 21
            ' A full collection is forced after the report objects are released. The table is
            ' disposed last because the reports used it as their data source until now.
            GC.Collect()
            dt.Dispose()
        End If
    End Sub

End Class
