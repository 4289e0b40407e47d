''' <summary>
''' Lists held invoices for a date range and the branch, cashier, point and customer filters, and
''' shows the detail lines of the first one. It then lets the user tick rows, saves those ticks, and
''' texts the customers on the ticked rows over HTTP. Load binds the filter combo boxes first, so
''' that FIllMaster can read their SelectedValue, and then runs the first query. Changes to the end
''' date work out the shift dates and times for the selected cashier, or for all cashiers, and then
''' query again. Every combo box starts on a "-1" row meaning "All", and the Col_Chk column carries
''' the tick state that colouring, saving and sending all read.
''' </summary>
Public Class Frm_HoldSMS
    Private Sub frmsalesreportmaker_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        gModule.VisibleBtn(Me, Me.MdiParent)
    End Sub
    ''' <summary>
    ''' Binds five filter combo boxes. Each list gets an extra row inserted at index 0 with value
    ''' "-1" and the localized "All" text, so a freshly bound box starts on "All". Only the column
    ''' being displayed gets the text, so in the "All" row the other language's name column stays
    ''' empty.
    ''' </summary>
    Sub FillAllComboBox()


        Dim dtAllBranchsInformation As New DataTable
        Dim drAllBranchsInformation As DataRow
        ' Branches are loaded for the whole company. Cashiers below are filtered by company and
        ' local branch, and customers and points are loaded without arguments.
        dtAllBranchsInformation = POSBuissnes.Branchs.GetAll_BranchsInformations(variables.CompID)
        drAllBranchsInformation = dtAllBranchsInformation.NewRow()

        If InterfaceLanguage = InterfaceArabic Then
            drAllBranchsInformation("BranchNameAr") = SharedFunction.ChangeMessages("All")
        Else
            drAllBranchsInformation("BranchNameEn") = SharedFunction.ChangeMessages("All")
        End If

        ' -1 is the sentinel the date handlers test with cmdCashier.SelectedValue <> -1, so the
        ' cashier list must keep using it.
        drAllBranchsInformation("BranchNo") = "-1"
        ' Inserting at position 0 rather than adding at the end makes the "All" row the default
        ' selection once the table is bound.
        dtAllBranchsInformation.Rows.InsertAt(drAllBranchsInformation, 0)
        cmd_Branch.DataSource = dtAllBranchsInformation
        If InterfaceLanguage = InterfaceArabic Then
            cmd_Branch.DisplayMember = "BranchNameAr"
        Else
            cmd_Branch.DisplayMember = "BranchNameEn"
        End If
        cmd_Branch.ValueMember = "BranchNo"

        Dim dtIDS As New DataTable
        Dim drIDs As DataRow
        dtIDS = New DataTable
        dtIDS = POSBuissnes.SalesReportMaker.dtAllCashiersInformation(variables.CompID, variables.LocalBranchNo)
        drIDs = dtIDS.NewRow()
        drIDs("User_Full_Name") = SharedFunction.ChangeMessages("All")
        drIDs("Users_ID") = "-1"
        dtIDS.Rows.InsertAt(drIDs, 0)
        cmdCashier.DataSource = dtIDS
        cmdCashier.DisplayMember = "User_Full_Name"
        cmdCashier.ValueMember = "Users_ID"

        dtIDS = New DataTable
        dtIDS = POSBuissnes.SalesReportMaker.dtAllCustomersInformation
        drIDs = dtIDS.NewRow()
        drIDs("Cust_Name") = SharedFunction.ChangeMessages("All")
        drIDs("Cust_ID") = "-1"
        dtIDS.Rows.InsertAt(drIDs, 0)
        cmdCustomers.DataSource = dtIDS
        cmdCustomers.DisplayMember = "Cust_Name"
        cmdCustomers.ValueMember = "Cust_ID"

        dtIDS = New DataTable
        ' GetAll_CustomerGroupInformations returns a DataSet, so its first table is used. This
        ' filter is bound but is not passed to GetMaster.
        dtIDS = POSBuissnes.CustomerGroup.GetAll_CustomerGroupInformations(variables.CompID, variables.LocalBranchNo).Tables(0)
        drIDs = dtIDS.NewRow()
        If InterfaceLanguage = InterfaceArabic Then
            drIDs("Cust_Group_Name") = SharedFunction.ChangeMessages("All")
        Else
            drIDs("Cust_Group_NameEng") = SharedFunction.ChangeMessages("All")
        End If
        drIDs("Cust_Group_ID") = "-1"


        dtIDS.Rows.InsertAt(drIDs, 0)
        cmbCustomerGroups.DataSource = dtIDS
        If InterfaceLanguage = InterfaceArabic Then
            cmbCustomerGroups.DisplayMember = "Cust_Group_Name"
        Else
            cmbCustomerGroups.DisplayMember = "Cust_Group_NameEng"
        End If
        cmbCustomerGroups.ValueMember = "Cust_Group_ID"

        dtIDS = New DataTable
        dtIDS = POSBuissnes.SalesReportMaker.dtAllPointInformation
        drIDs = dtIDS.NewRow()

        If InterfaceLanguage = InterfaceArabic Then
            drIDs("Point_AName") = SharedFunction.ChangeMessages("All")
        Else
            drIDs("Point_EName") = SharedFunction.ChangeMessages("All")
        End If
        drIDs("Point_ID") = "-1"
        dtIDS.Rows.InsertAt(drIDs, 0)
        cmdPoints.DataSource = dtIDS
        If InterfaceLanguage = InterfaceArabic Then
            cmdPoints.DisplayMember = "Point_AName"
        Else
            cmdPoints.DisplayMember = "Point_EName"
        End If

        cmdPoints.ValueMember = "Point_ID"

    End Sub
    ''' <summary>
    ''' Order matters here: the combo boxes must be bound before FIllMaster reads their
    ''' SelectedValue, and the date shift below happens after that first query.
    ''' </summary>
    Private Sub frm_salesreportmakerHold_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        FillAllComboBox()

        FIllMaster()
        Try

            ' These are string comparisons, which order correctly only because "HH:mm:ss" is
            ' zero-padded and fixed width. For example, with StartTime "06:00" the limit is
            ' "06:00:00", so at 03:15:00 the start date moves back a day.
            If DateTime.Now.ToString("HH:mm:ss") >= "00:00:00" And DateTime.Now.ToString("HH:mm:ss") < modGame.StartTime + ":00" Then
                dtpStartDate.Value = DateAdd(DateInterval.Day, -1, dtpStartDate.Value)
            Else
                ' When the business day starts at midnight, the range stays on one calendar day.
                ' Otherwise the end date moves to the next day. Setting dtpEndDate raises
                ' dtpEndDate_ValueChanged, which queries again, while moving only dtpStartDate
                ' does not raise that handler.
                If modGame.StartTime <> "00:00" Then
                    dtpEndDate.Value = DateAdd(DateInterval.Day, 1, dtpEndDate.Value)

                End If

            End If
            ' These run after any dtpEndDate_ValueChanged call above, so they overwrite the times
            ' that handler wrote. Any exception in this block is silently ignored.
            mtbStartTime.Text = modGame.StartTime
            mtbEndTime.Text = modGame.EndTime
        Catch ex As Exception


        End Try
    End Sub
    ''' <summary>
    ''' Refreshes the master grid for whole days, 00:00 to 23:59, whatever the time boxes show. The
    ''' branch, cashier, point and customer values go straight from the combo boxes, with -1 for
    ''' "All".
    ''' </summary>
    Sub FIllMaster()

        Dim DT As DataTable
        ' The count is taken once before the loop, so removing row 0 that many times empties the
        ' detail grid.
        For I = 0 To Me.gv_Slave.Rows.Count - 1

            Me.gv_Slave.Rows.RemoveAt(0)

        Next
        DT = POSBuissnes.SalesReportMaker.GetMaster(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, "00:00", "23:59", cmd_Branch.SelectedValue, cmdCashier.SelectedValue, cmdPoints.SelectedValue, cmdCustomers.SelectedValue)
        gv_master.DataSource = DT
        If DT.Rows.Count > 0 Then
            ' The detail grid shows the first listed invoice by default. Nothing in this class
            ' changes it when the user clicks another row.
            FIllSlave(DT.Rows(0)("Invoice_No"))
            ' Sums Paid_Value over the result. For example, rows paying 10, 20.5 and 4 give 34.5
            ' and a count of 3.
            Dim Total As Double = 0
            For I As Int16 = 0 To DT.Rows.Count - 1
                Total += DT.Rows(I)("Paid_Value")
            Next
            txtTotalCost.Text = Total
            lblTotalNumberOfItemOfInvoice.Text = DT.Rows.Count
        End If
        ' Rows already ticked in the data are shaded light green. The shading is applied only
        ' here, so ticking a row later does not colour it.
        For y As Integer = 0 To gv_master.Rows.Count - 1
            If gv_master.Rows(y).Cells("Col_Chk").Value Then
                gv_master.Rows(y).DefaultCellStyle.BackColor = Color.LightGreen
            End If
        Next
    End Sub

    ''' <summary>
    ''' HoldNo has no declared type, so it passes whatever the Invoice_No cell holds straight to
    ''' GetSlave.
    ''' </summary>
    Sub FIllSlave(HoldNo)

        Dim DT As DataTable
        DT = POSBuissnes.SalesReportMaker.GetSlave(HoldNo)


        gv_Slave.DataSource = DT
    End Sub
    ''' <summary>
    ''' Recalculates the date and time range each time the end date changes. With a specific
    ''' cashier, that user's EndShift flag decides the end date: "1" gives the start date plus one
    ''' day, and anything else gives the start date itself. Because this assigns dtpEndDate.Value
    ''' inside its own handler, a change raises the event once more; the second pass computes the
    ''' same value, so it stops there. FIllMaster can therefore run twice.
    ''' </summary>
    Private Sub dtpEndDate_ValueChanged(sender As Object, e As EventArgs) Handles dtpEndDate.ValueChanged

        If cmdCashier.SelectedValue <> -1 Then
            Dim dtUsers As DataTable
            Try
                dtUsers = POSBuissnes.User.GetUserInformations_ByID(cmdCashier.SelectedValue, LocalBranchNo, CompID).Tables(0)
                If dtUsers.Rows.Count > 0 Then
                    If dtUsers.Rows(0)("EndShift").ToString = "1" Then
                        dtpEndDate.Value = DateAdd(DateInterval.Day, 1, dtpStartDate.Value)
                    Else
                        dtpEndDate.Value = dtpStartDate.Value
                    End If
                End If
            Catch ex As Exception

            End Try
            Try
                Dim dtUserIn As DataTable
                ' The start time comes from the cashier's check-in record on the start date.
                ' Substring(11, 5) takes the HH:mm part of a value laid out as "MM/dd/yyyy
                ' HH:mm:ss", so it depends on how ActionTime turns into a string.
                dtUserIn = POSBuissnes.UserInOut.GetUserIn(cmdCashier.SelectedValue, dtpStartDate.Value, dtUsers.Rows(0)("EndShift").ToString).Tables(0)
                If dtUserIn.Rows.Count > 0 Then
                    mtbStartTime.Text = dtUserIn.Rows(0)("ActionTime").ToString.Substring(11, 5)
                Else
                    mtbStartTime.Text = modGame.StartTime
                End If
            Catch ex As Exception

            End Try
            Try
                Dim dtUserOut As DataTable
                dtUserOut = POSBuissnes.UserInOut.GetUserOut(cmdCashier.SelectedValue, dtpEndDate.Value, dtUsers.Rows(0)("EndShift").ToString).Tables(0)
                If dtUserOut.Rows.Count > 0 Then
                    ' If the check-out falls on today's date, the current clock time is used
                    ' instead. For example, at 14:07:33 the formatted string gives "14:07".
                    If CDate(dtUserOut.Rows(0)("ActionTime").ToString).ToShortDateString = Now.Date.ToShortDateString Then
                        mtbEndTime.Text = Date.Now.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)
                    Else
                        mtbEndTime.Text = dtUserOut.Rows(0)("ActionTime").ToString.Substring(11, 5)
                    End If
                Else
                    mtbEndTime.Text = modGame.EndTime
                End If
            Catch ex As Exception

            End Try

        Else
            ' With "All" cashiers, the end date moves to the next day only when the business day
            ' does not start at midnight. Otherwise the end date the user picked is kept.
            If modGame.StartTime <> "00:00" Then
                dtpEndDate.Value = DateAdd(DateInterval.Day, 1, dtpStartDate.Value)

            End If
            Try

                Dim dtFirstUserIn As DataTable
                ' The start and end times fall back to modGame's times when no in or out record is
                ' found. An exception leaves the box unchanged.
                dtFirstUserIn = POSBuissnes.UserInOut.GetFirstUserIn(dtpStartDate.Value, 0).Tables(0)
                If dtFirstUserIn.Rows.Count > 0 Then
                    mtbStartTime.Text = dtFirstUserIn.Rows(0)("ActionTime").ToString.Substring(11, 5)
                Else
                    mtbStartTime.Text = modGame.StartTime
                End If
            Catch ex As Exception

            End Try
            Try

                Dim dtLastUserOut As DataTable
                dtLastUserOut = POSBuissnes.UserInOut.GetLastUserOut(dtpEndDate.Value, 1).Tables(0)
                If dtLastUserOut.Rows.Count > 0 Then
                    If CDate(dtLastUserOut.Rows(0)("ActionTime").ToString).ToShortDateString = Now.Date.ToShortDateString Then
                        mtbEndTime.Text = Date.Now.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)

                    Else
                        mtbEndTime.Text = dtLastUserOut.Rows(0)("ActionTime").ToString.Substring(11, 5)
                    End If

                Else
                    mtbEndTime.Text = modGame.EndTime
                End If
            Catch ex As Exception

            End Try
        End If
        ' Queries again with the recomputed dates. The grid query itself ignores the time boxes
        ' set above.
        FIllMaster()
    End Sub

    ''' <summary>
    ''' Repeats the dtpEndDate_ValueChanged logic when the calendar drop-down closes. If the pick
    ''' changed the value, ValueChanged has also run, so edits to one handler need the same edit in
    ''' the other.
    ''' </summary>
    Private Sub dtpEndDate_CloseUp(sender As Object, e As EventArgs) Handles dtpEndDate.CloseUp
        If cmdCashier.SelectedValue <> -1 Then
            Dim dtUsers As DataTable
            Try
                dtUsers = POSBuissnes.User.GetUserInformations_ByID(cmdCashier.SelectedValue, LocalBranchNo, CompID).Tables(0)
                If dtUsers.Rows.Count > 0 Then
                    If dtUsers.Rows(0)("EndShift").ToString = "1" Then
                        dtpEndDate.Value = DateAdd(DateInterval.Day, 1, dtpStartDate.Value)
                    Else
                        dtpEndDate.Value = dtpStartDate.Value
                    End If
                End If
            Catch ex As Exception

            End Try
            Try
                Dim dtUserIn As DataTable
                dtUserIn = POSBuissnes.UserInOut.GetUserIn(cmdCashier.SelectedValue, dtpStartDate.Value, dtUsers.Rows(0)("EndShift").ToString).Tables(0)
                If dtUserIn.Rows.Count > 0 Then
                    mtbStartTime.Text = dtUserIn.Rows(0)("ActionTime").ToString.Substring(11, 5)
                Else
                    mtbStartTime.Text = modGame.StartTime
                End If
            Catch ex As Exception

            End Try
            Try
                Dim dtUserOut As DataTable
                dtUserOut = POSBuissnes.UserInOut.GetUserOut(cmdCashier.SelectedValue, dtpEndDate.Value, dtUsers.Rows(0)("EndShift").ToString).Tables(0)
                If dtUserOut.Rows.Count > 0 Then
                    If CDate(dtUserOut.Rows(0)("ActionTime").ToString).ToShortDateString = Now.Date.ToShortDateString Then
                        mtbEndTime.Text = Date.Now.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)
                    Else
                        mtbEndTime.Text = dtUserOut.Rows(0)("ActionTime").ToString.Substring(11, 5)
                    End If
                Else
                    mtbEndTime.Text = modGame.EndTime
                End If
            Catch ex As Exception

            End Try

        Else
            If modGame.StartTime <> "00:00" Then
                dtpEndDate.Value = DateAdd(DateInterval.Day, 1, dtpStartDate.Value)

            End If
            Try

                Dim dtFirstUserIn As DataTable
                dtFirstUserIn = POSBuissnes.UserInOut.GetFirstUserIn(dtpStartDate.Value, 0).Tables(0)
                If dtFirstUserIn.Rows.Count > 0 Then
                    mtbStartTime.Text = dtFirstUserIn.Rows(0)("ActionTime").ToString.Substring(11, 5)
                Else
                    mtbStartTime.Text = modGame.StartTime
                End If
            Catch ex As Exception

            End Try
            Try

                Dim dtLastUserOut As DataTable
                dtLastUserOut = POSBuissnes.UserInOut.GetLastUserOut(dtpEndDate.Value, 1).Tables(0)
                If dtLastUserOut.Rows.Count > 0 Then
                    If CDate(dtLastUserOut.Rows(0)("ActionTime").ToString).ToShortDateString = Now.Date.ToShortDateString Then
                        mtbEndTime.Text = Date.Now.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)

                    Else
                        mtbEndTime.Text = dtLastUserOut.Rows(0)("ActionTime").ToString.Substring(11, 5)
                    End If

                Else
                    mtbEndTime.Text = modGame.EndTime
                End If
            Catch ex As Exception

            End Try
        End If
        FIllMaster()
    End Sub

    ''' <summary>
    ''' The selection-change handlers for the combo boxes do nothing, so changing a filter takes
    ''' effect only on Refresh or a date change.
    ''' </summary>
    Private Sub cmd_Branch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmd_Branch.SelectedIndexChanged
        If Not IsNothing(cmd_Branch.DataSource) Then

        End If
    End Sub

    Private Sub cmdPoints_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmdPoints.SelectedIndexChanged
        If Not IsNothing(cmdPoints.DataSource) Then

        End If

    End Sub

    Private Sub cmdCashier_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmdCashier.SelectedIndexChanged
        If Not IsNothing(cmdCashier.DataSource) Then

        End If
    End Sub

    Private Sub cmdCustomers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmdCustomers.SelectedIndexChanged
        If Not IsNothing(cmdCustomers.DataSource) Then

        End If
    End Sub
    Private Sub cmbCustomerGroups_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCustomerGroups.SelectedIndexChanged
        If Not IsNothing(cmbCustomerGroups.DataSource) Then

        End If
    End Sub
    Private Sub cmdProduct_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmdProduct.SelectedIndexChanged
        If Not IsNothing(cmdProduct.DataSource) Then

        End If
    End Sub
    Private Sub btn_Refresh_Click(sender As Object, e As EventArgs) Handles btn_Refresh.Click
        FIllMaster()
    End Sub

    ''' <summary>
    ''' Opens Frm_SMS modally. Any exception it raises is swallowed.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Try

            Dim frm As New Frm_SMS
            frm.ShowDialog()
        Catch ex As Exception


        End Try
    End Sub

    ''' <summary>
    ''' Saves every listed row's tick against its Col_Invoice_No, then reads the SMS settings from
    ''' the first row of SMS.GetData. With no settings row, SendMsgToCust stays False and nothing is
    ''' sent.
    ''' </summary>
    Private Sub Button2_Click_1(sender As Object, e As EventArgs) Handles Button2.Click
        Dim strUrl As String
        Dim request As System.Net.HttpWebRequest
        Dim response As System.Net.HttpWebResponse = Nothing

        Try
            For y As Integer = 0 To gv_master.Rows.Count - 1
                Dim holdtable As New POSBuissnes.Hold_Table

                ' Runs for every row, ticked or not, before any message goes out, so the saved
                ' ticks stay even if sending fails later.
                holdtable.UpdateVisitorHoldTable(gv_master.Rows(y).Cells("Col_Invoice_No").Value, gv_master.Rows(y).Cells("Col_Chk").Value)

            Next

            Dim SendMsgToCust As Boolean = False
            Dim keyno As String = ""
            Dim msgtext As String = ""
            Dim linkurl As String = ""
            Dim sendTime As String = ""
            Dim dtSMS As DataTable = POSBuissnes.SMS.GetData()
            If dtSMS.Rows.Count > 0 Then
                SendMsgToCust = dtSMS.Rows(0)("SendMsgToCust")
                keyno = dtSMS.Rows(0)("KeyNo")
                msgtext = dtSMS.Rows(0)("MsgText")
                linkurl = dtSMS.Rows(0)("LinkUrl")
                sendTime = dtSMS.Rows(0)("SendTime")
            End If

            For i As Integer = 0 To gv_master.Rows.Count - 1

                ' The DBNull tests come before CBool and the phone read, so rows with an empty
                ' tick or no phone are skipped instead of throwing.
                If SendMsgToCust AndAlso gv_master.Rows(i).Cells("Col_Chk").Value IsNot DBNull.Value AndAlso CBool(gv_master.Rows(i).Cells("Col_Chk").Value) AndAlso Not gv_master.Rows(i).Cells("Col_Cust_Phone").Value Is DBNull.Value Then
                    Dim mobile As String = gv_master.Rows(i).Cells("Col_Cust_Phone").Value
                    ' One GET is sent per marked listed row that has a phone, when sending is
                    ' enabled. The number is KeyNo followed directly by the stored phone.
                    strUrl = linkurl.Trim & "?login_name=SMS_LOGIN_NAME&login_password=SMS_LOGIN_PASSWORD&msg=" & Uri.EscapeDataString(msgtext.Trim) & "&mobile_number=" & keyno.Trim & mobile & "&from=StoreSender%20&charset=windows-1256&unicode=0"
                    request = DirectCast(System.Net.WebRequest.Create(strUrl), System.Net.HttpWebRequest)
                    ' Closes the previous response before the next request, so only one stays
                    ' open. The last one is kept for the status message and is closed in Finally.
                    If response IsNot Nothing Then response.Close()
                    response = DirectCast(request.GetResponse(), System.Net.HttpWebResponse)

                End If
            Next

            ' Only the status of the last request sent is reported. Earlier responses are not
            ' inspected.
            If response IsNot Nothing Then
                MessageBox.Show("Response: " & response.StatusDescription)
            Else
                MessageBox.Show("No message was sent.")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If response IsNot Nothing Then response.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Sets the tick on every row. The ticks are only saved when Button2 runs.
    ''' </summary>
    Private Sub CB_all_CheckedChanged(sender As Object, e As EventArgs) Handles CB_all.CheckedChanged

        For I As Int16 = 0 To gv_master.Rows.Count - 1
            gv_master.Rows(I).Cells("Col_Chk").Value = CB_all.Checked
        Next
    End Sub
    Private Sub gv_master_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles gv_master.CellClick

    End Sub

    ''' <summary>
    ''' Handling DataError at all suppresses the grid's default error dialog. The empty Try means
    ''' nothing is rethrown.
    ''' </summary>
    Private Sub gv_master_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles gv_master.DataError
        Try

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Builds the report with the same filters and the fixed 00:00 to 23:59 span that FIllMaster
    ''' uses, so it matches the listed rows. It runs only when the grid has rows, and the viewer is
    ''' disposed because a form shown with ShowDialog is not disposed when it closes.
    ''' </summary>
    Private Sub btn_PrintSelectedInvoice1_Click(sender As Object, e As EventArgs) Handles btn_PrintSelectedInvoice1.Click
        Try
            If gv_master.Rows.Count > 0 Then
                Dim frm As New frmCrystal_ReportsViewer
                frm.r = POSBuissnes.PrintCrystalReport.HoldOrder(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, "00:00", "23:59", cmd_Branch.SelectedValue, cmdCashier.SelectedValue, cmdPoints.SelectedValue, cmdCustomers.SelectedValue)
                frm.ShowDialog()
                frm.Dispose()
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
