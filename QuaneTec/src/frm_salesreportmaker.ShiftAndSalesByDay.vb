' Handles the sales report form's shift filter, report printing, Excel export and invoice
' reprinting. Toggling the by-shift box recomputes the date and time range from cashier shift data
' and user log-in and log-out records, then reloads the expenses, invoice, staff-meal and
' returned-product lists. The other actions then read the same dtpStartDate, dtpEndDate,
' mtbStartTime and mtbEndTime values. The sales-by-day button either prints a Crystal report
' straight to the configured printer or opens it in a viewer, and the sales-by-date button writes
' a date range into a new Excel workbook. The invoice buttons print rows of the master invoice
' grid and mark each one as printed.
Imports System.Data.DataTable
Imports CrystalDecisions.CrystalReports.Engine
Imports POSBuissnes
Imports POSDataAccess
Imports System.IO

Partial Public Class frm_salesreportmaker
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shown during batch invoice printing to track progress through the invoice rows.
    ''' </summary>
    Friend WithEvents ProgressBar1 As ProgressBar
    ''' <summary>
    ''' Made visible together with ProgressBar1 when batch printing starts.
    ''' </summary>
    Friend WithEvents lbl_CustName As Label

    ''' <summary>
    ''' Gates the by-shift handler: while False, toggling the box changes nothing.
    ''' </summary>
    Dim ChngFromShift As Boolean
#Region "Declarations"
    ''' <summary>
    ''' Set from FormatDecimals when Enter is pressed in tbInvoiceID2.
    ''' </summary>
    Dim CashInvoice As String
#End Region

    ''' <summary>
    ''' Recomputes the report window when the by-shift box changes, but only while ChngFromShift is
    ''' True. When checked with a cashier picked, that user's EndShift flag decides whether the
    ''' window spans one day or two, and the times come from the first log-in and last log-out. When
    ''' checked with the -1 value, log-ins use flag 0 and log-outs use flag 1. When unchecked, the
    ''' dates realign around StartTime and the times reset to the defaults.
    ''' </summary>
    Private Sub chkByShift_CheckStateChanged(sender As Object, e As EventArgs) Handles CB_ByShift.CheckStateChanged
        Dim DTShift As DataTable
        Dim DTFirstLogIn As DataTable
        Dim DTLastLogOut As DataTable
        If ChngFromShift Then
            If CB_ByShift.Checked Then
                If cmdCashier.SelectedValue <> -1 Then

                    Try
                        DTShift = User.GetUserInformations_ByID(cmdCashier.SelectedValue, LocalBranchNo, CompID).Tables(0)
                        If DTShift.Rows.Count > 0 Then
                            If DTShift.Rows(0)("EndShift").ToString = "1" Then
                                ' With EndShift "1" the window spans two calendar days, so a start
                                ' on the 5th gives an end on the 6th. Any other value keeps both
                                ' ends on the same day.
                                dtpEndDate.Value = DateAdd(DateInterval.Day, 1, dtpStartDate.Value)
                            Else
                                dtpEndDate.Value = dtpStartDate.Value
                            End If
                        Else
                            ' With no user row, the times fall back to StartTime and EndTime and
                            ' the dates are left as they were.
                            mtbStartTime.Text = StartTime
                            mtbEndTime.Text = EndTime
                        End If
                    Catch ex As Exception
                        ' A failed user lookup is reported, and the handler returns before any
                        ' list is refreshed.
                        Dim msg As New frm_Msg(ex.Message, False, 0)
                        msg.ShowDialog()
                        Exit Sub
                    End Try
                    Try
                        ' If the shift lookup returned no rows, Rows(0) throws here, and the empty
                        ' Catch leaves the start time at StartTime.
                        DTFirstLogIn = UserInOut.GetFirstUserIn(CObj(dtpStartDate.Value), CObj(DTShift.Rows(0)("EndShift").ToString)).Tables(0)
                        If DTFirstLogIn.Rows.Count > 0 Then
                            ' Takes the five characters from index 11 of the ActionTime text,
                            ' which is HH:mm when the text reads like MM/dd/yyyy HH:mm:ss, because
                            ' "MM/dd/yyyy " fills indexes 0 to 10. Any failure here, including
                            ' text shorter than 16 characters, is swallowed and leaves the start
                            ' time unchanged.
                            mtbStartTime.Text = DTFirstLogIn.Rows(0)("ActionTime").ToString.Substring(11, 5)
                        Else
                            mtbStartTime.Text = StartTime
                        End If
                    Catch ex As Exception
                    End Try
                    Try
                        DTLastLogOut = UserInOut.GetLastUserOut(CObj(dtpEndDate.Value), CObj(DTShift.Rows(0)("EndShift").ToString)).Tables(0)
                        If DTLastLogOut.Rows.Count > 0 Then
                            ' If the last log-out falls on today's date, the end time is the
                            ' current clock time rather than the log-out time. For example, a
                            ' log-out at 14:10 today with the clock at 16:45 gives an end time of
                            ' 16:45.
                            If CDate(DTLastLogOut.Rows(0)("ActionTime").ToString).ToShortDateString = Date.Now().Date.ToShortDateString Then
                                mtbEndTime.Text = Date.Now.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)
                            Else
                                mtbEndTime.Text = DTLastLogOut.Rows(0)("ActionTime").ToString.Substring(11, 5)
                            End If
                        Else
                            mtbEndTime.Text = EndTime
                        End If
                    Catch ex As Exception
                    End Try
                Else
                    ' Without a cashier, a business day that does not start at midnight spans two
                    ' dates, so the end date moves one day past the start date.
                    If StartTime <> "00:00" Then
                        dtpEndDate.Value = DateAdd(DateInterval.Day, 1, dtpStartDate.Value)
                    End If
                    Try
                        ' Passes 0 in the same argument position that takes the cashier's EndShift
                        ' value above, and the log-out lookup below passes 1.
                        DTFirstLogIn = UserInOut.GetFirstUserIn(CObj(dtpStartDate.Value), CObj(0)).Tables(0)
                        If DTFirstLogIn.Rows.Count > 0 Then
                            mtbStartTime.Text = DTFirstLogIn.Rows(0)("ActionTime").ToString.Substring(11, 5)
                        Else
                            mtbStartTime.Text = StartTime
                        End If
                    Catch ex As Exception
                    End Try
                    Try
                        DTLastLogOut = UserInOut.GetLastUserOut(CObj(dtpEndDate.Value), CObj(1)).Tables(0)
                        If DTLastLogOut.Rows.Count > 0 Then
                            If CDate(DTLastLogOut.Rows(0)("ActionTime").ToString).ToShortDateString = Date.Now().Date.ToShortDateString Then
                                mtbEndTime.Text = Date.Now.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)
                            Else
                                mtbEndTime.Text = DTLastLogOut.Rows(0)("ActionTime").ToString.Substring(11, 5)
                            End If
                        Else
                            mtbEndTime.Text = EndTime
                        End If
                    Catch ex As Exception
                    End Try
                End If
            Else
                ' Compares "HH:mm:ss" strings, which order correctly because they are zero-padded
                ' 24-hour times. With StartTime "06:00", a clock time before 06:00:00 still belongs
                ' to the previous business day, so each start date is set to the day before its end
                ' date; otherwise each end date is set to the day after its start date. Another
                ' uncheck gives the same dates.
                If Date.Now.ToString("HH:mm:ss") > "00:00:00" And Date.Now.ToString("HH:mm:ss") < StartTime + ":00" Then
                    dtpStartDate.Value = DateAdd(DateInterval.Day, -1, dtpEndDate.Value)
                    dtpStartDateWS.Value = DateAdd(DateInterval.Day, -1, dtpEndDateWS.Value)
                    dtpStartStaffMeals.Value = DateAdd(DateInterval.Day, -1, dtpEndStaffMeals.Value)
                    DatStartDateReturnProduct.Value = DateAdd(DateInterval.Day, -1, DatEndDateReturnProduct.Value)
                    DateStart2.Value = DateAdd(DateInterval.Day, -1, DateEnd1.Value)
                ElseIf StartTime <> "00:00" Then
                    dtpEndDate.Value = DateAdd(DateInterval.Day, 1, dtpStartDate.Value)
                    dtpEndDateWS.Value = DateAdd(DateInterval.Day, 1, dtpStartDateWS.Value)
                    dtpEndStaffMeals.Value = DateAdd(DateInterval.Day, 1, dtpStartStaffMeals.Value)
                    DatEndDateReturnProduct.Value = DateAdd(DateInterval.Day, 1, DatStartDateReturnProduct.Value)
                    DateEnd1.Value = DateAdd(DateInterval.Day, 1, DateStart2.Value)
                End If
                mtbStartTime.Text = StartTime
                mtbEndTime.Text = EndTime
                mtStartTimeReturnProduct.Text = StartTime
                mtEndTimeReturnProduct.Text = EndTime
            End If

            ' All four lists reload with the new range on every path that reaches here, checked or
            ' unchecked.
            FillExpenses()


            FillGV_AllMasterInvoice()
            FillGV_AllMasterInvoiceWS()
            FilldataMasterStaffMeals()
            FilldataMasterReturnProducts()
        End If
    End Sub

    ''' <summary>
    ''' Changing the product refreshes only the WS invoice grid.
    ''' </summary>
    Private Sub cmdProductWS_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmdProductWS.SelectionChangeCommitted
        FillGV_AllMasterInvoiceWS()
    End Sub

    ''' <summary>
    ''' Product rows bound to cmdProductWS, rebuilt on each group change with the "-1" all-items row
    ''' at index 0.
    ''' </summary>
    Dim dtProductInformation As DataTable
    Private Sub cmbGroupItemWS_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbGroupItemWS.SelectionChangeCommitted

        ' Reloads the products for the chosen group and inserts an all-items row with barcode "-1"
        ' at the top so it is listed first. It then rebinds the product combo and refreshes the WS
        ' grid.
        dtProductInformation = SalesReportMaker.dtAllProductsInformation(CompID, LocalBranchNo, cmbGroupItemWS.SelectedValue)
        Dim dr As DataRow
        dr = dtProductInformation.NewRow
        dr("P_EDesc") = SharedFunction.ChangeMessages("AllItems")
        dr("P_Barcode") = "-1"
        dtProductInformation.Rows.InsertAt(dr, 0)

        cmdProductWS.DataSource = dtProductInformation
        cmdProductWS.DisplayMember = "P_EDesc"
        cmdProductWS.ValueMember = "P_Barcode"
        FillGV_AllMasterInvoiceWS()

    End Sub

    Private Sub btnSalesByDay_Click(sender As Object, e As EventArgs) Handles btn_SalesByDay.Click

        ' Settings are reloaded on each click, and entry 56 supplies the printer name used for
        ' direct printing.
        arrSetting = programsettings.GetAllSettings(1, CompID, LocalBranchNo)
        Try
            Dim _frm_Printer = New frm_PrinterSettings
            _frm_Printer.Flag = True

            ' The printer dialog picks the output: Yes prints straight away, No opens a viewer,
            ' and any other result does nothing.
            Select Case _frm_Printer.ShowDialog
                Case DialogResult.Yes
                    Dim report As New frmCrystal_ReportsViewer
                    Dim dt As New DataTable
                    dt = SalesReportMaker.SalesReport(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, mtbStartTime.Text.Trim, mtbEndTime.Text.Trim)

                    Dim Rpt As ReportDocument
                    ' Both the Arabic and English reports are created, so the Finally below closes
                    ' and disposes each of them whichever one was printed.
                    Dim TotalSalesByDay As New TotalSalesByDayArabic
                    Dim TotalSalesByDayEn As New TotalSalesByDay
                    If InterfaceLanguage = InterfaceArabic Then
                        TotalSalesByDay.SetDataSource(dt)
                        Rpt = TotalSalesByDay
                    Else
                        TotalSalesByDayEn.SetDataSource(dt)
                        Rpt = TotalSalesByDayEn
                    End If
                    Try
                    ' If the printer name can't be set, the error is ignored and printing goes
                    ' ahead with the report's current printer.
                    Rpt.PrintOptions.PrinterName = arrSetting(56)
                    Catch ex As Exception
                    End Try
                    ' Prints one collated copy of every page.
                    Try
                        Rpt.PrintToPrinter(1, True, 0, 0)
                    Finally
                        TotalSalesByDay.Close()
                        TotalSalesByDay.Dispose()
                        TotalSalesByDayEn.Close()
                        TotalSalesByDayEn.Dispose()
                    End Try
                Case DialogResult.No
                    Dim report As New frmCrystal_ReportsViewer
                    Dim dt As New DataTable
                    dt = SalesReportMaker.SalesReport(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, mtbStartTime.Text.Trim, mtbEndTime.Text.Trim)
                    If InterfaceLanguage = InterfaceArabic Then
                        report("TotalSalesByDayArabic", , , , ) = dt
                    Else
                        report("TotalSalesByDay", , , , ) = dt
                    End If
                    Dim crys As New frmCrystal_ReportsViewer
                    crys.r = PrintCrystalReport.printSalesByDay(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, mtbStartTime.Text.Trim, mtbEndTime.Text.Trim)
                    ' AllowToClick is flipped before the viewer opens and flipped back after it
                    ' closes, so it ends with the value it had on entry.
                    AllowToClick = Not AllowToClick
                    crys.ShowDialog()
                    crys.Dispose()
                    AllowToClick = Not AllowToClick
            End Select
        Catch ex As Exception
            ' Any failure in building, printing or showing the report is shown in a message box.
            Dim msg As New frm_Msg(ex.Message, False, 0)
            msg.ShowDialog()
        End Try

    End Sub

    Private Sub btnSalesByDate_Click(sender As Object, e As EventArgs) Handles btn_SalesByDate.Click
        ' Exports the sales-by-date table to a new Excel workbook on a right-to-left sheet. Column
        ' names go in row 1, the first column is formatted as dd/MM/yyyy, and column widths are
        ' fitted to the content.
        Dim xlApp As New Microsoft.Office.Interop.Excel.Application()
        Dim xlWorkBook As Microsoft.Office.Interop.Excel.Workbook = xlApp.Workbooks.Add()
        Try
            Dim xlWorkSheet As Microsoft.Office.Interop.Excel.Worksheet = xlWorkBook.ActiveSheet
            xlWorkSheet.DisplayRightToLeft = True
            Dim dt As DataTable
            dt = SalesReportUI.GetSalesByDate(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString)

            Dim rs As DataRow
            Dim col As DataColumn
            Dim intColumns As Integer = 0
            Dim intRows As Integer = 0
            Dim filename As String
            For Each col In dt.Columns
                intColumns = intColumns + 1
                xlApp.Cells(1, intColumns) = col.ColumnName
            Next
            xlApp.Columns(1).NumberFormat = "dd/MM/yyyy"
            For Each rs In dt.Rows
                intRows = intRows + 1
                intColumns = 0
                For Each col In dt.Columns
                    intColumns = intColumns + 1
                    ' Table row n goes to sheet row n+1, below the header, so the third data row
                    ' lands in row 4.
                    xlApp.Cells(intRows + 1, intColumns) = rs(col.ColumnName)
                Next
            Next

            xlWorkSheet.Columns.AutoFit()
            SaveFileDialog.FileName = "Fabrikam"
            If SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                filename = SaveFileDialog.FileName
            End If
            ' If the dialog is cancelled, filename stays Nothing, which VB string comparison
            ' treats as equal to "", so nothing is saved.
            If filename <> "" Then
                ' An existing file is deleted first, so SaveAs writes a new file at that path.
                If File.Exists(filename) Then File.Delete(filename)
                xlWorkBook.SaveAs(filename)
            End If
        Finally
            ' Saved, cancelled or failed, the workbook is closed with no further save and Excel
            ' quits.
            xlWorkBook.Close(False)
            xlApp.Quit()
        End Try
    End Sub

    ''' <summary>
    ''' Prints each invoice in dtAllMasterInvoice by row index, using the layout chosen in
    ''' Frm_InvPrinting, then marks each invoice as printed. Any other dialog result ends the loop
    ''' at the first row. With no rows, the loop is skipped and the progress bar is only hidden.
    ''' </summary>
    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles btn_PrintAllInv.Click


        Dim Inv_Print As New Frm_InvPrinting
        Dim result As String = Inv_Print.ShowDialog()

        For i = 0 To gvAllMasterInvoice.Rows.Count - 1
            If i <> -1 Then
                ProgressBar1.Visible = True
                lbl_CustName.Visible = True
                ' The bar runs from 0 to the last row index and takes the index of each printed
                ' row, so it is full on the last row.
                ProgressBar1.Maximum = gvAllMasterInvoice.Rows.Count - 1

                SlaveInv_No = dtAllMasterInvoice.Rows(i)("Invoice_No")
                PosNo = dtAllMasterInvoice.Rows(i)("point_No")
                Select Case result
                    Case eTypeInvPrinting.InvTypeInvoiceA4
                        PrintCrystalReport.PrintDetailsOfInvoiceByInvoiceIDA4(SlaveInv_No, True, "", PosNo, CompanyIncludeTax, CompID, cmd_Branch.SelectedValue, True, False)
                    Case eTypeInvPrinting.InvTypeInvoiceTask
                        PrintCrystalReport.PrintDetailsOfInvoiceByInvoiceID_FromRestMain(SlaveInv_No, PosNo, CompanyIncludeTax)
                    Case Else
                        Exit For
                End Select

                'Update print Invoice
                Try
                    ' A failed print-flag update is ignored, so the batch goes on with the next
                    ' invoice.
                    Product.UpdatePrintInvoice(SlaveInv_No, PosNo)
                Catch ex As Exception

                End Try

                ProgressBar1.Value = i
                SelectedRowIndex = i
            Else
                SelectedRowIndex = -1
            End If
        Next
        ProgressBar1.Visible = False
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Reprints only the current row, always with the FromRestMain layout, and marks it
        ' printed. An empty grid does nothing.
        If gvAllMasterInvoice.Rows.Count > 0 Then
            ' The current grid row is mapped to its own table row, whatever order the grid shows.
            Dim currentInv As DataRow = CType(gvAllMasterInvoice.CurrentRow.DataBoundItem, DataRowView).Row
            SlaveInv_No = currentInv("Invoice_No")
            PosNo = currentInv("point_No")
            PrintCrystalReport.PrintDetailsOfInvoiceByInvoiceID_FromRestMain(SlaveInv_No, PosNo, CompanyIncludeTax)

            'Update print Invoice
            Try
                Product.UpdatePrintInvoice(SlaveInv_No, PosNo)
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub tbInvoiceID2_KeyDown(sender As Object, e As KeyEventArgs) Handles tbInvoiceID2.KeyDown
        ' Runs only on Enter, and only when tbInvoiceID has text rather than the box that raised
        ' the key event. It then sets CashInvoice from FormatDecimals and calls GetValues.
        If e.KeyCode = Keys.Enter Then
            If tbInvoiceID.Text.Length > 0 Then
                CashInvoice = FormatDecimals
                Dim startTimeTxt$ = ":"
                ' Each time text stays ":", the empty mask, unless the masked box holds a value
                ' with no ErrorProviderTime error on it.
                If mtbStartTime.Text.Trim <> ":" Then
                    If ErrorProviderTime.GetError(mtbStartTime).Trim = "" Then
                        startTimeTxt = mtbStartTime.Text
                    End If
                End If

                Dim EndTimeTxt$ = ":"
                If mtbEndTime.Text.Trim <> ":" Then
                    If ErrorProviderTime.GetError(mtbEndTime).Trim = "" Then
                        EndTimeTxt = mtbEndTime.Text
                    End If
                End If

                GetValues()

            End If
        End If
    End Sub


End Class
