' Prints one sales invoice through Crystal Reports, choosing the layout by whether the company is
' under tax, by the print language and by thermal versus A4 paper. The invoice data is fetched
' once as a DataTable whose first row also supplies the header values (tax flag, tax number, order
' type, points card) that drive layout choice and report parameters. Label formulas are filled
' from ChangeReports text, parameters are set, and the printer and copy count come from shared
' settings and the order type. A Finally block closes every report document the method creates,
' whatever path is taken.
Imports POSDataAccess
Imports POSDataAccess.PrintCrystalReportDataAcces
Imports POSDataAccess.SharedModule
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class PrintCrystalReport


    ''' <summary>
    ''' Reads shared state (PrintInvoiceLanguage, printer names, copy counts, delivery values,
    ''' LineNo) as well as its arguments, so callers must load those settings before calling.
    ''' </summary>
    Public Shared Sub PrintDetailsOfInvoiceByInvoiceID(InvoiceID As Int32, PrintToA4 As Boolean, SellTimeAndDate As String, point_No As Integer, CompanyIncludeTax As Boolean, CompID As Integer, BranchID As Integer)

        Dim dir As New System.IO.DirectoryInfo(System.IO.Path.Combine(Environment.CurrentDirectory, ".."))

        Dim CurrentorderNumber As Int32 = 0
        ' An empty SellTimeAndDate takes the order number counted from StartTime; any other value
        ' looks it up for that specific date and the given company and branch.
        If SellTimeAndDate = "" Then

            CurrentorderNumber = Get_CurrentOrderNumber(StartTime, CompID, BranchID)
        Else
            CurrentorderNumber = Get_OrderNumberOnAspecificDate(SellTimeAndDate, CompID, BranchID)
        End If

        ' Settings come back as a positional string array; indexes 199, 137 and 206 are read in
        ' this method, so the array must be at least 207 long or indexing throws before anything
        ' prints.
        Dim allsetting() As String = programsettings.GetAllSettings(point_No, CompID, BranchID)
        'If we have a cashirer who can print the same invoice more than one time .
        If CurrentorderNumber > CInt(allsetting(199)) And CInt(allsetting(199)) <> 0 Then

        End If
        Dim dtinvoice As New DataTable

        ' The first row of this table is read for Comp_UnderTax, Tax_Number, Order_Type_No,
        ' PointsCard and Cust_ID, so the report's data source and its header values come from the
        ' same query.
        dtinvoice = SalesReportMaker.GetAllInformationAboutTax(CompanyIncludeTax, InvoiceID, "-1", "-1", ":", ":", point_No)


        ' rd starts as an empty ReportDocument; blankRd keeps a reference to that same object so
        ' the Finally block can still close it after rd is pointed at a real layout.
        Dim rd As New ReportDocument
        Dim blankRd As ReportDocument = rd
        ' The four layouts used when PrintInvoiceLanguage is not 1 are created up front so the
        ' Finally block can close them; the layouts for language 1 are local to their branches and
        ' are closed only through rd.
        Dim DetailsOfInvoiceAr As New DetailsOfInvoiceArabic
        Dim DetailsOfInvoiceNUAr As New DetailsOfInvoiceArabicNU
        Dim DetailsOfInvoiceAr4 As New DetailsOfInvoiceArabicA4
        Dim DetailsOfInvoiceNUAr4 As New DetailsOfInvoiceArabicNUA4
        ' The outer Try exists only for its Finally; the inner Try around layout selection
        ' swallows any exception, so rd keeps whatever it held when the error occurred, possibly
        ' the blank document.
        Try
        Try

            ' If the table has no rows this line throws, the inner Catch swallows it and rd stays
            ' blank; the Rows.Count check further down then skips all printing.
            If dtinvoice.Rows(0).Item("Comp_UnderTax") = True Then

                If PrintInvoiceLanguage = 1 Then

                    If PrintToA4 = False Then
                        Dim DetailsOfInvoice As New DetailsOfInvoice
                        DetailsOfInvoice.SetDataSource(dtinvoice)
                        rd = DetailsOfInvoice

                        ' Each caption is wrapped in single quotes so the Crystal formula
                        ' evaluates to a string literal; formula names differ per layout
                        ' (lblInvoiceNo here, lblInvoiceNumber in the others), so a name must
                        ' match the layout it is set on.
                        rd.DataDefinition.FormulaFields.Item("lblInvoiceNo").Text = "'" & ChangeReports("lblInvoiceNo") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblP").Text = "'" & ChangeReports("lblP") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblInvoiceDate").Text = "'" & ChangeReports("lblInvoiceDate") & "'"
                        ' The formula is lblCustomer but its text comes from the lblCustomerName
                        ' key.
                        rd.DataDefinition.FormulaFields.Item("lblCustomer").Text = "'" & ChangeReports("lblCustomerName") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblPrice").Text = "'" & ChangeReports("lblPrice") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblAmount").Text = "'" & ChangeReports("lblAmount") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblNumberofitems").Text = "'" & ChangeReports("lblNumberofitems") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblPaid").Text = "'" & ChangeReports("lblPaid") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblCh").Text = "'" & ChangeReports("lblCh") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblCashier").Text = "'" & ChangeReports("lblCashier") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblTotalPrice").Text = "'" & ChangeReports("lblTotalPrice") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblAllPricesincludestax").Text = "'" & ChangeReports("lblAllPricesincludestax") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblHAVEANICEDAY").Text = "'" & ChangeReports("lblHAVEANICEDAY") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblTotaltax").Text = "'" & ChangeReports("lblTotaltax") & "'"
                        ' The discount-points formula takes its caption from the lblDiscountpoint
                        ' key.
                        rd.DataDefinition.FormulaFields.Item("F_DiscontPoints").Text = "'" & ChangeReports("lblDiscountpoint") & "'"

                    Else
                        Dim DetailsOfInvoice As New DetailsOfInvoiceA4
                        DetailsOfInvoice.SetDataSource(dtinvoice)
                        rd = DetailsOfInvoice

                        ' The A4 taxed layout takes address, subtotal, tax, service and
                        ' payment-type captions that the thermal taxed layout does not.
                        rd.DataDefinition.FormulaFields.Item("lblInvoiceNumber").Text = "'" & ChangeReports("lblInvoiceNumber") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblP").Text = "'" & ChangeReports("lblP") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblInvoiceDate").Text = "'" & ChangeReports("lblInvoiceDate") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblCustomerName").Text = "'" & ChangeReports("lblCustomerName") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblPrice").Text = "'" & ChangeReports("lblPrice") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblCashier").Text = "'" & ChangeReports("lblCashier") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblAddress").Text = "'" & ChangeReports("lblAddress") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblTotal").Text = "'" & ChangeReports("lblTotal") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblNumberofitems").Text = "'" & ChangeReports("lblNumberofitems") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblCh").Text = "'" & ChangeReports("lblCh") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblPaid").Text = "'" & ChangeReports("lblPaid") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblTotalPrice").Text = "'" & ChangeReports("lblTotalPrice") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblService").Text = "'" & ChangeReports("lblService") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblSubTotal").Text = "'" & ChangeReports("lblSubTotal") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblTax").Text = "'" & ChangeReports("lblTax") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblPaymentType").Text = "'" & ChangeReports("lblPaymentType") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                    End If


                Else
                    If PrintToA4 = False Then

                        DetailsOfInvoiceAr.SetDataSource(dtinvoice)
                        rd = DetailsOfInvoiceAr
                        rd.DataDefinition.FormulaFields.Item("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                    Else

                        DetailsOfInvoiceAr4.SetDataSource(dtinvoice)
                        rd = DetailsOfInvoiceAr4
                        rd.DataDefinition.FormulaFields.Item("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                    End If

                End If

            Else

                ' Branch for companies not under tax; it mirrors the taxed branch but uses the NU
                ' layouts, whose formula sets differ again.
                If PrintInvoiceLanguage = 1 Then

                    If PrintToA4 = False Then
                        Dim DetailsOfInvoiceAr1 As New DetailsOfInvoiceNU
                        DetailsOfInvoiceAr1.SetDataSource(dtinvoice)
                        rd = DetailsOfInvoiceAr1
                        rd.DataDefinition.FormulaFields.Item("lblInvoiceNumber").Text = "'" & ChangeReports("lblInvoiceNumber") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblP").Text = "'" & ChangeReports("lblP") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblInvoiceDate").Text = "'" & ChangeReports("lblInvoiceDate") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblCustomerName").Text = "'" & ChangeReports("lblCustomerName") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblPrice").Text = "'" & ChangeReports("lblPrice") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblNumberofitems").Text = "'" & ChangeReports("lblNumberofitems") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblPaid").Text = "'" & ChangeReports("lblPaid") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblCh").Text = "'" & ChangeReports("lblCh") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblPaymentType").Text = "'" & ChangeReports("lblPaymentType") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblCashier").Text = "'" & ChangeReports("lblCashier") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblTotalPrice").Text = "'" & ChangeReports("lblTotalPrice") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblService").Text = "'" & ChangeReports("lblService") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblAddress").Text = "'" & ChangeReports("lblAddress") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

                    Else
                        Dim DetailsOfInvoiceAr1 As New DetailsOfInvoiceNUA4
                        DetailsOfInvoiceAr1.SetDataSource(dtinvoice)
                        rd = DetailsOfInvoiceAr1
                        rd.DataDefinition.FormulaFields.Item("lblInvoiceNumber").Text = "'" & ChangeReports("lblInvoiceNumber") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblP").Text = "'" & ChangeReports("lblP") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblInvoiceDate").Text = "'" & ChangeReports("lblInvoiceDate") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblCustomerName").Text = "'" & ChangeReports("lblCustomerName") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblPrice").Text = "'" & ChangeReports("lblPrice") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblTotal").Text = "'" & ChangeReports("lblTotal") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblNumberofitems").Text = "'" & ChangeReports("lblNumberofitems") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblPaid").Text = "'" & ChangeReports("lblPaid") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblAddress").Text = "'" & ChangeReports("lblAddress") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblCashier").Text = "'" & ChangeReports("lblCashier") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblCh").Text = "'" & ChangeReports("lblCh") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblService").Text = "'" & ChangeReports("lblService") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblTotalPrice").Text = "'" & ChangeReports("lblTotalPrice") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblPaymentType").Text = "'" & ChangeReports("lblPaymentType") & "'"
                        rd.DataDefinition.FormulaFields.Item("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                    End If

                Else
                    If PrintToA4 = False Then
                        ' This thermal layout gets no formula text at all, so every caption it
                        ' shows is fixed in the layout.
                        DetailsOfInvoiceNUAr.SetDataSource(dtinvoice)
                        rd = DetailsOfInvoiceNUAr
                    Else
                        DetailsOfInvoiceNUAr4.SetDataSource(dtinvoice)
                        rd = DetailsOfInvoiceNUAr4
                        rd.DataDefinition.FormulaFields.Item("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                    End If

                End If


            End If


        Catch ex As Exception

        End Try
        ' With no invoice rows nothing is printed and only the Finally cleanup runs.
        If dtinvoice.Rows.Count > 0 Then
            ' OrElse stops the string comparison from running on a DBNull; a missing or empty tax
            ' number becomes a single space.
            If dtinvoice.Rows(0).Item("Tax_Number").Equals(DBNull.Value) OrElse dtinvoice.Rows(0).Item("Tax_Number") = "" Then

                rd.SetParameterValue("TaxNumber", " ")

            Else

                ' Language 1 puts the translated prefix before the number, e.g.
                ' ChangeReports("ParamTaxNumber") followed by 123; otherwise the number comes
                ' first and the Arabic label follows it.
                If PrintInvoiceLanguage = 1 Then
                    rd.SetParameterValue("TaxNumber", ChangeReports("ParamTaxNumber") & dtinvoice.Rows(0).Item("Tax_Number"))

                Else
                    rd.SetParameterValue("TaxNumber", dtinvoice.Rows(0).Item("Tax_Number") & " : الرقم الضريبي")

                End If

            End If

            ' Only delivery orders carry DeliveryValueInGeneral into the report; every other order
            ' type gets 0.
            If dtinvoice.Rows(0).Item("Order_Type_No") = OrderType.Delivery Then

                rd.SetParameterValue("DeliveryValue", DeliveryValueInGeneral)
            Else
                rd.SetParameterValue("DeliveryValue", 0)
            End If

            rd.SetParameterValue("TaxValueInGeneral", DeliveryTaxPer)

            ' The report's OrderNumber parameter receives InvoiceID.
            rd.SetParameterValue("OrderNumber", InvoiceID)
            Try

                ' LineNo marks progress so WriteError logs the last marker reached when an
                ' exception occurs.
                LineNo = 3322
                ' TotalPoints defaults to "0" before the lookup, so a failed or skipped lookup
                ' still leaves the parameter set; CountPoints is set only inside the branches
                ' below.
                rd.SetParameterValue("TotalPoints", "0")
                ' Points are shown only when setting 137 equals 1; any other value leaves
                ' TotalPoints at "0".
                If allsetting(137) = 1 Then
                    If dtinvoice.Rows(0).Item("PointsCard") IsNot DBNull.Value AndAlso Not String.IsNullOrEmpty(dtinvoice.Rows(0).Item("PointsCard").ToString) Then
                        ' The point card is looked up by the invoice's PointsCard.
                        ' Rows(0) below throws if that lookup returns no rows, and the Catch below
                        ' handles it.
                        Dim dtPoint As DataTable = Invoice.GetPointCard(dtinvoice.Rows(0).Item("PointsCard"))
                        Dim totalPoint = ""
                        ' The customer's points are looked up with the shared r_CompID and
                        ' r_BranchID rather than this method's CompID and BranchID parameters.
                        totalPoint = GetCustomerPoint(dtinvoice.Rows(0).Item("PointsCard"), dtinvoice.Rows(0).Item("Cust_ID"), r_CompID, r_BranchID)
                        rd.SetParameterValue("TotalPoints", totalPoint)
                        rd.SetParameterValue("CountPoints", dtPoint.Rows(0).Item("TotalOfPoint"))

                        LineNo = 3334
                    Else
                        rd.SetParameterValue("TotalPoints", "0")

                        rd.SetParameterValue("CountPoints", "0")

                        LineNo = 3336
                    End If
                End If
            Catch ex As Exception
                ' The nested Try exists because building the log message reads PointsCard again;
                ' if that read throws, the inner Catch logs the second error with a fixed "wasn't
                ' send" note instead.
                Try
                    rd.SetParameterValue("TotalPoints", "0")

                    WriteError(ex.Message, LineNo, "PrintDetailsOfInvoiceByInvoiceID, CustCard=" & CustCard & " CustNo=" & CustNo & " PointsCard=" & dtinvoice.Rows(0).Item("PointsCard").ToString, InvoiceID)

                Catch ex2 As Exception
                    rd.SetParameterValue("TotalPoints", "0")

                    LineNo = 3344

                    WriteError(ex2.Message, LineNo, "PrintDetailsOfInvoiceByInvoiceID, CustCard=" & CustCard & " CustNo=" & CustNo & "PointsCard=wasn't send", InvoiceID)
                End Try

            End Try

            ' Setting 206 is converted implicitly from string to Boolean, so it must hold text VB
            ' can convert, such as "True", "False" or a number, or this line throws.
            If allsetting(206) Then
                rd.SetParameterValue("ShowCopyRight", True)
            Else
                rd.SetParameterValue("ShowCopyRight", False)
            End If
            ' Thermal receipts go to PrintInvoicePrinterName and A4 invoices to A4PrinterName; if
            ' assigning the name throws, a message box is shown and printing is still attempted on
            ' whatever printer the report holds.
            If PrintToA4 = False Then
                Try

                    rd.PrintOptions.PrinterName = PrintInvoicePrinterName
                Catch ex As Exception

                    MsgBox("الطابعة 100ة", MsgBoxStyle.Critical, "طباعة الفاتورة")
                End Try

            Else
                Try
                    rd.PrintOptions.PrinterName = A4PrinterName
                Catch ex As Exception
                    MsgBox("الطابعة غير معرفة", MsgBoxStyle.Critical, "طباعة الفاتورة")
                End Try

            End If
            ' Order type sets the copy count; for example NoOfInvoiceCopys = 2 runs I = 0 and 1,
            ' printing twice, while 0 makes the loop run 0 To -1 and print nothing.
            Select Case dtinvoice.Rows(0).Item("Order_Type_No")
                Case OrderType.TakeAway
                    Try
                        LineNo = 3365
                        For I As Integer = 0 To NoOfInvoiceCopys - 1
                            ' One collated copy of every page.
                            rd.PrintToPrinter(1, True, 0, 0)

                        Next
                        LineNo = 3369
                    Catch ex As Exception

                        ' Take-away print errors are logged and swallowed; delivery and other
                        ' order types have no Catch here, so their print errors leave the method
                        ' after the Finally runs.
                        WriteError(ex.Message, LineNo, "PrintDetailsOfInvoiceByInvoiceID", InvoiceID)
                    End Try

                Case OrderType.Delivery
                    ' Delivery orders print PrintTowCopys times, each call one collated copy of
                    ' all pages.
                    For I As Integer = 0 To PrintTowCopys - 1
                        rd.PrintToPrinter(1, True, 0, 0)
                    Next

                Case Else
                    ' Any order type other than take-away and delivery prints exactly once.
                    rd.PrintToPrinter(1, True, 0, 0)

            End Select


        End If

        Finally
            ' Runs on success and on exception alike: every report document, including the initial
            ' blank one, is closed, a collection is forced and the invoice table is disposed.
            CloseReportDocuments(rd, blankRd, DetailsOfInvoiceAr, DetailsOfInvoiceNUAr, DetailsOfInvoiceAr4, DetailsOfInvoiceNUAr4)
            GC.Collect()
            dtinvoice.Dispose()
        End Try
    End Sub

End Class
