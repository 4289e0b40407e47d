' Searches cash-drawer action records over a date and time window, optionally limited to one
' cashier, and shows them in a grid with a row count. Load binds the cashier list with an extra
' first entry whose value is -1, meaning all cashiers. It then fills the window either from
' clock-in and clock-out records, when CB_ByShift is checked, or from the default StartTime and
' EndTime with a one-day roll rule. The window lives only in the controls (dtpStartDate,
' dtpEndDate, mtbStartTime, mtbEndTime, cmdCashier). Each change handler rewrites some of those
' controls and then reaches FillCash_Action, which reads them back and runs the query.
Imports POSBuissnes

Public Class frm_UserCashDawaer
    ''' <summary>
    ''' When True, dtpEndDate_ValueChanged returns at once, before any recalculation or search.
    ''' </summary>
    Dim FirstTime As Boolean = False
    ''' <summary>
    ''' Holds the latest search result and is the grid's data source; each search replaces it with a
    ''' new table.
    ''' </summary>
    Dim dtCashInformation As DataTable
    ''' <summary>
    ''' SharedFunction.ChangeLayoutLanguage runs before InitializeComponent, so whatever it sets is
    ''' in place before the controls are built.
    ''' </summary>
    Public Sub New()
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
    End Sub
    Private Sub frmUserCashDawaer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dtables As DataTable
        ChangeLanguage(Me)
        changelanguagegrid(Me.DGVCashInformation)
        ' Cashiers for company CompID and branch LocalBranchNo; the "all users" row is added to
        ' this same table below.
        dtables = SalesReportMaker.dtAllCashiersInformation(CompID, LocalBranchNo)

        ' NewRow takes the table's own columns, so the extra row binds like a real cashier; its
        ' Users_ID of -1 is the value every handler tests to mean no single cashier.
        Dim newRow As DataRow = dtables.NewRow()
        newRow("User_Full_Name") = SharedFunction.ChangeMessages("AllUsers")
        newRow("Users_ID") = "-1"

        ' Inserting at index 0 makes the "all users" row the first item, and so the combo's
        ' initial selection once it is bound.
        dtables.Rows.InsertAt(newRow, 0)


        ' After binding, SelectedValue yields the Users_ID column, which FillCash_Action passes to
        ' the search.
        Me.cmdCashier.DataSource = dtables
        Me.cmdCashier.DisplayMember = "User_Full_Name"
        Me.cmdCashier.ValueMember = "Users_ID"

        ' In shift mode, the start time comes from the first clock-in on the start date and the
        ' end time from the last clock-out on the end date. An exception in either lookup is
        ' swallowed and leaves that box unchanged.
        If CB_ByShift.Checked = True Then
            Try
                ' Load passes 0 to GetFirstUserIn and 1 to GetLastUserOut; the per-cashier
                ' branches elsewhere pass the cashier's EndShift text in that position instead.
                Dim dtTempUserIn As DataTable = UserInOut.GetFirstUserIn(dtpStartDate.Value, 0).Tables(0)
                If dtTempUserIn.Rows.Count > 0 Then
                    ' ActionTime comes back as text in style 120, "yyyy-MM-dd HH:mm:ss", whatever
                    ' the culture, so Substring(11, 5) takes HH:mm: "2024-05-06 08:30:00" gives
                    ' "08:30".
                    Me.mtbStartTime.Text = dtTempUserIn.Rows(0)("ActionTime").ToString.Substring(11, 5)
                Else
                    ' With no clock-in row for the start date, the default StartTime is used.
                    Me.mtbStartTime.Text = StartTime
                End If
            Catch ex As Exception

            End Try

            Try
                Dim dtTempUserOut As DataTable = UserInOut.GetLastUserOut(dtpEndDate.Value, 1).Tables(0)
                If dtTempUserOut.Rows.Count > 0 Then
                    ' If the last clock-out is today, the window runs up to the current minute. At
                    ' 14:07:33 on 6 May the format gives "05/06/2024 14:07:33", and Substring(11,
                    ' 5) gives "14:07".
                    If CDate(dtTempUserOut.Rows(0)("ActionTime").ToString).ToShortDateString = Now.Date.ToShortDateString Then
                        Me.mtbEndTime.Text = Date.Now.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)
                    Else
                        ' An earlier clock-out moves the end date to that clock-out's day, parsed
                        ' by CDate in the current culture, and takes its HH:mm as the end time.
                        Me.dtpEndDate.Value = CDate(dtTempUserOut.Rows(0)("ActionTime").ToString)
                        Me.mtbEndTime.Text = dtTempUserOut.Rows(0)("ActionTime").ToString.Substring(11, 5)
                    End If

                Else
                    ' With no clock-out at all, the window ends today at the current minute.
                    Me.dtpEndDate.Value = Now.Date
                    Me.mtbEndTime.Text = Date.Now.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)
                End If
            Catch ex As Exception
            End Try
        Else
            ' Both sides are fixed-width 24-hour strings, so comparing them as text orders them by
            ' time of day. With StartTime "06:00", a time of 05:10:00 is below "06:00:00", so the
            ' start date moves back one day. The search then covers the business day that began
            ' yesterday.
            If DateTime.Now.ToString("HH:mm:ss") > "00:00:00" And DateTime.Now.ToString("HH:mm:ss") < StartTime & ":00" Then
                ' Only the start date moves back; the end date stays today.
                Me.dtpStartDate.Value = DateAdd(DateInterval.Day, -1, Me.dtpStartDate.Value)
            Else
                ' Once the start time has passed, a non-midnight StartTime means the business day
                ' ends tomorrow, so the end date moves forward one day. With StartTime "00:00" the
                ' business day is the calendar day, and both dates stay.
                If StartTime <> "00:00" Then
                    Me.dtpEndDate.Value = DateAdd(DateInterval.Day, 1, Me.dtpEndDate.Value)
                End If
            End If
            ' Outside shift mode, both boxes always show the configured defaults.
            Me.mtbStartTime.Text = StartTime
            Me.mtbEndTime.Text = EndTime
        End If

        ' StartPosition must be Manual for the assigned Location to be honoured; the form keeps
        ' its X and is pinned to the top edge.
        If bSysIsAutoRepair Then
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(Me.Location.X, 0)
        End If
    End Sub
    ''' <summary>
    ''' Builds the search from the current control state. The dates are passed as short-date text in
    ''' the current culture, the times as the masked-box text, and the cashier as SelectedValue,
    ''' where -1 means all cashiers.
    ''' </summary>
    Private Sub FillCash_Action()
        Dim startTime As String = ":"
        startTime = Me.mtbStartTime.Text
        Dim endTime As String = ":"
        endTime = Me.mtbEndTime.Text
        dtCashInformation = New DataTable
        ' The query result becomes both the stored table and the grid source on the next line, so
        ' the grid always shows the latest search.
        dtCashInformation = Invoice.CashDrawe_ActionSearch(Me.dtpStartDate.Value.ToShortDateString, Me.dtpEndDate.Value.ToShortDateString, startTime, endTime, Me.cmdCashier.SelectedValue)
        Me.DGVCashInformation.DataSource = dtCashInformation
        ' The label shows how many rows the search returned.
        Me.Label3.Text = dtCashInformation.Rows.Count
    End Sub


    ''' <summary>
    ''' Acts only in shift mode and does not search itself. Its search comes from
    ''' dtpEndDate_ValueChanged, which is raised when this handler changes the end date.
    ''' </summary>
    Private Sub dtpStartDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpStartDate.ValueChanged
        If CB_ByShift.Checked = True Then
            If StartTime <> "00:00" Then
                ' This is the default for a non-midnight StartTime; for a single cashier, the
                ' EndShift check below can override it.
                Me.dtpEndDate.Value = DateAdd(DateInterval.Day, 1, Me.dtpStartDate.Value)
            End If
            ' A single cashier is selected, so the window follows that cashier's EndShift setting.
            If cmdCashier.SelectedValue <> -1 Then


                Dim dtTempUser As DataTable
                Try
                    dtTempUser = User.GetUserInformations_ByID(cmdCashier.SelectedValue, LocalBranchNo, CompID).Tables(0)
                    If dtTempUser.Rows.Count > 0 Then
                        ' EndShift "1" puts the end on the next day; any other value keeps it on
                        ' the same day. For example, a start of 6 May with EndShift "1" gives an
                        ' end of 7 May.
                        If dtTempUser.Rows(0)("EndShift").ToString = "1" Then
                            Me.dtpEndDate.Value = DateAdd(DateInterval.Day, 1, Me.dtpStartDate.Value)
                        Else
                            Me.dtpEndDate.Value = Me.dtpStartDate.Value
                        End If
                    End If
                Catch ex As Exception

                End Try

                Try
                    ' The cashier's EndShift text is passed to the clock-in lookup, so the lookup
                    ' depends on that cashier's shift type.
                    Dim dtTempUserIn As DataTable = UserInOut.GetFirstUserIn(dtpStartDate.Value, dtTempUser.Rows(0)("EndShift").ToString).Tables(0)
                    If dtTempUserIn.Rows.Count > 0 Then
                        mtbStartTime.Text = dtTempUserIn.Rows(0)("ActionTime").ToString.Substring(11, 5)
                    Else
                        mtbStartTime.Text = StartTime
                    End If
                Catch ex As Exception

                End Try

                Try
                    ' The lookup uses the end date just set above, so it searches the day the
                    ' shift should finish.
                    Dim dtTempUserOut As DataTable = UserInOut.GetLastUserOut(dtpEndDate.Value, dtTempUser.Rows(0)("EndShift").ToString).Tables(0)
                    If dtTempUserOut.Rows.Count > 0 Then
                        ' Unlike Load, this path never moves the end date to the clock-out's own
                        ' day; it only copies the time.
                        If CDate(dtTempUserOut.Rows(0)("ActionTime").ToString).ToShortDateString = Now.Date.ToShortDateString Then
                            Me.mtbEndTime.Text = Date.Now.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)
                        Else
                            Me.mtbEndTime.Text = dtTempUserOut.Rows(0)("ActionTime").ToString.Substring(11, 5)
                        End If

                    Else
                        ' With no clock-out, the default EndTime is used here, whereas Load uses
                        ' the current time.
                        Me.mtbEndTime.Text = EndTime
                    End If
                Catch ex As Exception
                End Try

            Else
                ' For all cashiers, the same lookups as Load run, with the fixed flags 0 and 1.
                If StartTime <> "00:00" Then
                    Me.dtpEndDate.Value = DateAdd(DateInterval.Day, 1, Me.dtpStartDate.Value)
                End If
                Try
                    Dim dtTempUserIn As DataTable = UserInOut.GetFirstUserIn(dtpStartDate.Value, 0).Tables(0)
                    If dtTempUserIn.Rows.Count > 0 Then
                        mtbStartTime.Text = dtTempUserIn.Rows(0)("ActionTime").ToString.Substring(11, 5)
                    Else
                        mtbStartTime.Text = StartTime
                    End If
                Catch ex As Exception

                End Try

                Try
                    Dim dtTempUserOut As DataTable = UserInOut.GetLastUserOut(dtpEndDate.Value, 1).Tables(0)
                    If dtTempUserOut.Rows.Count > 0 Then
                        If CDate(dtTempUserOut.Rows(0)("ActionTime").ToString).ToShortDateString = Now.Date.ToShortDateString Then
                            Me.mtbEndTime.Text = Date.Now.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)
                        Else
                            Me.mtbEndTime.Text = dtTempUserOut.Rows(0)("ActionTime").ToString.Substring(11, 5)
                        End If
                    Else
                        Me.mtbEndTime.Text = EndTime
                    End If
                Catch ex As Exception
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only when the user picks an item, not when Load binds the
    ''' list. This handler searches in both modes.
    ''' </summary>
    Private Sub cmdCashier_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCashier.SelectionChangeCommitted
        If CB_ByShift.Checked = True Then
            If cmdCashier.SelectedValue <> -1 Then
                Dim dtTempUser As DataTable
                Try
                    dtTempUser = User.GetUserInformations_ByID(cmdCashier.SelectedValue, LocalBranchNo, CompID).Tables(0)
                    If dtTempUser.Rows.Count > 0 Then
                        If dtTempUser.Rows(0)("EndShift").ToString = "1" Then
                            Me.dtpEndDate.Value = DateAdd(DateInterval.Day, 1, Me.dtpStartDate.Value)
                        Else
                            Me.dtpEndDate.Value = Me.dtpStartDate.Value
                        End If
                    End If
                Catch ex As Exception
                End Try

                Try
                    ' The cashier's EndShift text from the lookup above is passed on to the
                    ' clock-in query.
                    Dim dtTempUserIn As DataTable = UserInOut.GetFirstUserIn(dtpStartDate.Value, dtTempUser.Rows(0)("EndShift").ToString).Tables(0)
                    If dtTempUserIn.Rows.Count > 0 Then
                        ' Here the start date itself moves to the clock-in timestamp. A change
                        ' raises dtpStartDate_ValueChanged, which recomputes the end date and time
                        ' boxes before this handler continues.
                        Me.dtpStartDate.Value = dtTempUserIn.Rows(0)("ActionTime").ToString
                        mtbStartTime.Text = dtTempUserIn.Rows(0)("ActionTime").ToString.Substring(11, 5)
                    Else
                        mtbStartTime.Text = StartTime
                    End If
                Catch ex As Exception
                End Try

                Try
                    ' The end date read here is whatever the nested start-date handler left, so
                    ' the order of these two blocks matters.
                    Dim dtTempUserOut As DataTable = UserInOut.GetLastUserOut(dtpEndDate.Value, dtTempUser.Rows(0)("EndShift").ToString).Tables(0)
                    If dtTempUserOut.Rows.Count > 0 Then

                        If CDate(dtTempUserOut.Rows(0)("ActionTime").ToString).ToShortDateString = Now.Date.ToShortDateString Then
                            ' Both branches move the end date to the clock-out timestamp and
                            ' differ only in the time: now if the clock-out was today, otherwise
                            ' the clock-out's own HH:mm.
                            Me.dtpEndDate.Value = dtTempUserOut.Rows(0)("ActionTime").ToString
                            Me.mtbEndTime.Text = Date.Now.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)
                        Else
                            Me.dtpEndDate.Value = dtTempUserOut.Rows(0)("ActionTime").ToString
                            Me.mtbEndTime.Text = dtTempUserOut.Rows(0)("ActionTime").ToString.Substring(11, 5)
                        End If
                    Else
                        ' With no clock-out, the window ends today at the current minute, as in
                        ' Load.
                        Me.dtpEndDate.Value = Now.Date
                        Me.mtbEndTime.Text = Date.Now.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)
                    End If
                Catch ex As Exception
                End Try
            Else
                If StartTime <> "00:00" Then
                    Me.dtpEndDate.Value = DateAdd(DateInterval.Day, 1, Me.dtpStartDate.Value)
                End If
                Try
                    Dim dtTempUserIn As DataTable = UserInOut.GetFirstUserIn(dtpStartDate.Value, 0).Tables(0)
                    If dtTempUserIn.Rows.Count > 0 Then
                        mtbStartTime.Text = dtTempUserIn.Rows(0)("ActionTime").ToString.Substring(11, 5)
                    Else
                        mtbStartTime.Text = StartTime
                    End If
                Catch ex As Exception

                End Try

                Try
                    Dim dtTempUserOut As DataTable = UserInOut.GetLastUserOut(dtpEndDate.Value, 1).Tables(0)
                    If dtTempUserOut.Rows.Count > 0 Then
                        If CDate(dtTempUserOut.Rows(0)("ActionTime").ToString).ToShortDateString = Now.Date.ToShortDateString Then
                            Me.mtbEndTime.Text = Date.Now.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)
                        Else
                            ' For all cashiers, the end date moves only when the last clock-out is
                            ' from an earlier day.
                            Me.dtpEndDate.Value = dtTempUserOut.Rows(0)("ActionTime").ToString
                            Me.mtbEndTime.Text = dtTempUserOut.Rows(0)("ActionTime").ToString.Substring(11, 5)
                        End If
                    Else
                        Me.dtpEndDate.Value = Now.Date
                        Me.mtbEndTime.Text = Date.Now.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)
                    End If
                Catch ex As Exception
                End Try
            End If

        End If
        ' The search runs whatever the mode or the cashier selected.
        FillCash_Action()
    End Sub

    ''' <summary>
    ''' For a single cashier, this handler uses GetUserIn and GetUserOut with the cashier ID, while
    ''' the other handlers use GetFirstUserIn and GetLastUserOut.
    ''' </summary>
    Private Sub dtpEndDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpEndDate.ValueChanged
        If FirstTime Then Exit Sub
        If CB_ByShift.Checked = True Then
            If cmdCashier.SelectedValue <> -1 Then
                Dim dtTempUser As DataTable
                Try
                    dtTempUser = User.GetUserInformations_ByID(cmdCashier.SelectedValue, LocalBranchNo, CompID).Tables(0)
                    If dtTempUser.Rows.Count > 0 Then
                        If dtTempUser.Rows(0)("EndShift").ToString = "1" Then
                            ' Changing dtpEndDate.Value here re-enters this handler when the date
                            ' differs. The inner call computes the same date from the start date,
                            ' so the nesting stops one level down.
                            Me.dtpEndDate.Value = DateAdd(DateInterval.Day, 1, Me.dtpStartDate.Value)
                        Else
                            Me.dtpEndDate.Value = Me.dtpStartDate.Value
                        End If
                    End If
                Catch ex As Exception
                End Try

                Try
                    ' The cashier ID, the start date and the EndShift text select that cashier's
                    ' clock-in.
                    Dim dtTempUserIn As DataTable = UserInOut.GetUserIn(Me.cmdCashier.SelectedValue, dtpStartDate.Value, dtTempUser.Rows(0)("EndShift").ToString).Tables(0)
                    If dtTempUserIn.Rows.Count > 0 Then
                        mtbStartTime.Text = dtTempUserIn.Rows(0)("ActionTime").ToString.Substring(11, 5)
                    Else
                        mtbStartTime.Text = StartTime
                    End If
                Catch ex As Exception

                End Try

                Try
                    ' The end date used here is the one just set from the start date and EndShift.
                    Dim dtTempUserOut As DataTable = UserInOut.GetUserOut(Me.cmdCashier.SelectedValue, dtpEndDate.Value, dtTempUser.Rows(0)("EndShift").ToString).Tables(0)
                    If dtTempUserOut.Rows.Count > 0 Then
                        If CDate(dtTempUserOut.Rows(0)("ActionTime").ToString).ToShortDateString = Now.Date.ToShortDateString Then
                            Me.mtbEndTime.Text = Date.Now.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)
                        Else
                            Me.mtbEndTime.Text = dtTempUserOut.Rows(0)("ActionTime").ToString.Substring(11, 5)
                        End If
                    Else
                        ' With no clock-out for this cashier, the default EndTime is used.
                        Me.mtbEndTime.Text = EndTime
                    End If
                Catch ex As Exception
                End Try

            Else
                If StartTime <> "00:00" Then
                    Me.dtpEndDate.Value = DateAdd(DateInterval.Day, 1, Me.dtpStartDate.Value)
                End If
                Try
                    Dim dtTempUserIn As DataTable = UserInOut.GetFirstUserIn(dtpStartDate.Value, 0).Tables(0)
                    If dtTempUserIn.Rows.Count > 0 Then
                        mtbStartTime.Text = dtTempUserIn.Rows(0)("ActionTime").ToString.Substring(11, 5)
                    Else
                        mtbStartTime.Text = StartTime
                    End If
                Catch ex As Exception

                End Try

                Try
                    Dim dtTempUserOut As DataTable = UserInOut.GetLastUserOut(dtpEndDate.Value, 1).Tables(0)
                    If dtTempUserOut.Rows.Count > 0 Then
                        If CDate(dtTempUserOut.Rows(0)("ActionTime").ToString).ToShortDateString = Now.Date.ToShortDateString Then
                            Me.mtbEndTime.Text = Date.Now.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)
                        Else
                            Me.mtbEndTime.Text = dtTempUserOut.Rows(0)("ActionTime").ToString.Substring(11, 5)
                        End If
                    Else
                        Me.mtbEndTime.Text = EndTime
                    End If
                Catch ex As Exception
                End Try
            End If
        End If
        ' Every change of the end date that gets past the FirstTime check ends in a search, in
        ' both modes.
        FillCash_Action()
    End Sub

    Private Sub frmUserCashDawaer_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' When the form closes, it passes itself and its MDI parent to VisibleBtn.
        VisibleBtn(Me, Me.MdiParent)
    End Sub

    ''' <summary>
    ''' Checking the box recalculates the shift window. Unchecking it restores the default hours and
    ''' applies the one-day rule of Load: before the start time the start date is set to the day
    ''' before the end date, otherwise the end date to the day after the start date, so another
    ''' uncheck gives the same dates.
    ''' </summary>
    Private Sub chkByShift_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_ByShift.CheckStateChanged

        If CB_ByShift.Checked = True Then
            If CB_ByShift.Checked = True Then
                ' For a single cashier this repeats the EndShift date rule of the other handlers,
                ' then uses GetFirstUserIn and GetLastUserOut, not the per-cashier GetUserIn and
                ' GetUserOut queries.
                If cmdCashier.SelectedValue <> -1 Then
                    Dim dtTempUser As DataTable
                    Try
                        dtTempUser = User.GetUserInformations_ByID(cmdCashier.SelectedValue, LocalBranchNo, CompID).Tables(0)
                        If dtTempUser.Rows.Count > 0 Then
                            If dtTempUser.Rows(0)("EndShift").ToString = "1" Then
                                Me.dtpEndDate.Value = DateAdd(DateInterval.Day, 1, Me.dtpStartDate.Value)
                            Else
                                Me.dtpEndDate.Value = Me.dtpStartDate.Value
                            End If
                        End If
                    Catch ex As Exception
                    End Try

                    Try
                        Dim dtTempUserIn As DataTable = UserInOut.GetFirstUserIn(dtpStartDate.Value, dtTempUser.Rows(0)("EndShift").ToString).Tables(0)
                        If dtTempUserIn.Rows.Count > 0 Then
                            mtbStartTime.Text = dtTempUserIn.Rows(0)("ActionTime").ToString.Substring(11, 5)
                        Else
                            mtbStartTime.Text = StartTime
                        End If
                    Catch ex As Exception
                    End Try

                    Try
                        ' The cashier's EndShift text from the first lookup is passed to the
                        ' clock-out query, as with the clock-in query above.
                        Dim dtTempUserOut As DataTable = UserInOut.GetLastUserOut(dtpEndDate.Value, dtTempUser.Rows(0)("EndShift").ToString).Tables(0)
                        If dtTempUserOut.Rows.Count > 0 Then
                            If CDate(dtTempUserOut.Rows(0)("ActionTime").ToString).ToShortDateString = Now.Date.ToShortDateString Then
                                Me.mtbEndTime.Text = Date.Now.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)
                            Else
                                Me.mtbEndTime.Text = dtTempUserOut.Rows(0)("ActionTime").ToString.Substring(11, 5)
                            End If
                        Else
                            Me.mtbEndTime.Text = EndTime
                        End If
                    Catch ex As Exception
                    End Try
                Else
                    ' For all cashiers, a non-midnight StartTime makes the window span two days
                    ' before the clock records are read.
                    If StartTime <> "00:00" Then
                        Me.dtpEndDate.Value = DateAdd(DateInterval.Day, 1, Me.dtpStartDate.Value)
                    End If
                    Try
                        Dim dtTempUserIn As DataTable = UserInOut.GetFirstUserIn(dtpStartDate.Value, 0).Tables(0)
                        If dtTempUserIn.Rows.Count > 0 Then
                            mtbStartTime.Text = dtTempUserIn.Rows(0)("ActionTime").ToString.Substring(11, 5)
                        Else
                            mtbStartTime.Text = StartTime
                        End If
                    Catch ex As Exception
                    End Try

                    Try
                        ' A clock-out from today extends the end time to now; an earlier one
                        ' supplies its own HH:mm; with none, the default EndTime is used.
                        Dim dtTempUserOut As DataTable = UserInOut.GetLastUserOut(dtpEndDate.Value, 1).Tables(0)
                        If dtTempUserOut.Rows.Count > 0 Then
                            If CDate(dtTempUserOut.Rows(0)("ActionTime").ToString).ToShortDateString = Now.Date.ToShortDateString Then
                                Me.mtbEndTime.Text = Date.Now.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)
                            Else
                                Me.mtbEndTime.Text = dtTempUserOut.Rows(0)("ActionTime").ToString.Substring(11, 5)
                            End If
                        Else
                            Me.mtbEndTime.Text = EndTime
                        End If
                    Catch ex As Exception
                    End Try
                End If
            End If
        Else
            ' This is the same midnight rule as in Load: before the start of the StartTime minute,
            ' the day belongs to yesterday's business day.
            If DateTime.Now.ToString("HH:mm:ss") > "00:00:00" And DateTime.Now.ToString("HH:mm:ss") < StartTime & ":00" Then
                Me.dtpStartDate.Value = DateAdd(DateInterval.Day, -1, Me.dtpEndDate.Value)
            Else
                If StartTime <> "00:00" Then
                    Me.dtpEndDate.Value = DateAdd(DateInterval.Day, 1, Me.dtpStartDate.Value)
                End If
            End If
            Me.mtbStartTime.Text = StartTime
            Me.mtbEndTime.Text = EndTime
        End If
        ' The search runs after both checking and unchecking the box.
        FillCash_Action()
    End Sub

    ''' <summary>
    ''' Runs once the masked box has checked its text against its type. A cleared box trims to the
    ''' mask literal ":" and still searches. Any other invalid text marks the box with
    ''' ErrorProviderTime, shows frm_Msg modally, and skips the search. ErrorProviderTime is created
    ''' on first use.
    ''' </summary>
    Private Sub mtbStartTime_TypeValidationCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.TypeValidationEventArgs) Handles mtbStartTime.TypeValidationCompleted
        If Not e.IsValidInput Then
            If Me.mtbStartTime.Text.Trim <> ":" Then
                If ErrorProviderTime Is Nothing Then ErrorProviderTime = New ErrorProvider()
                ErrorProviderTime.SetError(mtbStartTime, "IncorrectTime")
                Dim f As New frm_Msg(SharedFunction.ChangeMessages("IncorrectTime"), False, 0)
                f.ShowDialog()
                Exit Sub
            Else
                FillCash_Action()
            End If
        Else
            ' Valid input searches at once with the new start time.
            FillCash_Action()
        End If

    End Sub

    ''' <summary>
    ''' Uses the same rules as the start-time check: a cleared box still searches, other invalid
    ''' text gets the error mark and dialog without a search, and valid text searches.
    ''' </summary>
    Private Sub mtbEndTime_TypeValidationCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.TypeValidationEventArgs) Handles mtbEndTime.TypeValidationCompleted
        If Not e.IsValidInput Then
            If Me.mtbEndTime.Text.Trim <> ":" Then
                If ErrorProviderTime Is Nothing Then ErrorProviderTime = New ErrorProvider()
                ErrorProviderTime.SetError(mtbEndTime, "IncorrectTime")
                Dim f As New frm_Msg(SharedFunction.ChangeMessages("IncorrectTime"), False, 0)
                f.ShowDialog()
                Exit Sub
            Else
                FillCash_Action()
            End If
        Else
            FillCash_Action()
        End If
    End Sub

End Class
