' Maintains the main product categories of the selected company and branch, shown as a tree
' beneath one root node. Selecting a node fills the category number, and the number box's
' TextChanged handler then looks the category up and fills both descriptions. The toolbar buttons
' set Opr to 1 (add) or 2 (update) and unlock the edit boxes, and Save or Enter in the English box
' sends the form to AddNewRecord or UpdateRecord through SaveRecordChanges. After a successful
' add, update or delete, the boxes are locked, the buttons are reset and the tree is reloaded from
' the branch in the combo.
Imports POSBuissnes

Public Class frm_MainCategory

    ''' <summary>
    ''' Holds the pending operation: 1 adds and 2 updates. Its starting value 0 makes
    ''' SaveRecordChanges do nothing until New or Update is pressed.
    ''' </summary>
    Dim Opr As Integer
    Dim frmstr As New frm_Store


    Sub New()
        ChangeLayoutLanguage()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub frmMainCategory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SharedFunction.ChangeToolStripLanguage(ToolStrip1)

        SharedFunction.ChangeLanguage(Me)
        If bSysIsAutoRepair Then
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(Me.Location.X, 0)
        Else
            ' Both branches switch to manual placement so the Location set next takes effect.
            ' Auto-repair keeps the horizontal position and pins the form to the top, and
            ' otherwise the form goes to the top-left corner.
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(0, 0)
        End If

        fillBranches(cmbBranches, CompID, LocalBranchNo, lbl_BranchD)
        ' The branch must be chosen before the tree loads, because the category query reads
        ' cmbBranches.SelectedValue.
        cmbBranches.SelectedValue = LocalBranchNo
        Load_TreeMainCategory()

    End Sub
    Private Sub ClearComponetns()
        txtCatADesc.Clear()
        txtCatEDesc.Clear()
    End Sub

    Private Sub frmMainCategory_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        VisibleBtn(Me, Me.MdiParent)
    End Sub
    Private Sub Load_TreeMainCategory()
        Dim i As Integer
        Dim dt As DataSet
        Me.TreeMainCategory.Nodes.Clear()
        ClearComponetns()

        ' The root carries Tag 0 and Level 0, which AfterSelect and the delete handler use to tell
        ' it apart from category nodes.
        Dim root As New TreeNode(ChangeMessages("MainGroups"))
        root.Tag = 0

        dt = MainCategory.GetAll_MainCategoryInformations(CompID, cmbBranches.SelectedValue)

        ' Column 0 of each row is the category number and becomes the node's Tag as a string. The
        ' node text is column 1 under the Arabic interface and column 2 otherwise.
        For i = 0 To dt.Tables(0).Rows.Count - 1
            If InterfaceLanguage = InterfaceArabic Then
                Dim child As New TreeNode(dt.Tables(0).Rows(i).Item(1).ToString)
                child.Tag = dt.Tables(0).Rows(i).Item(0).ToString
                root.Nodes.Add(child)
            Else
                Dim child As New TreeNode(dt.Tables(0).Rows(i).Item(2).ToString)
                child.Tag = dt.Tables(0).Rows(i).Item(0).ToString
                root.Nodes.Add(child)
            End If
        Next
        Me.TreeMainCategory.Nodes.Add(root)
        root.ForeColor = Color.Red
    End Sub
    Private Sub TreeMainCategory_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeMainCategory.AfterSelect
        Dim dt As DataSet

        ' Lookup is keyed by the node's Tag, so the root (Tag 0) also runs a query, but its result
        ' is ignored because the Level check below clears the boxes.
        dt = MainCategory.GetMainCategoryInformations_ByID(TreeMainCategory.SelectedNode.Tag, CompID, cmbBranches.SelectedValue)
        If TreeMainCategory.SelectedNode.Level = 0 Then
            txtCatNo.Clear()
            ClearComponetns()
            btn_StripUpdate.Enabled = False
            btn_StripDelete.Enabled = False

        Else
            If dt.Tables(0).Rows.Count = 0 Or TreeMainCategory.SelectedNode.Level = 0 Then
                txtCatNo.Clear()
                ClearComponetns()
                btn_StripUpdate.Enabled = False
                btn_StripDelete.Enabled = False
            Else

                btn_StripUpdate.Enabled = True
                btn_StripDelete.Enabled = True

                ' Only the number is set here, and setting it raises txtCatNo_TextChanged, which
                ' loads both descriptions for that number.
                txtCatNo.Text = dt.Tables(0).Rows(0).Item(0).ToString
            End If
        End If
    End Sub
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripNew.Click

        Opr = 1
        EnableControls()
        ' Clearing raises TextChanged with Val("") = 0, so the descriptions are cleared before the
        ' new number is proposed.
        txtCatNo.Clear()

        ClearComponetns()
        txtCatNo.Enabled = True
        txtCatNo.Focus()
        ' The proposal is the branch's last serial plus one, so a last serial of "7" gives 8. If
        ' the value has no leading digits, Val gives 0 and the proposal is 1.
        txtCatNo.Text = Val(MainCategory.GetLastSrl_MainCategory(CompID, cmbBranches.SelectedValue)) + 1
        txtCatNo.SelectAll()

    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripUpdate.Click
        Opr = 2
        EnableControls()
        txtCatNo.Enabled = False
        txtCatADesc.Focus()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripDelete.Click
        Dim RetVal As Integer

        If TreeMainCategory.SelectedNode.Level = 1 Then
            ' The category whose Tag is 1 is refused with a message and never reaches CheckChild
            ' or the delete prompt.
            If TreeMainCategory.SelectedNode.Tag = 1 Then
                Dim frmMsg = New frm_Msg(ChangeMessages("Contbedeletedmaincategory"), False, 0)
                frmMsg.ShowDialog()
                Exit Sub
            End If

            ' A result of 1 means the category still has subcategories, so deletion stops. Any
            ' other value moves on to the confirmation in DeleteRecord.
            RetVal = MainCategory.CheckChild(TreeMainCategory.SelectedNode.Tag, CompID, cmbBranches.SelectedValue)
            If RetVal = 1 Then

                Dim frmMsg = New frm_Msg(ChangeMessages("Contbedeletedthiscategorybecauseitcontainsubcategores"), False, 0)
                frmMsg.ShowDialog()
                Exit Sub
            End If

            Call DeleteRecord()
            txtCatNo.Clear()

        End If

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripSave.Click
        Call SaveRecordChanges()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripRefresh.Click
        Call DisableControls()
        txtCatNo.Clear()
        ClearComponetns()
        Call Load_TreeMainCategory()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripExit.Click
        Me.Close()
    End Sub

    Private Function Check_MainCategoryOrdeByID() As Boolean
        Dim DT As New DataTable
        Dim MsgReturn As DialogResult
        Dim StrMsg As String
        Dim strBranchs As String = ""

        ' Follows the same pattern as CheckMainCategory, but it looks the number up through
        ' Product.CheckBarcode. It returns True unless rows are found and the user answers No, in
        ' which case the number is cleared and it returns False.
        DT = POSBuissnes.Product.CheckBarcode(Trim(txtCatNo.Text))
        Check_MainCategoryOrdeByID = True
        If DT.Rows.Count <> 0 Then
            StrMsg = ChangeMessages("ThisMainCatUsedBefore")

            For R As Integer = 0 To DT.Rows.Count - 1
                strBranchs = DT.Rows(R)("BranchNameAr") & " - " & strBranchs
            Next

            MsgReturn = MessageBox.Show(StrMsg & "(" & strBranchs & ")",
                                "Confirmation",
                                MessageBoxButtons.YesNo)
            If MsgReturn = DialogResult.Yes Then


            Else

                txtCatNo.Text = ""
                Return False
            End If
        Else

        End If

    End Function

    Private Sub AddNewRecord()
        Dim RetVal As Integer
        'Check completed data
        If Validation() Then Exit Sub

        Dim objMainCategory As New POSBuissnes.MainCategory(txtCatNo.Text, txtCatADesc.Text, txtCatEDesc.Text, CompID, cmbBranches.SelectedValue)

        ' CheckMainCategory returns False only when the number already exists and the user
        ' declines to reuse it.
        If CheckMainCategory() Then
            ' Index 0 of the branch combo saves the same category once per branch of the company
            ' by rewriting _BranchID on one object. RetVal then holds only the result of the last
            ' branch's save.
            If cmbBranches.SelectedIndex = 0 Then
                Dim DTBranches As New DataTable
                DTBranches = POSBuissnes.Branchs.GetAll_BranchsInformations(CompID)

                For I As Integer = 0 To DTBranches.Rows.Count - 1
                    objMainCategory._BranchID = DTBranches.Rows(I)("BranchNo")

                    RetVal = objMainCategory.SaveMainCategory()
                Next
            Else
                RetVal = objMainCategory.SaveMainCategory()
            End If

        Else
            Exit Sub
        End If

        'Result Operation
        If RetVal = 0 Then
            ShowMessageFunction(ChangeMessages("SavedSuccessfully"))
        ElseIf RetVal = -1 Then
            Dim frmMsg = New frm_Msg(ChangeMessages("ThisnameAlreadyUsed"), False, 0)
            frmMsg.ShowDialog()
            Exit Sub
        ElseIf RetVal = 1 Then
            Dim frmMsg = New frm_Msg(ChangeMessages("ThisnameAlreadyUsed"), False, 0)
            frmMsg.ShowDialog()
            Exit Sub
        End If

        Call DisableControls()
        Call ClearComponetns()
        Call Load_TreeMainCategory()
        txtCatNo.Clear()
    End Sub

    Private Function CheckMainCategory() As Boolean
        Dim DT As New DataTable
        Dim MsgReturn As DialogResult
        Dim StrMsg As String
        Dim strBranchs As String = ""

        ' The search covers the whole company for this number, not just the branch shown, so the
        ' message names every branch that already has it.
        DT = MainCategory.Check_MainCategoryOrdeByID(CompID, Trim(txtCatNo.Text))

        CheckMainCategory = True
        If DT.Rows.Count <> 0 Then
            StrMsg = ChangeMessages("ThisMainCatUsedBefore")

            For R As Integer = 0 To DT.Rows.Count - 1
                ' Each branch name is put in front of the text built so far, so rows A then B read
                ' "B - A - ".
                strBranchs = DT.Rows(R)("BranchNameAr") & " - " & strBranchs
            Next

            MsgReturn = MessageBox.Show(StrMsg & "(" & strBranchs & ")",
                                "Confirmation",
                                MessageBoxButtons.YesNo)
            If MsgReturn = DialogResult.Yes Then


            Else
                ' Clearing the number also raises TextChanged, which clears the descriptions.
                txtCatNo.Text = ""
                Return False
            End If
        Else

        End If

    End Function

    ''' <summary>
    ''' Called from the Save button and from Enter in the English description, so both paths act on
    ''' whatever mode the last New or Update press set.
    ''' </summary>
    Private Sub SaveRecordChanges()
        If Opr = 1 Then
            AddNewRecord()
        ElseIf Opr = 2 Then
            UpdateRecord()
        End If
    End Sub

    Private Sub UpdateRecord()
        'Check completed data
        If Validation() Then Exit Sub
        Dim msgresult As MsgBoxResult

        ' The default button is the second one (No), so an accidental Enter does not confirm.
        msgresult = MessageBox.Show(ChangeMessages("AreYouSureYouWantToUpdateInformation"), ChangeMessages("EditRecord"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                       MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        If msgresult = MsgBoxResult.Yes Then
            ' The number's row in the company and the branch shown is changed.
            Call MainCategory.ModifyMainCategory(Val(txtCatNo.Text), txtCatADesc.Text, txtCatEDesc.Text, CompID, cmbBranches.SelectedValue)
            Dim frmMsg = New frm_Msg(ChangeMessages("UpdateSuccessfully"), False, 0)
            frmMsg.ShowDialog()
            ClearComponetns()
            Call DisableControls()
            Call Load_TreeMainCategory()
            txtCatNo.Clear()
        End If
    End Sub

    Private Sub DeleteRecord()
        Dim msgresult As MsgBoxResult

        ' Only category nodes (Level 1) are removed. The number comes from txtCatNo, which
        ' AfterSelect filled from the selected node.
        If TreeMainCategory.SelectedNode.Level = 1 Then

            msgresult = MessageBox.Show(ChangeMessages("AreyousureyouwanttoDelete"), ChangeMessages("DeleteRecord"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                           MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)

            If msgresult = MsgBoxResult.Yes Then

                Call MainCategory.RemoveMainCategory(Val(txtCatNo.Text), CompID, cmbBranches.SelectedValue)
                Dim frmMsg = New frm_Msg(ChangeMessages("DeleteSuccessfully"), False, 0)
                frmMsg.ShowDialog()
                ClearComponetns()
                Call DisableControls()
                Call Load_TreeMainCategory()

            End If

        End If

    End Sub

    ''' <summary>
    ''' Puts the form into edit mode: every toolbar button except Save is disabled, so Exit, New and
    ''' Delete cannot run until Save succeeds or Refresh is pressed.
    ''' </summary>
    Private Sub EnableControls()
        Call DisableButtons()
        txtCatNo.Enabled = True
        txtCatADesc.Enabled = True
        txtCatEDesc.Enabled = True

    End Sub

    Private Sub EnableButtons()
        btn_StripNew.Enabled = True
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = True
        btn_StripSave.Enabled = False
    End Sub

    ''' <summary>
    ''' Leaves edit mode: New and Exit come back, and Update and Delete stay off until a category
    ''' node is selected again.
    ''' </summary>
    Private Sub DisableControls()
        Call EnableButtons()
        txtCatNo.Enabled = False
        txtCatADesc.Enabled = False
        txtCatEDesc.Enabled = False
    End Sub

    Private Sub DisableButtons()
        btn_StripNew.Enabled = False
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = False
        btn_StripSave.Enabled = True
    End Sub

    Private Sub txtCatADesc_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCatADesc.GotFocus
        Try
            If InterfaceLanguage = InterfaceArabic Then
                ' The choice depends on the order of the installed input languages: index 1 is
                ' used for the Arabic description and index 0 for the English one. An index past
                ' the installed list throws, and the empty Catch lets the focus change go ahead
                ' quietly.
                InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(1)
            Else
                Call ChangeLang("En")
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtCatEDesc_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCatEDesc.GotFocus
        Try
            If InterfaceLanguage = InterfaceArabic Then
                InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(0)
            Else
                Call ChangeLang("En")
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub txtCatNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCatNo.TextChanged
        Dim dt As DataSet
        ' Runs on every change, including the ones made by code, so typing an existing number
        ' shows its descriptions, and an unknown number or empty text (Val gives 0) clears them.
        dt = MainCategory.GetMainCategoryInformations_ByID(Val(txtCatNo.Text), CompID, cmbBranches.SelectedValue)
        If dt.Tables(0).Rows.Count > 0 Then
            txtCatADesc.Text = dt.Tables(0).Rows(0).Item(1).ToString
            txtCatEDesc.Text = dt.Tables(0).Rows(0).Item(2).ToString
        Else
            ClearComponetns()
        End If
    End Sub

    Private Sub txtCatADesc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCatADesc.TextChanged
        ' Each change to the Arabic description overwrites the English one, so an English text
        ' that differs has to be typed after the Arabic one.
        txtCatEDesc.Text = txtCatADesc.Text
    End Sub

    Private Sub txtCatEDesc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCatEDesc.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' KeyDown fires before KeyPress, so Enter here saves first, and the shared KeyPress
            ' handler then moves focus with Tab.
            SaveRecordChanges()
        End If
    End Sub
    Private Sub cmbStores_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCatNo.KeyPress, txtCatEDesc.KeyPress, txtCatADesc.KeyPress
        ' Character 13 is Enter. In all three boxes it is turned into a Tab so focus moves to the
        ' next control.
        Dim intKeyAscii As Short = Asc(e.KeyChar)
        If intKeyAscii = 13 Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
    ''' <summary>
    ''' True means the input was rejected, and both callers stop on True. When every check passes,
    ''' the function falls through and returns the default False.
    ''' </summary>
    Private Function Validation() As Boolean
        If CheckEmptyText(txtCatNo) Then
            Return True
        ElseIf Not IsNumeric(txtCatNo.Text) Then
            ShowMessageFunction(ChangeMessages("PleaseEnterNumbersOnly"))
            txtCatNo.Focus()
            txtCatNo.SelectAll()
            Return True
        ElseIf CheckEmptyText(txtCatADesc) Then
            Validation = True
            txtCatADesc.Clear()
            txtCatADesc.Focus()
        ElseIf CheckEmptyText(txtCatEDesc) Then
            Validation = True
            txtCatEDesc.Clear()
            txtCatEDesc.Focus()
        End If
    End Function

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        gStoreForm = True
        Dim frm As New frm_Store
        frm.ShowDialog()
    End Sub

    Private Sub btn_Keyboard1_Click(ByVal sender As Object, ByVal e As EventArgs)
        VisibleKeyboard()
    End Sub

    Private oskProcess As Process
    Private Sub VisibleKeyboard()

        ' A new on-screen keyboard is started only if this form has none running. The handle of
        ' one that has exited is closed before it is replaced.
        If oskProcess Is Nothing OrElse oskProcess.HasExited Then

            If oskProcess IsNot Nothing AndAlso oskProcess.HasExited Then
                oskProcess.Close()
            End If

            oskProcess = Process.Start("osk")


        End If

    End Sub


    ''' <summary>
    ''' This fires only on a branch change made by the user, so the selection set in code during
    ''' Load does not reload the tree a second time.
    ''' </summary>
    Private Sub cmbBranches_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbBranches.SelectionChangeCommitted
        Load_TreeMainCategory()
    End Sub
End Class
