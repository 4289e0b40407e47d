Imports System.Management
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports POSDataAccess

''' <summary>
''' The report members that the program's screens call and that the other parts of this class
''' lacked. Each reads its rows through the data layer with the company and branch held in
''' r_CompID and r_BranchID, as the others do.
''' </summary>
Partial Public Class PrintCrystalReport

    ''' <summary>
    ''' Holds the customer, the table and its name of a timed table, for the kitchen and invoice
    ''' reports printed next. nR_ID -1 means no timed table.
    ''' </summary>
    Public Shared Sub SetTheParameterForInternalCrystalReportsWithTime(ByVal CustomerName As Object, ByVal TableNumber As Object, ByVal TableName As Object, ByVal R_ID As Integer)
        SharedModule._R_CustomerName = CustomerName.ToString
        SharedModule._R_TableNumber = TableNumber.ToString
        SharedModule._R_ShortNameOfTheNumbering = TableName.ToString
        SharedModule.nR_ID = R_ID
    End Sub

    Public Shared Function GetTheCostOfDelivery(ByVal pointNo As Object) As Double
        Return SalesReportMakerDataAcces.GetTheCostOfDelivery(pointNo, r_CompID, r_BranchID)
    End Function

    ''' <summary>
    ''' The number of delivery orders in the period; 0 when there are none.
    ''' </summary>
    Public Shared Function GetDeleveryCount(StartDate, EndDate, CasherID, PointNumber, StartTime, EndTime, TotalReturnsValue, DeliveryValue, ExpensesValue, CalDelValWithSalesReport, CalDelCostWithSalesReport, Cashier_Name) As Integer
        Dim dt As DataTable = SalesReportMakerDataAcces.CountOfDeliveryOrder(StartDate, EndDate, CasherID, PointNumber, StartTime, EndTime, r_CompID, r_BranchID)
        If dt Is Nothing OrElse dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)("CountOfDelivary")) Then Return 0
        Return Math.Max(CInt(dt.Rows(0)("CountOfDelivary")), 0)
    End Function

    ''' <summary>
    ''' Binds the rows to the English or Arabic layout of the sales-tax reports, with the period
    ''' as parameters and the tax-report printer (setting 56).
    ''' </summary>
    Private Shared Function TaxReport(dt As DataTable, rptEn As ReportDocument, rptAr As ReportDocument, StartDate As Object, EndDate As Object, StartTime As Object, EndTime As Object) As ReportDocument
        Dim s As String() = programsettings.GetAllSettings(1, r_CompID, r_BranchID)
        Dim rpt As ReportDocument
        If LanguageOfReportInSalesReportPage = 1 Then
            rptEn.SetDataSource(dt)
            rpt = rptEn
            For Each lbl As String In {"lblSalesTaxReport", "lblFromDate", "lblToDate", "lblFromTime", "lblToTime", "lblTotalValueOfInvoice", "lblTotalOfSales", "lblTotalOfTax"}
                rpt.DataDefinition.FormulaFields(lbl).Text = "'" & ChangeReports(lbl) & "'"
            Next
        Else
            rptAr.SetDataSource(dt)
            rpt = rptAr
        End If
        rpt.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
        rpt.SetParameterValue("FromDate", StartDate)
        rpt.SetParameterValue("ToDate", EndDate)
        rpt.SetParameterValue("StartTime", StartTime)
        rpt.SetParameterValue("EndTime", EndTime)
        Try
            rpt.PrintOptions.PrinterName = s(56)
        Catch ex As Exception
        End Try
        Return rpt
    End Function

    ''' <summary>
    ''' The sales-tax report of the returns in the period.
    ''' </summary>
    Public Shared Function printtaxReturn(StartDate, EndDate, StartTime, EndTime, BranchNo) As ReportDocument
        Return TaxReport(SalesReportMaker.printtaxReturn(StartDate, EndDate, StartTime, EndTime, BranchNo), New SelesTaxByDayEn, New SelesTaxByDayAr, StartDate, EndDate, StartTime, EndTime)
    End Function

    ''' <summary>
    ''' The sales-tax report per day over whole days.
    ''' </summary>
    Public Shared Function printtaxNew(StartDate, EndDate, BranchNo) As ReportDocument
        Return TaxReport(SalesReportMaker.printtaxreportnew(CDate(StartDate), CDate(EndDate), CInt(BranchNo)), New SelesTaxByDayEn, New SelesTaxByDayAr, StartDate, EndDate, "00:00", "23:59")
    End Function

    ''' <summary>
    ''' The sales-tax rows of the period listed per invoice.
    ''' </summary>
    Public Shared Function printtaxWithInv(StartDate, EndDate, StartTime, EndTime, BranchNo) As ReportDocument
        Return TaxReport(SalesReportMaker.printtaxreport(StartDate, EndDate, StartTime, EndTime, BranchNo), New SelesTaxByInvoiceEn, New SelesTaxByInvoiceAr, StartDate, EndDate, StartTime, EndTime)
    End Function

    ''' <summary>
    ''' Loads the English or Arabic layout Rpt\Name.rpt or Rpt\NameAr.rpt, binds the rows and sets
    ''' the sales-report printer.
    ''' </summary>
    Private Shared Function LoadReport(Name As String, dt As DataTable) As ReportDocument
        Dim report As New ReportDocument
        report.Load("Rpt\" & Name & If(LanguageOfReportInSalesReportPage = 1, "", "Ar") & ".rpt")
        report.SetDataSource(dt)
        Try
            report.PrintOptions.PrinterName = PrinterNameOfReportInSalesReportPage
        Catch ex As Exception
        End Try
        Return report
    End Function

    Public Shared Function HoldOrder(FromDate, ToDate, StarTime, EndTime, BranchNo, CasherID, PointNumber, CustID) As ReportDocument
        Dim report As ReportDocument = LoadReport("HoldOrder", SalesReportMaker.HoldOrder(CDate(FromDate), CDate(ToDate), StarTime, EndTime, BranchNo, CasherID, PointNumber, CustID))
        report.SetParameterValue("FromDate", FromDate)
        report.SetParameterValue("ToDate", ToDate)
        Return report
    End Function

    ''' <summary>
    ''' The customer's statement between two dates; BranchNo -1 covers every branch.
    ''' </summary>
    Public Shared Function StatmentOfAccount(FromDate, ToDate, CustomerNo, UserId, BranchNo, AllPaymentTypes, CompID) As ReportDocument
        Dim report As ReportDocument = LoadReport("StatmentOfAccount", SalesReportMaker.SP_StatmentOfAccount(CDate(FromDate), CDate(ToDate), CInt(CustomerNo), CInt(BranchNo), LanguageOfReportInSalesReportPage, CBool(AllPaymentTypes)))
        report.SetParameterValue("FromDate", FromDate)
        report.SetParameterValue("ToDate", ToDate)
        Return report
    End Function

    Public Shared Function SupplierStatmentOfAccount(FromDate, ToDate, SupplierNo, UserId, CompID, BranchID) As ReportDocument
        Dim report As ReportDocument = LoadReport("SupplierStatmentOfAccount", SalesReportMaker.SP_SupplierStatmentOfAccount(CDate(FromDate), CDate(ToDate), CInt(SupplierNo)))
        report.SetParameterValue("FromDate", FromDate)
        report.SetParameterValue("ToDate", ToDate)
        Return report
    End Function

    ''' <summary>
    ''' The payments made to a supplier between two dates, in the layout of PrintDepositeReport.
    ''' </summary>
    Public Shared Function PrintDebitReport(ByVal SupplierNo As Integer, ByVal StartDat As Date, ByVal EndDat As Date, ByVal TotalDeposite As Double, ByVal SupplierName As String, ByVal IsExternalSupplier As Boolean) As ReportDocument
        Dim rpt As New CRCredit
        rpt.SetDataSource(PaymentVoucher.ReturnPaymentInformation(SupplierNo, StartDat, EndDat, IsExternalSupplier))
        For Each lbl As String In {"lblCreditReport", "lblFrom", "lblTo", "lblInvNo", "lblValue", "lblTotalCredit", "lblDate"}
            rpt.DataDefinition.FormulaFields(lbl).Text = "'" & ChangeReports(lbl) & "'"
        Next
        rpt.SetParameterValue("UserNames", SupplierName)
        rpt.SetParameterValue("FromDate", StartDat)
        rpt.SetParameterValue("ToDate", EndDat)
        rpt.SetParameterValue("TDeposite", TotalDeposite)
        Try
            rpt.PrintOptions.PrinterName = PrinterNameOfReportInSalesReportPage
        Catch ex As Exception
        End Try
        Return rpt
    End Function

    ''' <summary>
    ''' Prints NOC shelf labels with the product's name and price on the label printer.
    ''' </summary>
    Public Shared Sub PriceOfProduct(ByVal Barcode As Object, ByVal NOC As Object, ByVal CompID As Object, ByVal BranchID As Object)
        Dim report As New ReportDocument
        report.Load("Rpt\PriceOfProduct.rpt")
        report.SetDataSource(Product.dtGetProductBarcodeByID(Barcode, CompID, BranchID))
        Try
            report.PrintOptions.PrinterName = If(A10 <> "", A10, BarcodePrintOption_PrinterA10Name)
        Catch ex As Exception
        End Try
        report.PrintToPrinter(Math.Max(CInt(Val(NOC)), 1), True, 0, 0)
        report.Close()
    End Sub

    ''' <summary>
    ''' The products whose expiry date falls between two dates; with ShowZeroQty the ones out of
    ''' stock are listed too.
    ''' </summary>
    Public Shared Function GetExpaiaryDateProduct(ByVal StartDate As Object, ByVal EndDate As Object, ByVal ShowZeroQty As Boolean) As ReportDocument
        Dim report As ReportDocument = LoadReport("ExpiaryDateProduct", SalesReportMakerDataAcces.GetExpaiaryDateProductData(CDate(StartDate), CDate(EndDate), ShowZeroQty, r_CompID, r_BranchID))
        report.SetParameterValue("FromDate", StartDate)
        report.SetParameterValue("ToDate", EndDate)
        Return report
    End Function

    ''' <summary>
    ''' Prints a return invoice on the invoice printer: the last one when both numbers are -1,
    ''' else return MasterNo of invoice InvNo.
    ''' </summary>
    Public Shared Sub PrintTheLastReturnInvoice(ByVal InvNo As Integer, ByVal MasterNo As Integer)
        Dim dt As DataTable
        If InvNo = -1 AndAlso MasterNo = -1 Then
            dt = PrintCrystalReportDataAcces.GetLastReturnInvoice()
        Else
            dt = PrintCrystalReportDataAcces.PrintSelectedReturnInvoice(MasterNo, InvNo, r_CompID, r_BranchID)
        End If
        Dim rptIn As ReportDocument
        If PrintOrderWithTDSLanguage = 1 Then
            rptIn = New ReturnInvoiceCrystal
        Else
            rptIn = New ReturnInvoiceCrystalArabic
        End If
        rptIn.SetDataSource(dt)
        Try
            rptIn.PrintOptions.PrinterName = PrintOrderWithTDSPrinterName
        Catch ex As Exception
        End Try
        rptIn.PrintToPrinter(1, True, 0, 0)
    End Sub

    ''' <summary>
    ''' Prints the card-payment slip of an invoice when the setting asks for it.
    ''' </summary>
    Public Shared Sub PrintIntegrationReport(ByVal InvNo As Integer, ByVal ReferenceId As String, ByVal PrintReport As Boolean)
        If PrintReport Then Get_IntegrationReportBySalesReport(InvNo, ReferenceId)
    End Sub

End Class
