''' <summary>
''' Fills a Crystal Reports layout with a caller's DataTable and either shows it in the embedded
''' viewer or sends it to a named printer. The layout is loaded from the Rpt folder beside the
''' executable. Each write-only property takes the report name, printer and filter values as index
''' arguments and the table as the assigned value, so a single assignment loads, binds and outputs
''' the report. Named parameters are filled only for specific report names; other layouts get only
''' the data. A document placed in r before the form loads is shown instead when Load runs.
''' </summary>
Public Class frmCrystal_ReportsViewer
    Private _directPrintZreport As DataTable
    ''' <summary>
    ''' The report that the callers build with PrintCrystalReport; Load shows it in the viewer.
    ''' </summary>
    Public r As CrystalDecisions.CrystalReports.Engine.ReportDocument

    ''' <summary>
    ''' Because it is the default property, a caller can write form(name, from, to) = table. The
    ''' report only appears once the form itself is shown.
    ''' </summary>
    Default Public WriteOnly Property PrintPreview(ByVal ReportName As String, Optional ByVal StartDate As String = "", Optional ByVal EndDate As String = "", Optional ByVal StartTime As String = "", Optional ByVal EndTime As String = "") As DataTable


        Set(ByVal value As DataTable)
            Dim REP As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            ' For example, ReportName "SelesTaxByDayEn" resolves to
            ' StartupPath\Rpt\SelesTaxByDayEn.rpt, so a name with no matching file fails when the
            ' layout is opened.
            REP.FileName = Application.StartupPath & "\Rpt\" & ReportName & ".rpt"

            REP.SetDataSource(value)

            ' Only the two sales-tax layouts declare these four parameters. Dates and times are
            ' passed through as strings, so the layout receives them exactly as the caller
            ' formatted them.
            If (ReportName = "SelesTaxByDayAr" Or ReportName = "SelesTaxByDayEn") Then
                REP.SetParameterValue("FromDate", StartDate)
                REP.SetParameterValue("ToDate", EndDate)
                REP.SetParameterValue("StartTime", StartTime)
                REP.SetParameterValue("EndTime", EndTime)

            End If

            ' The viewer keeps this document as its source, so it is not closed here.
            CrystalReportViewer.ReportSource = REP
        End Set
    End Property

    Public WriteOnly Property DirectPrint(ByVal ReportName As String, ByVal PrinterName As String, Optional ByVal StartDate As String = "", Optional ByVal EndDate As String = "", Optional ByVal StartTime As String = "", Optional ByVal EndTime As String = "") As DataTable
        Set(ByVal value As DataTable)

            Dim REP As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            REP.FileName = Application.StartupPath & "\Rpt\" & ReportName & ".rpt"
            REP.SetDataSource(value)
            ' The printer name must match an installed printer.
            REP.PrintOptions.PrinterName = PrinterName


            If (ReportName = "SelesTaxByDayAr" Or ReportName = "SelesTaxByDayEn") Then
                REP.SetParameterValue("FromDate", StartDate)
                REP.SetParameterValue("ToDate", EndDate)
                REP.SetParameterValue("StartTime", StartTime)
                REP.SetParameterValue("EndTime", EndTime)

            End If


            ' The arguments ask for one copy, collated, with start and end page 0, which prints
            ' every page.
            REP.PrintToPrinter(1, True, 0, 0)
            ' Nothing else refers to this document, so it is closed and disposed once printing
            ' finishes.
            REP.Close()
            REP.Dispose()


        End Set
    End Property

    Public WriteOnly Property DirectPrint2(ByVal ReportName As String, ByVal PrinterName As String, Optional ByVal StartDate As String = "", Optional ByVal EndDate As String = "", Optional ByVal StartTime As String = "", Optional ByVal EndTime As String = "") As DataTable
        Set(ByVal value As DataTable)

            Dim REP As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            REP.FileName = Application.StartupPath & "\Rpt\" & ReportName & ".rpt"
            REP.SetDataSource(value)
            ' Unlike DirectPrint, the report is also attached to the viewer, so it stays viewable
            ' after printing and is left open.
            CrystalReportViewer.ReportSource = REP


            REP.PrintOptions.PrinterName = PrinterName


            ' This method fills parameters for the Z-report layouts rather than the tax layouts.
            If (ReportName = "SelesZByDayAr" Or ReportName = "SelesZByDayEn") Then
                REP.SetParameterValue("FromDate", StartDate)
                REP.SetParameterValue("ToDate", EndDate)
                REP.SetParameterValue("StartTime", StartTime)
                REP.SetParameterValue("EndTime", EndTime)

            End If


            REP.PrintToPrinter(1, True, 0, 0)


        End Set
    End Property

    ''' <summary>
    ''' The extra string arguments carry shift totals into the layout as text. ToDis is the only
    ''' numeric value passed.
    ''' </summary>
    Public WriteOnly Property DirectPrintZreport(ByVal ReportName As String, ByVal PrinterName As String, Optional ByVal StartDate As String = "", Optional ByVal EndDate As String = "", Optional ByVal StartTime As String = "", Optional ByVal EndTime As String = "", Optional ByVal lblCashTotal As String = "", Optional ByVal lblBeginValue As String = "", Optional ByVal lblDeleveryCost As String = "", Optional ByVal lblDeleveryValue As String = "", Optional ByVal lblPaymentValue As String = "", Optional ByVal lblTotalReturnValue As String = "", Optional ByVal lblTotalCostValue As String = "", Optional ByVal txtTotalCost As String = "", Optional ByVal UserName As String = "", Optional ByVal ToDis As Double = 0, Optional ByVal ToSer As String = "") As DataTable
        Set(ByVal value As DataTable)

            Dim REP As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            REP.FileName = Application.StartupPath & "\Rpt\" & ReportName & ".rpt"
            ' A table the layout can't take is not printed as an empty report: the failure goes
            ' to the caller, as in the other print paths.
            Try
                REP.SetDataSource(value)
            Catch ex As Exception
                Throw
            End Try
            CrystalReportViewer.ReportSource = REP

            REP.PrintOptions.PrinterName = PrinterName


            If (ReportName = "SelesZByDayAr2" Or ReportName = "SelesZByDayAr2") Then
                REP.SetParameterValue("FromDate", StartDate)
                REP.SetParameterValue("ToDate", EndDate)
                REP.SetParameterValue("StartTime", StartTime)
                REP.SetParameterValue("EndTime", EndTime)
                ' Each parameter name has to exist in the layout. A name the layout lacks raises
                ' an error before printing.
                REP.SetParameterValue("lblCashTotal", lblCashTotal)
                REP.SetParameterValue("lblDeleveryCost", lblDeleveryCost)
                REP.SetParameterValue("lblDeleveryValue", lblDeleveryValue)
                REP.SetParameterValue("lblBeginValue", lblBeginValue)
                REP.SetParameterValue("lblPaymentValue", lblPaymentValue)
                REP.SetParameterValue("lblTotalReturnValue", lblTotalReturnValue)
                REP.SetParameterValue("lblTotalCostValue", lblTotalCostValue)
                REP.SetParameterValue("txtTotalCost", txtTotalCost)
                REP.SetParameterValue("UserName", UserName)
                REP.SetParameterValue("ToDis", ToDis)
                REP.SetParameterValue("ToSer", ToSer)
            End If

            REP.PrintToPrinter(1, True, 0, 0)
        End Set
    End Property
    ''' <summary>
    ''' This overload is told apart by its count of thirteen parameters and by the Date types in p3
    ''' and p4. It only stores or returns the table in _directPrintZreport and produces no report.
    ''' </summary>
    Public Property DirectPrintZreport(p1 As String, p2 As String, p3 As Date, p4 As Date, p5 As String, p6 As String, p7 As String, p8 As String, p9 As String, p10 As String, p11 As String, p12 As String, p13 As String) As DataTable
        Get
            Return _directPrintZreport
        End Get
        Set(ByVal value As DataTable)
            _directPrintZreport = value
        End Set
    End Property

    Private Sub ReportViewForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' When r is Nothing, the viewer keeps whatever source PrintPreview already assigned.
        If r IsNot Nothing Then CrystalReportViewer.ReportSource = r

    End Sub

    Private Sub CrystalReportViewer_Load(sender As Object, e As EventArgs) Handles CrystalReportViewer.Load

    End Sub
End Class
