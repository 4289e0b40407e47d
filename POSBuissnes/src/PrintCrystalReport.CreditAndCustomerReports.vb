' Builds Crystal Reports documents for credit totals, per-customer credit statements, customer
' receipts and products below their minimum quantity. The credit and customer reports each come in
' a standard and an A4 layout. Every method follows the same path: fetch a DataTable from a
' data-access call, pick an English or Arabic report class by LanguageOfReportInSalesReportPage,
' bind the table, fill label formula fields from ChangeReports, set report parameters, then try to
' route output to PrinterNameOfReportInSalesReportPage. The language flag, the printer name and,
' for the stock report, r_CompID and r_BranchID are shared values read from elsewhere in the
' class, so they must hold the wanted settings before any of these methods is called.
Imports System.Net.Mail
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports POSDataAccess

Partial Public Class PrintCrystalReport

    ''' <summary>
    ''' Returns the total-credit report for one customer ID, or for all customers when given -1,
    ''' between StartDat and EndDat. With no As clause the result is typed Object, so callers
    ''' receive the ReportDocument as Object and must cast it.
    ''' </summary>
    Public Shared Function PrintCreditReport(ByVal UserNames As Integer, ByVal StartDat As Date, ByVal EndDat As Date)
        Dim dt As New DataTable
        dt = ReceiptVoucher.ReturnCreditInformationprint(UserNames, StartDat, EndDat)
        Dim rpt As New ReportDocument
        Dim crp2 As New TotalCreditReprtEn
        Dim crp3 As New TotalCreditReprtAr
        ' A value of 1 selects the English layout; any other value, including 0, falls through to
        ' the Arabic one.
        If LanguageOfReportInSalesReportPage = 1 Then
            crp2.SetDataSource(dt)
            rpt = crp2
            ' Each label text is wrapped in single quotes so Crystal reads it as a string literal,
            ' for example a lookup returning From becomes the formula 'From'. These overrides run
            ' only for the English layout, so the Arabic layout shows whatever text its own
            ' formulas already hold.
            rpt.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
            rpt.DataDefinition.FormulaFields("lblReportTotalCredit").Text = "'" & ChangeReports("lblReportTotalCredit") & "'"
            rpt.DataDefinition.FormulaFields("lblFrom").Text = "'" & ChangeReports("lblFrom") & "'"
            rpt.DataDefinition.FormulaFields("lblTo").Text = "'" & ChangeReports("lblTo") & "'"
            rpt.DataDefinition.FormulaFields("lblTotalCredit").Text = "'" & ChangeReports("lblTotalCredit") & "'"
            rpt.DataDefinition.FormulaFields("lblTotalPaid").Text = "'" & ChangeReports("lblTotalPaid") & "'"
            rpt.DataDefinition.FormulaFields("lblTotalRecepit").Text = "'" & ChangeReports("lblTotalRecepit") & "'"
            rpt.DataDefinition.FormulaFields("lblCuctomerName").Text = "'" & ChangeReports("lblCuctomerName") & "'"

        Else
            crp3.SetDataSource(dt)
            rpt = crp3

        End If

        ' The UserNames parameter doubles as the customer caption: a real ID such as 5 is passed
        ' as the number, while -1 is replaced by an all-customers caption, taken from
        ' ChangeReports in English or from a fixed Arabic literal otherwise.
        If UserNames <> -1 Then
            rpt.SetParameterValue("UserNames", UserNames)
        Else
            If LanguageOfReportInSalesReportPage = 1 Then
                rpt.SetParameterValue("UserNames", ChangeReports("ParamAllCustomer"))
            Else
                rpt.SetParameterValue("UserNames", "جميع الزبائن")
            End If

        End If
        ' The same dates given to the data query are also handed to the report as FromDate and
        ' ToDate parameters.
        rpt.SetParameterValue("FromDate", StartDat)
        rpt.SetParameterValue("ToDate", EndDat)

        ' If assigning the printer name throws, for example because the named printer is not
        ' installed, the exception is discarded and the report keeps its existing printer setting.
        Try
            rpt.PrintOptions.PrinterName = PrinterNameOfReportInSalesReportPage


        Catch ex As Exception

        End Try

        Return rpt
    End Function

    ''' <summary>
    ''' Same steps as PrintCreditReport, differing only in the A4 English and Arabic report classes;
    ''' keep the two in step when changing labels or parameters.
    ''' </summary>
    Public Shared Function PrintCreditReportA4(ByVal UserNames As Integer, ByVal StartDat As Date, ByVal EndDat As Date)
        Dim dt As New DataTable
        dt = ReceiptVoucher.ReturnCreditInformationprint(UserNames, StartDat, EndDat)
        Dim rpt As New ReportDocument
        Dim crp2 As New TotalCreditReprtEnA4
        Dim crp3 As New TotalCreditReprtArA4
        If LanguageOfReportInSalesReportPage = 1 Then
            crp2.SetDataSource(dt)
            rpt = crp2
            rpt.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
            rpt.DataDefinition.FormulaFields("lblReportTotalCredit").Text = "'" & ChangeReports("lblReportTotalCredit") & "'"
            rpt.DataDefinition.FormulaFields("lblFrom").Text = "'" & ChangeReports("lblFrom") & "'"
            rpt.DataDefinition.FormulaFields("lblTo").Text = "'" & ChangeReports("lblTo") & "'"
            rpt.DataDefinition.FormulaFields("lblTotalCredit").Text = "'" & ChangeReports("lblTotalCredit") & "'"
            rpt.DataDefinition.FormulaFields("lblTotalPaid").Text = "'" & ChangeReports("lblTotalPaid") & "'"
            rpt.DataDefinition.FormulaFields("lblTotalRecepit").Text = "'" & ChangeReports("lblTotalRecepit") & "'"
            rpt.DataDefinition.FormulaFields("lblCuctomerName").Text = "'" & ChangeReports("lblCuctomerName") & "'"

        Else
            crp3.SetDataSource(dt)
            rpt = crp3

        End If

        If UserNames <> -1 Then
            rpt.SetParameterValue("UserNames", UserNames)
        Else
            If LanguageOfReportInSalesReportPage = 1 Then
                rpt.SetParameterValue("UserNames", ChangeReports("ParamAllCustomer"))
            Else
                rpt.SetParameterValue("UserNames", "جميع الزبائن")
            End If

        End If
        rpt.SetParameterValue("FromDate", StartDat)
        rpt.SetParameterValue("ToDate", EndDat)

        Try
            rpt.PrintOptions.PrinterName = PrinterNameOfReportInSalesReportPage


        Catch ex As Exception

        End Try

        Return rpt
    End Function

    ''' <summary>
    ''' Builds the per-customer credit statement. UserNames only filters the query; unlike the
    ''' total-credit reports, no UserNames parameter is set here, so -1 produces no all-customers
    ''' caption.
    ''' </summary>
    Public Shared Function PrintCustomerReport(ByVal UserNames As Integer, ByVal StartDat As Date, ByVal EndDat As Date)
        Dim dt As New DataTable
        dt = ReceiptVoucher.ReturnCustomerCreditInformationprint(UserNames, StartDat, EndDat)
        Dim rpt As New ReportDocument
        Dim crp2 As New CustomerCreditReprtEn
        Dim crp3 As New CustomerCreditReprtAr
        If LanguageOfReportInSalesReportPage = 1 Then
            crp2.SetDataSource(dt)
            rpt = crp2
            rpt.DataDefinition.FormulaFields("lblCustomerCredit").Text = "'" & ChangeReports("lblCustomerCredit") & "'"
            rpt.DataDefinition.FormulaFields("lblFrom").Text = "'" & ChangeReports("lblFrom") & "'"
            rpt.DataDefinition.FormulaFields("lblTo").Text = "'" & ChangeReports("lblTo") & "'"
            rpt.DataDefinition.FormulaFields("lblCuctomerName").Text = "'" & ChangeReports("lblCuctomerName") & "'"
            rpt.DataDefinition.FormulaFields("lblNet").Text = "'" & ChangeReports("lblNet") & "'"
            rpt.DataDefinition.FormulaFields("lblType").Text = "'" & ChangeReports("lblType") & "'"
            rpt.DataDefinition.FormulaFields("lblVNo").Text = "'" & ChangeReports("lblVNo") & "'"
            rpt.DataDefinition.FormulaFields("lblDate").Text = "'" & ChangeReports("lblDate") & "'"
            rpt.DataDefinition.FormulaFields("lblValue").Text = "'" & ChangeReports("lblValue") & "'"
            rpt.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
        Else
            crp3.SetDataSource(dt)
            rpt = crp3
            rpt.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

        End If

        ' Only the date range is passed as parameters for this report.
        rpt.SetParameterValue("FromDate", StartDat)
        rpt.SetParameterValue("ToDate", EndDat)
        Try
            rpt.PrintOptions.PrinterName = PrinterNameOfReportInSalesReportPage


        Catch ex As Exception

        End Try

        Return rpt
    End Function

    Public Shared Function PrintCustomerReportA4(ByVal UserNames As Integer, ByVal StartDat As Date, ByVal EndDat As Date)
        Dim dt As New DataTable
        dt = ReceiptVoucher.ReturnCustomerCreditInformationprint(UserNames, StartDat, EndDat)
        Dim rpt As New ReportDocument
        Dim crp2 As New CustomerCreditReprtA4En
        Dim crp3 As New CustomerCreditReprtA4Ar
        If LanguageOfReportInSalesReportPage = 1 Then
            crp2.SetDataSource(dt)
            rpt = crp2
            rpt.DataDefinition.FormulaFields("lblCustomerCredit").Text = "'" & ChangeReports("lblCustomerCredit") & "'"
            rpt.DataDefinition.FormulaFields("lblFrom").Text = "'" & ChangeReports("lblFrom") & "'"
            rpt.DataDefinition.FormulaFields("lblTo").Text = "'" & ChangeReports("lblTo") & "'"
            rpt.DataDefinition.FormulaFields("lblCuctomerName").Text = "'" & ChangeReports("lblCuctomerName") & "'"
            rpt.DataDefinition.FormulaFields("lblNet").Text = "'" & ChangeReports("lblNet") & "'"
            rpt.DataDefinition.FormulaFields("lblType").Text = "'" & ChangeReports("lblType") & "'"
            rpt.DataDefinition.FormulaFields("lblVNo").Text = "'" & ChangeReports("lblVNo") & "'"
            rpt.DataDefinition.FormulaFields("lblDate").Text = "'" & ChangeReports("lblDate") & "'"
            rpt.DataDefinition.FormulaFields("lblValue").Text = "'" & ChangeReports("lblValue") & "'"
            rpt.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
        Else
            crp3.SetDataSource(dt)
            rpt = crp3
            rpt.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

        End If

        rpt.SetParameterValue("FromDate", StartDat)
        rpt.SetParameterValue("ToDate", EndDat)
        Try
            rpt.PrintOptions.PrinterName = PrinterNameOfReportInSalesReportPage


        Catch ex As Exception

        End Try

        Return rpt
    End Function

    ''' <summary>
    ''' Lists receipts for one customer or all customers (-1) in the date range, using
    ''' ReturnReceiptInformationByDate rather than the credit queries. TotalDeposite is not computed
    ''' here; the caller supplies it and it reaches the report through the TDeposite parameter.
    ''' </summary>
    Public Shared Function PrintDepositeReport(ByVal UserNames As Integer, ByVal StartDat As Date, ByVal EndDat As Date, ByVal TotalDeposite As Double)
        Dim dt As New DataTable
        dt = ReceiptVoucher.ReturnReceiptInformationByDate(UserNames, StartDat, EndDat)
        Dim rpt As New ReportDocument
        Dim crp2 As New CRCredit
        ' Both branches bind the same CRCredit report, so here the language flag only affects the
        ' all-customers caption chosen below.
        If LanguageOfReportInSalesReportPage = 1 Then
            crp2.SetDataSource(dt)
            rpt = crp2
        Else
            crp2.SetDataSource(dt)
            rpt = crp2


        End If
        ' Unlike the other methods, labels are set after the language branch, so ChangeReports
        ' text is applied to the report in either language.
        rpt.DataDefinition.FormulaFields("lblCreditReport").Text = "'" & ChangeReports("lblCreditReport") & "'"
        rpt.DataDefinition.FormulaFields("lblCuctomerName").Text = "'" & ChangeReports("lblCuctomerName") & "'"
        rpt.DataDefinition.FormulaFields("lblFrom").Text = "'" & ChangeReports("lblFrom") & "'"
        rpt.DataDefinition.FormulaFields("lblTo").Text = "'" & ChangeReports("lblTo") & "'"
        rpt.DataDefinition.FormulaFields("lblInvNo").Text = "'" & ChangeReports("lblInvNo") & "'"
        rpt.DataDefinition.FormulaFields("lblValue").Text = "'" & ChangeReports("lblValue") & "'"
        rpt.DataDefinition.FormulaFields("lblTotalCredit").Text = "'" & ChangeReports("lblTotalCredit") & "'"
        rpt.DataDefinition.FormulaFields("lblDate").Text = "'" & ChangeReports("lblDate") & "'"
        If UserNames <> -1 Then
            rpt.SetParameterValue("UserNames", UserNames)
        Else
            If LanguageOfReportInSalesReportPage = 1 Then
                rpt.SetParameterValue("UserNames", ChangeReports("ParamAllCustomer"))
            Else
                rpt.SetParameterValue("UserNames", "جميع الزبائن")
            End If

        End If
        rpt.SetParameterValue("FromDate", StartDat)
        rpt.SetParameterValue("ToDate", EndDat)
        ' TDeposite is set after the shared UserNames and date parameters; the value is shown as
        ' given, with no rounding or check against the bound rows.
        rpt.SetParameterValue("TDeposite", TotalDeposite)
        Try
            rpt.PrintOptions.PrinterName = PrinterNameOfReportInSalesReportPage


        Catch ex As Exception

        End Try

        ' This is the only report that prints itself before returning: one copy, collated, every
        ' page. The caller still gets the document back for display.
        rpt.PrintToPrinter(1, True, 0, 0)
        Return rpt
    End Function


    ''' <summary>
    ''' Lists products under their minimum quantity for supplier Sup_ID, scoped by the shared
    ''' r_CompID and r_BranchID. No report parameters are set, so the output depends only on the
    ''' bound table and the label formulas.
    ''' </summary>
    Public Shared Function getLessLimitOfRequestOfProduct(ByVal Sup_ID As Integer)
        Dim dt As New DataTable
        dt = SalesReportMakerDataAcces.getLessLimitOfRequestOfProduct(Sup_ID, r_CompID, r_BranchID)
        Dim rpt As New ReportDocument
        Dim crp2 As New LessLimitOfRequestOfProduct
        Dim crp3 As New LessLimitOfRequestOfProductAr
        If LanguageOfReportInSalesReportPage = 1 Then
            crp2.SetDataSource(dt)
            rpt = crp2
            rpt.DataDefinition.FormulaFields("lblBarcode").Text = "'" & ChangeReports("lblBarcode") & "'"
            rpt.DataDefinition.FormulaFields("lblRequesteditems").Text = "'" & ChangeReports("lblRequesteditems") & "'"
            rpt.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
            rpt.DataDefinition.FormulaFields("lblMinQty").Text = "'" & ChangeReports("lblMinQty") & "'"
            rpt.DataDefinition.FormulaFields("lblCurrentQty").Text = "'" & ChangeReports("lblCurrentQty") & "'"
            rpt.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
        Else
            crp3.SetDataSource(dt)
            rpt = crp3
            rpt.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
        End If
        Try
            rpt.PrintOptions.PrinterName = PrinterNameOfReportInSalesReportPage

        Catch ex As Exception

        End Try

        ' Returned without printing; the caller decides whether to display or print it.
        Return rpt
    End Function

End Class
