' Maintains contract groups through a tree of existing groups and a small edit panel, reading and
' writing through the shared ContractGroup business methods. Choosing a tree node or typing a
' group number both lead to txtCustGNo_TextChanged, which looks the group up and fills the edit
' fields. The Opr field records whether New or Update was pressed last, and Save uses it to choose
' between adding and modifying. After each successful add, update or delete, the form clears the
' fields, locks them, resets the toolbar and rebuilds the tree.
Imports POSBuissnes

Public Class frm_ContractGroup

#Region "CLass Element"

    ''' <summary>
    ''' Editing mode that btnSave_Click acts on: 1 is set by New and leads to AddNewRecord, 2 is set
    ''' by Update and leads to UpdateRecord, and any other value makes Save do nothing.
    ''' </summary>
    Private Opr As Integer

#End Region

#Region " New "

    Sub New()
        ChangeLayoutLanguage()
        InitializeComponent()
    End Sub

#End Region

#Region "Close Form"

    Private Sub frmCustomerGroup_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        VisibleBtn(Me, Me.MdiParent)
    End Sub

#End Region

#Region "Load Form"

    Private Sub frmCustomerGroup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ChangeToolStripLanguage(ToolStrip2)
        ChangeLanguage(Me)

        'fill combunit with  groups Items
        FillCustomerGroupStatusCombos(cmbCustGstatus)

        Load_CustomerGroups()

        ' In auto-repair mode the form is moved to the top edge of its parent and keeps its
        ' horizontal position.
        If bSysIsAutoRepair Then
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(Me.Location.X, 0)
        End If
    End Sub

#End Region

#Region "Load_CustomerGroups"

    ''' <summary>
    ''' Rebuilds the tree from scratch as a root node (Tag 0, level 0) with one level-1 child per
    ''' group row. The child's caption is column 1 in the Arabic interface and column 4 otherwise,
    ''' and its Tag is always column 0, the group number as a string. Delete and AfterSelect tell
    ''' the root from a group by Level.
    ''' </summary>
    Private Sub Load_CustomerGroups()

        TreeCustomerGroup.Nodes.Clear()

        Dim dtCustomerGroup As DataSet
        Dim CurrentItem As Integer
        Dim father As TreeNode
        Dim ChildNode As TreeNode

        If InterfaceLanguage = InterfaceArabic Then
            father = New TreeNode("مجموعة العملاء")
        Else
            father = New TreeNode("Customers Group")
        End If
        ' Tag 0 lets AfterSelect's CInt conversion succeed on the root, which is then rejected by
        ' its level check.
        father.Tag = 0

        dtCustomerGroup = ContractGroup.GetAll_ContractGroupInformations
        For CurrentItem = 0 To dtCustomerGroup.Tables(0).Rows.Count - 1

            If InterfaceLanguage = InterfaceArabic Then

                'load each customer group

                ChildNode = New TreeNode(dtCustomerGroup.Tables(0).Rows(CurrentItem).Item(1).ToString)
                ChildNode.Tag = dtCustomerGroup.Tables(0).Rows(CurrentItem).Item(0).ToString

                father.Nodes.Add(ChildNode)

            Else

                'load each customer group

                ChildNode = New TreeNode(dtCustomerGroup.Tables(0).Rows(CurrentItem).Item(4).ToString)
                ChildNode.Tag = dtCustomerGroup.Tables(0).Rows(CurrentItem).Item(0).ToString
                father.Nodes.Add(ChildNode)

            End If

        Next


        ' The root is added only after all children are attached, so the tree receives the full
        ' branch in one step.
        TreeCustomerGroup.Nodes.Add(father)
        father.ForeColor = Color.Red

    End Sub


#End Region

#Region " Buttons Area "

#Region "btnNew"

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripNew.Click
        Opr = 1

        EnableControls()
        txtCustGNo.Clear()
        ClearComponetns()

        txtCustGNo.Enabled = True

        txtCustGNo.Focus()
        ' The proposed number is the last serial plus one, so a last serial of "7" gives 8.
        ' Setting the text fires txtCustGNo_TextChanged, which fills the fields if that number
        ' already exists or clears them if not. The discount and status defaults below are applied
        ' after that lookup.
        txtCustGNo.Text = CStr(Val(ContractGroup.GetLastSrl_ContractGroup) + 1)
        txtCustGNo.SelectAll()
        txtGroupDiscount.Text = CStr(0)
        cmbCustGstatus.SelectedIndex = 0
    End Sub

#End Region

#Region "btnUpdate"

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripUpdate.Click
        Opr = 2
        EnableControls()
        txtCustGNo.Enabled = False
        txtCustGName.Focus()
    End Sub

#End Region

#Region "btnDelete"

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripDelete.Click

        ' Only level-1 nodes are groups; choosing the root does nothing here.
        If TreeCustomerGroup.SelectedNode.Level = 1 Then

            Dim verification As Integer
            ' A result of 1 means the group still has members, so the delete is refused with a
            ' message. Any other value goes on to the confirmation in DeleteRecord.
            verification = ContractGroup.CheckChild(CInt(TreeCustomerGroup.SelectedNode.Tag))

            If verification = 1 Then
                Dim frm As New frm_Msg("CantCancleThisGroupBecauseTheyContainCustomer", False, 0)
                frm.ShowDialog()
                Exit Sub

            Else

                DeleteRecord()
                txtCustGNo.Clear()

            End If

        End If
    End Sub

#End Region

#Region "btnSave"

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripSave.Click

        If Opr = 1 Then
            AddNewRecord()
        ElseIf Opr = 2 Then
            UpdateRecord()
        End If
    End Sub

#End Region

#Region "btnRefresh"

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripRefresh.Click

        DisableControls()
        txtCustGNo.Clear()
        ClearComponetns()
        Load_CustomerGroups()

    End Sub

#End Region

#Region "btnExit"

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripExit.Click
        Me.Close()
    End Sub

#End Region

#End Region

#Region "Add Function"

    ''' <summary>
    ''' Validates the fields, then builds a group object from them and saves it. SaveContractGroup's
    ''' result chooses the outcome: 0 is success, -1 means the name is taken, and 1 means a database
    ''' failure. Both failures return early and leave the fields editable so the user can correct
    ''' them. Any other value falls through to the same refresh as success.
    ''' </summary>
    Private Sub AddNewRecord()

        If Validation() = True Then
            Exit Sub
        End If

        Dim result As Integer
        ' This local ContractGroup hides the type name for the rest of the method, so
        ' SaveContractGroup is called on the new instance. CInt on the number is safe because
        ' Validation has already required it to be numeric.
        Dim ContractGroup As New POSBuissnes.ContractGroup(CInt(txtCustGNo.Text), txtCustGName.Text, CInt(cmbCustGstatus.SelectedValue), Val(txtGroupDiscount.Text), txtCustGNameEng.Text)

        result = ContractGroup.SaveContractGroup()

        'Suucess save oparetion
        If result = 0 Then
            If InterfaceLanguage = InterfaceArabic Then
                Dim frm As New frm_Msg("تمت عملية الحفظ", False, 0)
                frm.ShowDialog()
            Else
                Dim frm As New frm_Msg("Succeed.......Opration Saved", False, 0)
                frm.ShowDialog()
            End If
            'Fail save oparetion because of same name 
        ElseIf result = -1 Then

            If InterfaceLanguage = InterfaceArabic Then
                Dim frm As New frm_Msg("لم تتم عملية الحفظ, هذا الاسم مستخدم", False, 0)
                frm.ShowDialog()
            Else
                Dim frm As New frm_Msg("Worning.......This name Already Used !", False, 0)
                frm.ShowDialog()
            End If
            Exit Sub

        ElseIf result = 1 Then
            'Fail save oparetion because of the db
            If InterfaceLanguage = InterfaceArabic Then
                Dim frm As New frm_Msg("لم تتم عملية الحفظ", False, 0)
                frm.ShowDialog()
            Else
                Dim frm As New frm_Msg("Fail.... !", False, 0)
                frm.ShowDialog()
            End If
            Exit Sub


        End If

        DisableControls()
        ClearComponetns()
        Load_CustomerGroups()
        ' When gCustomerForm is set, the number stays in the box after a successful save, which
        ' keeps the saved group loaded through TextChanged.
        If gCustomerForm = False Then
            txtCustGNo.Clear()
        End If


    End Sub

#End Region

#Region "Update Function"

    Private Sub UpdateRecord()

        If Validation() = True Then
            Exit Sub
        End If

        Dim result As MsgBoxResult

        ' The default button is No (Button2), so pressing Enter cancels. The DialogResult is cast
        ' to MsgBoxResult, whose Yes value is the same.
        result = CType(MessageBox.Show(ChangeMessages("AreYouSureYouWantToUpdateInformation"), ChangeMessages("EditRecord"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign), MsgBoxResult)


        If result = MsgBoxResult.Yes Then
            ' The number box is disabled in update mode, so this modifies the group loaded when
            ' Update was pressed.
            ContractGroup.ModifyContractGroup(CInt(Val(txtCustGNo.Text)), txtCustGName.Text, CInt(cmbCustGstatus.SelectedValue), Val(txtGroupDiscount.Text), txtCustGNameEng.Text)
            Dim frm As New frm_Msg(ChangeMessages("UpdateSuccessfully"), False, 0)
            frm.ShowDialog()

            ClearComponetns()
            DisableControls()
            Load_CustomerGroups()
            txtCustGNo.Clear()

        End If


    End Sub

#End Region

#Region "Delete Function"

    Private Sub DeleteRecord()

        Dim result As MsgBoxResult

        If TreeCustomerGroup.SelectedNode.Level = 1 Then

            result = CType(MessageBox.Show(ChangeMessages("AreyousureyouwanttoDelete"), ChangeMessages("DeleteRecord"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign), MsgBoxResult)


            If result = MsgBoxResult.Yes Then
                ' The number removed is the one in txtCustGNo. It matches the selected node
                ' because AfterSelect wrote that node's id into the box.
                ContractGroup.RemoveContractGroup(CInt(Val(txtCustGNo.Text)))
                Dim frm As New frm_Msg(ChangeMessages("DeleteSuccessfully"), False, 0)
                frm.ShowDialog()
                ClearComponetns()
                DisableControls()
                Load_CustomerGroups()
            End If
        End If

    End Sub

#End Region

#Region "Enable Functions"

    ''' <summary>
    ''' Opens the fields for editing and calls DisableButtons, which switches the toolbar to Save
    ''' only until the edit is saved or refreshed.
    ''' </summary>
    Private Sub EnableControls()
        DisableButtons()
        txtCustGName.Enabled = True
        txtCustGNameEng.Enabled = True
        txtCustGNo.Enabled = True
        cmbCustGstatus.Enabled = True
        txtGroupDiscount.Enabled = True

    End Sub

    ''' <summary>
    ''' Returns the toolbar to browse state. Update and Delete stay off until AfterSelect finds a
    ''' real group node.
    ''' </summary>
    Private Sub EnableButtons()
        btn_StripNew.Enabled = True
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = True
        btn_StripSave.Enabled = False
    End Sub

#End Region

#Region "Disable Functions"

    Private Sub DisableControls()

        EnableButtons()
        txtCustGName.Enabled = False
        txtCustGNameEng.Enabled = False
        txtCustGNo.Enabled = False
        cmbCustGstatus.Enabled = False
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

#Region "Validation"

    ''' <summary>
    ''' Returns True to stop the save at the first failing check and puts focus on the offending
    ''' field. When every check passes it falls through and returns the default, False. A discount
    ''' of 100 is accepted, while 100.5 fails the last check.
    ''' </summary>
    Private Function Validation() As Boolean

        If CheckEmptyText(txtCustGNo) = True Then
            Return True

        ElseIf IsNumeric(txtCustGNo.Text) = False Then
            Dim frm As New frm_Msg("PleaseEnterNumbersOnly", False, 0)
            frm.ShowDialog()
            txtCustGNo.Focus()
            txtCustGNo.SelectAll()
            Return True


        ElseIf CheckEmptyText(txtCustGName) = True Then
            Return True

        ElseIf cmbCustGstatus.SelectedIndex = -1 Then
            Dim frm As New frm_Msg(ChangeMessages("PleaseSelectaGroupStatus"), False, 0)
            frm.ShowDialog()
            cmbCustGstatus.Focus()
            Return True

        ElseIf CheckEmptyText(txtGroupDiscount) = True Then
            Return True

        ElseIf IsNumeric(txtGroupDiscount.Text) = False Then
            Dim frm As New frm_Msg("PleaseEnterNumbersOnly", False, 0)
            frm.ShowDialog()
            txtGroupDiscount.Focus()
            txtGroupDiscount.SelectAll()
            Return True

        ElseIf CDbl(txtGroupDiscount.Text) > 100 Then
            Dim frm As New frm_Msg("DiscountmayNOTbemorethan100", False, 0)
            frm.ShowDialog()
            txtGroupDiscount.Focus()
            txtGroupDiscount.SelectAll()
            Return True
        End If

    End Function

#End Region

#Region "ClearComponetns"

    ''' <summary>
    ''' Leaves txtCustGNo untouched. Callers clear it separately when the number should go too.
    ''' </summary>
    Private Sub ClearComponetns()

        txtCustGName.Clear()
        txtCustGNameEng.Text = ""
        txtGroupDiscount.Text = CStr(0)

    End Sub

#End Region

#Region "Text Change Area"

    Private Sub txtCustGName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustGName.GotFocus

        ' Switches to the second installed input language, when there is one, for typing the
        ' Arabic name; LostFocus switches back to the first. The order is that of the machine's
        ' installed list.
        If InputLanguage.InstalledInputLanguages.Count > 1 Then InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages.Item(1)

    End Sub

#End Region

#Region " Key Press Event Area "

    ''' <summary>
    ''' Enter (code 13) is turned into Tab, so Enter moves to the next field instead of doing
    ''' nothing.
    ''' </summary>
    Private Sub txtCustGNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbCustGstatus.KeyPress, txtCustGName.KeyPress, txtCustGNo.KeyPress, txtGroupDiscount.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))

        If KeyAscii = 13 Then
            SendKeys.Send("{TAB}")
        End If

    End Sub

#End Region

#Region "Text Change"

    ''' <summary>
    ''' Runs on every change to the number, including each typed digit and each programmatic set.
    ''' Typing "12" therefore looks up group 1 and then group 12. The columns read are 1 for the
    ''' name, 2 for the status value, 3 for the discount and 4 for the English name.
    ''' </summary>
    Private Sub txtCustGNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustGNo.TextChanged

        Dim IDDataset As DataSet

        IDDataset = ContractGroup.GetContractGroup_ByID(CInt(Val(txtCustGNo.Text)))

        If IDDataset.Tables(0).Rows.Count > 0 Then

            txtCustGName.Text = IDDataset.Tables(0).Rows(0).Item(1).ToString
            cmbCustGstatus.SelectedValue = IDDataset.Tables(0).Rows(0).Item(2)
            txtGroupDiscount.Text = IDDataset.Tables(0).Rows(0).Item(3).ToString
            txtCustGNameEng.Text = IDDataset.Tables(0).Rows(0).Item(4).ToString
        Else

            ClearComponetns()
        End If

    End Sub

#End Region

#Region "TreeView After Select"

    Private Sub TreeCustomerGroup_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeCustomerGroup.AfterSelect

        Dim IDDataset As DataSet
        IDDataset = ContractGroup.GetContractGroup_ByID(CInt(TreeCustomerGroup.SelectedNode.Tag))

        ' Or evaluates both sides, so the lookup has already run even for the root. A missing row
        ' or the root clears the panel and turns off Update and Delete.
        If IDDataset.Tables(0).Rows.Count = 0 Or TreeCustomerGroup.SelectedNode.Level = 0 Then
            txtCustGNo.Clear()
            ClearComponetns()
            btn_StripUpdate.Enabled = False
            btn_StripDelete.Enabled = False
        Else

            btn_StripUpdate.Enabled = True
            btn_StripDelete.Enabled = True

            ' Writing the id fires txtCustGNo_TextChanged, which loads the rest of the selected
            ' group's fields.
            txtCustGNo.Text = IDDataset.Tables(0).Rows(0).Item(0).ToString

        End If
    End Sub

#End Region

#Region "Group Discount Leave"

    ''' <summary>
    ''' Puts 0 back in an emptied discount box, so the field is not left empty when focus moves on.
    ''' </summary>
    Private Sub txtGroupDiscount_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGroupDiscount.Leave

        If txtGroupDiscount.Text = "" Then
            txtGroupDiscount.Text = CStr(0)
        End If

    End Sub

#End Region

#Region "Get Focus in English"

    Private Sub txtCustGName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustGName.LostFocus

        ' Restores the first installed input language once the Arabic name box loses focus.
        InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages.Item(0)

    End Sub

    Private Sub txtCustGNameEng_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustGNameEng.GotFocus

        InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages.Item(0)

    End Sub

    Private Sub txtCustGNameEng_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCustGNameEng.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))

        If KeyAscii = 13 Then
            SendKeys.Send("{TAB}")
        End If

    End Sub

    ''' <summary>
    ''' When the English name is blank, it is filled with a copy of the Arabic name, so a group
    ''' saved without one stores the Arabic name twice.
    ''' </summary>
    Private Sub txtCustGName_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCustGName.Validating
        If txtCustGNameEng.Text.Trim() = "" Then
            txtCustGNameEng.Text = txtCustGName.Text
        End If
    End Sub

#End Region
End Class
