Imports POSBuissnes
Public Class frm_InvoiceCustomerGroup
    ''' <summary>
    ''' Operation mode for Save. The New button sets it to 1 and the Update button sets it to 2, and
    ''' btnSave_Click dispatches on it. While it is still 0 at startup, Save does nothing.
    ''' </summary>
    Private Opr As Integer

    Sub New()
        ' Runs before InitializeComponent, so the layout-language change is in place before the
        ' designer creates the controls.
        SharedFunction.ChangeLayoutLanguage()

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub frmInvoiceCustomerGroup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SharedFunction.ChangeToolStripLanguage(ToolStrip2)
        ' The status combo is filled before the tree is built and any node can be selected.
        ' AfterSelect and TextChanged both pass its SelectedValue into their group lookups.
        FillCustomerGroupStatusCombos(Me.cmbCustGstatus)
        Load_CustomerGroups()
        ' In this mode the form is pinned to the top edge of the screen, keeping its horizontal
        ' position.
        If bSysIsAutoRepair = True Then
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(Me.Location.X, 0)
        End If
        ' Runs last, after the toolstrip, combo and tree already hold their content.
        SharedFunction.ChangeLanguage(Me)
    End Sub

    ''' <summary>
    ''' Rebuilds the tree from scratch: one root node with Tag 0 and one child per group row. Column
    ''' 0 (the group number, stored as a string) goes in each child's Tag. Column 1 or column 4
    ''' supplies the caption, depending on interface language. Other handlers tell groups (Level 1)
    ''' from the root (Level 0) by level alone.
    ''' </summary>
    Private Sub Load_CustomerGroups()
        Dim Customer_Group As DataSet
        Dim i As Integer
        Me.TreeCustomerGroup.Nodes.Clear()

        Dim Menu As TreeNode
        If InterfaceLanguage = InterfaceArabic Then
            Menu = New TreeNode("مجموعات العملاء")
        Else
            Menu = New TreeNode("Customers Group")

        End If

        ' The root Tag of 0 is still sent to the lookup in AfterSelect, but the Level 0 test there
        ' clears the fields regardless of the result.
        Menu.Tag = 0
        Customer_Group = CustomerGroup.GetAll_CustomerGroupInformations(CompID, LocalBranchNo)

        ' An empty table leaves the root with no children.
        For i = 0 To Customer_Group.Tables(0).Rows.Count - 1
            If InterfaceLanguage = InterfaceArabic Then
                Dim ChildNode As New TreeNode(Customer_Group.Tables(0).Rows(i).Item(1).ToString)
                ChildNode.Tag = Customer_Group.Tables(0).Rows(i).Item(0).ToString
                Menu.Nodes.Add(ChildNode)

            Else
                Dim ChildNode As New TreeNode(Customer_Group.Tables(0).Rows(i).Item(4).ToString)
                ChildNode.Tag = Customer_Group.Tables(0).Rows(i).Item(0).ToString
                Menu.Nodes.Add(ChildNode)
            End If

        Next

        Me.TreeCustomerGroup.Nodes.Add(Menu)
        Menu.ForeColor = Color.Red
    End Sub

    ''' <summary>
    ''' Switches to add mode: the fields are enabled, cleared, and a proposed number is filled in.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripNew.Click
        Opr = 1
        EnableControls()
        Me.txtCustGNo.Clear()
        ClearComponetns()
        txtCustGNo.Enabled = True
        Me.txtCustGNo.Focus()
        ' Proposes the last serial plus one. For example, "7" gives 8, and text with no leading
        ' digits makes Val return 0, giving 1. Setting Text fires txtCustGNo_TextChanged, which
        ' may load an existing group with that number into the fields.
        Me.txtCustGNo.Text = Val(CustomerGroup.GetLastSrl_CustomerGroup(CompID, LocalBranchNo)) + 1
        Me.txtCustGNo.SelectAll()
        ' These resets come after the number is set, so they override anything TextChanged just
        ' loaded.
        Me.txtGroupDiscount.Text = 0
        Me.cmbCustGstatus.SelectedIndex = 0
        CB_IsSyriaCust.Checked = False
    End Sub

    ''' <summary>
    ''' Edits whatever AfterSelect/TextChanged loaded. The number box is locked so the update
    ''' targets that same number.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripUpdate.Click
        Opr = 2
        Me.EnableControls()
        txtCustGNo.Enabled = False
        Me.txtCustGName.Focus()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripDelete.Click
        ' Only level-1 nodes are groups, so the root is ignored. A CheckChild result of 1 means
        ' customers still belong to the group, and deletion stops after the message.
        If TreeCustomerGroup.SelectedNode.Level = 1 Then
            Dim childCheck As Integer = CustomerGroup.CheckChild(Me.TreeCustomerGroup.SelectedNode.Tag, CompID, Me.cmbCustGstatus.SelectedValue)
            If childCheck = 1 Then
                Dim msgForm As frm_Msg = New frm_Msg(SharedFunction.ChangeMessages("CantCancelThisGroupBecauseTheyContainCustomer"), False, 0)
                msgForm.ShowDialog()

                Exit Sub
            End If
            ' DeleteRecord deletes by the number in txtCustGNo, not by the node Tag. It depends on
            ' AfterSelect having copied the selected node's number there.
            DeleteRecord()
            txtCustGNo.Clear()
        End If

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripSave.Click
        If Opr = 1 Then
            AddNewRecord()
        ElseIf Opr = 2 Then
            UpdateRecord()
        End If
    End Sub

    ''' <summary>
    ''' Returns the form to browse mode and reloads the tree, discarding unsaved edits.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripRefresh.Click
        DisableControls()
        Me.txtCustGNo.Clear()
        ClearComponetns()
        Load_CustomerGroups()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripExit.Click
        Me.Close()
    End Sub

    Private Sub AddNewRecord()
        ' Validation returns True when input is invalid, so True means abort.
        If Validation() Then Exit Sub

        Dim CustGroup As New CustomerGroup(Me.txtCustGNo.Text, Me.txtCustGName.Text, Me.cmbCustGstatus.SelectedValue, Val(Me.txtGroupDiscount.Text), Me.txtCustGNameEng.Text, Me.CB_IsSyriaCust.Checked, LocalBranchNo, CompID)
        ' Result codes handled here: 0 success, -1 name already used, 1 save failed.
        Dim saveResult As Integer = CustGroup.SaveCustomerGroup()
        If saveResult = 0 Then
            If InterfaceLanguage = InterfaceArabic Then
                Dim msgForm As frm_Msg = New frm_Msg("تمت عملية الحفظ", False, 0)
                msgForm.ShowDialog()
            Else
                Dim msgForm As frm_Msg = New frm_Msg("Succeed.......Opration Saved", False, 0)
                msgForm.ShowDialog()
            End If
        ElseIf saveResult = -1 Then
            Dim msgForm As frm_Msg = New frm_Msg(SharedFunction.ChangeMessages("WorningThisnameAlreadyUsed"), False, 0)
            msgForm.ShowDialog()


            ' Exiting here keeps the form in edit mode with its input, so the user can correct it
            ' and save again.
            Exit Sub
        ElseIf saveResult = 1 Then
            Dim msgForm As frm_Msg = New frm_Msg(SharedFunction.ChangeMessages("SaveFail"), False, 0)
            msgForm.ShowDialog()


            Exit Sub
        End If
        ' Any result other than -1 or 1 reaches this reset. Only 0 also shows the success message.
        DisableControls()
        ClearComponetns()
        Load_CustomerGroups()
        ' When gCustomerForm is True, the saved number is left in the box.
        If gCustomerForm = False Then
            txtCustGNo.Clear()
        End If

    End Sub

    ''' <summary>
    ''' Validates first, then asks for confirmation, with No as the default button.
    ''' </summary>
    Private Sub UpdateRecord()
        If Validation() Then Exit Sub

        Dim Msg As MsgBoxResult
        If InterfaceLanguage = InterfaceArabic Then
            Msg = System.Windows.Forms.MessageBox.Show("هل أنت متأكد من تعديل السجل ؟", "تعديل سجل", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)

        Else

            Msg = System.Windows.Forms.MessageBox.Show("Are you sure you want to update information ?", "Edit", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        End If
        ' MessageBox.Show returns a DialogResult. Its Yes has the same value as MsgBoxResult.Yes,
        ' so the comparison holds.
        If Msg = MsgBoxResult.Yes Then
            ' The return value is not examined, so the success message follows in every case.
            CustomerGroup.ModifyCustomerGroup(Val(txtCustGNo.Text), txtCustGName.Text, Me.cmbCustGstatus.SelectedValue, Val(Me.txtGroupDiscount.Text), Me.txtCustGNameEng.Text, CB_IsSyriaCust.Checked, LocalBranchNo, CompID)
            Dim msgForm As New frm_Msg(SharedFunction.ChangeMessages("UpdateSuccessfully"), False, 0)
            msgForm.ShowDialog()


            Call ClearComponetns()
            Call DisableControls()
            Load_CustomerGroups()
            txtCustGNo.Clear()

        End If
    End Sub

    Private Sub DeleteRecord()
        ' Repeats the level check made in btnDelete_Click, so the root can never reach the removal
        ' call.
        If Not TreeCustomerGroup.SelectedNode.Level = 1 Then 'Handling delete customer groups 
            Exit Sub
        End If

        Dim Msg As MsgBoxResult = MessageBox.Show(SharedFunction.ChangeMessages("AreyousureyouwanttoDelete"), SharedFunction.ChangeMessages("DeleteRecord"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)

        If Msg = MsgBoxResult.Yes Then
            ' The delete is keyed on the typed number plus the status currently selected in the
            ' combo.
            CustomerGroup.RemoveCustomerGroup(Val(txtCustGNo.Text), Me.cmbCustGstatus.SelectedValue, CompID)
            Dim msgForm As New frm_Msg(SharedFunction.ChangeMessages("DeleteSuccessfully"), False, 0)
            msgForm.ShowDialog()


            Call ClearComponetns()
            Call DisableControls()
            Load_CustomerGroups()

        End If

    End Sub

    ''' <summary>
    ''' Puts the form in edit mode. It calls DisableButtons, which turns every button off except
    ''' Save. The names are inverted in pairs: DisableControls calls EnableButtons.
    ''' </summary>
    Private Sub EnableControls()
        DisableButtons()
        txtCustGName.Enabled = True
        txtCustGNameEng.Enabled = True
        txtCustGNo.Enabled = True
        cmbCustGstatus.Enabled = True
        txtGroupDiscount.Enabled = True
        CB_IsSyriaCust.Enabled = True
    End Sub

    ''' <summary>
    ''' Browse-mode buttons. Update and Delete stay off until AfterSelect picks an existing group.
    ''' </summary>
    Private Sub EnableButtons()
        btn_StripNew.Enabled = True
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = True
        btn_StripSave.Enabled = False
    End Sub

    Private Sub DisableControls()
        EnableButtons()
        txtCustGName.Enabled = False
        txtCustGNameEng.Enabled = False
        txtCustGNo.Enabled = False
        cmbCustGstatus.Enabled = False
        txtGroupDiscount.Enabled = False
        CB_IsSyriaCust.Enabled = False

    End Sub

    Private Sub DisableButtons()
        btn_StripNew.Enabled = False
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = False
        btn_StripSave.Enabled = True
    End Sub

    ''' <summary>
    ''' Checks run in order, and the first failure returns True and stops the rest. If every check
    ''' passes, the function falls off its end and returns the Boolean default, False.
    ''' </summary>
    Private Function Validation() As Boolean
        If CheckEmptyText(Me.txtCustGNo) Then
            Return True

        ElseIf IsNumeric(Me.txtCustGNo.Text) = False Then
            Dim msgForm As frm_Msg = New frm_Msg(SharedFunction.ChangeMessages("PleaseEnterNumbersOnly"), False, 0)
            msgForm.ShowDialog()
            Me.txtCustGNo.Focus()
            Me.txtCustGNo.SelectAll()

            Return True

        ElseIf CheckEmptyText(Me.txtCustGName) Then
            Return True

        ElseIf Me.cmbCustGstatus.SelectedIndex = -1 Then
            Dim msgForm As frm_Msg = New frm_Msg(SharedFunction.ChangeMessages("PleaseSelectaGroupStatus"), False, 0)
            msgForm.ShowDialog()
            Me.cmbCustGstatus.Focus()

            Return True

        ElseIf CheckEmptyText(txtGroupDiscount) Then
            Return True

        ElseIf Not IsNumeric(txtGroupDiscount.Text) Then
            Dim msgForm As frm_Msg = New frm_Msg(SharedFunction.ChangeMessages("PleaseEnterNumbersOnly"), False, 0)
            msgForm.ShowDialog()
            txtGroupDiscount.Focus()
            txtGroupDiscount.SelectAll()
            Return True

        ElseIf CDbl(txtGroupDiscount.Text) > 100 Then
            Dim msgForm As frm_Msg = New frm_Msg(SharedFunction.ChangeMessages("DiscountmayNOTbemorethan100"), False, 0)
            msgForm.ShowDialog()
            txtGroupDiscount.Focus()
            txtGroupDiscount.SelectAll()
            Return True

        End If
    End Function

    ''' <summary>
    ''' Leaves the group number and status untouched. Callers that need the number cleared do it
    ''' themselves.
    ''' </summary>
    Private Sub ClearComponetns()
        Me.txtCustGName.Clear()
        Me.txtCustGNameEng.Text = ""
        Me.txtGroupDiscount.Text = 0
        CB_IsSyriaCust.Checked = False
    End Sub

    Private Sub txtCustGName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustGName.GotFocus

        ' This switches to the second installed input language for the Arabic name, when there is
        ' one. LostFocus restores index 0.
        If System.Windows.Forms.InputLanguage.InstalledInputLanguages.Count > 1 Then System.Windows.Forms.InputLanguage.CurrentInputLanguage = System.Windows.Forms.InputLanguage.InstalledInputLanguages(1)

    End Sub

    ''' <summary>
    ''' Shared by four controls despite its name. Enter (code 13) is turned into a Tab, so focus
    ''' moves to the next control in tab order.
    ''' </summary>
    Private Sub txtCustGNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbCustGstatus.KeyPress, txtGroupDiscount.KeyPress, txtCustGNo.KeyPress, txtCustGName.KeyPress

        Dim iKey As Short = Asc(e.KeyChar)

        If iKey = 13 Then

            SendKeys.Send("{TAB}")

        End If
    End Sub

    ''' <summary>
    ''' Fires on every change, whether typed or set by code (btnNew_Click, AfterSelect). Typing "12"
    ''' runs two lookups, for 1 and then 12. A match fills columns 1–4 and IsSyriaCust; no match
    ''' clears the other fields.
    ''' </summary>
    Private Sub txtCustGNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustGNo.TextChanged
        Dim Customer_Group As DataSet

        Customer_Group = CustomerGroup.GetCustomerGroup_ByID(Val(txtCustGNo.Text), CompID, Me.cmbCustGstatus.SelectedValue)

        If Customer_Group.Tables(0).Rows.Count > 0 Then

            txtCustGName.Text = Customer_Group.Tables(0).Rows(0).Item(1).ToString
            Me.cmbCustGstatus.SelectedValue = Customer_Group.Tables(0).Rows(0).Item(2).ToString
            Me.txtGroupDiscount.Text = Customer_Group.Tables(0).Rows(0).Item(3).ToString
            Me.txtCustGNameEng.Text = Customer_Group.Tables(0).Rows(0).Item(4).ToString
            ' The column's string is converted implicitly to the Boolean Checked property.
            Me.CB_IsSyriaCust.Checked = Customer_Group.Tables(0).Rows(0)("IsSyriaCust").ToString()
        Else
            Call ClearComponetns()
        End If
    End Sub

    ''' <summary>
    ''' Works together with txtCustGNo_TextChanged. This handler only sets the number, and the
    ''' TextChanged lookup then fills the remaining fields.
    ''' </summary>
    Private Sub TreeCustomerGroup_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeCustomerGroup.AfterSelect
        ' chechk if this is sub Customergroup or Not
        Dim Customer_Group As DataSet

        Customer_Group = CustomerGroup.GetCustomerGroup_ByID(Me.TreeCustomerGroup.SelectedNode.Tag, CompID, Me.cmbCustGstatus.SelectedValue)
        ' Or (not OrElse) evaluates both sides. The lookup above has already run even for the
        ' root.
        If (Customer_Group.Tables(0).Rows.Count = 0) Or (TreeCustomerGroup.SelectedNode.Level = 0) Then
            Me.txtCustGNo.Clear()
            ClearComponetns()

            Me.btn_StripUpdate.Enabled = False

            Me.btn_StripDelete.Enabled = False
        Else

            Me.btn_StripUpdate.Enabled = True

            Me.btn_StripDelete.Enabled = True
            ' Assigning the number here triggers TextChanged, which loads the name, status,
            ' discount and flag.
            Me.txtCustGNo.Text = Customer_Group.Tables(0).Rows(0).Item(0).ToString
        End If
    End Sub

    Private Sub txtGroupDiscount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGroupDiscount.Leave

        ' Putting 0 back into an emptied box means the empty-discount check in Validation fails
        ' only if the box is cleared again later.
        If txtGroupDiscount.Text = "" Then
            txtGroupDiscount.Text = 0
        End If
    End Sub

    Private Sub txtCustGName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustGName.LostFocus
        ' Restores input language 0, undoing the switch made in the GotFocus handler.
        System.Windows.Forms.InputLanguage.CurrentInputLanguage = System.Windows.Forms.InputLanguage.InstalledInputLanguages(0)
    End Sub

    ''' <summary>
    ''' The English name always uses input language 0.
    ''' </summary>
    Private Sub txtCustGNameEng_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustGNameEng.GotFocus
        System.Windows.Forms.InputLanguage.CurrentInputLanguage = System.Windows.Forms.InputLanguage.InstalledInputLanguages(0)
    End Sub

    ''' <summary>
    ''' Same Enter-to-Tab behaviour as the shared KeyPress handler, applied to the English name box.
    ''' </summary>
    Private Sub txtCustGNameEng_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCustGNameEng.KeyPress
        Dim iKey As Short = Asc(e.KeyChar)

        If iKey = 13 Then

            SendKeys.Send("{TAB}")

        End If
    End Sub

    Private Sub txtCustGName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCustGName.Validating
        ' A blank English name is filled with a copy of the Arabic name when focus leaves that
        ' box. Existing English text is kept.
        If Me.txtCustGNameEng.Text.Trim = "" Then
            Me.txtCustGNameEng.Text = Me.txtCustGName.Text
        End If
    End Sub

End Class
