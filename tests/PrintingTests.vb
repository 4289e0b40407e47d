Imports System.IO
Imports POSBuissnes

' One class, so that no two tests change the process-wide spool folder (POS_SPOOL) at once.
Public Class PrintingTests
    Private Shared Function NewSpool() As String
        Dim folder = Path.Combine(Path.GetTempPath(), "pos-spool-" & Guid.NewGuid().ToString("N"))
        Environment.SetEnvironmentVariable("POS_SPOOL", folder)
        Return folder
    End Function

    <Fact>
    Public Sub PurchaseReportPrintsThePurchasesItWasGiven()
        Dim spool = NewSpool()
        Dim purchases As New DataTable("Purchases")
        purchases.Columns.Add("Barcode")
        purchases.Columns.Add("Qty", GetType(Integer))
        purchases.Rows.Add("6291041500213", 4)
        purchases.Rows.Add("6291041500220", 12)

        Dim report As CrystalDecisions.CrystalReports.Engine.ReportDocument = PrintCrystalReport.FillTheCrystal_PurchaseRpt(purchases)
        report.PrintOptions.PrinterName = "A4"
        report.PrintToPrinter(1, True, 0, 0)

        Dim slip = File.ReadAllText(Directory.GetFiles(spool).Single())
        Assert.Contains("Report: PurchasesCrystalArabic", slip)
        Assert.Contains("Printer: A4", slip)
        Assert.Contains("Table: Purchases (2 rows)", slip)
        Assert.Contains("6291041500220 | 12", slip)
    End Sub

    <Fact>
    Public Sub CashDrawerKickGoesToTheCashPrinter()
        Dim spool = NewSpool()

        Assert.True(OpenCashDrawer.OpenCashDrawerFunction("POS-80"))

        Assert.Contains("printer=POS-80 doc=OpenDrawer type=RAW bytes=1B 70 30 37 79", File.ReadAllText(Path.Combine(spool, "cashdrawer.log")))
    End Sub

    <Fact>
    Public Sub XpsWriterGetsNoDrawerKick()
        Dim spool = NewSpool()

        Assert.False(OpenCashDrawer.OpenCashDrawerFunction("Microsoft XPS Document Writer"))

        Assert.False(File.Exists(Path.Combine(spool, "cashdrawer.log")))
    End Sub
End Class
