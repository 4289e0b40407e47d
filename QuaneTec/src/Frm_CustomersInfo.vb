''' <summary>
''' Lets the user pick a customer scope (the local outlet and branch, one outlet chosen in a combo,
''' or all customers), fetches customer records from the server and shows them in a grid with a
''' computed remaining-days column. On load the form reads the local outlet and branch ids and a
''' server connection string. Later handlers pass these values to the service, maintenance-cost and
''' detail dialogs. The combo's display text is split on "-" to recover the outlet and branch ids.
''' Double-clicking a grid row loads that row's point-of-sale data and opens a detail dialog.
''' </summary>
Public Class Frm_CustomersInfo
    Private Dt_CustInfo As DataTable
    Private _OutLetId As String = ""
    Private _BranchId As String = ""
    Dim _Rest As New POSBuissnes.Rest
    Private Dt_BranchNote As DataTable
    Dim _conStrServer As String = ""


    Private Sub Frm_CustomersInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Rb_CurrCust.Checked = True
        ' The local outlet id comes from CompNote and the branch id from BranchNote in the first
        ' row only, so an empty table throws here.
        Dt_BranchNote = POSBuissnes.Rest.GetBrunchCompNote(0)
        _OutLetId = Dt_BranchNote.Rows(0).Item("CompNote")
        _BranchId = Dt_BranchNote.Rows(0).Item("BranchNote")
        FillAllCustomers()
        ' The combo starts disabled because the current-customer option is checked; only selecting
        ' the specific-customer option enables it.
        cmb_OutLetId.Enabled = False

        gv_CustInfo.ScrollBars = ScrollBars.Both

        ' An empty string means the connection failed. The form still stays open, and the empty
        ' string is passed to every later server call.
        _conStrServer = POSBuissnes.TestConniction.TestConnictionServer()
        If _conStrServer <> "" Then
            Exit Sub
        Else
            Dim masg As New frm_Msg("تعذر الاتصال بالسيرفر", False, 0)
            masg.ShowDialog()
            Exit Sub
        End If


    End Sub

    Private Sub gv_CustInfo_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles gv_CustInfo.CellClick

    End Sub

    ''' <summary>
    ''' Opens the add-service dialog for the local ids or for the ids parsed from the combo text.
    ''' With the all-customers option checked, it shows a message instead.
    ''' </summary>
    Private Sub btn_AddService_Click(sender As Object, e As EventArgs) Handles btn_AddService.Click
        If Rb_CurrCust.Checked = True Then
            Dim frmAddService As New Frm_AddCustService(_conStrServer, _OutLetId, _BranchId)
            frmAddService.ShowDialog()
        ElseIf Rb_SpcCust.Checked = True Then
            ' For example, "12-3" splits into {"12","3"}, giving outlet 12 and branch 3. Text with
            ' no "-" yields one part and nothing opens.
            Dim sTr As String() = cmb_OutLetId.Text.Split(New Char() {"-"c})
            If sTr.Length > 1 Then
                Dim frmAddService As New Frm_AddCustService(_conStrServer, sTr(0), sTr(1))
                frmAddService.ShowDialog()
            End If
        Else
            Dim masg As New frm_Msg("اختر عميل محدد او العميل الحالي", False, 0)
            masg.ShowDialog()
        End If


    End Sub

    ''' <summary>
    ''' Picks ids by the checked option, queries the server, then copies each row into a new table
    ''' with a formatted date and remaining days before binding it to the grid.
    ''' </summary>
    Private Sub btn_DisplayCustInfo_Click(sender As Object, e As EventArgs) Handles btn_DisplayCustInfo.Click

        Dim dtResult As New DataTable
        If Rb_AllCust.Checked = True Then
            ' Empty outlet and branch arguments are what this call gets for the all-customers
            ' query.
            dtResult = POSBuissnes.SalesReportMaker.DT_CustInfo_Server(_conStrServer, "", "")
        ElseIf Rb_SpcCust.Checked = True Then
            If cmb_OutLetId.SelectedIndex <> -1 Then
                Dim sTr As String() = cmb_OutLetId.Text.Split(New Char() {"-"c})
                ' With four or more parts a "-" may belong inside an id, so up to three pairings
                ' are tried in turn until one returns rows. For "A-B-C-D" the order is (A,B), then
                ' ("A-B",C), then (A,"B-C"). Exactly three parts fall through to the plain (A,B)
                ' pairing below.
                If sTr.Length > 3 Then
                    dtResult = POSBuissnes.SalesReportMaker.DT_CustInfo_Server(_conStrServer, sTr(0), sTr(1))
                    If dtResult.Rows.Count = 0 Then
                        dtResult = POSBuissnes.SalesReportMaker.DT_CustInfo_Server(_conStrServer, sTr(0) & "-" & sTr(1), sTr(2))
                    End If
                    If dtResult.Rows.Count = 0 Then
                        dtResult = POSBuissnes.SalesReportMaker.DT_CustInfo_Server(_conStrServer, sTr(0), sTr(1) & "-" & sTr(2))
                    End If
                ElseIf sTr.Length > 1 Then
                    dtResult = POSBuissnes.SalesReportMaker.DT_CustInfo_Server(_conStrServer, sTr(0), sTr(1))
                End If
            End If

        Else
            ' Reached when the current-customer option is checked, so the local ids are used.
            dtResult = POSBuissnes.SalesReportMaker.DT_CustInfo_Server(_conStrServer, _OutLetId, _BranchId)
        End If
        ' The columns mirror the server result, but trans_date is stored as text and ReminingDays
        ' is added.
        Dim Dt_Fill As DataTable = New System.Data.DataTable
        Dt_Fill = New System.Data.DataTable
        Dt_Fill.Columns.Add("Outlet_ID", GetType(String))
        Dt_Fill.Columns.Add("branch_id", GetType(String))
        Dt_Fill.Columns.Add("trans_date", GetType(String))
        Dt_Fill.Columns.Add("receipt_number", GetType(Integer))
        Dt_Fill.Columns.Add("StartDateCode", GetType(String))
        Dt_Fill.Columns.Add("LastWorktDateCode", GetType(String))
        Dt_Fill.Columns.Add("ActivationCode", GetType(String))
        Dt_Fill.Columns.Add("RemittanceCode", GetType(String))
        Dt_Fill.Columns.Add("ReminingDays", GetType(Integer))
        Dt_Fill.Columns.Add("Comp_AName", GetType(String))
        Dt_Fill.Columns.Add("Comp_EName", GetType(String))
        Dt_Fill.Columns.Add("Comp_UnderTax", GetType(Boolean))
        Dt_Fill.Columns.Add("Tax_Number", GetType(String))
        Dt_Fill.Columns.Add("Tax_Date", GetType(Date))
        Dt_Fill.Columns.Add("Start_WorkDate", GetType(Date))
        Dt_Fill.Columns.Add("ExpirationMaintenanceDate", GetType(Date))
        Dt_Fill.Columns.Add("Comp_Address", GetType(String))
        Dt_Fill.Columns.Add("Comp_Phone", GetType(String))
        Dt_Fill.Columns.Add("Comp_Email", GetType(String))
        Dt_Fill.Columns.Add("ID", GetType(Integer))
        Dt_Fill.Columns.Add("ClientVersion", GetType(String))

        Dim RemainingDays As Integer
        Dim TransDate As String
        Try
            For I = 0 To dtResult.Rows.Count - 1
                Try

                    ' A null activation code gets the fixed value -3000 instead of a computed
                    ' count.
                    If IsDBNull(dtResult.Rows(I).Item("ActivationCode")) Then
                        RemainingDays = -3000
                    Else
                        RemainingDays = POSBuissnes.Security.RemainingDays(dtResult.Rows(I).Item("LastWorktDateCode"), dtResult.Rows(I).Item("ActivationCode"),
                       dtResult.Rows(I).Item("RemittanceCode"), dtResult.Rows(I).Item("StartDateCode"))
                    End If

                    ' An empty date shows as "******". Any other date becomes year/month/day
                    ' without zero padding, so month 3 and day 7 end in "/3/7".
                    If dtResult.Rows(I).Item("trans_date").ToString = "" Then
                        TransDate = "******"
                    Else
                        TransDate = (CType(dtResult.Rows(I).Item("trans_date"), DateTime).Year.ToString() & "/" & CType(dtResult.Rows(I).Item("trans_date"), DateTime).Month.ToString() & "/" & CType(dtResult.Rows(I).Item("trans_date"), DateTime).Day.ToString()).ToString
                    End If
                    ' Values must follow the column order added above. If any value fails
                    ' conversion, the inner Catch skips only that row.
                    Dt_Fill.Rows.Add(dtResult.Rows(I).Item("Outlet_ID"), dtResult.Rows(I).Item("branch_id"), TransDate, dtResult.Rows(I).Item("receipt_number"),
                                     dtResult.Rows(I).Item("StartDateCode"), dtResult.Rows(I).Item("LastWorktDateCode"),
                                     dtResult.Rows(I).Item("ActivationCode"),
                                     dtResult.Rows(I).Item("RemittanceCode"),
                                     RemainingDays, dtResult.Rows(I).Item("Comp_AName"),
                                     dtResult.Rows(I).Item("Comp_EName"),
                                     dtResult.Rows(I).Item("Comp_UnderTax"),
                                     dtResult.Rows(I).Item("Tax_Number"),
                                     dtResult.Rows(I).Item("Tax_Date"),
                                     dtResult.Rows(I).Item("Start_WorkDate"),
                                     dtResult.Rows(I).Item("ExpirationMaintenanceDate"),
                                     dtResult.Rows(I).Item("Comp_Address"),
                                     dtResult.Rows(I).Item("Comp_Phone"),
                                     dtResult.Rows(I).Item("Comp_Email"),
                                     dtResult.Rows(I).Item("ID"), dtResult.Rows(I).Item("ClientVersion"))
                Catch ex As Exception

                End Try


            Next
            ' The grid is bound only after the loop ends. If the outer block fails, the grid keeps
            ' its previous data.
            gv_CustInfo.DataSource = Dt_Fill
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Rb_SpcCust_CheckedChanged(sender As Object, e As EventArgs) Handles Rb_SpcCust.CheckedChanged
        cmb_OutLetId.Enabled = True
        btn_ClearFilter.Enabled = True
        cmb_OutLetId.Focus()
    End Sub

    ''' <summary>
    ''' Pressing Enter reloads the combo with branches filtered by the typed text. Outlet_ID is the
    ''' display text, and that is what the "-" parsing elsewhere reads.
    ''' </summary>
    Private Sub cmb_OutLetId_KeyDown(sender As Object, e As KeyEventArgs) Handles cmb_OutLetId.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dt_BranchNote = POSBuissnes.Rest.Get_Branches_Server(cmb_OutLetId.Text)
            cmb_OutLetId.DataSource = Dt_BranchNote
            cmb_OutLetId.ValueMember = "ID"
            cmb_OutLetId.DisplayMember = "Outlet_ID"
        End If
    End Sub

    Private Sub btn_ClearFilter_Click(sender As Object, e As EventArgs) Handles btn_ClearFilter.Click
        FillAllCustomers()
    End Sub
    ''' <summary>
    ''' An empty filter loads the full branch list. Load and the clear-filter button both call this.
    ''' </summary>
    Private Sub FillAllCustomers()
        Dt_BranchNote = POSBuissnes.Rest.Get_Branches_Server("")
        cmb_OutLetId.DataSource = Dt_BranchNote
        cmb_OutLetId.ValueMember = "ID"
        cmb_OutLetId.DisplayMember = "Outlet_ID"
    End Sub

    ''' <summary>
    ''' In both the all-customers and current-customer modes the combo is ignored, so it and the
    ''' clear-filter button are disabled.
    ''' </summary>
    Private Sub Rb_AllCust_CheckedChanged(sender As Object, e As EventArgs) Handles Rb_AllCust.CheckedChanged
        cmb_OutLetId.Enabled = False
        btn_ClearFilter.Enabled = False
    End Sub

    Private Sub Rb_CurrCust_CheckedChanged(sender As Object, e As EventArgs) Handles Rb_CurrCust.CheckedChanged
        cmb_OutLetId.Enabled = False
        btn_ClearFilter.Enabled = False
    End Sub

    ''' <summary>
    ''' Uses the same scope rules as the add-service button, but opens the maintenance-cost dialog.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Rb_CurrCust.Checked = True Then
            Dim Frm_MaintenaceCost2 As New Frm_MaintenaceCost2(_conStrServer, _OutLetId, _BranchId)
            Frm_MaintenaceCost2.ShowDialog()
        ElseIf Rb_SpcCust.Checked = True Then
            Dim sTr As String() = cmb_OutLetId.Text.Split(New Char() {"-"c})
            If sTr.Length > 1 Then
                Dim Frm_MaintenaceCost2 As New Frm_MaintenaceCost2(_conStrServer, sTr(0), sTr(1))
                Frm_MaintenaceCost2.ShowDialog()
            End If
        Else
            Dim masg As New frm_Msg("اختر عميل محدد او العميل الحالي", False, 0)
            masg.ShowDialog()

        End If

    End Sub

    Private Sub gv_CustInfo_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles gv_CustInfo.CellDoubleClick
        ' A row index of -1 is the header row, so double-clicks there are ignored.
        If e.RowIndex <> -1 Then
            ' IIf evaluates both branches, and a null Arabic name becomes an empty string. The
            ' branch and outlet cells are assigned without a null check.
            Dim OUTLET_AName As String = IIf(IsDBNull(gv_CustInfo.Rows(e.RowIndex).Cells("col_Comp_AName").Value), "", gv_CustInfo.Rows(e.RowIndex).Cells("col_Comp_AName").Value)
            Dim branch_id As String = gv_CustInfo.Rows(e.RowIndex).Cells("col_branch_id").Value
            Dim OUTLET_ID As String = gv_CustInfo.Rows(e.RowIndex).Cells("col_Outlet_ID").Value
            Dim dt As New DataTable


            ' The point data is fetched with the stored connection string and handed to the dialog
            ' together with the row's ids and name.
            dt = POSBuissnes.PointOfSales.SelectPointInfoInServer(OUTLET_ID, branch_id, _conStrServer)
            Dim Frm_PointsSupportNumbers As New Frm_PointsSupportNumbers(OUTLET_ID, branch_id, OUTLET_AName, dt)
            Frm_PointsSupportNumbers.ShowDialog()

        End If


    End Sub
End Class
