' Builds and prints two Crystal Reports documents: a receipt voucher on the A4 printer and a
' pre-sales invoice on the sales-report printer. Each method picks an English or Arabic report
' class from LanguageOfReportInSalesReportPage, binds the data and fills label formula fields with
' text from ChangeReports. It then sets parameters, resolves the printer, prints one copy and
' returns the document. Printer resolution first assigns the configured name directly. If that
' throws, it falls back to a WMI search, and any failure there is swallowed, so printing goes to
' whatever printer the report already had.
Imports POSDataAccess
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Partial Public Class PrintCrystalReport

    ''' <summary>
    ''' The parameters are untyped, so they arrive as Object. The voucher row is loaded by
    ''' ReceiptVoucherByID, and both report classes are created even though only one is used.
    ''' </summary>
    Public Shared Function PrintReceiptVoucherByIDA4(ByVal ReceiptVoucherByID, ByVal ReceiptVouchValStmt, ByVal BankName, ByVal CustName, ByVal ShowSheck, ByVal Reminder) As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim dt As New DataTable
        dt = ReceiptVoucher.ReturnReceiptVoucherByID(ReceiptVoucherByID)
        Dim rptDoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim prptEngReceiptVoucher As New ReceiptVoucherEnNewa4
        Dim prptArReceiptVoucher As New ReceiptVoucherArA4
        ' Only the value 1 selects the English layout; any other value selects Arabic.
        If LanguageOfReportInSalesReportPage = 1 Then
            prptEngReceiptVoucher.SetDataSource(dt)
            rptDoc = prptEngReceiptVoucher
            ' The label text is wrapped in single quotes so that the Crystal formula evaluates to
            ' a string literal rather than an expression.
            rptDoc.DataDefinition.FormulaFields("lblReceiptVoucher").Text = "'" & ChangeReports("lblReceiptVoucher") & "'"
            rptDoc.DataDefinition.FormulaFields("lblJD").Text = "'" & ChangeReports("lblJD") & "'"
            rptDoc.DataDefinition.FormulaFields("lblDate").Text = "'" & ChangeReports("lblDate") & "'"
            rptDoc.DataDefinition.FormulaFields("lblFraction").Text = "'" & ChangeReports("lblFraction") & "'"
            rptDoc.DataDefinition.FormulaFields("lblReceivedfromMrMrs").Text = "'" & ChangeReports("lblReceivedfromMrMrs") & "'"
            rptDoc.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

            rptDoc.DataDefinition.FormulaFields("lblValueinwords").Text = "'" & ChangeReports("lblValueinwords") & "'"
            rptDoc.DataDefinition.FormulaFields("lblBeing").Text = "'" & ChangeReports("lblBeing") & "'"
            rptDoc.DataDefinition.FormulaFields("lblBank").Text = "'" & ChangeReports("lblBank") & "'"
            rptDoc.DataDefinition.FormulaFields("lblCash").Text = "'" & ChangeReports("lblCash") & "'"
            rptDoc.DataDefinition.FormulaFields("lblDateOfExchange").Text = "'" & ChangeReports("lblDateOfExchange") & "'"
            rptDoc.DataDefinition.FormulaFields("lblCheckNo").Text = "'" & ChangeReports("lblCheckNo") & "'"

            rptDoc.DataDefinition.FormulaFields("lblrecipientssignature").Text = "'" & ChangeReports("lblrecipientssignature") & "'"
            rptDoc.DataDefinition.FormulaFields("lblReminder").Text = "'" & ChangeReports("lblReminder") & "'"
        Else
            prptArReceiptVoucher.SetDataSource(dt)
            rptDoc = prptArReceiptVoucher
            rptDoc.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
            Dim Res_Fraction() As String
            ' This reads the first row, so the lookup must return at least one row or this line
            ' throws. The amount is split at the point, so "125.500" gives Dinar_Val "125" and
            ' Fils_Val "500". "125" has no fractional part, so Fils_Val falls back to "00".
            Res_Fraction = dt.Rows(0).Item("Receipt_Voucher_Val").ToString.Split(".")
            rptDoc.SetParameterValue("Dinar_Val", Res_Fraction(0))
            If Res_Fraction.Length > 1 Then
                rptDoc.SetParameterValue("Fils_Val", Res_Fraction(1))
            Else
                rptDoc.SetParameterValue("Fils_Val", "00")
            End If
            Dim Voucher_No As String = ReceiptVoucherByID.ToString
            rptDoc.SetParameterValue("Voucher_ID", ReceiptVoucherByID.ToString)
        End If


        ' These five parameters are set for both languages, so both report definitions must
        ' declare them or SetParameterValue fails.
        rptDoc.SetParameterValue("ReceiptVouchValStmt", ReceiptVouchValStmt)
        rptDoc.SetParameterValue("BankName", BankName)
        rptDoc.SetParameterValue("CustName", CustName)
        rptDoc.SetParameterValue("ShowCheck", ShowSheck)
        rptDoc.SetParameterValue("Reminder", Reminder)

        Try
            rptDoc.PrintOptions.PrinterName = A4PrinterName
        Catch ex As Exception
            Try
                ' Backslashes are doubled and apostrophes escaped to fit a WQL string literal, and
                ' the surrounding % signs make it a substring match. For example, "\\srv\HP" is
                ' searched as "\\\\srv\\HP".
                Dim Search As New System.Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" + Replace(Replace(A4PrinterName, "\", "\\"), "'", "\'") + "%'")
                Dim Col As System.Management.ManagementObjectCollection = Search.Get
                For Each printer As System.Management.ManagementObject In Col
                    ' Each match overwrites the previous assignment, so the last printer WMI
                    ' returns is the one used.
                    rptDoc.PrintOptions.PrinterName = printer.Item("name")
                Next
            Catch ex1 As Exception

            End Try

        End Try


        ' Prints one collated copy of every page, then returns the report.
        rptDoc.PrintToPrinter(1, True, 0, 0)
        Return rptDoc

    End Function
    ''' <summary>
    ''' This takes already-assembled data and binds it directly; with no declared return type, the
    ''' function returns Object.
    ''' </summary>
    Public Shared Function Print(ByRef dtsAllTable)
        Dim rptDoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim prptEngPreSalesInvoice As New CRPreSalesInvoice
        Dim prptArPreSalesInvoice As New PreSalesInvoiceAR
        If LanguageOfReportInSalesReportPage = 1 Then
            prptEngPreSalesInvoice.SetDataSource(dtsAllTable)
            rptDoc = prptEngPreSalesInvoice
            rptDoc.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
            rptDoc.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
            rptDoc.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
            rptDoc.DataDefinition.FormulaFields("lblTotal").Text = "'" & ChangeReports("lblTotal") & "'"
            rptDoc.DataDefinition.FormulaFields("lblNumberofitems").Text = "'" & ChangeReports("lblNumberofitems") & "'"
            rptDoc.DataDefinition.FormulaFields("lblTotalPrice").Text = "'" & ChangeReports("lblTotalPrice") & "'"

        Else
            prptArPreSalesInvoice.SetDataSource(dtsAllTable)
            rptDoc = prptArPreSalesInvoice
            rptDoc.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

        End If

        ' This uses the same direct-then-WMI fallback as the voucher, but keyed on
        ' PrinterNameOfReportInSalesReportPage.
        Try
            rptDoc.PrintOptions.PrinterName = PrinterNameOfReportInSalesReportPage
        Catch ex As Exception
            Try
                Dim Search As New System.Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" + Replace(Replace(PrinterNameOfReportInSalesReportPage, "\", "\\"), "'", "\'") + "%'")
                Dim Col As System.Management.ManagementObjectCollection = Search.Get
                For Each printer As System.Management.ManagementObject In Col
                    rptDoc.PrintOptions.PrinterName() = printer.Item("name")
                Next
            Catch ex1 As Exception

            End Try

        End Try


        ' One collated copy is printed; page bounds of 0 and 0 mean every page.
        rptDoc.PrintToPrinter(1, True, 0, 0)
        Return rptDoc
    End Function

End Class
