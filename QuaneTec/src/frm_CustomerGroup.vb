' Maintains customer groups for the current company and branch through a form that pairs a tree of
' groups with an edit panel. Load fills the branch and status combos and builds the tree.
' Selecting a child node writes its group number into txtCustGNo, and that box's TextChanged
' handler fetches the group and fills the name, status, discount and flag fields. New and Update
' set Opr and unlock the fields, and Save calls AddNewRecord or UpdateRecord according to Opr,
' after validation; Delete first checks that the group has no customers. After every write the
' fields are cleared and locked and the tree is rebuilt.
Imports POSBuissnes

Public Class frm_CustomerGroup
#Region "Declaration"
    ''' <summary>
    ''' Any value other than 1 or 2, such as the initial 0 before New or Update is pressed, makes
    ''' Save do nothing.
    ''' </summary>
    Dim Opr As Integer   '1:New , 2:Update
    Dim Branch As Integer

    Public Sub New()
        ChangeLayoutLanguage()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub
#End Region

#Region "Load"
    Private Sub frmCustomerGroup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ChangeToolStripLanguage(ToolStrip2)
        ChangeLanguage(Me)

        ' Branches are filled first because the lookup, serial, save and delete calls all read
        ' cmbBranches.SelectedValue.
        gModule.fillBranches(cmbBranches, CompID, LocalBranchNo, lbl_BranchD)
        FillCustomerGroupStatusCombos(cmbCustGstatus)
        Call Load_CustomerGroups()

        If bSysIsAutoRepair Then
            ' StartPosition must be Manual for the new Location to be honoured; the form keeps its
            ' X position but is pinned to the top edge.
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New System.Drawing.Point(Me.Location.X, 0)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the whole tree: a root node tagged 0 with one child per group. Each child's Tag
    ''' holds column 0 (the group number) as a string, and its caption is column 1 in the Arabic
    ''' interface and column 4 otherwise.
    ''' </summary>
    Private Sub Load_CustomerGroups()
        TreeCustomerGroup.Nodes.Clear()

        ' add parent node
        Dim node As New TreeNode(ChangeMessages("CustomersGroup"))
        node.Tag = 0

        ' The groups come from LocalBranchNo, not from the branch currently chosen in cmbBranches.
        Dim ds As DataSet = CustomerGroup.GetAll_CustomerGroupInformations(CompID, LocalBranchNo)
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            If InterfaceLanguage = InterfaceArabic Then
                Dim chidnode As New TreeNode(ds.Tables(0).Rows(i)(1).ToString)
                chidnode.Tag = ds.Tables(0).Rows(i)(0).ToString
                node.Nodes.Add(chidnode)
            Else
                Dim chidnode As New TreeNode(ds.Tables(0).Rows(i)(4).ToString)
                chidnode.Tag = ds.Tables(0).Rows(i)(0).ToString
                node.Nodes.Add(chidnode)
            End If
        Next
        TreeCustomerGroup.Nodes.Add(node)

        ' The root is coloured red to set it apart from the group nodes.
        node.ForeColor = Color.Red
    End Sub
#End Region

#Region "Button"
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripNew.Click
        Opr = 1
        Call EnableControls()

        ' Clearing also fires TextChanged; Val("") is 0, so the group stored under 0 is looked up
        ' and loaded, or the fields are cleared.
        txtCustGNo.Clear()
        Call ClearComponetns()
        txtCustGNo.Enabled = True
        txtCustGNo.Focus()
        ' Setting Text fires txtCustGNo_TextChanged, which loads any group stored under this
        ' number; the lines below then reset discount, status and the flag for a new entry. The
        ' new number is the last serial plus one.
        txtCustGNo.Text = Val(CustomerGroup.GetLastSrl_CustomerGroup(CompID, cmbBranches.SelectedValue)) + 1
        txtCustGNo.SelectAll()
        txtGroupDiscount.Text = 0
        cmbCustGstatus.SelectedIndex = 0

        CB_IsSyriaCust.Checked = False
    End Sub
    ''' <summary>
    ''' Relies on a group having already been loaded into the fields by selecting it in the tree;
    ''' the number box is locked so the modify call targets that same group.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripUpdate.Click
        Opr = 2
        Call EnableControls()

        txtCustGNo.Enabled = False

        txtCustGName.Focus()
    End Sub
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripDelete.Click
        ' Only level-1 nodes are groups; with the root selected, Delete does nothing.
        If Me.TreeCustomerGroup.SelectedNode.Level = 1 Then
            Dim check As Integer = CustomerGroup.CheckChild(Me.TreeCustomerGroup.SelectedNode.Tag, CompID, cmbBranches.SelectedValue) 'Check if Group has customers
            ' Only a result of 1 blocks deletion; any other value goes on to DeleteRecord.
            If check = 1 Then
                If InterfaceLanguage = InterfaceArabic Then
                    Dim msg As New frm_Msg("لا يمكن الغاء هذه المجموعة, لأنها تحتوي عملاء", False, 0)
                    msg.ShowDialog()
                Else
                    Dim msg As New frm_Msg("Can't Cancel This Group, Because They Contain Customer", False, 0)
                    msg.ShowDialog()
                End If
                Exit Sub
            End If

            ' DeleteRecord removes the group by the number in txtCustGNo, which AfterSelect filled
            ' from this node.
            Call DeleteRecord()
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripSave.Click
        If Opr = 1 Then
            AddNewRecord()
        ElseIf Opr = 2 Then
            UpdateRecord()
        End If
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripRefresh.Click
        ' Abandons any edit: locks the fields, restores browse-mode buttons and reloads the tree.
        Call DisableControls()
        txtCustGNo.Clear()
        Call ClearComponetns()
        Load_CustomerGroups()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripExit.Click
        Me.Close()
    End Sub
#End Region

#Region "DbUserControl"
    Private Sub AddNewRecord()
        ' Validation returns True when the input is invalid, so the method stops there.
        If Validation() Then Exit Sub

        Dim CustomerGroup As New CustomerGroup(txtCustGNo.Text, txtCustGName.Text, cmbCustGstatus.SelectedValue, Val(txtGroupDiscount.Text), txtCustGNameEng.Text, CB_IsSyriaCust.Checked, cmbBranches.SelectedValue, CompID)
        Dim result As Integer = CustomerGroup.SaveCustomerGroup()
        ' 0 means saved. -1 (name already used) and 1 (failure) show a message and exit, leaving
        ' the fields editable for correction. Any other value falls through to the reset below
        ' without a message.
        If result = 0 Then
            If InterfaceLanguage = InterfaceArabic Then
                Dim msg As New frm_Msg("تمت عملية الحفظ", False, 0)
                msg.ShowDialog()
            Else
                Dim msg As New frm_Msg("Succeed.......Opration Saved", False, 0)
                msg.ShowDialog()
            End If
        ElseIf result = -1 Then
            If InterfaceLanguage = InterfaceArabic Then
                Dim msg As New frm_Msg("لم تتم عملية الحفظ, هذا الاسم مستخدم", False, 0)
                msg.ShowDialog()
            Else
                Dim msg As New frm_Msg("Worning.......This name Already Used !", False, 0)
                msg.ShowDialog()
            End If
            Exit Sub
        ElseIf result = 1 Then
            If InterfaceLanguage = InterfaceArabic Then
                Dim msg As New frm_Msg("لم تتم عملية الحفظ", False, 0)
                msg.ShowDialog()
            Else
                Dim msg As New frm_Msg("Fail.... !", False, 0)
                msg.ShowDialog()
            End If
            Exit Sub
        End If

        Call DisableControls()
        Call ClearComponetns()
        Load_CustomerGroups()

        ' The number box is cleared only when gCustomerForm is False; otherwise the saved number
        ' stays in it.
        If QuaneTec.gModule.gCustomerForm = False Then
            txtCustGNo.Clear()
        End If
    End Sub
    Private Sub UpdateRecord()
        If Validation() Then Exit Sub

        ' The comparison below with MsgBoxResult.Yes works because DialogResult.Yes and
        ' MsgBoxResult.Yes share the value 6.
        Dim result As MsgBoxResult
        If InterfaceLanguage = InterfaceArabic Then
            result = MessageBox.Show("هل أنت متأكد من تعديل السجل ؟", "تعديل سجل", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        Else
            result = MessageBox.Show("Are you sure you want to update information ?", "Edit", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        End If

        ' Only Yes writes, and the dialog's default button is No. The number is read from the
        ' locked txtCustGNo, so it is the group that was loaded.
        If result = MsgBoxResult.Yes Then
            Call CustomerGroup.ModifyCustomerGroup(Val(txtCustGNo.Text), txtCustGName.Text, cmbCustGstatus.SelectedValue, Val(txtGroupDiscount.Text), txtCustGNameEng.Text, CB_IsSyriaCust.Checked, cmbBranches.SelectedValue, CompID)

            Dim msg As New frm_Msg(ChangeMessages("UpdateSuccessfully"), False, 0)
            msg.ShowDialog()

            Call ClearComponetns()
            Call DisableControls()
            Load_CustomerGroups()

            txtCustGNo.Clear()
        End If
    End Sub
    Private Sub DeleteRecord()
        ' Re-checks that a group node is selected and asks for confirmation, defaulting to No,
        ' before removing the group with the current branch and company.
        If Me.TreeCustomerGroup.SelectedNode.Level = 1 Then
            Dim result As MsgBoxResult = MessageBox.Show(ChangeMessages("AreyousureyouwanttoDelete"), ChangeMessages("DeleteRecord"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            If result = MsgBoxResult.Yes Then
                CustomerGroup.RemoveCustomerGroup(Val(txtCustGNo.Text), cmbBranches.SelectedValue, CompID)

                Dim msg As New frm_Msg(ChangeMessages("DeleteSuccessfully"), False, 0)
                msg.ShowDialog()

                Call ClearComponetns()
                Call DisableControls()
                Load_CustomerGroups()

                txtCustGNo.Clear()
            End If
        End If
    End Sub
#End Region

#Region "CustomFunction"
    ''' <summary>
    ''' Leaves txtCustGNo and the status combo untouched, so callers clear the number themselves.
    ''' The discount is reset to 0 rather than blank.
    ''' </summary>
    Private Sub ClearComponetns()
        txtCustGName.Clear()
        txtCustGNameEng.Text = ""
        txtGroupDiscount.Text = 0
        CB_IsSyriaCust.Checked = False
    End Sub
    ''' <summary>
    ''' Returns True on invalid input and stops at the first failing check. The order is number,
    ''' name, status, discount; the CheckEmptyText branches show no message of their own here.
    ''' Example: discount "abc" fails the numeric check, and "150" fails the last check.
    ''' </summary>
    Private Function Validation() As Boolean
        If CheckEmptyText(txtCustGNo) = True Then
            Return True
        ElseIf Not IsNumeric(txtCustGNo.Text) Then
            Dim Msg As New frm_Msg(ChangeMessages("PleaseEnterNumbersOnly"), False, 0)
            Msg.ShowDialog()
            txtCustGNo.Focus()
            txtCustGNo.SelectAll()
            Return True
        ElseIf CheckEmptyText(txtCustGName) = True Then
            Return True
        ElseIf cmbCustGstatus.SelectedIndex = -1 Then
            Dim Msg As New frm_Msg(ChangeMessages("PleaseSelectaGroupStatus"), False, 0)
            Msg.ShowDialog()
            cmbCustGstatus.Focus()
            Return True
        ElseIf CheckEmptyText(txtGroupDiscount) = True Then
            Return True
        ElseIf Not IsNumeric(txtGroupDiscount.Text) Then
            Dim Msg As New frm_Msg(ChangeMessages("PleaseEnterNumbersOnly"), False, 0)
            Msg.ShowDialog()
            txtGroupDiscount.Focus()
            txtGroupDiscount.SelectAll()
            Return True
        ElseIf txtGroupDiscount.Text > 100 Then
            Dim Msg As New frm_Msg(ChangeMessages("DiscountmayNOTbemorethan100"), False, 0)
            Msg.ShowDialog()
            txtGroupDiscount.Focus()
            txtGroupDiscount.SelectAll()
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Edit mode: every button except Save is disabled, including Exit. Refresh is not touched
    ''' here, so it stays available as the way to cancel.
    ''' </summary>
    Private Sub EnableControls()
        Call DisableButtons()
        txtCustGName.Enabled = True
        txtCustGNameEng.Enabled = True
        txtCustGNo.Enabled = True
        cmbCustGstatus.Enabled = True
        txtGroupDiscount.Enabled = True
        CB_IsSyriaCust.Enabled = True
    End Sub
    ''' <summary>
    ''' Browse mode: Update and Delete stay off until AfterSelect picks an existing group.
    ''' </summary>
    Private Sub EnableButtons()
        btn_StripNew.Enabled = True
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = True
        btn_StripSave.Enabled = False
    End Sub
    Private Sub DisableControls()
        Call EnableButtons()
        txtCustGName.Enabled = False
        txtCustGNameEng.Enabled = False
        txtCustGNo.Enabled = False
        cmbCustGstatus.Enabled = False
        CB_IsSyriaCust.Enabled = False
        txtGroupDiscount.Enabled = False
    End Sub
    Private Sub DisableButtons()
        btn_StripNew.Enabled = False
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = False
        btn_StripSave.Enabled = True
    End Sub
#End Region

#Region "Textbox"
    Private Sub txtCustGName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustGName.GotFocus
        ' Uses the second installed input language, when there is one.
        If InputLanguage.InstalledInputLanguages.Count > 1 Then InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(1)
    End Sub
    Private Sub txtCustGNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCustGNo.KeyPress, cmbCustGstatus.KeyPress, txtGroupDiscount.KeyPress, txtCustGName.KeyPress
        ' Enter moves focus to the next control by sending Tab; the same handler serves the four
        ' controls listed.
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = 13 Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
    ''' <summary>
    ''' Fires on every change, whether from typing, New, AfterSelect or Clear. Typing "12" runs a
    ''' lookup for 1 and then for 12. A match fills the fields from columns 1–4 (name, status value,
    ''' discount, English name); no match clears them.
    ''' </summary>
    Private Sub txtCustGNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustGNo.TextChanged
        Dim ds As DataSet = CustomerGroup.GetCustomerGroup_ByID(Val(txtCustGNo.Text), CompID, cmbBranches.SelectedValue)
        If ds.Tables(0).Rows.Count > 0 Then
            txtCustGName.Text = ds.Tables(0).Rows(0)(1).ToString
            cmbCustGstatus.SelectedValue = ds.Tables(0).Rows(0)(2)
            txtGroupDiscount.Text = ds.Tables(0).Rows(0)(3).ToString
            txtCustGNameEng.Text = ds.Tables(0).Rows(0)(4).ToString
            ' A null flag in the database is shown as unchecked.
            CB_IsSyriaCust.Checked = IIf(IsDBNull(ds.Tables(0).Rows(0)("IsSyriaCust")), 0, ds.Tables(0).Rows(0)("IsSyriaCust").ToString)
        Else
            ClearComponetns()
        End If
    End Sub

    Private Sub TreeCustomerGroup_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeCustomerGroup.AfterSelect
        ' The root's Tag is 0, so it is also looked up, but level 0 is always treated like a
        ' missing group.
        Dim ds As DataSet = CustomerGroup.GetCustomerGroup_ByID(Me.TreeCustomerGroup.SelectedNode.Tag, CompID, cmbBranches.SelectedValue)
        If ds.Tables(0).Rows.Count = 0 Or Me.TreeCustomerGroup.SelectedNode.Level = 0 Then
            txtCustGNo.Clear()
            Call ClearComponetns()
            btn_StripUpdate.Enabled = False
            btn_StripDelete.Enabled = False
        Else
            btn_StripUpdate.Enabled = True
            btn_StripDelete.Enabled = True
            ' Setting the number triggers txtCustGNo_TextChanged, which fills the rest of the
            ' fields.
            txtCustGNo.Text = ds.Tables(0).Rows(0)(0).ToString
        End If
    End Sub

    Private Sub txtGroupDiscount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGroupDiscount.Leave
        ' A blank discount becomes 0 when focus leaves, so the empty check in Validation is not
        ' hit.
        If txtGroupDiscount.Text = "" Then
            txtGroupDiscount.Text = 0
        End If

    End Sub
    Private Sub txtCustGName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustGName.LostFocus
        ' Switches back to the first installed input language after the name box loses focus.
        InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(0)
    End Sub
    Private Sub txtCustGNameEng_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustGNameEng.GotFocus
        InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(0)
    End Sub
    Private Sub txtCustGNameEng_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCustGNameEng.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = 13 Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub txtCustGName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCustGName.Validating
        ' When the English name is blank, it is copied from the name as a fallback.
        If txtCustGNameEng.Text.Trim = "" Then
            txtCustGNameEng.Text = txtCustGName.Text
        End If
    End Sub
#End Region

    Private Sub frmCustomerGroup_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        VisibleBtn(Me, Me.MdiParent)
    End Sub
End Class
