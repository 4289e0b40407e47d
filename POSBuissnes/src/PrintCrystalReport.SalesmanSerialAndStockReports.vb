' Builds Crystal Reports documents for the sales, salesman, serial-movement and stock-quantity
' pages. Each function follows the same path: it fetches a DataTable or DataSet from a data-access
' call and binds it to a typed report class. It then sets any formula fields and assigns a
' printer. Two shared settings drive every function: LanguageOfReportInSalesReportPage chooses the
' layout branch, and PrinterNameOfReportInSalesReportPage names the printer. If assigning that
' printer throws, the code falls back to a WMI search. The stock functions rewrite row values
' after the first bind and then bind again, so the report shows the changed rows.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class PrintCrystalReport

    ''' <summary>
    ''' Parameters have no declared types, so they arrive as Object and are passed unchanged to
    ''' SalesReportMaker.SP_Select_InvoicesItems. The returned table feeds either the English or the
    ''' Arabic comprehensive report.
    ''' </summary>
    Public Shared Function SelesManReport(SalePriceType, CasherID, PointNumber, FromDate, ToDate, StarTime, EndTime, CompanyIncludeTax, BranchNo) As ReportDocument

        Dim dt As New DataTable

        dt = SalesReportMaker.SP_Select_InvoicesItems(SalePriceType, CasherID, PointNumber, FromDate,
                                                      ToDate, StarTime, EndTime, CompanyIncludeTax, BranchNo)
        ' This initial ReportDocument is replaced by englishReport or arabicReport in both
        ' branches, so it is never used as the result.
        Dim report As New ReportDocument
        Dim englishReport As New ComprehensiveReportEn
        Dim arabicReport As New ComprehensiveReportar
        ' A value of 1 selects the English layout, and any other value selects the Arabic one.
        ' Only the English branch sets its caption formulas through ChangeReports.
        If LanguageOfReportInSalesReportPage = 1 Then
            englishReport.SetDataSource(dt)
            ' Formula text is wrapped in single quotes so Crystal reads it as a string literal. A
            ' StarTime of exactly ":" adds nothing, while a StarTime of "08:30" appends " 08:30"
            ' after FromDate.
            englishReport.DataDefinition.FormulaFields("FromDate").Text = "'" & FromDate & IIf(StarTime = ":", "", " " & StarTime) & "'"
            englishReport.DataDefinition.FormulaFields("ToDate").Text = "'" & ToDate & IIf(EndTime = ":", "", " " & EndTime) & "'"
            report = englishReport
            ' Each caption formula gets the text that ChangeReports returns for the same key,
            ' quoted as a string literal.
            report.DataDefinition.FormulaFields("lblDetailedmaterialssalesreports").Text = "'" & ChangeReports("lblDetailedmaterialssalesreports") & "'"
            report.DataDefinition.FormulaFields("lblFromDate").Text = "'" & ChangeReports("lblFromDate") & "'"
            report.DataDefinition.FormulaFields("lblToDate").Text = "'" & ChangeReports("lblToDate") & "'"

            report.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
            report.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
            report.DataDefinition.FormulaFields("lblSoldQty").Text = "'" & ChangeReports("lblSoldQty") & "'"
            report.DataDefinition.FormulaFields("lblCurrentQty").Text = "'" & ChangeReports("lblCurrentQty") & "'"
            report.DataDefinition.FormulaFields("lblAvrCost").Text = "'" & ChangeReports("lblAvrCost") & "'"
            report.DataDefinition.FormulaFields("lblTotalCost").Text = "'" & ChangeReports("lblTotalCost") & "'"
            report.DataDefinition.FormulaFields("lblTotalprofits").Text = "'" & ChangeReports("lblTotalprofits") & "'"
            report.DataDefinition.FormulaFields("lblTotalSales").Text = "'" & ChangeReports("lblTotalSales") & "'"
            report.DataDefinition.FormulaFields("lblNet").Text = "'" & ChangeReports("lblNet") & "'"
        Else
            arabicReport.SetDataSource(dt)
            ' The Arabic layout gets only the date-range formulas and keeps its built-in captions.
            arabicReport.DataDefinition.FormulaFields("FromDate").Text = "'" & FromDate & IIf(StarTime = ":", "", " " & StarTime) & "'"
            arabicReport.DataDefinition.FormulaFields("ToDate").Text = "'" & ToDate & IIf(EndTime = ":", "", " " & EndTime) & "'"
            report = arabicReport
        End If

        ' Setting PrinterName throws when the configured name is not accepted as given. The catch
        ' then looks for an installed printer whose name contains it.
        Try
            report.PrintOptions.PrinterName = PrinterNameOfReportInSalesReportPage
        Catch ex As Exception
            Try
                ' In the WQL string, backslashes are doubled and single quotes escaped, and the
                ' name is wrapped in % wildcards. The LIKE therefore matches any Win32_Printer
                ' whose name contains the configured text.
                Dim moS = New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrinterNameOfReportInSalesReportPage, "\", "\\"), "'", "\'") & "%'")
                Dim moC = moS.Get
                ' Every match overwrites PrinterName, so the last printer WMI returns wins. With
                ' no matches, the printer setting is left as it was.
                For Each mo As Management.ManagementObject In moC
                    report.PrintOptions.PrinterName = mo("name")
                Next
                ' Any failure in the lookup is swallowed, and the report is still returned with
                ' whatever printer it already had.
                Exit Try
            Catch ex2 As Exception
                Exit Try
            End Try
        End Try

        Return report
    End Function
    ''' <summary>
    ''' Binds the salesman invoice table from SalesReportMaker.dtAllMasterInvoicesSalesManReport to
    ''' a SalesManAll report.
    ''' </summary>
    Public Shared Function PrintSalesMan(StartDate, EndDate, StarTime, EndTime, Order_Type, WaterID, SortType) As ReportDocument

        Dim dt As New DataTable

        dt = SalesReportMaker.dtAllMasterInvoicesSalesManReport(StartDate, EndDate, StarTime, EndTime, Order_Type, WaterID, SortType)
        Dim report As New ReportDocument
        Dim r As New SalesManAll

        ' Both branches bind the same SalesManAll instance, so the language setting does not
        ' change this report's output.
        If LanguageOfReportInSalesReportPage = 1 Then

            r.SetDataSource(dt)
            report = r

        Else

            r.SetDataSource(dt)
            report = r
        End If

        Try
            report.PrintOptions.PrinterName = PrinterNameOfReportInSalesReportPage
        Catch ex As Exception
            Try
                Dim moS = New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrinterNameOfReportInSalesReportPage, "\", "\\"), "'", "\'") & "%'")
                Dim moC = moS.Get
                For Each mo As Management.ManagementObject In moC
                    report.PrintOptions.PrinterName = mo("name")
                Next
                Exit Try
            Catch ex2 As Exception
                Exit Try
            End Try
        End Try

        Return report
    End Function
    ''' <summary>
    ''' No return type is declared, so the report comes back as Object. The whole DataSet from
    ''' SelectSalesReportSerial is bound, not a single table.
    ''' </summary>
    Public Shared Function PrinSerial(SreialID As String, Prodact As String)

        Dim dt As New DataSet

        dt = POSDataAccess.SerialDataAccess.SelectSalesReportSerial(SreialID, Prodact)
        Dim report As New ReportDocument

        Dim r As New MoveSerial

        If LanguageOfReportInSalesReportPage = 1 Then
            r.SetDataSource(dt)
            report = r
        Else
            r.SetDataSource(dt)
            report = r

        End If

        Try
            report.PrintOptions.PrinterName = PrinterNameOfReportInSalesReportPage
        Catch ex As Exception
            Try
                Dim moS = New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrinterNameOfReportInSalesReportPage, "\", "\\"), "'", "\'") & "%'")
                Dim moC = moS.Get
                For Each mo As Management.ManagementObject In moC
                    report.PrintOptions.PrinterName = mo("name")
                Next
                Exit Try
            Catch ex2 As Exception
                Exit Try
            End Try
        End Try

        Return report
    End Function

    ''' <summary>
    ''' Loads stock quantities, fills each row's avgNew column with an average cost, and binds the
    ''' updated table to a QtyInStore report.
    ''' </summary>
    Public Shared Function QtyInStore(ByVal subCat As String, ByVal Main As String, Optional ByVal MasterStore As Boolean = False)

        Dim dt As New DataSet

        dt = Product.QtyInStore(subCat, Main, MasterStore)
        Dim report As New ReportDocument

        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand()
        cmd.Connection = con
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "Get_QtyINStore"
        cmd.Parameters.AddWithValue("@MasterStore", MasterStore)
        Dim r As New QtyInStore

        If LanguageOfReportInSalesReportPage = 1 Then
            ' Only the first table of the DataSet is bound. The rows are changed below, so the
            ' table is bound again once the loop finishes.
            r.SetDataSource(dt.Tables(0))
            report = r
        Else

            r.SetDataSource(dt.Tables(0))
            report = r
        End If
        ' The caption is set through report, which refers to the same object as r, so it survives
        ' the later rebind.
        report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
        Dim avg As New DataSet()
        ' Makes one Product.AvaragP call per row. The number of lookups therefore grows with the
        ' number of stock rows.
        For i = 0 To dt.Tables(0).Rows.Count - 1
            ' MasterStore decides which column supplies the store key for the lookup: P_Store_No
            ' for the master store, StoreNo otherwise.
            If MasterStore = True Then

                avg = Product.AvaragP(dt.Tables(0).Rows(i)("P_Store_No"), dt.Tables(0).Rows(i)("P_ID"))

            Else
                avg = Product.AvaragP(dt.Tables(0).Rows(i)("StoreNo"), dt.Tables(0).Rows(i)("P_ID"))
            End If

            If avg.Tables(0).Rows.Count > 0 AndAlso Not IsDBNull(avg.Tables(0).Rows(0)("SQty")) AndAlso CDec(avg.Tables(0).Rows(0)("SQty")) <> 0 Then
                ' The average cost is SCQTY divided by SQty, formatted to three decimals; for
                ' example, 150 / 40 gives "3.750". Rows with no average data, or a zero or null
                ' SQty, keep their existing avgNew value.
                dt.Tables(0).Rows(i)("avgNew") = Format(avg.Tables(0).Rows(0)("SCQTY") / avg.Tables(0).Rows(0)("SQty"), "0.000")
            End If

        Next
        ' Rebinding passes the rows with their new avgNew values to the report after the loop has
        ' changed them.
        r.SetDataSource(dt.Tables(0))

        Try
            report.PrintOptions.PrinterName = PrinterNameOfReportInSalesReportPage
        Catch ex As Exception
            Try
                Dim moS = New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrinterNameOfReportInSalesReportPage, "\", "\\"), "'", "\'") & "%'")
                Dim moC = moS.Get
                For Each mo As Management.ManagementObject In moC
                    report.PrintOptions.PrinterName = mo("name")
                Next
                Exit Try
            Catch ex2 As Exception
                Exit Try
            End Try
        End Try

        Return report
    End Function

    Public Shared Function PrintJardA4(ByVal subCat As String, ByVal Main As String, Optional ByVal MasterStore As Boolean = False)

        Dim dt As New DataSet

        dt = Product.QtyInStore(subCat, Main, MasterStore)
        Dim report As New ReportDocument

        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand()
        cmd.Connection = con
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "Get_QtyINStore"
        cmd.Parameters.AddWithValue("@MasterStore", MasterStore)
        Dim r As New QtyInStore

        If LanguageOfReportInSalesReportPage = 1 Then
            r.SetDataSource(dt.Tables(0))
            report = r
        Else
            r.SetDataSource(dt.Tables(0))
            report = r
        End If
        Dim avg As New DataSet()
        For i = 0 To dt.Tables(0).Rows.Count - 1
            If MasterStore = True Then

                avg = Product.AvaragP(dt.Tables(0).Rows(i)("P_Store_No"), dt.Tables(0).Rows(i)("P_ID"))

            Else
                avg = Product.AvaragP(dt.Tables(0).Rows(i)("StoreNo"), dt.Tables(0).Rows(i)("P_ID"))
            End If

            ' AndAlso short-circuits, so CDec runs only after the row count and the DBNull check
            ' pass.
            If avg.Tables(0).Rows.Count > 0 AndAlso Not IsDBNull(avg.Tables(0).Rows(0)("SQty")) AndAlso CDec(avg.Tables(0).Rows(0)("SQty")) <> 0 Then
                dt.Tables(0).Rows(i)("avgNew") = Format(avg.Tables(0).Rows(0)("SCQTY") / avg.Tables(0).Rows(0)("SQty"), "0.000")
            End If

        Next
        ' Rebinds so that the avgNew values written in the loop reach the report.
        r.SetDataSource(dt.Tables(0))

        Try
            report.PrintOptions.PrinterName = PrinterNameOfReportInSalesReportPage
        Catch ex As Exception
            Try
                Dim moS = New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrinterNameOfReportInSalesReportPage, "\", "\\"), "'", "\'") & "%'")
                Dim moC = moS.Get
                For Each mo As Management.ManagementObject In moC
                    report.PrintOptions.PrinterName = mo("name")
                Next
                Exit Try
            Catch ex2 As Exception
                Exit Try
            End Try
        End Try

        Return report
    End Function
    Public Shared Function QtyOneStore(Branch As Integer, D1 As Date, D2 As Date)

        Dim dt As New DataSet

        dt = Product.QtyOneStore(Branch, D1, D2)
        Dim report As New ReportDocument

        Dim r As New QtyOneStore

        ' Both branches bind the same report instance, so the language setting has no effect here.
        If LanguageOfReportInSalesReportPage = 1 Then
            r.SetDataSource(dt)
            report = r
        Else
            r.SetDataSource(dt)
            report = r


        End If

        report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

        Try
            report.PrintOptions.PrinterName = PrinterNameOfReportInSalesReportPage
        Catch ex As Exception
            Try
                Dim moS = New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrinterNameOfReportInSalesReportPage, "\", "\\"), "'", "\'") & "%'")
                Dim moC = moS.Get
                For Each mo As Management.ManagementObject In moC
                    report.PrintOptions.PrinterName = mo("name")
                Next
                Exit Try
            Catch ex2 As Exception
                Exit Try
            End Try
        End Try

        Return report
    End Function
    ''' <summary>
    ''' Loads per-branch item quantities with Product.QtyNew. Each row's DQty is then replaced with
    ''' a figure looked up by barcode, and the report is bound again.
    ''' </summary>
    Public Shared Function QtyParches(Branch As Integer)

        Dim dt As New DataSet

        dt = Product.QtyNew(Branch)
        Dim report As New ReportDocument

        Dim r As New QtyParchese
        ' The name avg is reused here, but it holds the Product.QtyNew2 result for each barcode.
        Dim avg As New Data.DataSet()
        If LanguageOfReportInSalesReportPage = 1 Then
            r.SetDataSource(dt)
            report = r
        Else
            r.SetDataSource(dt)
            report = r

        End If
        ' Sets the caption on the bound report. The later rebind goes to the same object, so the
        ' caption is kept.
        report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

        For i = 0 To dt.Tables(0).Rows.Count - 1
            ' Calls the database once per row, keyed on the row's Item_Barcode value.
            avg = Product.QtyNew2(dt.Tables(0).Rows(i)("Item_Barcode"))
            If avg.Tables(0).Rows.Count > 0 Then
                ' DQty takes SQty2 from the first returned row, formatted to three decimals, so
                ' 12.5 becomes "12.500". Rows with no lookup result keep their original DQty.
                dt.Tables(0).Rows(i)("DQty") = Format(avg.Tables(0).Rows(0)("SQty2"), "0.000")
            End If

        Next
        ' Rebinds the whole DataSet so the report shows the updated DQty values.
        r.SetDataSource(dt)


        Try
            report.PrintOptions.PrinterName = PrinterNameOfReportInSalesReportPage
        Catch ex As Exception
            Try
                Dim moS = New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrinterNameOfReportInSalesReportPage, "\", "\\"), "'", "\'") & "%'")
                Dim moC = moS.Get
                For Each mo As Management.ManagementObject In moC
                    report.PrintOptions.PrinterName = mo("name")
                Next
                Exit Try
            Catch ex2 As Exception
                Exit Try
            End Try
        End Try


        Return report
    End Function

End Class
