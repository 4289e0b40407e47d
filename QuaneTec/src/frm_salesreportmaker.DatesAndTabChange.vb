' Keeps the sales report's date and time range in step with the user's choices and reloads the
' report data after each change. When the start or end date changes or a cashier is picked with
' CB_ByShift checked, the handlers read the cashier's EndShift setting and clock-in/out records
' through User and UserInOut. From these they move dtpEndDate and fill mtbStartTime and
' mtbEndTime, falling back to the StartTime and EndTime defaults. Setting dtpEndDate.Value or
' dtpStartDate.Value in code raises that picker's ValueChanged, so one handler can set off another
' before FillExpenses and FillGV_AllMasterInvoice reload the data. The discount boxes cap input at
' 100, and changing tabs rebinds the order type and salesman lists with an "All" entry.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Newtonsoft.Json
Imports System.ComponentModel
Imports System.Net.Http
Imports System.IO.Compression
Imports System.Drawing.Imaging
Imports POSBuissnes

Partial Public Class frm_salesreportmaker
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When checked, the date and cashier handlers work out the range from clock records; when
    ''' unchecked, the date handlers leave dates and times as typed and only reload the data.
    ''' </summary>
    Friend WithEvents CB_ByShift As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' ADesc holds the Arabic text and EDesc the English text; TabControl1_SelectedIndexChanged
    ''' fills only the one for the current interface language.
    ''' </summary>
    Friend WithEvents ADesc As DataGridViewTextBoxColumn
    Friend WithEvents EDesc As DataGridViewTextBoxColumn
    ''' <summary>
    ''' Its name is passed as a string to SetBackgroundRowContaineDataInvoiceTransferedToTax when
    ''' the tab changes.
    ''' </summary>
    Friend WithEvents Col_QRCode As DataGridViewTextBoxColumn

#Region "Private Methods"
    ''' <summary>
    ''' Runs when the end date dropdown closes, and reloads expenses and invoices whether or not
    ''' shift mode is on.
    ''' </summary>
    Private Sub dtpEndDate_CloseUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpEndDate.CloseUp
        If CB_ByShift.Checked = True Then
            ' A selected value of -1 is the "All" entry, which takes the Else branch using
            ' store-wide first clock-in and last clock-out.
            If cmdCashier.SelectedValue <> -1 Then
                Dim dtuser As DataTable
                Try
                    ' An EndShift of "1" puts the end date on the day after the start date; any
                    ' other value keeps both on one day. A changed Value raises
                    ' dtpEndDate_ValueChanged, which repeats these lookups.
                    dtuser = User.GetUserInformations_ByID(cmdCashier.SelectedValue, LocalBranchNo, CompID).Tables(0)

                    If dtuser.Rows.Count > 0 Then
                        If dtuser.Rows(0)("EndShift").ToString = "1" Then

                            dtpEndDate.Value = DateAdd(DateInterval.Day, 1, dtpStartDate.Value)
                        Else
                            dtpEndDate.Value = dtpStartDate.Value
                        End If

                    End If

                Catch ex As Exception
                End Try

                Try
                    ' If the user lookup failed or returned no rows, dtuser.Rows(0) throws here
                    ' and the empty Catch leaves mtbStartTime unchanged.
                    Dim dtdateStart As DataTable = UserInOut.GetUserIn(cmdCashier.SelectedValue, dtpStartDate.Value, dtuser.Rows(0)("EndShift").ToString).Tables(0)

                    If dtdateStart.Rows.Count > 0 Then
                        ' Characters 11 to 15 are HH:mm only when ActionTime prints as a
                        ' 10-character date, a space and the time; for "MM/dd/yyyy HH:mm:ss",
                        ' index 11 is the first hour digit.
                        mtbStartTime.Text = dtdateStart.Rows(0)("ActionTime").ToString.Substring(11, 5)
                    Else
                        mtbStartTime.Text = StartTime
                    End If


                Catch ex As Exception

                End Try


                Try
                    Dim dtdateEnd As DataTable = UserInOut.GetUserOut(cmdCashier.SelectedValue, dtpEndDate.Value, dtuser.Rows(0)("EndShift").ToString).Tables(0)


                    If dtdateEnd.Rows.Count > 0 Then
                        ' A clock-out dated today shows the current clock time instead of the
                        ' stored one; the explicit "MM/dd/yyyy HH:mm:ss" format makes
                        ' Substring(11, 5) give HH:mm.
                        If CDate(dtdateEnd.Rows(0)("ActionTime").ToString).ToShortDateString = Now.Date.ToShortDateString Then
                            mtbEndTime.Text = Date.Now.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)
                        Else
                            mtbEndTime.Text = dtdateEnd.Rows(0)("ActionTime").ToString.Substring(11, 5)
                        End If

                    Else
                        mtbEndTime.Text = EndTime
                    End If

                Catch ex As Exception

                End Try

            Else

                ' With all cashiers, a day start other than "00:00" means the business day runs
                ' past midnight, so the end date moves to the next day.
                If StartTime <> "00:00" Then
                    dtpEndDate.Value = DateAdd(DateInterval.Day, 1, dtpStartDate.Value)
                End If

                Try
                    ' GetFirstUserIn gets flag 0 and GetLastUserOut gets flag 1, in place of a
                    ' single cashier's EndShift value.
                    Dim dt As DataTable = UserInOut.GetFirstUserIn(dtpStartDate.Value, 0).Tables(0)

                    If dt.Rows.Count > 0 Then
                        mtbStartTime.Text = dt.Rows(0)("ActionTime").ToString.Substring(11, 5)
                    Else
                        mtbStartTime.Text = StartTime
                    End If


                Catch ex As Exception

                End Try

                Try
                    Dim dt2 As DataTable = UserInOut.GetLastUserOut(dtpEndDate.Value, 1).Tables(0)

                    If dt2.Rows.Count > 0 Then
                        If CDate(dt2.Rows(0)("ActionTime").ToString).ToShortDateString = Now.Date.ToShortDateString Then
                            mtbEndTime.Text = Date.Now.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)
                        Else
                            mtbEndTime.Text = dt2.Rows(0)("ActionTime").ToString.Substring(11, 5)
                        End If
                    Else
                        mtbEndTime.Text = EndTime
                    End If

                Catch ex As Exception

                End Try

            End If

        End If


        ' Both reloads read the dates and times set above, so they must come after the lookups.
        FillExpenses()
        FillGV_AllMasterInvoice()
    End Sub

    ''' <summary>
    ''' FirstTime blocks the lookups and reloads during initial setup. Setting dtpEndDate.Value
    ''' inside this handler raises it again, but the nested call sets the same value, so the nesting
    ''' goes only one level.
    ''' </summary>
    Private Sub dtpEndDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpEndDate.ValueChanged
        If Not FirstTime Then
            If CB_ByShift.Checked = True Then
                If cmdCashier.SelectedValue <> -1 Then
                    Dim dtuser As DataTable
                    Try
                        dtuser = User.GetUserInformations_ByID(cmdCashier.SelectedValue, LocalBranchNo, CompID).Tables(0)

                        If dtuser.Rows.Count > 0 Then
                            If dtuser.Rows(0)("EndShift").ToString = "1" Then

                                ' Same EndShift rule as in CloseUp; this assignment is what
                                ' re-enters the handler.
                                dtpEndDate.Value = DateAdd(DateInterval.Day, 1, dtpStartDate.Value)
                            Else
                                dtpEndDate.Value = dtpStartDate.Value
                            End If

                        End If

                    Catch ex As Exception

                    End Try

                    Try
                        ' Uses the cashier-specific GetUserIn with the cashier, start date and
                        ' EndShift; throws into the empty Catch if dtuser was not filled.
                        Dim dtdateStart As DataTable = UserInOut.GetUserIn(cmdCashier.SelectedValue, dtpStartDate.Value, dtuser.Rows(0)("EndShift").ToString).Tables(0)

                        If dtdateStart.Rows.Count > 0 Then
                            mtbStartTime.Text = dtdateStart.Rows(0)("ActionTime").ToString.Substring(11, 5)
                        Else
                            mtbStartTime.Text = StartTime
                        End If


                    Catch ex As Exception

                    End Try


                    Try
                        ' GetUserOut takes the end date just set from EndShift, so this lookup
                        ' must follow that assignment.
                        Dim dtdateEnd As DataTable = UserInOut.GetUserOut(cmdCashier.SelectedValue, dtpEndDate.Value, dtuser.Rows(0)("EndShift").ToString).Tables(0)


                        If dtdateEnd.Rows.Count > 0 Then

                            If CDate(dtdateEnd.Rows(0)("ActionTime").ToString).ToShortDateString = Now.Date.ToShortDateString Then
                                mtbEndTime.Text = Date.Now.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)
                            Else
                                mtbEndTime.Text = dtdateEnd.Rows(0)("ActionTime").ToString.Substring(11, 5)
                            End If


                        Else
                            mtbEndTime.Text = EndTime
                        End If

                    Catch ex As Exception

                    End Try

                Else

                    ' Same rule as CloseUp: a non-midnight StartTime pushes the end date one day
                    ' past the start.
                    If StartTime <> "00:00" Then
                        dtpEndDate.Value = DateAdd(DateInterval.Day, 1, dtpStartDate.Value)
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
                        Dim dt2 As DataTable = UserInOut.GetLastUserOut(dtpEndDate.Value, 1).Tables(0)

                        If dt2.Rows.Count > 0 Then
                            If CDate(dt2.Rows(0)("ActionTime").ToString).ToShortDateString = Now.Date.ToShortDateString Then
                                mtbEndTime.Text = Date.Now.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)
                            Else
                                mtbEndTime.Text = dt2.Rows(0)("ActionTime").ToString.Substring(11, 5)
                            End If
                        Else
                            mtbEndTime.Text = EndTime
                        End If

                    Catch ex As Exception

                    End Try

                End If

            End If
            ' Reloads once per non-initial change; the nested re-entry also reloads, so a change
            ' that moves the end date reloads twice.
            FillExpenses()
            FillGV_AllMasterInvoice()
        End If


    End Sub
    ''' <summary>
    ''' Val reads the leading number, so "" and text give 0 and "150%" gives 150. Over 100 shows the
    ''' message, clears the box, refocuses it and skips the reload.
    ''' </summary>
    Private Sub mtbStartDiscount_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles mtbStartDiscount.Validating
        If Val(mtbStartDiscount.Text) > 100 Then
            Dim frm As New frm_Msg(ChangeMessages("MaxDiscountis100%"), False, 0)
            frm.ShowDialog()
            mtbStartDiscount.Text = ""
            mtbStartDiscount.Focus()
            Exit Sub
        End If
        FillExpenses()
        FillGV_AllMasterInvoice()

    End Sub
    ''' <summary>
    ''' Same 100 cap and reload as the start discount box.
    ''' </summary>
    Private Sub mtbEndDiscount_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles mtbEndDiscount.Validating
        If Val(mtbEndDiscount.Text) > 100 Then
            Dim frm As New frm_Msg(ChangeMessages("MaxDiscountis100%"), False, 0)
            frm.ShowDialog()
            mtbEndDiscount.Text = ""
            mtbEndDiscount.Focus()
            Exit Sub
        End If
        FillExpenses()
        FillGV_AllMasterInvoice()
    End Sub

    ''' <summary>
    ''' Has no FirstTime guard and no reload of its own; the data reloads only through
    ''' dtpEndDate_ValueChanged when one of the assignments here actually changes the end date.
    ''' </summary>
    Private Sub dtpStartDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpStartDate.ValueChanged
        If CB_ByShift.Checked = True Then
            ' In shift mode the StartTime rule runs first; a successful cashier lookup below then
            ' sets the end date again from EndShift.
            If StartTime <> "00:00" Then
                dtpEndDate.Value = DateAdd(DateInterval.Day, 1, dtpStartDate.Value)
            End If
            If cmdCashier.SelectedValue <> -1 Then
                Dim dtuser As DataTable
                Try
                    dtuser = User.GetUserInformations_ByID(cmdCashier.SelectedValue, LocalBranchNo, CompID).Tables(0)

                    If dtuser.Rows.Count > 0 Then
                        If dtuser.Rows(0)("EndShift").ToString = "1" Then

                            dtpEndDate.Value = DateAdd(DateInterval.Day, 1, dtpStartDate.Value)
                        Else
                            dtpEndDate.Value = dtpStartDate.Value
                        End If

                    End If

                Catch ex As Exception

                End Try

                Try
                    ' Unlike the end date handlers, this queries GetFirstUserIn by start date and
                    ' the cashier's EndShift value, without the cashier number.
                    Dim dtdateStart As DataTable = UserInOut.GetFirstUserIn(dtpStartDate.Value, dtuser.Rows(0)("EndShift").ToString).Tables(0)

                    If dtdateStart.Rows.Count > 0 Then
                        mtbStartTime.Text = dtdateStart.Rows(0)("ActionTime").ToString.Substring(11, 5)
                    Else
                        mtbStartTime.Text = StartTime
                    End If


                Catch ex As Exception

                End Try


                Try
                    ' The end lookup likewise uses GetLastUserOut with the end date and EndShift;
                    ' a clock-out dated today shows the current time.
                    Dim dtdateEnd As DataTable = UserInOut.GetLastUserOut(dtpEndDate.Value, dtuser.Rows(0)("EndShift").ToString).Tables(0)


                    If dtdateEnd.Rows.Count > 0 Then
                        If CDate(dtdateEnd.Rows(0)("ActionTime").ToString).ToShortDateString = Now.Date.ToShortDateString Then
                            mtbEndTime.Text = Date.Now.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)
                        Else
                            mtbEndTime.Text = dtdateEnd.Rows(0)("ActionTime").ToString.Substring(11, 5)
                        End If

                    Else
                        mtbEndTime.Text = EndTime
                    End If

                Catch ex As Exception

                End Try

            Else

                ' With all cashiers, the flags 0 and 1 are fixed, matching the other handlers.
                If StartTime <> "00:00" Then
                    dtpEndDate.Value = DateAdd(DateInterval.Day, 1, dtpStartDate.Value)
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
                    Dim dt2 As DataTable = UserInOut.GetLastUserOut(dtpEndDate.Value, 1).Tables(0)

                    If dt2.Rows.Count > 0 Then
                        If CDate(dt2.Rows(0)("ActionTime").ToString).ToShortDateString = Now.Date.ToShortDateString Then
                            mtbEndTime.Text = Date.Now.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)
                        Else
                            mtbEndTime.Text = dt2.Rows(0)("ActionTime").ToString.Substring(11, 5)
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
    ''' Rebinds both lists on every tab change from fresh tables, so any earlier selection in them
    ''' is lost.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        Dim dt As New DataTable
        dt = SalesReportMaker.dtGetOrderType()
        Dim dr As DataRow = dt.NewRow
        ' Only the display column for the interface language gets the "All" text; the other stays
        ' empty in that row.
        If InterfaceLanguage = InterfaceArabic Then
            dr("ADesc") = ChangeMessages("All")
        Else
            dr("EDesc") = ChangeMessages("All")
        End If

        ' "-1" marks the "All" choice, the same convention the cashier list uses; InsertAt(0) puts
        ' it first.
        dr("No") = "-1"
        dt.Rows.InsertAt(dr, 0)
        CmbOrderType.DataSource = dt
        If InterfaceLanguage = InterfaceArabic Then
            CmbOrderType.DisplayMember = "ADesc"

        Else
            CmbOrderType.DisplayMember = "EDesc"
        End If
        CmbOrderType.ValueMember = "No"

        ' Salesman list gets the same leading "All" row with value -1.
        Dim Sman As New SelseMan
        dt = Sman.getAllSelseMan()
        dr = dt.NewRow
        dr("SelseManName") = ChangeMessages("All")

        dr("SelseManNO") = "-1"
        dt.Rows.InsertAt(dr, 0)
        cmbSalesMan.DataSource = dt
        cmbSalesMan.DisplayMember = "SelseManName"
        cmbSalesMan.ValueMember = "SelseManNO"
        ' Runs after the combos are bound, passing dtMasterReturnProduct and the Col_QRCode column
        ' name.
        SetBackgroundRowContaineDataInvoiceTransferedToTax(dtMasterReturnProduct,
                 "Col_QRCode")
    End Sub

    ''' <summary>
    ''' Runs only when the user commits a cashier choice. Unlike the date handlers, it copies the
    ''' clock-in and clock-out timestamps into the date pickers themselves.
    ''' </summary>
    Private Sub cmdCashier_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCashier.SelectionChangeCommitted
        If CB_ByShift.Checked = True Then
            If cmdCashier.SelectedValue <> -1 Then
                Dim dtuser As DataTable
                Try
                    dtuser = User.GetUserInformations_ByID(cmdCashier.SelectedValue, LocalBranchNo, CompID).Tables(0)

                    If dtuser.Rows.Count > 0 Then
                        If dtuser.Rows(0)("EndShift").ToString = "1" Then

                            dtpEndDate.Value = DateAdd(DateInterval.Day, 1, dtpStartDate.Value)
                        Else
                            dtpEndDate.Value = dtpStartDate.Value
                        End If

                    End If

                Catch ex As Exception

                End Try

                Try
                    ' Queries GetFirstUserIn by start date and EndShift; throws into the empty
                    ' Catch if dtuser was not filled.
                    Dim dtdateStart As DataTable = UserInOut.GetFirstUserIn(dtpStartDate.Value, dtuser.Rows(0)("EndShift").ToString).Tables(0)

                    If dtdateStart.Rows.Count > 0 Then
                        ' Assigning the ActionTime string converts it to a Date and raises
                        ' dtpStartDate_ValueChanged, which resets the end date and times before
                        ' the end lookup below reads dtpEndDate.Value.
                        dtpStartDate.Value = dtdateStart.Rows(0)("ActionTime").ToString
                        mtbStartTime.Text = dtdateStart.Rows(0)("ActionTime").ToString.Substring(11, 5)

                    Else
                        mtbStartTime.Text = StartTime
                    End If


                Catch ex As Exception

                End Try


                Try
                    Dim dtdateEnd As DataTable = UserInOut.GetLastUserOut(dtpEndDate.Value, dtuser.Rows(0)("EndShift").ToString).Tables(0)
                    If dtdateEnd.Rows.Count > 0 Then
                        If CDate(dtdateEnd.Rows(0)("ActionTime").ToString).ToShortDateString = Now.Date.ToShortDateString Then
                            ' In both branches the end picker takes the clock-out timestamp; only
                            ' the time box differs, showing the current time when the clock-out is
                            ' today.
                            dtpEndDate.Value = dtdateEnd.Rows(0)("ActionTime").ToString
                            mtbEndTime.Text = Date.Now.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)
                        Else
                            dtpEndDate.Value = dtdateEnd.Rows(0)("ActionTime").ToString
                            mtbEndTime.Text = dtdateEnd.Rows(0)("ActionTime").ToString.Substring(11, 5)
                        End If

                    Else
                        ' With no clock-out found, the range ends today at the current time,
                        ' treating the shift as still open.
                        dtpEndDate.Value = Now.Date
                        mtbEndTime.Text = Date.Now.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)
                    End If

                Catch ex As Exception

                End Try

            Else

                If StartTime <> "00:00" Then
                    dtpEndDate.Value = DateAdd(DateInterval.Day, 1, dtpStartDate.Value)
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
                    ' With all cashiers, a last clock-out dated today leaves dtpEndDate where it
                    ' is and only sets the time box to now.
                    Dim dt2 As DataTable = UserInOut.GetLastUserOut(dtpEndDate.Value, 1).Tables(0)
                    If dt2.Rows.Count > 0 Then
                        If CDate(dt2.Rows(0)("ActionTime").ToString).ToShortDateString = Now.Date.ToShortDateString Then
                            mtbEndTime.Text = Date.Now.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)
                        Else
                            dtpEndDate.Value = dt2.Rows(0)("ActionTime").ToString
                            mtbEndTime.Text = dt2.Rows(0)("ActionTime").ToString.Substring(11, 5)
                        End If
                    Else
                        ' No clock-out for the day gives the same open-ended range as above: today
                        ' at the current time.
                        dtpEndDate.Value = Now.Date
                        mtbEndTime.Text = Date.Now.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)
                    End If

                Catch ex As Exception

                End Try

            End If

        End If

        ' Reloads after all the date and time changes above, then resets both totals to the
        ' FormatDecimals text before the refresh.
        FillExpenses()
        FillGV_AllMasterInvoice()
        txtTotalCost.Text = FormatDecimals
        txtTotalPriceForSelectedInoice.Text = FormatDecimals

        ' Reuses the refresh button's handler with this event's sender and args so the report
        ' rebuilds for the new cashier.
        btnRefresh_Click(sender, e)
    End Sub

#End Region

End Class
