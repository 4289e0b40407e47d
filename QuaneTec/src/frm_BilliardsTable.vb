' Shows billiard tables from clsBilliardsTables.SelectAll_Tables in dgvDetails and opens
' Frm_AddBilliardsTables as an MDI child of this form's parent, in "ADD" mode or in "View" mode
' with a row's R_ID. The grid is refilled on load, on refresh, after a successful delete, after a
' double-click, and on activation when Frm_AddBilliardsTables.HaveChanged is set. Handlers that
' act on a row find it by scanning for the first selected row.
Imports POSBuissnes
Public Class frm_BilliardsTable

    Private Opr As Integer
    Private frmstr As New frm_Store
    Public Sub New()

        ' This runs before InitializeComponent, so whatever it sets is in place before the
        ' designer builds the controls.
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub UpdateRecord()
        If Validation() = True Then
            Exit Sub
        End If

        Dim MsgAns As MsgBoxResult
        If MsgAns = MsgBoxResult.Yes Then
            Dim ofrm As New frm_Msg(ChangeMessages("UpdateSuccessfully"), False, 0)
        End If
    End Sub

    ''' <summary>
    ''' Browsing state: only New and Exit can be clicked.
    ''' </summary>
    Private Sub EnableButtons()
        btn_StripNew.Enabled = True
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = True
        btn_StripSave.Enabled = False
    End Sub

    ''' <summary>
    ''' Editing state: only Save can be clicked.
    ''' </summary>
    Private Sub DisableButtons()
        btn_StripNew.Enabled = False
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = False
        btn_StripSave.Enabled = True
    End Sub

    Private Function Validation() As Boolean

        Return True
    End Function

    ''' <summary>
    ''' Enter acts like Tab by sending a Tab keystroke, which moves focus to the next control.
    ''' </summary>
    Private Sub txtCardName_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Activated fires each time this form regains focus, for example after an add or view child is
    ''' closed. The reload happens only when the shared HaveChanged flag is set.
    ''' </summary>
    Private Sub frmBilliardsTable_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        If (Frm_AddBilliardsTables.HaveChanged) Then
            FillData()

        End If
    End Sub

    Private Sub frmBilliardsTable_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        VisibleBtn(Me, Me.MdiParent)
    End Sub

    ''' <summary>
    ''' Language is applied to the toolstrip, the controls and the grid headers before the first
    ''' fill.
    ''' </summary>
    Private Sub frmAddWaitTable_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ChangeToolStripLanguage(ToolStrip1)
        ChangeLanguage(Me)
        ChangeLanguageGrid(Me.dgvDetails)
        FillData()
    End Sub

    Private Sub FillData()
        ' The DataSource is replaced with a new query result each time, and the R_ID column read
        ' by the row handlers comes from this table.
        Dim RoomHeaderDetails As DataTable = POSBuissnes.clsBilliardsTables.SelectAll_Tables
        Me.dgvDetails.DataSource = RoomHeaderDetails
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btn_StripExit.Click
        Me.Close()
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btn_StripNew.Click
        ' Zero is passed as the id because a new record has none yet. Show is modeless, so this
        ' returns at once.
        Dim ofrm As New Frm_AddBilliardsTables("ADD", 0)
        ofrm.MdiParent = Me.MdiParent
        ofrm.Show()
    End Sub

    Private Sub dgvDetails_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles dgvDetails.MouseDoubleClick
        If dgvDetails.Rows.Count > 0 Then
            Dim i As Integer
            ' If no row is selected, the loop ends with i equal to Rows.Count. For example, with 3
            ' rows and none selected, i is 3 and the check below skips opening.
            For i = 0 To dgvDetails.Rows.Count - 1
                If dgvDetails.Rows(i).Selected Then
                    Exit For
                End If
            Next
            If i < dgvDetails.Rows.Count Then
                Dim ofrm As New Frm_AddBilliardsTables("View", dgvDetails.Item("R_ID", i).Value.ToString)
                ofrm.MdiParent = Me.MdiParent
                ofrm.Show()
            End If
        End If
        ' This runs as soon as Show returns, while the view form is still open. Later changes are
        ' picked up through Activated.
        FillData()
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btn_StripDelete.Click
        DeleteRecord()
    End Sub

    Private Sub DeleteRecord()
        Dim dtCheck As New DataTable
        If dgvDetails.Rows.Count > 0 Then
            Dim i As Integer
            For i = 0 To dgvDetails.Rows.Count - 1
                If dgvDetails.Rows(i).Selected Then
                    Exit For
                End If
            Next
            If i = dgvDetails.Rows.Count Then Exit Sub
            ' A non-empty result means the table is in use, so the delete is refused.
            dtCheck = POSBuissnes.clsBilliardsTables.Check_TableIfUsedByID(dgvDetails.Item("R_ID", i).Value.ToString)
            If dtCheck.Rows.Count > 0 Then
                Dim ofrmm As New frm_Msg(ChangeMessages("CanNotDeleteThisTableBecauseBusy"), False, 0)
                ofrmm.ShowDialog()
                Exit Sub
            End If

            ' Button2 (No) is the default, so pressing Enter declines. DialogResult.Yes and
            ' MsgBoxResult.Yes are both 6, so the comparison below holds.
            Dim MsgAns As MsgBoxResult = MessageBox.Show(ChangeMessages("AreYouSureToDeleteThisTable"), ChangeMessages("DeletetRecord"), _
                MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            If MsgAns = MsgBoxResult.Yes Then
                Dim IsDeleted As Integer = 0
                IsDeleted = POSBuissnes.clsBilliardsTables.DeleteOneTableBilliard(dgvDetails.Item("R_ID", i).Value.ToString)
                ' Only a return of 1 counts as success. Any other value shows the failure message
                ' and leaves the grid as it is.
                If IsDeleted = 1 Then
                    Dim ofrm As New frm_Msg(ChangeMessages("DeleteSuccessfully"), False, 0)
                    ofrm.ShowDialog()
                    FillData()
                Else
                    Dim ofrm As New frm_Msg(ChangeMessages("DeletenotcompletedSuccessfully"), False, 0)
                    ofrm.ShowDialog()

                End If
            End If
        End If
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btn_StripRefresh.Click
        FillData()
    End Sub

    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btn_StripUpdate.Click
        If dgvDetails.Rows.Count > 0 Then
            Dim i As Integer
            For i = 0 To dgvDetails.Rows.Count - 1
                If dgvDetails.Rows(i).Selected Then
                    Exit For
                End If
            Next
            If i = dgvDetails.Rows.Count Then Exit Sub
            ' Update opens the same "View" form as a double-click, passing the selected row's
            ' R_ID.
            Dim ofrm As New Frm_AddBilliardsTables("View", dgvDetails.Item("R_ID", i).Value.ToString)
            ofrm.MdiParent = Me.MdiParent
            ofrm.Show()
        End If
    End Sub

End Class
