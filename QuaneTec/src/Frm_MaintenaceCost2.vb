' Records payments received against maintenance costs for one outlet and branch, lists them in a
' grid and shows totals for received, total service cost and remaining. The Opr field selects the
' action that Save or Delete passes to Rest.MaintenaceCost_Server: 1 adds, 2 updates, 3 deletes. A
' grid click loads a record's values and its _ID into the editors, and Update and Delete then act
' on that _ID. Remaining is always worked out from the label texts, so lblTotalReceived and
' lblTotalAmountServ must be filled before it is computed.
Imports POSBuissnes
Public Class Frm_MaintenaceCost2

    Dim _OutLetId As String
    Dim _BranchId As String
    ''' <summary>
    ''' Current action code (1 add, 2 update, 3 delete), set by the New and Update buttons and by
    ''' DeleteRecord, and read by Save.
    ''' </summary>
    Dim Opr As Integer
    ''' <summary>
    ''' Key of the record last clicked in the grid; update and delete send it to the server.
    ''' </summary>
    Dim _ID As Integer


    Dim _Rest As Rest
    ''' <summary>
    ''' Server connection string given to the constructor and passed to most Rest calls.
    ''' </summary>
    Dim V_ConstrServer As String

    Sub New(_ConstrServer As String, OutLetId As String, BranchId As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _OutLetId = OutLetId
        ' These values must be stored before Load runs, because Load shows them and uses them to
        ' fetch rows.
        _BranchId = BranchId
        V_ConstrServer = _ConstrServer
    End Sub
    Private Sub Frm_MaintenaceCost2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblOutLetId.Text = _OutLetId
        lblBranchId.Text = _BranchId
        txtnotes.Text = ""
        ' Starts in add mode, then DisableControls locks the editors until the user presses New.
        btn_StripNew_Click(sender, e)
        DisableControls()
        Dim dataTable As DataTable = POSBuissnes.Rest.Get_MaitenaceCost_Server(V_ConstrServer, _OutLetId, _BranchId)
        dg_MaintenaceCost.DataSource = dataTable
        ' This compares the grid's row count, not the table's, and a count of exactly 1 shows 0
        ' instead of summing.
        If dg_MaintenaceCost.Rows.Count <> 1 Then
            lblTotalReceived.Text = CStr(dataTable.Compute("SUM(RecievedAmount)", ""))
        Else
            lblTotalReceived.Text = "0"
        End If
        btn_StripSave.Enabled = False
        btn_StripRefresh.Enabled = False


        ' Must run after lblTotalReceived is set, because the remaining amount is read from that
        ' label.
        CalculateTotalServices()

    End Sub
    Private Sub CalculateTotalServices()
        Dim dt As New DataTable
        dt = POSBuissnes.Rest.Get_TotalPrvService_Server(_OutLetId, _BranchId)
        If dt.Rows.Count <> 0 Then
            ' Total service cost is the sum of two columns of the first row only, e.g. 1000 + 200
            ' shows 1200.
            lblTotalAmountServ.Text = CStr(dt.Rows(0)("TotalMaintanceCost") + dt.Rows(0)("AnnulMaintence"))
        Else
            lblTotalAmountServ.Text = "0"
        End If
        ' Val reads the leading number of each label and gives 0 for empty text, e.g. 1200 - 450
        ' shows 750.
        lblRemaining.Text = CStr(Val(lblTotalAmountServ.Text) - Val(lblTotalReceived.Text))
    End Sub

    Private Sub btn_StripNew_Click(sender As Object, e As EventArgs) Handles btn_StripNew.Click
        ' Resets to add mode and clears the amount; Save and Delete both call this handler to
        ' reset the form.
        Opr = 1
        EnableControls()
        txtReceivedAmount.Text = ""
        txtReceivedAmount.Clear()
        txtReceivedAmount.Select()
        txtReceivedAmount.Focus()
        btn_StripSave.Enabled = True
    End Sub
    Private Sub EnableControls()
        txtReceivedAmount.Enabled = True
        txtnotes.Enabled = True
        dtpReceivedAmount.Enabled = True
    End Sub
    Private Sub DisableControls()

        txtReceivedAmount.Enabled = False
        txtnotes.Enabled = False
        dtpReceivedAmount.Enabled = False

    End Sub

    Private Sub txtReceivedAmount_TextChanged(sender As Object, e As EventArgs) Handles txtReceivedAmount.TextChanged

    End Sub

    Private Sub txtReceivedAmount_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtReceivedAmount.KeyPress
        ' Lets through only backspace (code 8) and the digits 0 to 9, so decimal points and signs
        ' cannot be typed.
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub btn_StripSave_Click(sender As Object, e As EventArgs) Handles btn_StripSave.Click
        Dim IsSaved As Boolean = True
        ' An empty amount stops the save and only shows a message.
        If Me.txtReceivedAmount.Text <> "" Then
            If Opr = 1 Then
                ' An add sends 0 as the ID; the amount text becomes a Decimal through Val, e.g.
                ' "250" gives 250.
                IsSaved = Rest.MaintenaceCost_Server(V_ConstrServer, _OutLetId, _BranchId, Opr, CDec(Val(txtReceivedAmount.Text)), dtpReceivedAmount.Value, txtnotes.Text, 0)
                If IsSaved = True Then
                    Dim msg As New frm_Msg("تمت عملية الاضافة بنجاح", False, 0)
                    msg.ShowDialog()
                    ' The New handler re-enables the editors and Save, so the lines after it turn
                    ' them off again.
                    btn_StripNew_Click(sender, e)
                    DisableControls()

                    Dim dataTable1 As DataTable = POSBuissnes.Rest.Get_MaitenaceCost_Server(V_ConstrServer, _OutLetId, _BranchId)
                    dg_MaintenaceCost.DataSource = dataTable1
                    btn_StripSave.Enabled = False
                    btn_StripUpdate.Enabled = False
                    btn_StripDelete.Enabled = False
                    ' The grid is reloaded and summed again, so the totals include the new row.
                    lblTotalReceived.Text = CStr(dataTable1.Compute("SUM(RecievedAmount)", ""))

                    lblRemaining.Text = CStr(Val(lblTotalAmountServ.Text) - Val(lblTotalReceived.Text))
                Else
                    Dim msg As New frm_Msg("لم تتم عملية الاضافه", False, 0)
                    msg.ShowDialog()
                End If
            ElseIf Opr = 2 Then
                ' An update uses the _ID kept from the last grid click.
                IsSaved = Rest.MaintenaceCost_Server(V_ConstrServer, _OutLetId, _BranchId, Opr, CDec(Val(txtReceivedAmount.Text)), dtpReceivedAmount.Value, txtnotes.Text, _ID)
                If IsSaved = True Then
                    Dim msg As New frm_Msg("تمت عملية التعديل بنجاح", False, 0)
                    msg.ShowDialog()
                    txtnotes.Text = ""

                    btn_StripNew_Click(sender, e)
                    DisableControls()

                    Dim dataTable1 As DataTable = POSBuissnes.Rest.Get_MaitenaceCost_Server(V_ConstrServer, _OutLetId, _BranchId)
                    dg_MaintenaceCost.DataSource = dataTable1
                    btn_StripSave.Enabled = False
                    btn_StripUpdate.Enabled = False
                    btn_StripDelete.Enabled = False


                    lblTotalReceived.Text = CStr(dataTable1.Compute("SUM(RecievedAmount)", ""))
                    lblRemaining.Text = CStr(Val(lblTotalAmountServ.Text) - Val(lblTotalReceived.Text))
                Else
                    Dim msg As New frm_Msg("لم تتم عملية التعديل", False, 0)
                    msg.ShowDialog()
                End If
            End If
        Else
            Dim msg As New frm_Msg("الرجاء ادخال حقل  الملاحظات", False, 0)
            msg.ShowDialog()
        End If
    End Sub
    Private Sub CalculateTotalReceived()

    End Sub
    Private Sub dg_MaintenaceCost_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dg_MaintenaceCost.CellClick
        If e.RowIndex <> -1 AndAlso Not dg_MaintenaceCost.Rows(e.RowIndex).IsNewRow Then
            ' On CellClick, CurrentRow is the clicked row, so its values fill the editors.
            txtReceivedAmount.Text = CStr(dg_MaintenaceCost.CurrentRow.Cells("col_RecievedAmount").Value)
            txtnotes.Text = CStr(dg_MaintenaceCost.CurrentRow.Cells("col_notes").Value)
            dtpReceivedAmount.Value = CDate(dg_MaintenaceCost.CurrentRow.Cells("col_DateRecievedAmount").Value)
            btn_StripUpdate.Enabled = True
            btn_StripDelete.Enabled = True
            _ID = CInt(dg_MaintenaceCost.CurrentRow.Cells("col_ID").Value)
        End If
    End Sub

    Private Sub btn_StripUpdate_Click(sender As Object, e As EventArgs) Handles btn_StripUpdate.Click
        Opr = 2
        EnableControls()
        btn_StripSave.Enabled = True
    End Sub
    Private Sub DeleteRecord()
        ' The default button is the second one (No). The DialogResult is cast to MsgBoxResult,
        ' whose Yes has the same numeric value.
        Dim res As MsgBoxResult = CType(MessageBox.Show(CStr(SharedFunction.ChangeMessages("AreyousureyouwanttoDelete")), CStr(SharedFunction.ChangeMessages("DeleteRecord")), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign), MsgBoxResult)
        Dim Deleted As Integer = 0
        If res = MsgBoxResult.Yes Then
            Opr = 3
            EnableControls()

            ' The Boolean result is stored in an Integer, so True becomes -1 and False becomes 0,
            ' and the test below counts any nonzero value as success.
            Deleted = Rest.MaintenaceCost_Server(V_ConstrServer, _OutLetId, _BranchId, Opr, CDec(Val(txtReceivedAmount.Text)), dtpReceivedAmount.Value, txtnotes.Text, _ID)

            If Deleted <> 0 Then
                Dim msg As New frm_Msg(CStr(SharedFunction.ChangeMessages("DeleteSuccessfully")), False, 0)
                msg.ShowDialog()
                DisableControls()
                Dim DT As New DataTable
                DT = POSBuissnes.Rest.Get_MaitenaceCost_Server(V_ConstrServer, _OutLetId, _BranchId)
                dg_MaintenaceCost.DataSource = DT
                btn_StripSave.Enabled = False
                btn_StripUpdate.Enabled = False
                btn_StripDelete.Enabled = False

                ' Unlike Load and Save, this checks the table's own row count and shows 0 for an
                ' empty table.
                If DT.Rows.Count <> 0 Then
                    lblTotalReceived.Text = CStr(DT.Compute("SUM(RecievedAmount)", ""))
                Else
                    lblTotalReceived.Text = "0"
                End If
                ' Recomputes the remaining amount from the current service total and the updated
                ' received total.
                lblRemaining.Text = CStr(Val(lblTotalAmountServ.Text) - Val(lblTotalReceived.Text))

            End If

        End If
    End Sub

    Private Sub btn_StripDelete_Click(sender As Object, e As EventArgs) Handles btn_StripDelete.Click
        DeleteRecord()
    End Sub
End Class
