' Builds the sales report screen's Excel export, its filter and selection handlers, and its
' report-printing buttons, all reading and refilling the same form controls. Date pickers, masked
' time boxes and combo boxes feed the POSBuissnes queries and Crystal report builders. Filter
' changes usually end with FillExpenses and then FillGV_AllMasterInvoice, which reloads the
' invoice grid. Deleting from the grids and the master invoice update work only after
' btn_Refresh_KeyDown has made btn_UpdateMasterIvoice visible. The report buttons share the
' AllowToClick flag, which is set to False while a report is open and set back afterwards.
Imports System.Data.OleDb
Imports System.Math
Imports POSBuissnes
Imports System.Management
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.IO
Imports System.ComponentModel
Imports WebEye.Controls.WinForms.WebCameraControl
Partial Public Class frm_salesreportmaker
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes every row of dtTemp into a new Excel workbook through COM interop and saves it at
    ''' filepath. Headers go in row 1 and data starts at row 2, so a table of 3 rows fills rows 2 to
    ''' 4. If the file already exists, the user must confirm the replacement, and the default button
    ''' is No.
    ''' </summary>
    Sub ExportToExcel(ByVal dtTemp As DataTable, ByVal filepath As String)
        Dim FILE_NAME As String
        Dim RES As Integer
        FILE_NAME = filepath
        If System.IO.File.Exists(FILE_NAME) = True Then

            RES = MessageBox.Show(SharedFunction.ChangeMessages("Doyouwanttoreplacefromtheexistingfile"), SharedFunction.ChangeMessages("ExporttoExcel"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

            ' Deletes the old file first, so that SaveAs does not meet an existing file at that
            ' path.
            If RES = vbYes Then
                System.IO.File.Delete(FILE_NAME)
            Else
                Exit Sub

            End If
        End If

        Dim ExcelApp As New Microsoft.Office.Interop.Excel.Application
        Dim WorkBk As Microsoft.Office.Interop.Excel.Workbook = ExcelApp.Workbooks.Add
        Dim WorkSht As Microsoft.Office.Interop.Excel.Worksheet = WorkBk.ActiveSheet
        Try


        WorkSht = WorkBk.Sheets("Sheet1")
        Dim e1 As Microsoft.Office.Interop.Excel.Range = WorkSht.Cells

        ' Sets every cell to text format, so Excel keeps values as written instead of turning them
        ' into numbers or dates.
        e1.NumberFormat = "@"

        e1.HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignRight


        WorkSht.Range("A1:N1").Font.Bold = True

        WorkSht.Range("A1:N1").HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter


        Dim dt As System.Data.DataTable = dtTemp
        Dim dc As System.Data.DataColumn
        Dim dr As System.Data.DataRow
        Dim colIndex As Integer = 0
        Dim rowIndex As Integer = 0

        ' Headers are written only when CB_AllItems is checked. Data still starts at row 2, so
        ' when it is unchecked, row 1 stays empty but is formatted bold.
        If CB_AllItems.Checked = True Then
            For Each dc In dt.Columns
                colIndex = colIndex + 1
                WorkSht.Cells(1, colIndex) = dc.ColumnName

            Next
        End If

        For Each dr In dt.Rows
            rowIndex = rowIndex + 1
            colIndex = 0
            For Each dc In dt.Columns
                ' Excel cells are 1-based, so the index is increased before the write and the
                ' first column is 1.
                colIndex = colIndex + 1
                WorkSht.Cells(rowIndex + 1, colIndex).value = dr(dc.ColumnName)
            Next
        Next

        WorkSht.Columns.AutoFit() 'Auto Fit the Contents 
        WorkBk.SaveAs(FILE_NAME)
        Catch
            ReleaseObject(WorkSht)
            WorkBk.Close(False)
            ReleaseObject(WorkBk)
            ExcelApp.Quit()
            ReleaseObject(ExcelApp)
            GC.Collect()
            Throw
        End Try
        ' Release and Quit on the success path as well, so that no Excel process is left running
        ' after the export.
        ReleaseObject(WorkSht)
        WorkBk.Close()
        ReleaseObject(WorkBk)

        ExcelApp.Quit()
        ReleaseObject(ExcelApp)
        GC.Collect()
        Dim d As New frm_Msg(SharedFunction.ChangeMessages("SavedDoneOn") & " " & "D:\", False, 0)
        d.ShowDialog()
        Exit Sub

    End Sub
    ''' <summary>
    ''' Calls ReleaseComObject repeatedly until the reference count reaches zero. Any exception from
    ''' the release is ignored.
    ''' </summary>
    Private Sub ReleaseObject(ByVal o As Object)
        Try
            While (System.Runtime.InteropServices.Marshal.ReleaseComObject(o) > 0)

            End While
        Catch
        Finally
            o = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the product report grid for the chosen supplier, using DateStart2 and DateEnd1. Val
    ''' turns a non-numeric quantity into 0.
    ''' </summary>
    Private Sub cmbSupplier2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSupplier2.SelectedIndexChanged
        Dim dt As DataTable
        dt = POSBuissnes.SalesReportMaker.SelectGet_ReportOfProduct(DateStart2.Value.ToShortDateString, DateEnd1.Value.ToShortDateString, Val(txtQuantity.Text), cmbSupplier2.SelectedValue)
        gvProduct.DataSource = dt
    End Sub

    ''' <summary>
    ''' When CB_ByShift is checked, this works out the report's date and time window from the
    ''' cashier's shift. It then reloads expenses and invoices and resets the total fields.
    ''' </summary>
    Private Sub cmbSuppliers_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbSuppliers.SelectionChangeCommitted
        If CB_ByShift.Checked Then
            Dim Dt_UserEndShift As DataTable
            ' A SelectedValue of -1 takes the else branch, which uses fixed arguments 0 and 1 for
            ' the in/out lookups instead of the cashier's EndShift flag.
            If cmdCashier.SelectedValue <> -1 Then
                Try
                    Dt_UserEndShift = POSBuissnes.User.GetUserInformations_ByID(cmdCashier.SelectedValue, LocalBranchNo, variables.CompID).Tables(0)
                    If Dt_UserEndShift.Rows.Count > 0 Then
                        ' An EndShift value of "1" makes the window run to the next day: the start
                        ' date plus one day becomes the end date. Any other value keeps both dates
                        ' the same.
                        If Dt_UserEndShift.Rows(0).Item("EndShift").ToString = "1" Then
                            dtpEndDate.Value = DateAdd(DateInterval.Day, 1, dtpStartDate.Value)
                        Else
                            dtpEndDate.Value = dtpStartDate.Value
                        End If
                    End If
                Catch ex As Exception
                End Try
                Dim dt As DataTable
                Try
                    ' Uses the first clock-in on the start date as the start. Substring(11, 5)
                    ' takes HH:mm from a "MM/dd/yyyy HH:mm:ss" layout, for example "14:30". If the
                    ' lookup fails, the empty Catch leaves the fields as they were.
                    dt = POSBuissnes.UserInOut.GetFirstUserIn(dtpStartDate.Value, Dt_UserEndShift.Rows(0).Item("EndShift").ToString).Tables(0)
                    If dt.Rows.Count > 0 Then
                        dtpStartDate.Value = dt.Rows(0).Item("ActionTime").ToString
                        mtbStartTime.Text = dt.Rows(0).Item("ActionTime").ToString.Substring(11, 5)
                    Else
                        mtbStartTime.Text = StartTime
                    End If
                Catch ex As Exception

                End Try

                Try


                    dt = POSBuissnes.UserInOut.GetLastUserOut(dtpEndDate.Value, Dt_UserEndShift.Rows(0).Item("EndShift").ToString).Tables(0)
                    If dt.Rows.Count > 0 Then
                        ' If the last clock-out falls on today, the end time becomes the current
                        ' clock time instead of the stored ActionTime.
                        If CDate(dt.Rows(0).Item("ActionTime").ToString).ToShortDateString = Now.Date.ToShortDateString Then

                            dtpEndDate.Value = dt.Rows(0).Item("ActionTime").ToString
                            mtbEndTime.Text = DateTime.Now.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)
                        Else
                            dtpEndDate.Value = dt.Rows(0).Item("ActionTime").ToString
                            mtbEndTime.Text = dt.Rows(0).Item("ActionTime").ToString.Substring(11, 5)
                        End If
                    Else
                        ' With no clock-out found, the window ends today at the current time.
                        dtpEndDate.Value = Now.Date
                        mtbEndTime.Text = DateTime.Now.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)
                    End If
                Catch ex As Exception

                End Try
            Else

                ' Any StartTime other than "00:00" moves the end date one day past the start.
                If StartTime <> "00:00" Then

                    dtpEndDate.Value = DateAdd(DateInterval.Day, 1, dtpStartDate.Value)

                End If

                Try
                    Dim dt As DataTable


                    dt = POSBuissnes.UserInOut.GetFirstUserIn(dtpStartDate.Value, 0).Tables(0)
                    If dt.Rows.Count > 0 Then

                        mtbStartTime.Text = dt.Rows(0).Item("ActionTime").ToString.Substring(11, 5)
                    Else
                        mtbStartTime.Text = StartTime
                    End If
                Catch ex As Exception

                End Try

                Try
                    Dim dt As DataTable

                    dt = POSBuissnes.UserInOut.GetLastUserOut(dtpEndDate.Value, 1).Tables(0)
                    If dt.Rows.Count > 0 Then
                        If CDate(dt.Rows(0).Item("ActionTime").ToString).ToShortDateString = Now.Date.ToShortDateString Then
                            mtbEndTime.Text = DateTime.Now.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)
                        Else
                            dtpEndDate.Value = dt.Rows(0).Item("ActionTime").ToString
                            mtbEndTime.Text = dt.Rows(0).Item("ActionTime").ToString.Substring(11, 5)
                        End If
                    Else
                        dtpEndDate.Value = Now.Date
                        mtbEndTime.Text = DateTime.Now.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)
                    End If
                Catch ex As Exception

                End Try
            End If
        End If
        FillExpenses()
        FillGV_AllMasterInvoice()


        ' Writes the FormatDecimals value into the total fields, the same value GetSumBlack uses
        ' as its number format.
        txtTotalCost.Text = FormatDecimals
        txtTotalPriceForSelectedInoice.Text = FormatDecimals

    End Sub

    Private Sub CMB_SupForRet_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CMB_SupForRet.SelectedIndexChanged
        FilldataMasterReturnProducts()
    End Sub
    ''' <summary>
    ''' Clears every summary field, then reloads expenses and invoices for the chosen customer
    ''' group.
    ''' </summary>
    Private Sub cmbCustomerGroups_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbCustomerGroups.SelectionChangeCommitted
        txtTotalCost.Text = FormatDecimals
        lblExpenses.Text = FormatDecimals
        lblReceipts.Text = FormatDecimals
        txtTotalPriceForSelectedInoice.Text = FormatDecimals
        lblPointValue.Text = FormatDecimals
        FillExpenses()
        FillGV_AllMasterInvoice()
    End Sub
    ''' <summary>
    ''' Removes duplicate records in the selected date and time range, then runs UpdatePaidValue.
    ''' The two calls run in that order.
    ''' </summary>
    Private Sub btn_UpdateMasterIvoice_Click(sender As Object, e As EventArgs) Handles btn_UpdateMasterIvoice.Click

        POSBuissnes.SalesReportMaker.DeleteDuplicateRecords(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, mtbStartTime.Text, mtbEndTime.Text)
        POSBuissnes.SalesReportMaker.UpdatePaidValue()

        Dim frmMass As New frm_Msg("Complete", False, 0)
        frmMass.ShowDialog()
        frmMass.Dispose()

    End Sub


    ''' <summary>
    ''' Builds a string from the keys pressed on the Refresh button, and Backspace clears it. Letter
    ''' and digit key codes turn into uppercase letters and digits through Convert.ToChar.
    ''' </summary>
    Private Sub btn_Refresh_KeyDown(sender As Object, e As KeyEventArgs) Handles btn_Refresh.KeyDown
        If e.KeyCode = Keys.Back Then
            keyDownStrting = ""
        Else
            keyDownStrting &= Convert.ToChar(e.KeyCode)
        End If

        ' The check starts only once the buffer is at least as long as SCompNote. A match on the
        ' first three characters, compared without case, or an exact match with either
        ' DownloadFromServer value shows the update button and makes Col_SellQty editable.
        If keyDownStrting.Length >= SCompNote.Length Then
            If keyDownStrting.Trim.Substring(0, 3).ToUpper = SCompNote.Substring(0, 3).ToUpper _
                Or keyDownStrting.ToUpper = POSBuissnes.Branchs.DownloadFromServer.ToUpper _
                Or keyDownStrting.ToUpper = POSBuissnes.Branchs.DownloadFromServer2.ToUpper Then
                btn_UpdateMasterIvoice.Visible = True
                Col_SellQty.ReadOnly = False
            End If
        End If
        ' This is checked on every keystroke, separately from the check above. A buffer equal to
        ' DateDown, ignoring case and surrounding spaces, runs checkInvDate.
        If keyDownStrting.Trim.ToLower = POSBuissnes.Branchs.DateDown.ToLower.Trim() Then
            checkInvDate()
        End If

    End Sub
    ''' <summary>
    ''' Runs only when BlackSettingServer is on. It sums Paid_Value over the invoices returned for
    ''' the current filters and shows that sum on btn_Black.
    ''' </summary>
    Private Sub GetSumBlack()
        If My.Settings.BlackSettingServer Then

            Dim dtmasterinvoice As New DataTable
            Dim sumMaster As Decimal = 0
            btn_Black.Visible = True

            dtmasterinvoice = POSBuissnes.SalesReportMaker.FillMasterInvoicesFullSearchBlack("", RB_FullSearch.Checked, dtpStartDate.Text, dtpEndDate.Text, StartTime, EndTime, cmdCashier.SelectedValue, cmdCustomers.SelectedValue, cmdPaymentType.SelectedValue, cmdProduct.SelectedValue, cmbGroupItem.SelectedValue, cmdTax.SelectedValue, 0, 1, cmdPoints.SelectedValue, variables.BlackStart, LocalBranchNo, variables.CompID, cmdOrderType.SelectedValue, "Invoice_No Desc", "0")
            ' Compute on an empty table returns DBNull, so an empty result keeps the sum at 0.
            If dtmasterinvoice.Rows.Count = 0 Then
            Else
                sumMaster = dtmasterinvoice.Compute("SUM(Paid_Value)", "")
            End If
            btn_Black.Text = sumMaster.ToString(FormatDecimals)

        End If
    End Sub

    ''' <summary>
    ''' Pressing Delete removes the selected master invoice, but only after the key sequence has
    ''' made btn_UpdateMasterIvoice visible. The user must confirm, in Arabic or English depending
    ''' on InterfaceLanguage.
    ''' </summary>
    Private Sub gvAllMasterInvoice_KeyDown(sender As Object, e As KeyEventArgs) Handles gvAllMasterInvoice.KeyDown
        Try
            If e.KeyCode = Keys.Delete Then


                If e.KeyCode = Keys.Delete And btn_UpdateMasterIvoice.Visible = True Then
                    Dim result As MsgBoxResult
                    If InterfaceLanguage = InterfaceArabic Then
                        result = MessageBox.Show("هل أنت متأكد من الحذف ؟", "حذف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                    Else
                        result = MessageBox.Show("Are you sure you want to Delete thi item ? ", "Delete ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                    End If
                    If result = MsgBoxResult.Yes Then
                        If gvAllMasterInvoice.CurrentRow IsNot Nothing Then


                            Dim i As Integer = POSBuissnes.Hold_Table.deleteMasterInvoice(gvAllMasterInvoice.CurrentRow.Cells("Col_SellInvNo").Value)

                            ' A non-zero result counts as success. The grid is reloaded in both
                            ' cases, and any exception is ignored.
                            If i Then
                                Dim frmM As New frm_Msg(SharedFunction.ChangeMessages("DeleteSuccessfully"), False, 0)
                                frmM.ShowDialog()
                            Else
                                Dim frm As New frm_Msg(SharedFunction.ChangeMessages("DeleteNotCompletedSuccessfully"), False, 0)
                                frm.ShowDialog()
                            End If
                            FillGV_AllMasterInvoice()

                        End If
                    End If

                End If

            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub gvSlaveInvoice_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles gvSlaveInvoice.CellContentClick

    End Sub

    ''' <summary>
    ''' Pressing Delete removes the current line item, identified by invoice number, barcode and
    ''' description. This needs the same unlock as the master grid and more than one grid row.
    ''' </summary>
    Private Sub gvSlaveInvoice_KeyDown(sender As Object, e As KeyEventArgs) Handles gvSlaveInvoice.KeyDown
        Try

            If e.KeyCode = Keys.Delete Then
                If e.KeyCode = Keys.Delete And btn_UpdateMasterIvoice.Visible = True Then
                    If gvSlaveInvoice.CurrentRow IsNot Nothing AndAlso gvSlaveInvoice.RowCount > 1 Then

                        Dim i As Integer = POSBuissnes.Hold_Table.deleteSlaveItem(gvSlaveInvoice.Item("Invoice_No", gvSlaveInvoice.CurrentRow.Index).Value, gvSlaveInvoice.Item("Col_SellItemBarcode", gvSlaveInvoice.CurrentRow.Index).Value, gvSlaveInvoice.Item("Col_SellPtoductsDesc", gvSlaveInvoice.CurrentRow.Index).Value)

                    End If
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GroupBox8_Enter(sender As Object, e As EventArgs) Handles GroupBox8.Enter

    End Sub

    ''' <summary>
    ''' Runs on every change to the discount range box, so each keystroke reloads both expenses and
    ''' invoices.
    ''' </summary>
    Private Sub mtbStartDiscount_TextChanged(sender As Object, e As EventArgs) Handles mtbStartDiscount.TextChanged
        FillExpenses()
        FillGV_AllMasterInvoice()
    End Sub

    Private Sub mtbEndDiscount_TextChanged(sender As Object, e As EventArgs) Handles mtbEndDiscount.TextChanged
        FillExpenses()
        FillGV_AllMasterInvoice()
    End Sub
    ''' <summary>
    ''' Opens the payment-type summary report when the invoice grid has rows. AllowToClick stays
    ''' False while the viewer is open, so clicks made meanwhile do nothing.
    ''' </summary>
    Private Sub btn_DailyReportToSalesProducts2_Click(sender As Object, e As EventArgs) Handles btn_DailyReportToSalesProducts2.Click
        If gvAllMasterInvoice.Rows.Count > 0 Then


            If AllowToClick Then
                AllowToClick = Not (AllowToClick)
                Dim ReportView As New frmCrystal_ReportsViewer

                ' A SalePriceType of 1 uses the sales-and-returns report. Otherwise delivery is
                ' grossed up by its tax rate: a DeliveryValue of 50 with DeliveryTaxPer 14 becomes
                ' 57. Val reads non-numeric label text as 0.
                If SalePriceType = 1 Then
                    ReportView.r = POSBuissnes.PrintCrystalReport.FillTheCrystal_TotalSalesAndReturnsByPaymentsType(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, cmdCashier.SelectedValue, cmdPoints.SelectedValue, mtbStartTime.Text.Trim, mtbEndTime.Text.Trim, TotalReturnsValueWithTax, DeliveryValue, lblExpenses.Text, CalDelValWithSalesReport, CalDelCostWithSalesReport, CompanyIncludeTax, lblGiftTotalValue.Text, cmdCashier.Text, lblBeginValue.Text, lblPointValue.Text, lblGiftCard.Text, Val(lblReceipts.Text), Val(lbl_ReceiptsCheck.Text), cmd_Branch.SelectedValue, DeliveryCost, "0", "0")
                Else
                    ReportView.r = POSBuissnes.PrintCrystalReport.FillTheCrystal_TotalSalesByPaymentsType(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, cmdCashier.SelectedValue, cmdPoints.SelectedValue, mtbStartTime.Text.Trim, mtbEndTime.Text.Trim, TotalReturnsValueWithTax, DeliveryValue * (1 + (DeliveryTaxPer / 100)), lblExpenses.Text, CalDelValWithSalesReport, CalDelCostWithSalesReport, CompanyIncludeTax, lblGiftTotalValue.Text, cmdCashier.Text, lblBeginValue.Text, lblPointValue.Text, lblGiftCard.Text, Val(lblReceipts.Text), Val(lbl_ReceiptsCheck.Text), cmd_Branch.SelectedValue, DeliveryCost, TotalVisitors, AvgConPerson, 0, 0)
                End If


                ReportView.ShowDialog()
                ReportView.Dispose()

                AllowToClick = Not (AllowToClick)

            End If


        End If
    End Sub

    Private Sub txt_CustomerName_TextChanged(sender As Object, e As EventArgs) Handles txt_CustomerName.TextChanged

    End Sub

    ''' <summary>
    ''' Shows the tax report with invoices for the chosen dates and time boxes. AllowToClick is
    ''' flipped here without being checked, and flipping it twice returns it to its earlier value.
    ''' </summary>
    Private Sub Button1_Click_3(sender As Object, e As EventArgs) Handles btn_TaxTransfer.Click
        AllowToClick = Not (AllowToClick)
        Dim Rpoerfrm As New frmCrystal_ReportsViewer
        Dim dt As New DataTable
        dt = POSBuissnes.SalesReportMaker.printtaxreport(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, "00:00", "23:59", -1)
        Dim ReportView As New frmCrystal_ReportsViewer
        ReportView.r = POSBuissnes.PrintCrystalReport.printtaxWithInv(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, mtbStartTime.Text.Trim(), mtbEndTime.Text.Trim(), -1)

        ReportView.ShowDialog()
        ReportView.Dispose()

        AllowToClick = Not (AllowToClick)

    End Sub
    ''' <summary>
    ''' Sends the tax return report straight to the printer without showing a viewer. The arguments
    ''' ask for one collated copy of pages 1 to 100000.
    ''' </summary>
    Private Sub btn_taxReturn_Click(sender As Object, e As EventArgs) Handles btn_ReturnTaxTransfer.Click
        If gvAllMasterInvoice.Rows.Count > 0 Then
            If AllowToClick Then

                AllowToClick = Not (AllowToClick)

                Dim ReportView As New frmCrystal_ReportsViewer

                ReportView.r = POSBuissnes.PrintCrystalReport.printtaxReturn(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, mtbStartTime.Text.Trim(), mtbEndTime.Text.Trim(), -1)
                ReportView.r.PrintToPrinter(1, True, 1, 100000)
                ReportView.Dispose()

                AllowToClick = Not (AllowToClick)

            End If
        End If

    End Sub

    Private Sub cmbSuppliers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSuppliers.SelectedIndexChanged

    End Sub

    Private Sub lbl_Barcode_Click(sender As Object, e As EventArgs) Handles lbl_Barcode.Click

    End Sub
    ''' <summary>
    ''' Asks for a print type, then prints each invoice in dtAllMasterInvoice, taking the row at the
    ''' same index as each grid row. Each invoice printed is marked with UpdatePrintInvoice, and a
    ''' failure there is ignored.
    ''' </summary>
    Private Sub Button3_Click_1(sender As Object, e As EventArgs)
        Dim frm As New Frm_InvPrinting
        Dim res As String
        res = frm.ShowDialog

        For x As Integer = 0 To gvAllMasterInvoice.Rows.Count - 1
            If x <> -1 Then
                ProgressBar1.Visible = True
                lbl_CustName.Visible = True
                ProgressBar1.Maximum = gvAllMasterInvoice.Rows.Count - 1
                SlaveInv_No = dtAllMasterInvoice.Rows(x)("Invoice_No")
                PosNo = dtAllMasterInvoice.Rows(x)("point_No")
                ' The dialog result becomes a number string. "6" and "7" are the values of
                ' DialogResult.Yes and No, which select A4 and restaurant printing. Any other
                ' result stops the loop.
                Select Case res
                    Case CStr(6)
                        POSBuissnes.PrintCrystalReport.PrintDetailsOfInvoiceByInvoiceIDA4(SlaveInv_No, True, "", PosNo, CompanyIncludeTax, variables.CompID, CInt(cmd_Branch.SelectedValue), True, False)
                    Case CStr(7)
                        POSBuissnes.PrintCrystalReport.PrintDetailsOfInvoiceByInvoiceID_FromRestMain(SlaveInv_No, PosNo, CompanyIncludeTax)
                    Case Else
                        Exit For
                End Select

                Try
                    POSBuissnes.Product.UpdatePrintInvoice(SlaveInv_No, PosNo)
                Catch ex As Exception

                End Try

                ' The maximum is the row count minus 1, so the bar is full at the last row.
                ProgressBar1.Value = x
                SelectedRowIndex = x
            Else
                SelectedRowIndex = -1
            End If



        Next

        ProgressBar1.Visible = False
    End Sub

    Private Sub cmdTax_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmdTax.SelectedIndexChanged

    End Sub

    Private Sub btn_KeyBoard1_Click(sender As Object, e As EventArgs) Handles btn_KeyBoard1.Click
        VisibleKeyBoard()
    End Sub

    ''' <summary>
    ''' Shows the older tax report for the chosen dates and time boxes. It needs no grid rows and
    ''' does not check AllowToClick.
    ''' </summary>
    Private Sub Button1_Click_2(sender As Object, e As EventArgs) Handles btn_taxOld.Click
        Dim ReportView As New frmCrystal_ReportsViewer

        ReportView.r = POSBuissnes.PrintCrystalReport.printtax(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, mtbStartTime.Text.Trim(), mtbEndTime.Text.Trim(), -1)
        ReportView.ShowDialog()
        ReportView.Dispose()

    End Sub

    Private Sub TabP_SalesRep_Click(sender As Object, e As EventArgs) Handles TabP_SalesRep.Click

    End Sub

    Private Sub cmbGroupItem_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbGroupItem.SelectedIndexChanged

    End Sub



End Class
