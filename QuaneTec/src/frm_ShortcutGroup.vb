Imports POSBuissnes
''' <summary>
''' The touch groups (combos) that the sales screen shows: made with a number typed by the user and
''' shown under a sub group, changed, and removed.
''' </summary>
Public Class frm_ShortcutGroup
    ''' <summary>
    ''' One instance serves the search, insert, update and delete calls.
    ''' </summary>
    Dim oShortcutGroup As New ShortcutGroup

    Public Sub New()
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
    End Sub

    Private Sub frmShortcutGroup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The sub group list is filled before the translation and the grid.
        FillSubCategoryCombo(0, cmbSubCat, CompID, LocalBranchNo, True)
        ChangeLanguage(Me)
        FillGroups()
    End Sub

    Private Sub FillGroups()
        ' The grid is reloaded this way after each add, change and delete.
        gvShortcutGroup.DataSource = oShortcutGroup.ShorcutGroup_Search("", "").Tables(0)
    End Sub

    ''' <summary>The chosen group's fields, ready to be changed.</summary>
    Private Sub gvShortcutGroup_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles gvShortcutGroup.CellClick
        ' Header clicks (RowIndex -1) are ignored.
        If e.RowIndex < 0 Then Exit Sub
        Dim r As DataGridViewRow = gvShortcutGroup.Rows(e.RowIndex)
        txtComboId.Text = r.Cells("Combo_Id").Value.ToString
        txtNameA.Text = r.Cells("Combo_Name_A").Value.ToString
        txtNameE.Text = r.Cells("Combo_Name_E").Value.ToString
        cmbSubCat.SelectedValue = r.Cells("Sub_Cat_ID").Value
        ' Equals(True) shows a null or False flag as unchecked without a conversion error.
        CB_Active.Checked = r.Cells("Effective").Value.Equals(True)
        CB_Isvisible.Checked = r.Cells("Show_Combo").Value.Equals(True)
        CB_FamilyCombo.Checked = r.Cells("isFamilyCombo").Value.Equals(True)
        ' A null period leaves the picker at its previous value, which may be a date shown for an
        ' earlier row.
        If Not IsDBNull(r.Cells("Combo_Period_M_Frome").Value) Then dtpFrom.Value = r.Cells("Combo_Period_M_Frome").Value
        If Not IsDBNull(r.Cells("Combo_Period_M_To").Value) Then dtpTo.Value = r.Cells("Combo_Period_M_To").Value
        If Not IsDBNull(r.Cells("Combo_Period_H_Frome").Value) Then dtpFromTime.Value = r.Cells("Combo_Period_H_Frome").Value
        If Not IsDBNull(r.Cells("Combo_Period_H_To").Value) Then dtpToTime.Value = r.Cells("Combo_Period_H_To").Value
    End Sub

    ''' <summary>True means stop: the group's number and its name are required.</summary>
    Private Function Validation() As Boolean
        ' A blank or non-numeric number, such as "12a", stops the save. After that only the Arabic
        ' name is required; the English name may be empty.
        If Not IsNumeric(txtComboId.Text) Then
            Dim msg As New frm_Msg(ChangeMessages("PleaseEnterGroupShortcutNumber"), False, 0)
            msg.ShowDialog()
            txtComboId.Focus()
            Return True
        End If
        Return CheckEmptyText(txtNameA)
    End Function

    Private Sub btn_Add_Click(sender As Object, e As EventArgs) Handles btn_Add.Click
        If Validation() Then Exit Sub
        ' The month period is sent as dates only, while the hour period keeps the pickers' full
        ' values. Val(… & "") turns a missing sub group into 0. The grid is reloaded whether or
        ' not the insert reports success.
        If oShortcutGroup.ShorcutGroup_Insert(txtComboId.Text, CB_Active.Checked, CB_Isvisible.Checked, txtNameA.Text, txtNameE.Text, dtpFrom.Value.Date, dtpTo.Value.Date, dtpFromTime.Value, dtpToTime.Value, "", Val(cmbSubCat.SelectedValue & ""), 0, CB_FamilyCombo.Checked) Then
            Dim msg As New frm_Msg(ChangeMessages("SaveComplitedSuccesfully"), False, 0)
            msg.ShowDialog()
        End If
        FillGroups()
    End Sub

    Private Sub btn_Change_Click(sender As Object, e As EventArgs) Handles btn_Change.Click
        ' A change needs a current grid row.
        If gvShortcutGroup.CurrentRow Is Nothing OrElse Validation() Then Exit Sub
        If MessageBox.Show(ChangeMessages("Doyouwanttocontinuetheprocessofmodifytheshortcutgroup"), ChangeMessages("Shortcutgroupinformation"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Exit Sub
        ' The new sub group comes from the combo and the old one from the grid row (last
        ' argument), so a group can be moved. The group number comes from the text box.
        If oShortcutGroup.ShorcutGroup_Update(txtComboId.Text, CB_Active.Checked, CB_Isvisible.Checked, txtNameA.Text, txtNameE.Text, dtpFrom.Value.Date, dtpTo.Value.Date, dtpFromTime.Value, dtpToTime.Value, "", Val(cmbSubCat.SelectedValue & ""), 0, CB_FamilyCombo.Checked, gvShortcutGroup.CurrentRow.Cells("Sub_Cat_ID").Value) Then
            Dim msg As New frm_Msg(ChangeMessages("UpdateSuccessfully"), False, 0)
            msg.ShowDialog()
        End If
        FillGroups()
    End Sub

    Private Sub btn_Delete_Click(sender As Object, e As EventArgs) Handles btn_Delete.Click
        If gvShortcutGroup.CurrentRow Is Nothing Then Exit Sub
        If MessageBox.Show(ChangeMessages("AreYouSureDeleteGroupShortCut"), ChangeMessages("Shortcutgroupinformation"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Exit Sub
        ' Deletion is keyed by the current grid row's number and sub group, not by the text boxes.
        ' No success message is shown.
        oShortcutGroup.ShorcutGroup_Delete(gvShortcutGroup.CurrentRow.Cells("Combo_Id").Value, gvShortcutGroup.CurrentRow.Cells("Sub_Cat_ID").Value)
        FillGroups()
    End Sub

    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub
End Class
