''' <summary>
''' A Windows Forms screen for browsing and maintaining user groups. Load_TreeUserGroup builds a
''' tree with one root node tagged 0 and one child node per group, tagged with the group's ID.
''' Selecting a child fills the three text boxes. The New and Update buttons record a mode in Opr,
''' which the Save button and the Enter key in txtUserGroupEDesc later read to choose between
''' AddNewRecord and UpdateRecord. Every successful add, update or delete clears the fields, locks
''' the inputs and rebuilds the tree, so the tree always reflects the stored rows after a change.
''' </summary>
Public Class frm_UserGroups
    Dim Opr As Integer
    Dim frmstr As New frm_Store

    Public Sub New()
        ChangeLayoutLanguage()
        InitializeComponent()
    End Sub
    Private Sub frmUserGroups_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        VisibleBtn(Me, Me.MdiParent)
    End Sub

    Private Sub frmUserGroups_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ChangeToolStripLanguage(ToolStrip1)
        ChangeLanguage(Me)
        Load_TreeUserGroup()

        ' In auto-repair mode the form keeps its horizontal position but is pinned to the top edge
        ' of the screen.
        If bSysIsAutoRepair Then
            StartPosition = FormStartPosition.Manual

            Location = New Point(Location.X, 0)
        End If

    End Sub

    Private Sub Load_TreeUserGroup()


        ' The tree is rebuilt from scratch on each call, so any selection or expansion the user
        ' had is lost.
        TreeUserGroup.Nodes.Clear()
        Dim i As Integer
        Dim rsUserGroups As DataSet

        Dim MainNode As Windows.Forms.TreeNode

        MainNode = New Windows.Forms.TreeNode(ChangeMessages("UserGroups"))

        ' Tag 0 marks the root; AfterSelect and the delete path rely on the node level rather than
        ' this tag to tell it apart.
        MainNode.Tag = 0

        rsUserGroups = UserGroups.GetAll_UserGroupInformations

        For i = 0 To rsUserGroups.Tables(0).Rows.Count - 1

            Dim UserGroupsNode As Windows.Forms.TreeNode
            ' Column 1 of each row supplies the node text and column 0 supplies the ID tag.
            UserGroupsNode = New Windows.Forms.TreeNode(rsUserGroups.Tables(0).Rows(i).Item(1).ToString)
            UserGroupsNode.Tag = rsUserGroups.Tables(0).Rows(i).Item(0).ToString

            MainNode.Nodes.Add(UserGroupsNode)

        Next i

        Me.TreeUserGroup.Nodes.Add(MainNode)
        MainNode.ForeColor = Color.Red

    End Sub

    Private Sub TreeUserGroup_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeUserGroup.AfterSelect
        Dim rsUserGroups As DataSet

        rsUserGroups = UserGroups.GetUserGroupInformations_ByID(TreeUserGroup.SelectedNode.Tag)

        ' The root node, or a tag whose group no longer exists, clears and locks the form instead
        ' of showing details.
        If rsUserGroups.Tables(0).Rows.Count = 0 Or TreeUserGroup.SelectedNode.Level = 0 Then
            ClearComponetns()
            DisableControls()
        Else
            EnableControls()
            btn_StripUpdate.Enabled = True
            btn_StripDelete.Enabled = True
            btn_StripSave.Enabled = False

            ' Setting the ID fires txtUserGroupID_TextChanged, which reloads both descriptions,
            ' and setting txtUserGroupADesc then copies its text into txtUserGroupEDesc.
            ' txtUserGroupEDesc is therefore assigned last so that it keeps its own stored value.
            txtUserGroupID.Text = rsUserGroups.Tables(0).Rows(0)(0).ToString
            txtUserGroupADesc.Text = rsUserGroups.Tables(0).Rows(0)(1).ToString
            txtUserGroupEDesc.Text = rsUserGroups.Tables(0).Rows(0)(2).ToString
            txtUserGroupADesc.Focus()
        End If
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btn_StripNew.Click

        Opr = BtnState.ADDNEW
        EnableControls()

        txtUserGroupID.Clear()

        ' This also clears the ID, so the next-number suggestion below replaces whatever was
        ' there.
        ClearComponetns()
        txtUserGroupID.Enabled = True
        txtUserGroupID.Focus()
        ' For example, if the last serial is "7", Val gives 7 and the box shows 8. The change also
        ' triggers a lookup by that ID, which clears the descriptions when no group has it yet.
        txtUserGroupID.Text = Val(UserGroups.GetLastSrl_UserGroup()) + 1

        txtUserGroupID.SelectAll()

    End Sub

    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btn_StripUpdate.Click
        Opr = BtnState.UPDATE_
        EnableControls()
        ' The ID is locked during an update because UpdateRecord uses it as the key of the row to
        ' modify.
        txtUserGroupID.Enabled = False
        txtUserGroupADesc.Focus()
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btn_StripDelete.Click
        If TreeUserGroup.SelectedNode.Level = DepartmentTreeLevels.Child Then

            Dim isChildDisc As Integer
            Dim msg As frm_Msg

            ' A result of 1 blocks the delete, and any other value lets DeleteRecord ask for
            ' confirmation.
            isChildDisc = UserGroups.CheckChild(TreeUserGroup.SelectedNode.Tag)

            If isChildDisc = 1 Then
                msg = New frm_Msg(ChangeMessages("Thisgroupcannotbecanceledbecauseitcontainsuserinformation"), False, MsgBoxStyle.OkOnly)
                msg.ShowDialog()
            Else
                DeleteRecord()
                Me.txtUserGroupID.Clear()

            End If
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btn_StripSave.Click
        SaveRecordChanges()
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btn_StripRefresh.Click
        DisableControls()
        Me.txtUserGroupID.Clear()
        ClearComponetns()
        Load_TreeUserGroup()
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btn_StripExit.Click
        Me.Close()
    End Sub

    Private Sub SaveRecordChanges()
        ' When Opr holds neither mode, for instance before New or Update has been pressed, nothing
        ' is saved. Opr is not reset after a save.
        If (Opr = BtnState.ADDNEW) Then
            AddNewRecord()
        ElseIf (Opr = BtnState.UPDATE_) Then
            UpdateRecord()
        End If
    End Sub

    Private Sub AddNewRecord()

        Dim retVal As Integer

        Dim msgs As frm_Msg

        ' Validation returns True when the input is invalid, so True aborts the add.
        If Validation() Then Exit Sub

        Dim userGroup As New UserGroups(txtUserGroupID.Text, txtUserGroupADesc.Text, txtUserGroupEDesc.Text)
        retVal = userGroup.SaveUserGroup

        ' SaveUserGroup reports 0 for success, -1 for a duplicate name and 1 for failure. The two
        ' error cases return early and keep the user's input in the boxes.
        If retVal = 0 Then

            msgs = New frm_Msg(ChangeMessages("SavedSuccessfully"), False, MsgBoxStyle.OkOnly)
            msgs.ShowDialog()

        ElseIf retVal = -1 Then
            msgs = New frm_Msg(ChangeMessages("WorningThisnameAlreadyUsed"), False, MsgBoxStyle.OkOnly)
            msgs.ShowDialog()
            Exit Sub

        ElseIf retVal = 1 Then
            msgs = New frm_Msg(ChangeMessages("SaveFail"), False, MsgBoxStyle.OkOnly)
            msgs.ShowDialog()
            Exit Sub
        End If


        DisableControls()
        ClearComponetns()
        Load_TreeUserGroup()
        txtUserGroupID.Clear()

    End Sub

    Private Sub UpdateRecord()

        Dim retVal As Integer
        Dim msgs As frm_Msg

        If Validation() Then Exit Sub

        ' MessageBox.Show returns a DialogResult, and its Yes value equals vbYes, so the integer
        ' comparison below works. The dialog defaults to No.
        retVal = MessageBox.Show(ChangeMessages("AreYouSureYouWantToUpdateInformation"), ChangeMessages("EditRecord"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)

        If retVal = vbYes Then

            UserGroups.ModifyUserGroup(Val(Me.txtUserGroupID.Text), txtUserGroupADesc.Text, txtUserGroupEDesc.Text)
            msgs = New frm_Msg(ChangeMessages("UpdateSuccessfully"), False, MsgBoxStyle.OkOnly)
            msgs.ShowDialog()
            ClearComponetns()
            DisableControls()
            Load_TreeUserGroup()
            txtUserGroupID.Clear()
        End If

    End Sub

    Private Sub DeleteRecord()

        Dim retVal As Integer
        Dim msgs As frm_Msg

        ' The level is checked again here as well as in btnDelete_Click.
        If TreeUserGroup.SelectedNode.Level = DepartmentTreeLevels.Child Then
            retVal = MessageBox.Show(ChangeMessages("AreyousureyouwanttoDelete"), ChangeMessages("DeleteRecord"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)

            If retVal = vbYes Then
                ' The group is removed by the ID shown in the text box rather than by the selected
                ' node's tag.
                UserGroups.RemoveUserGroup(Val(Me.txtUserGroupID.Text))
                msgs = New frm_Msg(ChangeMessages("DeleteSuccessfully"), False, MsgBoxStyle.OkOnly)
                msgs.ShowDialog()
                ClearComponetns()
                DisableControls()
                Load_TreeUserGroup()
            End If
        End If
    End Sub

    Private Sub EnableControls()

        ' Despite its name, this puts the form in edit mode: only Save stays enabled and the two
        ' description boxes unlock.
        Call DisableButtons()

        txtUserGroupADesc.Enabled = True
        txtUserGroupEDesc.Enabled = True


    End Sub

    Private Sub EnableButtons()
        btn_StripNew.Enabled = True
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = True
        btn_StripSave.Enabled = False

    End Sub

    Private Sub DisableControls()

        ' This returns the form to browse mode: only New and Exit are enabled and the descriptions
        ' are read-only.
        Call EnableButtons()

        txtUserGroupADesc.Enabled = False
        txtUserGroupEDesc.Enabled = False

    End Sub

    Private Sub DisableButtons()
        btn_StripNew.Enabled = False
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = False
        btn_StripSave.Enabled = True
    End Sub

    Private Function Validation() As Boolean

        ' The checks run in order (ID present, ID numeric, first description present) and stop at
        ' the first failure. txtUserGroupEDesc is not checked.
        If CheckEmptyText(txtUserGroupID) Then
            Return True
        ElseIf Not IsNumeric(txtUserGroupID.Text) Then
            Dim msg As New frm_Msg(ChangeMessages("PleaseEnterNumbersOnly"), False, MsgBoxStyle.OkOnly)
            msg.ShowDialog()
            txtUserGroupID.Focus()
            txtUserGroupID.SelectAll()
            Return True
        ElseIf CheckEmptyText(txtUserGroupADesc) Then
            Return True

        End If

        Return False

    End Function

    Private Sub ClearComponetns()

        Me.txtUserGroupID.Clear()
        Me.txtUserGroupADesc.Clear()
        Me.txtUserGroupEDesc.Clear()

    End Sub

    Private Sub txtUserGroupADesc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtUserGroupADesc.KeyPress, txtUserGroupEDesc.KeyPress
        Dim keyAscii As Short

        ' Enter arrives as character 13, which equals Keys.Enter, and is turned into a Tab so that
        ' focus moves to the next control.
        keyAscii = Asc(e.KeyChar)
        If keyAscii = System.Windows.Forms.Keys.Enter Then System.Windows.Forms.SendKeys.Send("{TAB}")

    End Sub

    Private Sub txtUserGroupID_TextChanged(sender As Object, e As EventArgs) Handles txtUserGroupID.TextChanged
        Dim rsItems As DataSet

        ' Every keystroke in the ID box triggers a lookup. When no group matches, both description
        ' boxes are emptied.
        rsItems = UserGroups.GetUserGroupInformations_ByID(Val(txtUserGroupID.Text))

        If rsItems.Tables(0).Rows.Count > 0 Then
            txtUserGroupADesc.Text = rsItems.Tables(0).Rows(0).Item(1).ToString
            txtUserGroupEDesc.Text = rsItems.Tables(0).Rows(0).Item(2).ToString


        Else
            txtUserGroupADesc.Clear()
            txtUserGroupEDesc.Clear()
        End If
    End Sub

    Private Sub txtUserGroupADesc_TextChanged(sender As Object, e As EventArgs) Handles txtUserGroupADesc.TextChanged
        ' Each edit of txtUserGroupADesc overwrites txtUserGroupEDesc, so any distinct text must
        ' be entered in txtUserGroupEDesc afterwards.
        txtUserGroupEDesc.Text = txtUserGroupADesc.Text
    End Sub

    Private Sub txtUserGroupEDesc_KeyDown(sender As Object, e As KeyEventArgs) Handles txtUserGroupEDesc.KeyDown
        If (e.KeyCode = Keys.Enter) Then

            ' Pressing Enter here saves in the current Opr mode, and the KeyPress handler then
            ' sends the Tab.
            SaveRecordChanges()
        End If
    End Sub
End Class
