''' <summary>
''' A form that lists the remote-support entries of one outlet and branch in a grid and lets the
''' user add, edit or delete an entry on a server. The constructor stores the ids, company name and
''' first table, and Load shows them and fetches the server connection string. Opr holds the pending
''' operation: New sets 1 through ClearControls, Update sets 2 and delete sets 3. Save and delete
''' send the text box values through PointOfSales._SavePointInServer. On success they reload the
''' grid from the server and return the buttons to their idle state.
''' </summary>
Public Class Frm_PointsSupportNumbers

    Dim OutLet_ID, Branch_ID, Comp_Name As String
    Dim Dt_Support As DataTable
    ''' <summary>
    ''' Pending operation: 1 after New clears the fields, 2 after Update and 3 during a delete.
    ''' After a successful save it picks the add or the edit message.
    ''' </summary>
    Dim Opr As Integer
    Dim Point As POSBuissnes.PointOfSales
    Dim _Rest As POSBuissnes.Rest
    ''' <summary>
    ''' Filled on Load from the server connection test. Each save, delete and grid reload uses it.
    ''' </summary>
    Private _conStrServer As String = ""

    Public Sub New(ByVal OutLetID As String, ByVal BranchID As String, ByVal CompName As String, ByVal DtSupport As DataTable)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Dt_Support = New DataTable
        Dt_Support = DtSupport
        Branch_ID = BranchID
        Comp_Name = CompName
        OutLet_ID = OutLetID
    End Sub

    Private Sub Frm_PointsSupportNumbers_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblCopmName.Text = Comp_Name
        lblBranchID.Text = Branch_ID
        lblOutLetId.Text = OutLet_ID
        Dg_SupportNumber.DataSource = Dt_Support
        ' The fields stay read-only and Save stays off until New or Update is pressed.
        DisableControls()
        btn_StripSave.Enabled = False
        btn_StripRefresh.Enabled = False
        _conStrServer = POSBuissnes.TestConniction.TestConnictionServer()
    End Sub

    Private Sub btn_StripNew_Click(sender As Object, e As EventArgs) Handles btn_StripNew.Click
        EnableControls()
        ClearControls()
        txtAnyDesk.Focus()
        btn_StripSave.Enabled = True
        ' The new id is one more than the highest id in the grid. The blank add row is skipped.
        Dim maxId As Integer = 0
        ' Only numeric ids count, so a row with an empty or text id cannot raise the maximum.
        For Each r As DataGridViewRow In Dg_SupportNumber.Rows
            If Not r.IsNewRow AndAlso IsNumeric(r.Cells("PoinID").Value) Then maxId = Math.Max(maxId, CInt(r.Cells("PoinID").Value))
        Next
        ' For example, grid ids 3 and 7 give a new id of 8, and an empty grid gives 1.
        txtPointID.Text = (maxId + 1).ToString()
        ' The name is built from the new id, so id 8 gives the prefix followed by 8.
        txtArPointNm.Text = "نقطه " & txtPointID.Text
        txtAnyDeskPasword.Text = "<SUPPORT_PASSWORD>"
    End Sub

    ''' <summary>
    ''' The id and name boxes stay read-only here, because they come from the grid row or from the
    ''' max-plus-one rule in New.
    ''' </summary>
    Private Sub EnableControls()
        txtAnyDesk.Enabled = True
        txtAnyDeskPasword.Enabled = True
        txtTeamViewer.Enabled = True

    End Sub
    Private Sub DisableControls()
        txtAnyDesk.Enabled = False
        txtAnyDeskPasword.Enabled = False
        txtTeamViewer.Enabled = False
        txtPointID.Enabled = False
        txtArPointNm.Enabled = False
    End Sub

    Private Sub Dg_SupportNumber_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Dg_SupportNumber.CellClick
        ' A click on the column header row has RowIndex -1 and is ignored.
        If e.RowIndex = -1 Then Exit Sub
        ' The click has already moved CurrentRow to the clicked row, so its cells fill the text
        ' boxes.
        txtPointID.Text = Dg_SupportNumber.CurrentRow.Cells("PoinID").Value

        txtArPointNm.Text = (Dg_SupportNumber.CurrentRow.Cells("col_PoinAName").Value)

        txtAnyDesk.Text = (Dg_SupportNumber.CurrentRow.Cells("Col_AnuDesk").Value)
        txtTeamViewer.Text = (Dg_SupportNumber.CurrentRow.Cells("Col_TeamViewer").Value)
        ' The password box is filled from the Col_OtherAddress column.
        txtAnyDeskPasword.Text = (Dg_SupportNumber.CurrentRow.Cells("Col_OtherAddress").Value)
        btn_StripUpdate.Enabled = True
        btnDelete.Enabled = True
    End Sub
    Private Sub ClearControls()
        txtAnyDesk.Clear()
        txtAnyDeskPasword.Clear()
        txtTeamViewer.Clear()
        txtPointID.Clear()
        txtArPointNm.Clear()
        ' Setting Opr to 1 here puts the form in add mode each time the fields are cleared.
        Opr = 1
    End Sub

    Private Sub btn_StripSave_Click(sender As Object, e As EventArgs) Handles btn_StripSave.Click
        Dim ite As Boolean = True
        ' With an empty AnyDesk number nothing is sent and only a prompt is shown.
        If (txtAnyDesk.Text <> "") Then
            If Opr = 1 Then
                AddPointInfoToServer(_conStrServer, 0)
            ElseIf Opr = 2 Then
                AddPointInfoToServer(_conStrServer, 0)
            End If
        Else
            Dim Msg As New frm_Msg("AnyDesk الرجاء رقم ال ", False, 0)
            Msg.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' The point id is sent twice: once as text and once converted to an integer.
    ''' </summary>
    Private Sub AddPointInfoToServer(ByVal _conStrServer As String, ByVal Type As Integer)
        Try
            ' CInt throws on an empty or non-numeric point id. The Catch then ends the save
            ' with a failure message.
            Dim RslInsertPointinCloud As Boolean = POSBuissnes.PointOfSales._SavePointInServer(_conStrServer, txtPointID.Text, txtArPointNm.Text, txtArPointNm.Text, 0, "", "", "", "", txtAnyDesk.Text.Trim, txtTeamViewer.Text.Trim, txtAnyDeskPasword.Text.Trim, Type, CInt(txtPointID.Text.Trim), lblOutLetId.Text, lblBranchID.Text)
            Dim Msg As frm_Msg
            If RslInsertPointinCloud Then
                If Opr = 1 Then
                    Msg = New frm_Msg("تمت عملية الاضافة بنجاح", False, 0)
                Else
                    Msg = New frm_Msg("تمت عملية التعديل بنجاح", False, 0)
                End If
                Msg.ShowDialog()
                DisableControls()

                Dim dttemp As New DataTable
                ' The grid is rebound to a fresh server query for this outlet and branch, so it
                ' shows what the server now holds.
                dttemp = POSBuissnes.PointOfSales.SelectPointInfoInServer(lblOutLetId.Text, lblBranchID.Text, _conStrServer)
                Dg_SupportNumber.DataSource = dttemp

                btn_StripSave.Enabled = False
                btn_StripUpdate.Enabled = False
                btnDelete.Enabled = False

            Else
                Msg = New frm_Msg("لم تتم عملية الاضافه", False, 0)
                Msg.ShowDialog()
            End If
        Catch ex As Exception
            Dim MsgErr As New frm_Msg("لم تتم عملية الاضافه", False, 0)
            MsgErr.ShowDialog()
        End Try


    End Sub
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        DeleteRecord()
    End Sub
    Private Sub btn_StripUpdate_Click(sender As Object, e As EventArgs) Handles btn_StripUpdate.Click
        Opr = 2
        EnableControls()
        btn_StripSave.Enabled = True

    End Sub
    Private Sub DeleteRecord()
        ' The second button, No, is the default, so pressing Enter does not delete.
        Dim Result As MsgBoxResult = MessageBox.Show(ChangeMessages("AreyousureyouwanttoDelete"), ChangeMessages("DeleteRecord"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        If Result = MsgBoxResult.Yes Then
            Opr = 3
            ' The delete uses the same call as a save, with type 3 and the values still in the
            ' text boxes from the last grid click.
            Dim RslInsertPointinCloud As Boolean = POSBuissnes.PointOfSales._SavePointInServer(_conStrServer, txtPointID.Text, txtArPointNm.Text, txtArPointNm.Text, 0, "", "", "", "", txtAnyDesk.Text.Trim, txtTeamViewer.Text.Trim, txtAnyDeskPasword.Text.Trim, Opr, CInt(txtPointID.Text.Trim), lblOutLetId.Text, lblBranchID.Text)
            EnableControls()
            If RslInsertPointinCloud Then
                Dim Msg2 As New frm_Msg(ChangeMessages("DeleteSuccessfully"), False, 0)
                Msg2.ShowDialog()
                DisableControls()

                Dim dttemp As New DataTable
                ' As after a save, the grid is reloaded from the server so the deleted row
                ' disappears.
                dttemp = POSBuissnes.PointOfSales.SelectPointInfoInServer(lblOutLetId.Text, lblBranchID.Text, _conStrServer)
                Dg_SupportNumber.DataSource = dttemp

                btn_StripSave.Enabled = False
                btn_StripUpdate.Enabled = False
                btnDelete.Enabled = False
            End If

        End If
    End Sub
    Private Sub btn_StripExit_Click(sender As Object, e As EventArgs) Handles btn_StripExit.Click
        Me.Close()
    End Sub

End Class
