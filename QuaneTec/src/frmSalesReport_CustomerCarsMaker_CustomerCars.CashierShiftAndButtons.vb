' Keeps the report's shift window in step with the chosen cashier, the by-shift check box and the
' start date, and prints the listed invoices. With by-shift on, each handler looks up the
' cashier's EndShift value. It then takes the start time from the first user-in on the start date
' and the end time from the last user-out on the end date, falling back to StartTime and EndTime.
' The cashier and check-box handlers then reload expenses and the invoice grid through
' FillExpenses and FillGV_AllMasterInvoice. The two print buttons share SlaveInv_No and PosNo, so
' the single-print button reuses whatever invoice the print-all loop left there.
Imports POSBuissnes

Partial Public Class frmSalesReport_CustomerCarsMaker_CustomerCars
    Inherits Form

    ''' <summary>
    ''' Invoice rows behind gvAllMasterInvoice; the print-all loop reads this table by the grid's
    ''' row index, so both must list the same rows in the same order.
    ''' </summary>
    Dim dtAllMasterInvoice As DataTable

    ''' <summary>
    ''' Totals shown as text; the cashier handler resets both this label and txtTotalCost to "0.000"
    ''' after reloading.
    ''' </summary>
    Friend WithEvents txtTotalPriceForSelectedInoice As Label
    Friend WithEvents txtTotalCost As Label
    Friend WithEvents gvAllMasterInvoice As DataGridView
    ''' <summary>
    ''' Shown with Label3 while the print-all loop runs; its Value tracks the index of the row being
    ''' printed.
    ''' </summary>
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents Label3 As Label

    ''' <summary>
    ''' Re-derives the shift start and end times when the start date moves and by-shift is on. A
    ''' chosen cashier is looked up with the local branch and company numbers, and their EndShift
    ''' value is passed to the user-in and user-out lookups. Only the time boxes change here; the
    ''' date pickers are left as they are.
    ''' </summary>
    Private Sub dtpStartDate_ValueChanged(sender As Object, e As EventArgs) Handles dtpStartDate.ValueChanged
        If chkByShift.Checked Then
            If StartTime <> "00:00" Then
            End If

            ' SelectedValue -1 means no cashier is chosen, which switches to lookups with fixed
            ' second arguments instead of the cashier's EndShift.
            If cmdCashier.SelectedValue <> -1 Then
                Dim dtUserInOut As DataTable
                Try
                    dtUserInOut = User.GetUserInformations_ByID(CInt(cmdCashier.SelectedValue), variables.LocalBranchNo, variables.CompID).Tables(0)
                    If dtUserInOut.Rows.Count > 0 Then
                        If dtUserInOut.Rows(0)("EndShift").ToString = "1" Then
                        End If
                    End If
                Catch ex As Exception

                End Try

                ' Seeding both boxes first means that whichever of the two lookups below throws,
                ' its box still shows a default rather than earlier text.
                mtbStartTime.Text = StartTime
                mtbEndTime.Text = EndTime
                Try
                    ' dtUserInOut is read outside the Try that filled it. If no user row came
                    ' back, Rows(0) throws, and mtbStartTime keeps StartTime.
                    Dim dt As DataTable = UserInOut.GetFirstUserIn(dtpStartDate.Value, dtUserInOut.Rows(0)("EndShift").ToString).Tables(0)
                    If dt.Rows.Count > 0 Then
                        ' ActionTime is cut at positions 11 to 15. Those hold HH:mm when the text
                        ' is ten date characters, a space, then the time, as in the MM/dd/yyyy
                        ' HH:mm:ss pattern used for Now below. Shorter text throws, and the catch
                        ' leaves StartTime.
                        mtbStartTime.Text = dt.Rows(0)("ActionTime").ToString.Substring(11, 5)
                    Else
                        mtbStartTime.Text = StartTime
                    End If
                Catch ex As Exception

                End Try

                Try
                    ' Same dependency on dtUserInOut. On failure the end time keeps EndTime.
                    Dim dt As DataTable = UserInOut.GetLastUserOut(dtpEndDate.Value, dtUserInOut.Rows(0)("EndShift").ToString).Tables(0)
                    If dt.Rows.Count > 0 Then
                        ' When the last user-out falls on today's date, the end box shows the
                        ' current clock time instead of the record's time. For example, a record
                        ' at 09:00 with the clock at 17:42 gives 17:42.
                        If CDate(dt.Rows(0)("ActionTime").ToString).ToShortDateString = Now.Date.ToShortDateString Then
                            mtbEndTime.Text = DateTime.Now.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)
                        Else
                            mtbEndTime.Text = dt.Rows(0)("ActionTime").ToString.Substring(11, 5)
                        End If
                    Else
                        ' No user-out row on the end date leaves the configured EndTime in the
                        ' box.
                        mtbEndTime.Text = EndTime
                    End If
                Catch ex As Exception

                End Try
            Else
                If StartTime <> "00:00" Then
                End If

                Try
                    ' The second argument stands where a cashier's EndShift would go. It is fixed
                    ' at 0 for the first user-in and at 1 for the last user-out below.
                    Dim dt As DataTable = UserInOut.GetFirstUserIn(dtpStartDate.Value, 0).Tables(0)
                    If dt.Rows.Count > 0 Then
                        mtbStartTime.Text = dt.Rows(0)("ActionTime").ToString.Substring(11, 5)
                    Else
                        mtbStartTime.Text = StartTime
                    End If
                Catch ex As Exception

                End Try

                Try
                    Dim dt As DataTable = UserInOut.GetLastUserOut(dtpEndDate.Value, 1).Tables(0)
                    If dt.Rows.Count > 0 Then
                        If CDate(dt.Rows(0)("ActionTime").ToString).ToShortDateString = Now.Date.ToShortDateString Then
                            mtbEndTime.Text = DateTime.Now.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)
                        Else
                            mtbEndTime.Text = dt.Rows(0)("ActionTime").ToString.Substring(11, 5)
                        End If
                    Else
                        mtbEndTime.Text = EndTime
                    End If
                Catch ex As Exception

                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies a newly committed cashier. Unlike the start-date handler, it also moves the date
    ''' pickers to the found user-in and user-out moments. It then reloads expenses and the invoice
    ''' grid and zeroes both totals, whatever the by-shift state.
    ''' </summary>
    Private Sub cmdCashier_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmdCashier.SelectionChangeCommitted
        If chkByShift.Checked Then
            If cmdCashier.SelectedValue <> -1 Then
                Dim dtUserInOut As DataTable
                Try
                    dtUserInOut = User.GetUserInformations_ByID(CInt(cmdCashier.SelectedValue), -1, -1).Tables(0)
                    If dtUserInOut.Rows.Count > 0 Then
                        If dtUserInOut.Rows(0)("EndShift").ToString = "1" Then
                        Else
                            ' Any EndShift text other than "1", an empty one included, copies the
                            ' start date into the end date, so the user-out lookup below searches
                            ' the start day.
                            dtpEndDate.Value = dtpStartDate.Value
                        End If
                    End If
                Catch ex As Exception

                End Try

                mtbStartTime.Text = StartTime
                mtbEndTime.Text = EndTime
                Try
                    Dim dt As DataTable = UserInOut.GetFirstUserIn(dtpStartDate.Value, dtUserInOut.Rows(0)("EndShift").ToString).Tables(0)
                    If dt.Rows.Count > 0 Then
                        ' Assigning a different value here raises dtpStartDate_ValueChanged, which
                        ' refills both time boxes by its own rules. The next line and the end-time
                        ' block then overwrite that text.
                        dtpStartDate.Value = CDate(dt.Rows(0)("ActionTime").ToString)
                        mtbStartTime.Text = dt.Rows(0)("ActionTime").ToString.Substring(11, 5)
                    Else
                        mtbStartTime.Text = StartTime
                    End If
                Catch ex As Exception

                End Try

                Try
                    Dim dt As DataTable = UserInOut.GetLastUserOut(dtpEndDate.Value, dtUserInOut.Rows(0)("EndShift").ToString).Tables(0)
                    If dt.Rows.Count > 0 Then
                        If CDate(dt.Rows(0)("ActionTime").ToString).ToShortDateString = Now.Date.ToShortDateString Then
                            dtpEndDate.Value = CDate(dt.Rows(0)("ActionTime").ToString)
                            mtbEndTime.Text = DateTime.Now.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)
                        Else
                            dtpEndDate.Value = CDate(dt.Rows(0)("ActionTime").ToString)
                            mtbEndTime.Text = dt.Rows(0)("ActionTime").ToString.Substring(11, 5)
                        End If
                    Else
                        ' With no user-out found, the end date becomes today and the end box shows
                        ' the current clock time, not EndTime.
                        dtpEndDate.Value = Now.Date
                        mtbEndTime.Text = DateTime.Now.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)
                    End If
                Catch ex As Exception

                End Try
            Else
                If StartTime <> "00:00" Then
                End If

                Try
                    Dim dt As DataTable = UserInOut.GetFirstUserIn(dtpStartDate.Value, 0).Tables(0)
                    If dt.Rows.Count > 0 Then
                        mtbStartTime.Text = dt.Rows(0)("ActionTime").ToString.Substring(11, 5)
                    Else
                        mtbStartTime.Text = StartTime
                    End If
                Catch ex As Exception

                End Try

                Try
                    Dim dt As DataTable = UserInOut.GetLastUserOut(dtpEndDate.Value, 1).Tables(0)
                    If dt.Rows.Count > 0 Then
                        If CDate(dt.Rows(0)("ActionTime").ToString).ToShortDateString = Now.Date.ToShortDateString Then
                            mtbEndTime.Text = DateTime.Now.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)
                        Else
                            ' In this branch the end date moves to the record only when it is not
                            ' today; a record from today leaves dtpEndDate as it was.
                            dtpEndDate.Value = CDate(dt.Rows(0)("ActionTime").ToString)
                            mtbEndTime.Text = dt.Rows(0)("ActionTime").ToString.Substring(11, 5)
                        End If
                    Else
                        dtpEndDate.Value = Now.Date
                        mtbEndTime.Text = DateTime.Now.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)
                    End If
                Catch ex As Exception

                End Try
            End If
        End If
        ' Runs whether or not by-shift is checked, so every committed cashier change reloads the
        ' data and leaves both totals at 0.000.
        FillExpenses()
        FillGV_AllMasterInvoice()
        txtTotalCost.Text = "0.000"
        txtTotalPriceForSelectedInoice.Text = "0.000"
    End Sub

    ''' <summary>
    ''' Does nothing while ChngFromShift is False, so the box can be set in code then without a
    ''' reload. Checking fills the times like the cashier handler, but the only date it moves is the
    ''' end date, set to match the start. Unchecking restores the default times over a one-day
    ''' window.
    ''' </summary>
    Private Sub chkByShift_CheckStateChanged(sender As Object, e As EventArgs) Handles chkByShift.CheckStateChanged
        If ChngFromShift Then
            If chkByShift.Checked Then
                If cmdCashier.SelectedValue <> -1 Then
                    Dim dtUserInOut As DataTable
                    Try
                        dtUserInOut = User.GetUserInformations_ByID(CInt(cmdCashier.SelectedValue), -1, -1).Tables(0)
                        If dtUserInOut.Rows.Count > 0 Then
                            If dtUserInOut.Rows(0)("EndShift").ToString = "1" Then
                            Else
                                dtpEndDate.Value = dtpStartDate.Value
                            End If
                        End If
                    Catch ex As Exception

                    End Try

                    ' No default is written to the time boxes before this block, so a lookup that
                    ' throws leaves whatever text they held before.
                    Try
                        Dim dt As DataTable = UserInOut.GetFirstUserIn(dtpStartDate.Value, dtUserInOut.Rows(0)("EndShift").ToString).Tables(0)
                        If dt.Rows.Count > 0 Then
                            mtbStartTime.Text = dt.Rows(0)("ActionTime").ToString.Substring(11, 5)
                        Else
                            mtbStartTime.Text = StartTime
                        End If
                    Catch ex As Exception

                    End Try

                    Try
                        Dim dt As DataTable = UserInOut.GetLastUserOut(dtpEndDate.Value, dtUserInOut.Rows(0)("EndShift").ToString).Tables(0)
                        If dt.Rows.Count > 0 Then
                            If CDate(dt.Rows(0)("ActionTime").ToString).ToShortDateString = Now.Date.ToShortDateString Then
                                mtbEndTime.Text = DateTime.Now.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)
                            Else
                                mtbEndTime.Text = dt.Rows(0)("ActionTime").ToString.Substring(11, 5)
                            End If
                        Else
                            mtbEndTime.Text = EndTime
                        End If
                    Catch ex As Exception

                    End Try
                Else
                    If StartTime <> "00:00" Then
                    End If

                    Try
                        Dim dt As DataTable = UserInOut.GetFirstUserIn(dtpStartDate.Value, 0).Tables(0)
                        If dt.Rows.Count > 0 Then
                            mtbStartTime.Text = dt.Rows(0)("ActionTime").ToString.Substring(11, 5)
                        Else
                            mtbStartTime.Text = StartTime
                        End If
                    Catch ex As Exception

                    End Try

                    Try
                        Dim dt As DataTable = UserInOut.GetLastUserOut(dtpEndDate.Value, 1).Tables(0)
                        If dt.Rows.Count > 0 Then
                            If CDate(dt.Rows(0)("ActionTime").ToString).ToShortDateString = Now.Date.ToShortDateString Then
                                mtbEndTime.Text = DateTime.Now.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)
                            Else
                                mtbEndTime.Text = dt.Rows(0)("ActionTime").ToString.Substring(11, 5)
                            End If
                        Else
                            mtbEndTime.Text = EndTime
                        End If
                    Catch ex As Exception

                    End Try
                End If
            Else
                ' "HH:mm:ss" is zero-padded and fixed-width, so comparing the strings orders them
                ' as times. With StartTime "06:00", at 03:10:00 "03:10:00" < "06:00:00" holds, so
                ' the start date is set to the day before the end date; otherwise the end date is
                ' set to the day after the start date. Another uncheck gives the same dates.
                ' Exactly midnight fails the "> 00:00:00" test.
                If DateTime.Now.ToString("HH:mm:ss") > "00:00:00" And DateTime.Now.ToString("HH:mm:ss") < StartTime & ":00" Then
                    dtpStartDate.Value = DateAdd(DateInterval.Day, -1, dtpEndDate.Value)
                ElseIf StartTime <> "00:00" Then
                    dtpEndDate.Value = DateAdd(DateInterval.Day, 1, dtpStartDate.Value)

                End If
                ' Unchecked, the window always uses the configured StartTime and EndTime rather
                ' than any user-in or user-out record.
                mtbStartTime.Text = StartTime
                mtbEndTime.Text = EndTime

            End If
            ' Both branches end here, so any change of the box while ChngFromShift is True reloads
            ' expenses and the grid.
            FillExpenses()
            FillGV_AllMasterInvoice()
        End If

    End Sub


    ''' <summary>
    ''' Prints every invoice listed in the grid, one by one in grid order, and flags each as
    ''' printed.
    ''' </summary>
    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        For A = 0 To gvAllMasterInvoice.Rows.Count - 1
            If A = -1 Then
                SelectedRowIndex = -1
                Continue For

            End If
            ProgressBar1.Visible = True
            Label3.Visible = True
            ' Maximum is the row count minus one, so Value, set to the loop index, reaches it on
            ' the last row. With three rows, Maximum is 2 and Value goes 0, 1, 2.
            ProgressBar1.Maximum = gvAllMasterInvoice.Rows.Count - 1

            ' The grid index is applied to dtAllMasterInvoice. SlaveInv_No and PosNo are
            ' overwritten on each pass, so after the loop they hold the last row, which Button2
            ' then prints.
            SlaveInv_No = dtAllMasterInvoice.Rows(A)("Invoice_No")
            PosNo = dtAllMasterInvoice.Rows(A)("point_No")

            POSBuissnes.PrintCrystalReport.PrintDetailsOfInvoiceByInvoiceID_FromRestMain(SlaveInv_No, PosNo, CompanyIncludeTax)

            ' A failure to flag the invoice is swallowed and the loop goes on. The print call
            ' above is outside any Try, so an exception there leaves the handler.
            Try
                POSBuissnes.Product.UpdatePrintInvoice(CStr(SlaveInv_No), CStr(PosNo))
            Catch ex As Exception

            End Try

            ProgressBar1.Value = A
            ' SelectedRowIndex follows the row just printed.
            SelectedRowIndex = A
        Next
        ProgressBar1.Visible = False
    End Sub

    ''' <summary>
    ''' Reprints whatever invoice SlaveInv_No and PosNo currently hold, such as the last row after
    ''' the print-all loop, but only when the grid has rows. The printed-flag update ignores
    ''' failures, as in the loop.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If gvAllMasterInvoice.Rows.Count > 0 Then
            POSBuissnes.PrintCrystalReport.PrintDetailsOfInvoiceByInvoiceID_FromRestMain(SlaveInv_No, PosNo, CompanyIncludeTax)

            Try
                POSBuissnes.Product.UpdatePrintInvoice(CStr(SlaveInv_No), CStr(PosNo))
            Catch ex As Exception

            End Try
        End If
    End Sub

End Class
