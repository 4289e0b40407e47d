' Lets a user record, edit and delete customer-service entries for one outlet and branch, time
' each new entry, and export entries to Excel workbooks. The grid is filled from POSBuissnes.Rest
' when the form loads and again after each successful save or delete, and the duration totals are
' then recomputed. The Opr field carries the mode chosen on the toolbar (1 new, 2 update, 3
' delete, 0 after refresh) into the shared call CustomerService_Server. Clicking a grid row fills
' the editors and _ID, so a later update or delete acts on that row. WithMaintance and
' MaintanceState follow the check box and radio buttons through their change handlers.
Imports Microsoft.Office.Interop

Public Class Frm_AddCustService
    Dim _OutLetId As String
    Dim _BranchId As String
    ''' <summary>
    ''' Current toolbar mode, read by btn_StripSave_Click to choose between adding (1) and updating
    ''' (2); 3 is set just before a delete and 0 by refresh.
    ''' </summary>
    Dim Opr As Integer
    ''' <summary>
    ''' Key of the row last clicked in the grid; update and delete pass it to the server call, while
    ''' an add passes 0 instead.
    ''' </summary>
    Dim _ID As Integer
    Dim _Rest As POSBuissnes.Rest
    ''' <summary>
    ''' Moment the service timer started, set by the New and Start buttons; an add measures its
    ''' duration from here.
    ''' </summary>
    Dim StarServ As Date
    Dim EndServ As Date
    Dim IntervalSeconds As Long
    Dim WithMaintance As Boolean
    ''' <summary>
    ''' Service length in minutes, kept as a Decimal so fractions of a minute survive.
    ''' </summary>
    Dim Duration As Decimal
    ''' <summary>
    ''' Maintenance state code: 1 done, 2 transfer, 3 open, as mapped by MaintanceStateValue and the
    ''' grid click handler.
    ''' </summary>
    Dim MaintanceState As Int16
    ''' <summary>
    ''' Connection string passed only to the list query Get_CustomerService_Server; the save and
    ''' date-range calls do not receive it.
    ''' </summary>
    Dim V_conStrServer As String
    ''' <summary>
    ''' Stores the outlet, branch and connection string that every later query and save uses, so
    ''' they must be supplied before Load runs.
    ''' </summary>
    Public Sub New(_conStrServer As String, OutLetId As String, BranchId As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _OutLetId = OutLetId
        _BranchId = BranchId
        V_conStrServer = _conStrServer
    End Sub

    Private Sub Frm_AddCustService_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblOutLetId.Text = _OutLetId
        lblBranchId.Text = _BranchId
        txtNotes.Text = ""
        ' Runs the New routine to clear the editors and start the timer, then locks the editors,
        ' so the form opens read-only while Opr is left at 1.
        btn_StripNew_Click(sender, e)
        DisableControls()
        Dim dt As DataTable = POSBuissnes.Rest.Get_CustomerService_Server(V_conStrServer, _OutLetId, _BranchId)
        gv_CustomerService.DataSource = dt
        btn_StripSave.Enabled = False
        btn_StripRefresh.Enabled = False
        CalculateTotalDuration()
        chk_WithMaintance.Checked = True
        TxtAnnulMaintence.Text = ""
        btn_StripRefresh.Enabled = True
    End Sub
    ''' <summary>
    ''' Sums the col_Duration cell of every grid row, skipping DBNull cells, and shows the total
    ''' both in minutes and in hours.
    ''' </summary>
    Private Sub CalculateTotalDuration()
        Dim dblTotal As Double = 0.0
        Dim lngCounter As Integer
        For lngCounter = 0 To Me.gv_CustomerService.Rows.Count - 1
            If Not IsDBNull(gv_CustomerService.Rows(lngCounter).Cells("col_Duration").Value) Then
                dblTotal = dblTotal + gv_CustomerService.Rows(lngCounter).Cells("col_Duration").Value
            End If
        Next
        lblTotalTime.Text = dblTotal.ToString("0.00")
        ' The total is treated as minutes and divided by 60, so a total of 90 shows "90.00"
        ' minutes and "1.50" hours.
        lblTotalHours.Text = (Val(dblTotal.ToString("0.00")) / 60).ToString("0.00")
    End Sub
    ''' <summary>
    ''' Locks every editor, including the timer buttons, but leaves txtDuration as it is; the
    ''' toolbar buttons are set by the callers.
    ''' </summary>
    Private Sub DisableControls()
        Me.txtNotes.Enabled = False
        Me.DtpServiceDate.Enabled = False
        Me.btn_EndServ.Enabled = False
        Me.btn_startServ.Enabled = False
        chk_WithMaintance.Enabled = False
        rb_done.Enabled = False
        rb_transfer.Enabled = False
        rb_open.Enabled = False
        txtMaintanceCost.Enabled = False
        TxtAnnulMaintence.Enabled = False
        DtpMaintStartDate.Enabled = False
        DtpMaintEndDate.Enabled = False
    End Sub

    ''' <summary>
    ''' Starts a new entry: mode 1, editors cleared and unlocked, and the service timer restarted
    ''' from now.
    ''' </summary>
    Private Sub btn_StripNew_Click(sender As Object, e As EventArgs) Handles btn_StripNew.Click
        Opr = 1
        EnableControls()
        ClearComponetns()
        Me.txtNotes.Focus()
        btn_StripSave.Enabled = True
        TxtAnnulMaintence.Text = "0"
        StarServ = Date.Now
        lblStart.Text = Date.Now.ToString("h:mm:ss tt")
        txtDuration.Enabled = False
    End Sub
    Private Sub ClearComponetns()
        Me.txtNotes.Clear()
        Me.DtpServiceDate.Value = Date.Now
        DtpMaintStartDate.Value = Date.Now
        DtpMaintEndDate.Value = Date.Now
        chk_WithMaintance.Checked = True
        rb_done.Checked = False
        rb_open.Checked = False
        rb_transfer.Checked = False
        TxtAnnulMaintence.Text = "0"
        txtDuration.Text = "0.00"
    End Sub
    Private Sub EnableControls()
        Me.txtNotes.Enabled = True
        Me.DtpServiceDate.Enabled = True
        chk_WithMaintance.Enabled = True
        rb_done.Enabled = True
        rb_transfer.Enabled = True
        rb_open.Enabled = True
        TxtAnnulMaintence.Enabled = True
        DtpMaintEndDate.Enabled = True
        DtpMaintStartDate.Enabled = True
    End Sub

    ''' <summary>
    ''' Saves only when notes are filled in; the mode in Opr decides whether the row is added or the
    ''' clicked row is updated.
    ''' </summary>
    Private Sub btn_StripSave_Click(sender As Object, e As EventArgs) Handles btn_StripSave.Click
        Dim result As Boolean = True
        Dim _Rest As POSBuissnes.Rest
        If txtNotes.Text <> "" Then
            If (Opr = 1) Then
                EndServ = Date.Now
                ' Whole seconds between start and now, divided by 60: for example 150 seconds
                ' gives 2.5 minutes, shown as "2.50".
                IntervalSeconds = DateDiff(DateInterval.Second, StarServ, EndServ)
                Duration = IntervalSeconds / 60
                lblEndServ.Text = Date.Now.ToString("h:mm:ss tt")
                lblDuration.Text = Duration.ToString("0.00")
                ' An add sends ID 0 and the duration just measured, so clicking End Service
                ' beforehand only changes the display.
                result = POSBuissnes.Rest.CustomerService_Server(_OutLetId, _BranchId, txtNotes.Text, Opr, DtpServiceDate.Value, 0,
                                                                 WithMaintance, Duration, MaintanceState,
                                                                 Val(txtMaintanceCost.Text), CDec(TxtAnnulMaintence.Text.Trim),
                                                                 DtpMaintStartDate.Value, DtpMaintEndDate.Value)
                If result = True Then
                    Dim Frm As New frm_Msg("تمت عملية الاضافة بنجاح", False, 0)
                    Frm.ShowDialog()
                    ' After a successful add, the New routine resets the editors and restarts the
                    ' timer, then the editors are locked and the grid and totals are reloaded.
                    btn_StripNew_Click(sender, e)
                    DisableControls()
                    Dim dt As DataTable = POSBuissnes.Rest.Get_CustomerService_Server(V_conStrServer, _OutLetId, _BranchId)
                    gv_CustomerService.DataSource = dt
                    btn_StripSave.Enabled = False
                    btn_StripUpdate.Enabled = False
                    btn_StripDelete.Enabled = False
                    CalculateTotalDuration()
                Else
                    Dim Frm1 As New frm_Msg("لم تتم عملية الاضافه", False, 0)
                    Frm1.ShowDialog()
                End If
            ElseIf (Opr = 2) Then
                ' An update sends the clicked row's _ID and the duration typed in txtDuration
                ' rather than a measured one.
                result = POSBuissnes.Rest.CustomerService_Server(_OutLetId, _BranchId, txtNotes.Text, Opr, DtpServiceDate.Value, _ID,
                                                                     WithMaintance, CDec(txtDuration.Text), MaintanceState, Val(txtMaintanceCost.Text),
                                                                 CDec(TxtAnnulMaintence.Text.Trim), DtpMaintStartDate.Value, DtpMaintEndDate.Value)
                If result = True Then
                    Dim Frm As New frm_Msg("تمت عملية التعديل بنجاح", False, 0)
                    Frm.ShowDialog()
                    txtNotes.Text = ""
                    btn_StripNew_Click(sender, e)
                    DisableControls()
                    Dim dt As DataTable = POSBuissnes.Rest.Get_CustomerService_Server(V_conStrServer, _OutLetId, _BranchId)
                    gv_CustomerService.DataSource = dt
                    btn_StripSave.Enabled = False
                    btn_StripUpdate.Enabled = False
                    btn_StripDelete.Enabled = False
                    CalculateTotalDuration()
                Else
                    Dim Frm As New frm_Msg("لم تتم عملية التعديل", False, 0)
                    Frm.ShowDialog()
                End If
            End If
        Else
            Dim Frm As New frm_Msg("الرجاء ادخال حقل  الملاحظات", False, 0)
            Frm.ShowDialog()
        End If
    End Sub
    Private Sub clearInfo()
        TxtAnnulMaintence.Text = ""
        txtNotes.Text = ""
    End Sub
    ''' <summary>
    ''' Switches to update mode for the row selected in the grid and unlocks txtDuration so the
    ''' stored duration can be edited by hand.
    ''' </summary>
    Private Sub btn_StripUpdate_Click(sender As Object, e As EventArgs) Handles btn_StripUpdate.Click
        Opr = 2
        EnableControls()
        btn_StripSave.Enabled = True
        lblDuration.Text = "00:00"
        txtDuration.Enabled = True
    End Sub

    ''' <summary>
    ''' Copies the clicked row into the editors; a click on the header row (index -1) is ignored.
    ''' </summary>
    Private Sub gv_CustomerService_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles gv_CustomerService.CellClick
        If e.RowIndex = -1 Then
            Exit Sub
        End If
        Me.DtpServiceDate.Value = gv_CustomerService.CurrentRow.Cells("col_ServDate").Value
        txtNotes.Text = gv_CustomerService.CurrentRow.Cells("col_Notes").Value
        _ID = gv_CustomerService.CurrentRow.Cells("col_ID").Value
        If IsDBNull(gv_CustomerService.CurrentRow.Cells("col_WithMaintance").Value) = False Then
            chk_WithMaintance.Checked = gv_CustomerService.CurrentRow.Cells("col_WithMaintance").Value
            ' A maintenance cost of 0 is shown as an empty box.
            txtMaintanceCost.Text = IIf(gv_CustomerService.CurrentRow.Cells("Col_MaintanceCost").Value = 0, "", gv_CustomerService.CurrentRow.Cells("Col_MaintanceCost").Value)
        Else
            chk_WithMaintance.Checked = False
            txtMaintanceCost.Text = ""
        End If
        If IsDBNull(gv_CustomerService.CurrentRow.Cells("col_maintID").Value) = False Then
            ' Maps the stored state code to its radio button and sets MaintanceState directly;
            ' other codes leave the buttons as they were.
            Select Case gv_CustomerService.CurrentRow.Cells("col_maintID").Value
                Case 1
                    MaintanceState = 1
                    rb_transfer.Checked = False
                    rb_open.Checked = False
                    rb_done.Checked = True
                Case 2
                    MaintanceState = 2
                    rb_open.Checked = False
                    rb_done.Checked = False
                    rb_transfer.Checked = True
                Case 3
                    MaintanceState = 3
                    rb_open.Checked = False
                    rb_done.Checked = False
                    rb_open.Checked = True
            End Select
        Else
            rb_done.Checked = False
            rb_transfer.Checked = False
            rb_open.Checked = False
        End If
        If IsDBNull(gv_CustomerService.CurrentRow.Cells("col_Duration").Value) = False Then
            Dim durationText As String = gv_CustomerService.CurrentRow.Cells("col_Duration").Value
            ' The label shows two decimals and the edit box one, so a stored 12.345 shows "12.35"
            ' and "12.3".
            lblDuration.Text = Val(durationText).ToString("0.00")
            txtDuration.Text = Val(durationText).ToString("0.0")
        Else
            lblDuration.Text = "00:00"
            txtDuration.Text = 0
        End If
        ' IIf evaluates both branches before choosing; DBNull becomes 0 here and the current time
        ' in the two date pickers below.
        TxtAnnulMaintence.Text = IIf(IsDBNull(gv_CustomerService.CurrentRow.Cells("col_AnnulMaintence").Value), 0, gv_CustomerService.CurrentRow.Cells("col_AnnulMaintence").Value)
        DtpMaintStartDate.Value = IIf(IsDBNull(gv_CustomerService.CurrentRow.Cells("col_MaintStartDate").Value), Date.Now, gv_CustomerService.CurrentRow.Cells("col_MaintStartDate").Value)
        DtpMaintEndDate.Value = IIf(IsDBNull(gv_CustomerService.CurrentRow.Cells("col_MaitanceEndDate").Value), Date.Now, gv_CustomerService.CurrentRow.Cells("col_MaitanceEndDate").Value)
        btn_StripUpdate.Enabled = True
        btn_StripDelete.Enabled = True
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btn_StripDelete.Click
        DeleteRecord()
    End Sub
    ''' <summary>
    ''' Asks for confirmation, with No as the default button, and only then sends a delete for the
    ''' row held in _ID.
    ''' </summary>
    Private Sub DeleteRecord()

        Dim answer As MsgBoxResult = MessageBox.Show(SharedFunction.ChangeMessages("AreyousureyouwanttoDelete"), SharedFunction.ChangeMessages("DeleteRecord"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)

        If answer = MsgBoxResult.Yes Then
            Opr = 3
            EnableControls()
            ' The notes are sent empty and the Boolean result is converted to an Integer, so any
            ' nonzero value counts as success.
            Dim result As Integer = CInt(POSBuissnes.Rest.CustomerService_Server(_OutLetId, _BranchId, "", Opr, DtpServiceDate.Value, _ID,
                                                                 WithMaintance, Duration, MaintanceState, Val(txtMaintanceCost.Text), Val(TxtAnnulMaintence.Text.Trim), DtpMaintStartDate.Value, DtpMaintEndDate.Value))
            If result <> 0 Then
                Dim frm As New frm_Msg(SharedFunction.ChangeMessages("DeleteSuccessfully"), False, 0)
                frm.ShowDialog()
                DisableControls()
                Dim dt As DataTable = POSBuissnes.Rest.Get_CustomerService_Server(V_conStrServer, _OutLetId, _BranchId)
                gv_CustomerService.DataSource = dt
                btn_StripSave.Enabled = False
                btn_StripUpdate.Enabled = False
                btn_StripDelete.Enabled = False
                CalculateTotalDuration()
            End If
        End If
    End Sub

    Private Sub btn_StripExit_Click(sender As Object, e As EventArgs) Handles btn_StripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Keeps WithMaintance equal to the check box; the cost box is editable only while the box is
    ''' unchecked.
    ''' </summary>
    Private Sub chk_WithMaintance_CheckedChanged(sender As Object, e As EventArgs) Handles chk_WithMaintance.CheckedChanged
        WithMaintance = chk_WithMaintance.Checked
        If WithMaintance = False Then
            txtMaintanceCost.Enabled = True
        Else
            txtMaintanceCost.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Turns the checked radio button into a state code; when none is checked the previous code is
    ''' kept.
    ''' </summary>
    Private Sub MaintanceStateValue()
        If rb_done.Checked = True Then
            MaintanceState = 1
        ElseIf rb_transfer.Checked Then
            MaintanceState = 2
        ElseIf rb_open.Checked Then
            MaintanceState = 3
        End If
    End Sub
    ''' <summary>
    ''' Stops the timer for display only, with the same minutes calculation that an add repeats at
    ''' save time.
    ''' </summary>
    Private Sub btn_EndServ_Click(sender As Object, e As EventArgs) Handles btn_EndServ.Click
        EndServ = Date.Now
        IntervalSeconds = DateDiff(DateInterval.Second, StarServ, EndServ)
        Duration = IntervalSeconds / 60
        lblEndServ.Text = Date.Now.ToString("h:mm:ss tt")
        lblDuration.Text = Duration.ToString("0.00")
    End Sub

    Private Sub btn_startServ_Click(sender As Object, e As EventArgs) Handles btn_startServ.Click
        StarServ = Date.Now
        lblStart.Text = Date.Now.ToString("h:mm:ss tt")
    End Sub

    ''' <summary>
    ''' Copies the full outlet and branch list into a new Excel workbook and saves it where the user
    ''' chooses.
    ''' </summary>
    Private Sub btn_ExportExcel_Click(sender As Object, e As EventArgs) Handles btn_ExportExcel.Click
        Dim oExcel As New Excel.Application
        Dim oBook As Excel.Workbook = Nothing
        Dim oSheet As Excel.Worksheet
        Try
        oBook = oExcel.Workbooks.Add
        oSheet = oBook.ActiveSheet()
        Dim dt As New DataTable()
        dt = POSBuissnes.Rest.Get_CustomerService_Server(V_conStrServer, _OutLetId, _BranchId)
        Dim Column As DataColumn
        Dim Row As DataRow
        Dim columnindex As Integer = 0
        Dim rowIndex As Integer = 0

        For Each Column In dt.Columns
            columnindex = columnindex + 1
            ' Column names fill row 1, and Excel cell indexes start at 1, so the counter is
            ' increased before each use.
            oExcel.Cells(1, columnindex) = Column.ColumnName
        Next

        For Each Row In dt.Rows
            rowIndex = rowIndex + 1
            columnindex = 0

            For Each Column In dt.Columns
                columnindex = columnindex + 1
                ' Data rows are offset by one to sit under the header: the first DataRow goes to
                ' Excel row 2.
                oExcel.Cells(rowIndex + 1, columnindex) = Row(Column.ColumnName)
            Next
        Next
        oSheet.Columns.AutoFit()
        Dim Frm As New SaveFileDialog
        Dim strPath As String = ""
        ' Uses the designer's SaveFileDialog1; cancelling exits the Sub, but the Finally block
        ' still closes the workbook and quits Excel.
        If SaveFileDialog1.ShowDialog = DialogResult.OK Then
            strPath = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        ' Any existing file is removed first, so SaveAs writes to a path that is now free.
        If System.IO.File.Exists(strPath) Then
            System.IO.File.Delete(strPath)
        End If

        oBook.SaveAs(strPath)

        Finally
        ' Closes without saving again and quits Excel whether the export succeeded, failed or was
        ' cancelled.
        If oBook IsNot Nothing Then oBook.Close(False)
        oExcel.Quit()
        End Try
    End Sub

    Private Sub gv_CustomerService_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles gv_CustomerService.CellContentClick

    End Sub

    ''' <summary>
    ''' All three radio handlers recompute MaintanceState, so it follows whichever button ends up
    ''' checked.
    ''' </summary>
    Private Sub rb_done_CheckedChanged(sender As Object, e As EventArgs) Handles rb_done.CheckedChanged
        MaintanceStateValue()
    End Sub

    Private Sub rb_open_CheckedChanged(sender As Object, e As EventArgs) Handles rb_open.CheckedChanged
        MaintanceStateValue()
    End Sub

    Private Sub rb_transfer_CheckedChanged(sender As Object, e As EventArgs) Handles rb_transfer.CheckedChanged
        MaintanceStateValue()
    End Sub

    ''' <summary>
    ''' Returns the toolbar to its idle state: only New and Exit stay usable, and mode 0 matches
    ''' neither save branch.
    ''' </summary>
    Private Sub btn_StripRefresh_Click(sender As Object, e As EventArgs) Handles btn_StripRefresh.Click
        btn_StripNew.Enabled = True
        btn_StripExit.Enabled = True
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripSave.Enabled = False
        Opr = 0
    End Sub

    ''' <summary>
    ''' Builds the same kind of workbook as the export, but from the entries between the two report
    ''' dates.
    ''' </summary>
    Private Sub btn_ExcelReport_Click(sender As Object, e As EventArgs) Handles btn_ExcelReport.Click
        Dim oExcel As New Excel.Application
        Dim oBook As Excel.Workbook = Nothing
        Dim oSheet As Excel.Worksheet
        Try
        oBook = oExcel.Workbooks.Add
        oSheet = oBook.ActiveSheet()
        Dim dt As New DataTable()
        ' The dates are passed as short date strings, whose format follows the current culture.
        dt = POSBuissnes.Rest.Get_CustomerService_ServerBetweenDates(_OutLetId, _BranchId, dtp_ReportFrom.Value.ToShortDateString, dtp_ReportTo.Value.ToShortDateString)
        Dim Column As DataColumn
        Dim Row As DataRow
        Dim columnindex As Integer = 0
        Dim rowIndex As Integer = 0

        For Each Column In dt.Columns
            columnindex = columnindex + 1
            oExcel.Cells(1, columnindex) = Column.ColumnName
        Next

        For Each Row In dt.Rows
            rowIndex = rowIndex + 1
            columnindex = 0

            For Each Column In dt.Columns
                columnindex = columnindex + 1
                oExcel.Cells(rowIndex + 1, columnindex) = Row(Column.ColumnName)
            Next
        Next
        oSheet.Columns.AutoFit()
        Dim Frm As New SaveFileDialog
        Dim strPath As String = ""
        If SaveFileDialog1.ShowDialog = DialogResult.OK Then
            strPath = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        If System.IO.File.Exists(strPath) Then
            System.IO.File.Delete(strPath)
        End If

        oBook.SaveAs(strPath)

        Finally
        If oBook IsNot Nothing Then oBook.Close(False)
        oExcel.Quit()
        End Try
    End Sub

End Class
