' Builds this form's sales reports from the selected dates, times and filters. One path is a
' Crystal report of total sales by payment type, fed with card return totals. The other is a
' server search of best-selling products, which can be broken down by date, by day and hour, or
' charted by month, and exported to an Excel workbook or a comma-separated text file. Form fields
' such as _conStrServer, _OutletID, _BranchID, _BarcoeSales, _Itemcode, DtSales, DtSalesByDate and
' DtSalesHours carry the current selection between handlers. The search or a click in the sales
' grid sets that selection, and the drill-down and export buttons read it. Choosing another
' product clears the drill-down grids so they never show an earlier product's figures.
Imports System.Data.SqlClient
Imports APIProject
Imports POSBuissnes
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.IO
Imports System.Management
Imports Newtonsoft.Json.Linq
Imports System.Text
Imports System.Security.Cryptography
Imports System.Web
Imports Newtonsoft.Json
Imports System.Drawing.Imaging
Imports QuariLia
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports AxWMPLib
Imports System.Windows.Forms.DataVisualization.Charting


Partial Public Class frm_salesreportmaker
    Inherits System.Windows.Forms.Form

    Private Sub btn_totalsalesNew_Click_1(sender As Object, e As EventArgs) Handles btn_totalsalesNew.Click
        ' The report is only built when the invoice grid lists at least one invoice; otherwise the
        ' click does nothing.
        If gvAllMasterInvoice.Rows.Count > 0 Then
            Dim MyNewTotalSales As New frmCrystal_ReportsViewer

            ' The Visa return totals are zeroed before the query that fills them for this report.
            TotalReturnsVisaValue = 0
            TotalReturnsVisaValueWithTax = 0

            ' Return totals for Visa, Master and American Express use the same dates, times,
            ' cashier and tax settings as the report. The variables passed here are the ones later
            ' handed to the report: the plain values when SalePriceType is 1, the with-tax values
            ' otherwise.
            SalesReportMaker.dtAllCostAndTotalVisaValueOfReturnProduct(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, StartTime, EndTime, TotalReturnsVisaValue, TotalReturnsVisaValueWithTax, cmdCashier.SelectedValue, CompanyIncludeTax, SalePriceType, -1)

            SalesReportMaker.dtAllCostAndTotalMasterValueOfReturnProduct(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, StartTime, EndTime, TotalReturnsMasterValue, TotalReturnsMasterValueWithTax, cmdCashier.SelectedValue, CompanyIncludeTax, SalePriceType, -1)


            SalesReportMaker.dtAllCostAndTotalValueOfReturnEmericanExpress(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, StartTime, EndTime, TotalReturnsAmericanValue, TotalReturnsAmericanValueWithTax, cmdCashier.SelectedValue, CompanyIncludeTax, SalePriceType, -1)

            Dim IncludeMadyCashInNetTotal As Boolean = False
            ' Any failure reading or converting the setting leaves IncludeMadyCashInNetTotal
            ' False, so that cash is then left out of the net total.
            Try
                IncludeMadyCashInNetTotal = arrSetting(MassSetting.IncludeCashMadiTotal)
                ' The assignment above converts the stored value to Boolean, and a stored 1 is
                ' then set to True explicitly.
                If arrSetting(MassSetting.IncludeCashMadiTotal) = 1 Then
                    IncludeMadyCashInNetTotal = True
                End If
            Catch ex As Exception

            End Try
            ' With SalePriceType 1 the report gets untaxed delivery and card return values, "0"
            ' for visitors and average per person, and -1 for customer and payment type.
            If SalePriceType = 1 Then
                MyNewTotalSales.r = POSBuissnes.PrintCrystalReport.FillTheCrystal_TotalSalesByPaymentsTypeDetail(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, cmdCashier.SelectedValue, cmdPoints.SelectedValue, mtbStartTime.Text.Trim, mtbEndTime.Text.Trim, TotalReturnsValueWithTax, DeliveryValue, lblExpenses.Text, CalDelValWithSalesReport, CalDelCostWithSalesReport, CompanyIncludeTax, lblGiftTotalValue.Text, cmdCashier.Text, lblBeginValue.Text, lblPointValue.Text, lblGiftCard.Text, Val(lblReceipts.Text), Val(lbl_ReceiptsCheck.Text), -1, DeliveryCost, "0", "0", TotalReturnsVisaValue, TotalReturnsMasterValue, SumCashMulti, TotalReturnsAmericanValue, False, comboEmp.SelectedValue, -1, -1, IncludeMadyCashInNetTotal)
            Else


                ' Here delivery is grossed up by DeliveryTaxPer, for example 100 at 15 becomes 100
                ' * 1.15 = 115. Card returns are passed with tax, and the chosen customer and
                ' payment type filter the report.
                MyNewTotalSales.r = POSBuissnes.PrintCrystalReport.FillTheCrystal_TotalSalesByPaymentsTypeDetail(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, cmdCashier.SelectedValue, cmdPoints.SelectedValue, mtbStartTime.Text.Trim, mtbEndTime.Text.Trim, TotalReturnsValueWithTax, DeliveryValue * (1 + DeliveryTaxPer / 100), lblExpenses.Text, CalDelValWithSalesReport, CalDelCostWithSalesReport, CompanyIncludeTax, lblGiftTotalValue.Text, cmdCashier.Text, lblBeginValue.Text, lblPointValue.Text, lblGiftCard.Text, Val(lblReceipts.Text), Val(lbl_ReceiptsCheck.Text), -1, DeliveryCost, TotalVisitors, AvgConPerson, TotalReturnsVisaValueWithTax, TotalReturnsMasterValueWithTax, SumCashMulti, TotalReturnsAmericanValueWithTax, False, comboEmp.SelectedValue, cmdCustomers.SelectedValue, cmdPaymentType.SelectedValue, IncludeMadyCashInNetTotal)
            End If
            ' ShowDialog blocks until the viewer closes, so Dispose runs only after the report has
            ' been seen.
            MyNewTotalSales.ShowDialog()
            MyNewTotalSales.Dispose()
        End If
    End Sub

    Private Sub cmdCustomers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmdCustomers.SelectedIndexChanged

    End Sub

    Private Sub cmdCashier_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmdCashier.SelectedIndexChanged

    End Sub

    Private Sub cmd_Branch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmd_Branch.SelectedIndexChanged
        ' The chosen branch goes straight into the shared report setting
        ' PrintCrystalReport.r_BranchID, so later reports use it without it being passed to them.
        PrintCrystalReport.r_BranchID = cmd_Branch.SelectedValue
    End Sub

    Private Sub Btn_Show_Click(sender As Object, e As EventArgs) Handles btn_SalesProducts.Click
        Dim Frm As New frm_SearchAboutItemByPartOfName("", False, 1)
        Frm.ShowDialog()
        ' Only a confirmed choice in the search dialog changes the product. The four result grids
        ' are then emptied so they cannot show the previous product's figures.
        If Frm.isDoneAndSave = True Then
            lbl_BarcodeProduct.Visible = True
            TxtProducts.Text = Frm.sBarcode
            TxtProducts.Visible = True
            _BarcoeSales = Frm.sBarcode
            Try
                Gv_SalesByDate.DataSource = Nothing
                Gv_SalesHors.DataSource = Nothing
                Gv_Sales.DataSource = Nothing
                Gv_SalesHorsPredicted.DataSource = Nothing
            Catch ex As Exception

            End Try

        End If
    End Sub

    Private Sub btn_search_Click(sender As Object, e As EventArgs) Handles btn_search.Click
        Try
            ' Each search asks again for the server connection string; the drill-down buttons and
            ' grid clicks reuse it.
            _conStrServer = TestConniction.TestConnictionServer()

            Chart4.Visible = False
            Chart3.Visible = False
            Chart2.Visible = False


            If cmb_Company.Visible = True Then
                If cmb_Company.SelectedValue <> -1 Then

                    ' The combo text is read as "outlet-branch", so "12-3" gives outlet "12" and
                    ' branch "3". Text without a dash makes sCheck(1) throw, and the outer Catch
                    ' ends the search with nothing shown.
                    Dim sCheck() As String = cmb_Company.Text.Split("-")
                    _OutletID = sCheck(0)
                    _BranchID = sCheck(1)
                Else
                    ' ID -1 is the "all stores" row added in btn_SalesProducts_KeyDown; outlet
                    ' "-1" with an empty branch is passed to the query for that case.
                    _OutletID = "-1"
                    _BranchID = ""
                End If

            Else
                ' When the company combo is hidden, the outlet and branch come from the local
                ' company and branch notes. If no row comes back, Rows(0) throws and the search
                ' ends silently.
                Dim dt As New DataTable
                dt = Rest.GetBrunchCompNote(0)
                _OutletID = dt.Rows(0)("CompNote")
                _BranchID = dt.Rows(0)("BranchNote")

            End If

            DtSales = SalesReportMaker.DT_TransSaleServerMostSales(_conStrServer, _OutletID, _BranchID, DtpFrom.Value.ToShortDateString, DtpTo.Value.ToShortDateString, TxtProducts.Text.Trim)
            Gv_Sales.DataSource = DtSales
            Gv_SalesByDate.DataSource = Nothing
            Gv_SalesHors.DataSource = Nothing
            Gv_SalesHorsPredicted.DataSource = Nothing
            ' The first row is selected and its product, outlet and branch become the current
            ' selection. From then on the drill-downs use the store on that row, not the one
            ' chosen in the combo.
            If Gv_Sales.Rows.Count <> 0 Then
                Gv_Sales.Rows(0).Selected = True
                If Gv_Sales.Rows(0).Cells("Col_BarcodeSales").Value.ToString <> "" Then
                    TxtProducts.Text = Gv_Sales.Rows(0).Cells("Col_BarcodeSales").Value
                Else
                    TxtProducts.Text = ""
                End If
                _BarcoeSales = Gv_Sales.Rows(0).Cells("Col_BarcodeSales").Value
                _Itemcode = Gv_Sales.Rows(0).Cells("Col_itemcode").Value
                _Description = Gv_Sales.Rows(0).Cells("Col_itemDescription").Value
                _OutletID = Gv_Sales.Rows(0).Cells("Col_OutletID").Value
                _BranchID = Gv_Sales.Rows(0).Cells("Col_BranchId").Value
                ' A new product always starts with a zero unit price.
                _unit_price = 0
            Else
                ' With no result the selection is emptied, so the date and day buttons find no
                ' item code or barcode and show nothing.
                _BarcoeSales = ""
                _Itemcode = ""
                TxtProducts.Text = ""
                _OutletID = ""
                _BranchID = ""

            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Btn_ExoprtSalesToExcel_Click(sender As Object, e As EventArgs) Handles Btn_ExoprtSalesToExcel.Click
        ' Only the day and hour results in DtSalesHours are exported; with no rows the button does
        ' nothing.
        If DtSalesHours.Rows.Count > 0 Then
            Dim oExcel As Excel.Application
            Dim oBook As Excel.Workbook
            Dim oSheet As Excel.Worksheet
            oExcel = New Excel.Application
            oBook = oExcel.Workbooks.Add

            'Add table's cells to sheet

            oSheet = oBook.ActiveSheet()
            oSheet.DisplayRightToLeft = False
            oSheet.Cells.EntireColumn.AutoFit()
            Dim rowscount As Integer = 0

            Try



                Dim ColumnIndex As Integer = 1

                For Each col As DataColumn In DtSalesHours.Columns

                    ' The last column is skipped: ColumnIndex stops growing when it equals the
                    ' column count. With five columns, the first four go to A to D and the fifth
                    ' is left out; data rows below use the same rule.
                    If ColumnIndex = DtSalesHours.Columns.Count Then
                    Else
                        Dim _sNametext = col.ColumnName
                        ' Underscores in column names become spaces in the header, so "Sum_Qty" is
                        ' written as "Sum Qty".
                        If col.ColumnName.Contains("_") Then
                            _sNametext = _sNametext.Replace("_", " ")
                        End If
                        oSheet.Cells(1, ColumnIndex) = _sNametext
                        ColumnIndex = ColumnIndex + 1
                    End If
                Next
                Dim rowIndex As Integer = 2
                For Each row As DataRow In DtSalesHours.Rows
                    ColumnIndex = 1

                    For Each col As DataColumn In DtSalesHours.Columns
                        If ColumnIndex = DtSalesHours.Columns.Count Then
                        Else
                            oSheet.Cells(rowIndex, ColumnIndex) = row(col.ColumnName).ToString()
                            ColumnIndex = ColumnIndex + 1
                        End If
                    Next

                    rowIndex += 1
                Next
                Try
                    Dim _RangeText As String = ""
                    ' VB adds before it concatenates, so the row count plus 10 becomes the last
                    ' row: 5 rows in DtSalesByDate give "A1:A15". Column A then shows whole
                    ' numbers and column D dates as yyyy-MM-dd; any error here is ignored and the
                    ' export goes on.
                    _RangeText = "A1:" & "A" & DtSalesByDate.Rows.Count + 10.ToString
                    oSheet.Range(_RangeText).NumberFormat = "0"
                    _RangeText = "D1:" & "D" & DtSalesByDate.Rows.Count + 10.ToString
                    oSheet.Range(_RangeText).NumberFormat = "yyyy-MM-dd"
                Catch ex As Exception
                End Try

                Dim pathCsv = ""

                ' "Mass" is the suggested file name; cancelling the dialog leaves pathCsv empty
                ' and nothing is saved.
                SaveFileDialog.FileName = "Mass"
                If SaveFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    pathCsv = SaveFileDialog.FileName
                End If

                If pathCsv <> "" Then
                    ' An existing file at the chosen path is deleted first, so SaveAs writes to a
                    ' free name.
                    If File.Exists(pathCsv) Then
                        File.Delete(pathCsv)
                    End If

                    oBook.SaveAs(pathCsv)
                End If

            Catch ex As Exception
                ' Any error in building or saving the workbook shows the message asking for
                ' Microsoft Office to be installed.
                Dim _frmmsg As New frm_Msg(ChangeMessages("installMicrosoftOffice"), False, 0)
                _frmmsg.ShowDialog()
            Finally
                ' The workbook is closed and Excel quit whether the save was made, cancelled or
                ' failed.
                oBook.Close(False)
                oExcel.Quit()
            End Try
        End If
    End Sub

    Private Sub Button5_Click_1(sender As Object, e As EventArgs) Handles btn_SalesAccordingDate.Click
        Gv_SalesHors.DataSource = Nothing
        Gv_SalesHorsPredicted.DataSource = Nothing
        Try


            ' Runs only when a product has been selected by the search or a grid click, using the
            ' outlet and branch stored with that selection. Otherwise DtSalesByDate is replaced by
            ' an empty table.
            If _Itemcode <> "" Or _BarcoeSales <> "" Then
                DtSalesByDate = New DataTable
                DtSalesByDate = SalesReportMaker.DT_TransSaleServerMostSalesByData(_conStrServer, _OutletID, _BranchID, DtpFrom.Value.ToShortDateString, DtpTo.Value.ToShortDateString, _BarcoeSales, _Itemcode)
                Gv_SalesByDate.DataSource = DtSalesByDate
                Gv_SalesByDate.Visible = True
            Else
                DtSalesByDate = New DataTable
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub BtnExportByDate_Click(sender As Object, e As EventArgs) Handles Btn_ExportByDate.Click
        Dim column As DataColumn
        Dim row As DataRow
        ' The grid is checked but the text is built from DtSalesByDate, so the two are expected to
        ' hold the same rows.
        If Gv_SalesByDate.Rows.Count = 0 Then
            Exit Sub
        End If


        Try
            Dim rowscount As Integer = 0

            'Export gridview data to csv with proper format   
            Dim data As String = ""
            Dim columnIndex As Integer

            columnIndex = 1
            'Export DataTable Columns Name   
            For Each column In DtSalesByDate.Columns

                ' As in the Excel export, the last column is skipped. Each header is followed by "
                ' , ", and the next step cuts the last two characters of that final separator.
                If columnIndex = DtSalesByDate.Columns.Count Then
                Else
                    Dim _sNametext = column.ColumnName
                    If column.ColumnName.Contains("_") Then
                        _sNametext = _sNametext.Replace("_", " ").Trim
                    End If
                    data = data + _sNametext + " , "
                    columnIndex = columnIndex + 1
                End If
            Next
            data = data.Substring(0, data.Length - 2)
            data = data & vbCr & vbLf

            'Export DataTable Data Cell by Cell.   
            Dim rowIndex As Integer = 2
            For Each row In DtSalesByDate.Rows


                columnIndex = 1
                For Each column In DtSalesByDate.Columns


                    If columnIndex = DtSalesByDate.Columns.Count Then
                    Else
                        data = data & (row(column.ColumnName).ToString())
                        columnIndex = columnIndex + 1
                    End If
                    ' The separator is added only while columnIndex is below the column count.
                    ' With three columns the row reads "a , b": the third column is skipped and
                    ' gets no separator either.
                    If Not columnIndex = DtSalesByDate.Columns.Count Then
                        data = data & " , "
                    End If

                Next


                data = data & vbCr & vbLf

                rowIndex += 1
            Next

            Dim pathCsv2 = ""
            SaveFileDialog.FileName = "Mass"
            If SaveFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                pathCsv2 = SaveFileDialog.FileName
            End If

            If pathCsv2 <> "" Then
                If File.Exists(pathCsv2) Then
                    File.Delete(pathCsv2)
                End If


                ' The text goes beside the chosen file. "C:\x\Mass.csv" gives
                ' "C:\x\Mass2_ShortData.txt", written with code page 1250 and overwriting any
                ' earlier content.
                Dim writer As New StreamWriter(Split(pathCsv2, ".csv")(0) & "2_ShortData.txt", False, System.Text.Encoding.GetEncoding(1250))

                writer.Write(data)
                writer.Close()
                writer.Dispose()
            End If
        Catch ex As Exception
            ' Any failure while building or writing the text shows the same install-Office message
            ' as the Excel export.
            Dim _frmmsg As New frm_Msg(ChangeMessages("installMicrosoftOffice"), False, 0)
            _frmmsg.ShowDialog()
        End Try
    End Sub

    Private Sub Gv_Sales_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Gv_Sales.CellClick
        ' A header click (row -1) or a missing server connection clears the whole selection. Rows
        ' are read from DtSales by grid row index, so this relies on the grid showing DtSales in
        ' its own order.
        If e.RowIndex <> -1 And _conStrServer <> "" Then

            If DtSales.Rows(e.RowIndex)("Barcode") <> "" Then
                TxtProducts.Text = DtSales.Rows(e.RowIndex)("Barcode")
            Else
                TxtProducts.Text = ""
            End If
            _BarcoeSales = DtSales.Rows(e.RowIndex)("Barcode")
            _Itemcode = DtSales.Rows(e.RowIndex)("item_code")

            _OutletID = DtSales.Rows(e.RowIndex)("Outlet_ID")
            _BranchID = DtSales.Rows(e.RowIndex)("branch_id")
            _unit_price = 0

        Else
            _BarcoeSales = ""
            _Itemcode = ""
            _OutletID = ""
            _BranchID = ""
            _unit_price = ""
            TxtProducts.Text = ""
        End If
        Gv_SalesByDate.DataSource = Nothing
        Gv_SalesHors.DataSource = Nothing
        Gv_SalesHorsPredicted.DataSource = Nothing

        ' Both drill-down tables are replaced with empty ones, so an export after a new click has
        ' nothing from the previous product.
        DtSalesHours = New DataTable
        DtSalesByDate = New DataTable
    End Sub

    Private Sub Btn_Chart_Click(sender As Object, e As EventArgs) Handles Btn_MonthChart.Click
        Chart4.Visible = True
        Chart4.Series.Clear()

        Dim Series1 As New System.Windows.Forms.DataVisualization.Charting.Series("Series1")

        ' The chart is only drawn after the by-date grid holds rows. Its queries receive only the
        ' connection string, not the selected product.
        If Gv_SalesByDate.Rows.Count <> 0 Then


            Dim dt As DataTable = SalesReportMaker.MonthSales_MonthDay(_conStrServer)
            Dim serie As String
            Dim d As Date
            For o = 0 To dt.Rows.Count - 1


                Dim conversionNewMonth As String = ""
                ' Each month returned becomes its own line series named "year/month", such as
                ' "2024/5".
                conversionNewMonth = dt.Rows(o).Item("YearSales").ToString & "/" & dt.Rows(o).Item("MonthSales").ToString
                serie = conversionNewMonth
                Dim DynamicSeries As System.Windows.Forms.DataVisualization.Charting.Series

                DynamicSeries = New System.Windows.Forms.DataVisualization.Charting.Series(serie)

                DynamicSeries.ChartType = DataVisualization.Charting.SeriesChartType.Line
                DynamicSeries.BorderWidth = 2

                Chart4.Series.Add(DynamicSeries)
                Chart4.ChartAreas(0).AxisX.Interval = 1

                Dim dtDetailsSales As DataTable = SalesReportMaker.DetailsMonthSales_MonthDay(_conStrServer, dt.Rows(o).Item("MonthSales"), dt.Rows(o).Item("YearSales"))
                For o1 = 0 To dtDetailsSales.Rows.Count - 1

                    d = Convert.ToDateTime(dtDetailsSales.Rows(o1).Item("Date"))
                    ' X is the day of the month and Y the quantity, so all months share a 1 to 31
                    ' axis and can be compared day by day.
                    Chart4.Series(serie).Points.AddXY(d.Day, dtDetailsSales.Rows(o1).Item("Sum_Qty"))
                    Chart4.Series(serie).MarkerStyle = DataVisualization.Charting.MarkerStyle.Circle
                    Chart4.Series(serie).MarkerSize = 8
                Next
            Next
            Chart4.ChartAreas("ChartArea1").AxisX.IsMarksNextToAxis = False
        End If

    End Sub

    Private Sub Btn_Show_KeyDown(sender As Object, e As KeyEventArgs)

    End Sub

    Private Sub btn_SalesProducts_KeyDown(sender As Object, e As KeyEventArgs) Handles btn_SalesProducts.KeyDown

        ' Backspace empties the key buffer; any other key adds the character for its key code, so
        ' letters build an upper-case word.
        If e.KeyCode = Keys.Back Then
            keyDownStrting = ""
        Else

            keyDownStrting += Convert.ToChar(e.KeyCode)
        End If

        ' When the typed word matches Branchs.DownloadFromServer, the company combo is shown and
        ' filled from the server, which lets btn_search query any store.
        If keyDownStrting.Trim.ToUpper = Branchs.DownloadFromServer.ToUpper Then
            cmb_Company.Visible = True
            lbl_CompAName.Visible = True
            _conStrServer = TestConniction.TestConnictionServer()
            If _conStrServer <> "" Then
                Dim dt As DataTable = SalesReportMaker.GetCompnyServer(_conStrServer, "")
                Dim dr As DataRow = dt.NewRow
                dr = dt.NewRow
                ' An "all stores" row with ID -1 is put first; btn_search turns that ID into
                ' outlet "-1".
                dr("ID") = -1
                dr("CompNm") = ChangeMessages("AllStores")
                dt.Rows.InsertAt(dr, 0)
                cmdUserStaffMeals.DataSource = dt
                cmb_Company.DataSource = dt
                cmb_Company.DisplayMember = "CompNm"
                cmb_Company.ValueMember = "ID"

            Else
                ' Without a server connection the combo stays empty and a connection message is
                ' shown.
                Dim _MsgBix As New frm_Msg(ChangeMessages("ServerConnection"), False, 0)
                _MsgBix.ShowDialog()
            End If

        End If


    End Sub

    Private Sub btn_SalesAccordingDay_Click(sender As Object, e As EventArgs) Handles btn_SalesAccordingDay.Click
        ' The predicted grid is hidden and emptied so only the actual day and hour figures are
        ' visible.
        Gv_SalesHorsPredicted.Visible = False
        Gv_SalesHorsPredicted.DataSource = Nothing

        Gv_SalesHors.Visible = True

        Try


            If _Itemcode <> "" Or _BarcoeSales <> "" Then
                ' The result is kept in DtSalesHours, the table the Excel export writes.
                DtSalesHours = SalesReportMaker.GetServerSales(_conStrServer, _OutletID, _BranchID, DtpFrom.Value.ToShortDateString, DtpTo.Value.ToShortDateString, _BarcoeSales, _Itemcode)
                Gv_SalesHors.DataSource = DtSalesHours
            Else
                DtSalesHours = New DataTable
                Gv_SalesHors.DataSource = Nothing
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Enum eTypeInvPrinting
        ''' <summary>
        ''' The values are the Yes and No dialog results, so a Yes/No dialog's answer can be cast to
        ''' a printing type.
        ''' </summary>
        InvTypeInvoiceTask = System.Windows.Forms.DialogResult.No
        InvTypeInvoiceA4 = System.Windows.Forms.DialogResult.Yes
    End Enum

    Private Enum enuMSG
        MSGSTOCK = 0
    End Enum

    ''' <summary>
    ''' Setting numbers read by name. No settings screen writes 265 yet; while the point has no such
    ''' setting, the read fails and the cash is left out of the net total.
    ''' </summary>
    Private Enum MassSetting
        IncludeCashMadiTotal = 265
    End Enum

    Private _SCompNote As String
    ''' <summary>
    ''' The company note of the first branch, read once.
    ''' </summary>
    Private ReadOnly Property SCompNote As String
        Get
            ' Nothing means not read yet. With no branch rows an empty string is stored, so the
            ' branches are read only once either way.
            If _SCompNote Is Nothing Then
                Dim dt As DataTable = Branchs.GetAll_BranchsInformations(CompID)
                _SCompNote = If(dt.Rows.Count > 0, dt.Rows(0)("CompNote").ToString, "")
            End If
            Return _SCompNote
        End Get
    End Property

    ''' <summary>
    ''' Tells how many listed invoices carry a sale date outside the chosen period.
    ''' </summary>
    Private Sub checkInvDate()
        ' With no invoice table there is nothing to check and no message is shown.
        If dtAllMasterInvoice Is Nothing Then Exit Sub
        Dim outside As Integer = 0
        For Each row As DataRow In dtAllMasterInvoice.Rows
            Dim d As Date
            ' Only dates are compared, so a sale at any time on the end date is inside, one the
            ' day after counts. Rows whose Sell_Date cannot be parsed are not counted.
            If Date.TryParse(row("Sell_Date").ToString, d) AndAlso (d.Date < dtpStartDate.Value.Date OrElse d.Date > dtpEndDate.Value.Date) Then outside += 1
        Next
        ' The message shows only the count of invoices dated outside the period.
        Dim msg As New frm_Msg(outside.ToString, False, 0)
        msg.ShowDialog()
        msg.Dispose()
    End Sub

    Private Sub VisibleKeyBoard()
        ' A new keyboard is started only if none was started from this form or the last one has
        ' exited. The old handle is closed before it is replaced.
        If oskProcess Is Nothing OrElse oskProcess.HasExited Then
            If oskProcess IsNot Nothing Then oskProcess.Close()
            oskProcess = Process.Start("osk")
        End If
    End Sub
    ''' <summary>
    ''' Kept across calls so repeated requests do not open several keyboards.
    ''' </summary>
    Private oskProcess As Process

    ''' <summary>
    ''' Shows the signature stored with the invoice's integration record, if any.
    ''' </summary>
    Private Sub ShowSign(ByVal invNo As Integer, ByVal PaymentType As Object)
        ' The box is cleared first so a failed or empty lookup never leaves the previous invoice's
        ' signature showing.
        PicSign.Visible = False
        PicSign.Image = Nothing
        Try
            ' Only the invoice number is passed to the lookup.
            Dim dt As DataTable = SalesReportMaker.Get_IntegrationReport(invNo, "", "", Nothing)
            If dt.Rows.Count > 0 AndAlso Not IsDBNull(dt.Rows(0).Item("Signature")) AndAlso dt.Rows(0).Item("Signature").ToString <> "" Then
                ' The signature is stored as Base64 image data. It is copied into a new Bitmap so
                ' the picture does not depend on the stream closed at End Using. Bad data leaves
                ' the box hidden.
                Using ms As New MemoryStream(Convert.FromBase64String(dt.Rows(0).Item("Signature").ToString))
                    PicSign.Image = New Bitmap(Image.FromStream(ms))
                End Using
                PicSign.Visible = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the totals and the invoice list for the entered range.
    ''' </summary>
    Private Sub GetValues()
        ' Expenses are reloaded before the invoice list.
        FillExpenses()
        FillGV_AllMasterInvoice()
    End Sub

    Private Sub frm_salesreportmaker_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        VisibleBtn(Me, Me.MdiParent)
    End Sub
End Class
