' Maintains expense types through a tree of names and a small edit panel. Load_TreeExpenseType
' rebuilds the tree from ExpenseType, with a root tagged 0 and one child per row tagged with its
' ID; selecting a child fills the boxes and enables Update and Delete. The opr field records
' whether New (1) or Update (2) was pressed last, and Save dispatches on it to the add or modify
' path. A completed save, update or delete clears and disables the panel and reloads the tree from
' a fresh query.
Imports POSBuissnes

Public Class frm_ExpensesType


    Sub New()
        ' This call is required by the designer.
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()

    End Sub


    ''' <summary>
    ''' Starts at 0, so Save does nothing until New or Update has been pressed; it is not reset
    ''' after saving, and its value also decides whether Arabic text is copied into the English box.
    ''' </summary>
    Private opr As Integer '=1 NewIsPress ,=2 Update is press  
    Private Sub Load_TreeExpenseType()
        Dim i As Integer

        TreeExpensesType.Nodes.Clear()

        Dim root As New TreeNode(SharedFunction.ChangeMessages("Typesofexpenses"))
        ' A tag of 0 marks the root, which AfterSelect treats as nothing to edit.
        root.Tag = 0

        Dim dtGroup As DataTable
        dtGroup = ExpenseType.GetAll_ExpenseTypeInformations
        For i = 0 To dtGroup.Rows.Count - 1

            Dim node As New TreeNode
            ' In this listing column 0 holds the Arabic name and column 1 the English one.
            If InterfaceLanguage = InterfaceArabic Then
                node = New TreeNode(dtGroup.Rows(i).Item(0).ToString)
            Else
                node = New TreeNode(dtGroup.Rows(i).Item(1).ToString)
            End If
            ' The ID is stored as a string; AfterSelect passes it back to
            ' GetExpenseTypeInformations_ByID and compares it with 0.
            node.Tag = dtGroup.Rows(i).Item("ExpType_ID").ToString
            root.Nodes.Add(node)
        Next
        TreeExpensesType.Nodes.Add(root)
        root.ForeColor = Color.Red


    End Sub
    'Enabled Controls
    Private Sub EnableControls()
        txtExpTypeAName.Enabled = True
        txtExpTypeEName.Enabled = True
        CB_ExpAct.Enabled = True
    End Sub
    'Disabled Controls
    Private Sub DisableControls()
        txtExpTypeAName.Enabled = False
        txtExpTypeEName.Enabled = False
        CB_ExpAct.Enabled = False

    End Sub
    'Validation Controls
    Private Function Validation() As Boolean


        ' Returns True to mean invalid, when either name box is empty, and callers exit on True;
        ' with both filled no Return runs and the function yields the Boolean default False.
        If CheckEmptyText(txtExpTypeAName) = True Then
            Return True
        ElseIf CheckEmptyText(txtExpTypeEName) = True Then
            Return True
        End If
    End Function

    ' select information If pressed tree view and determine the action take New or Modify 
    Private Sub TreeExpensesType_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeExpensesType.AfterSelect

        Dim dtGroup As DataTable = ExpenseType.GetExpenseTypeInformations_ByID(TreeExpensesType.SelectedNode.Tag)
        ' Or evaluates both sides; selecting the root or an ID with no row both give an empty,
        ' disabled panel, leaving Save and New as they were.
        If dtGroup.Rows.Count = 0 Or TreeExpensesType.SelectedNode.Tag = 0 Then
            btn_StripUpdate.Enabled = False
            btn_StripDelete.Enabled = False
            ClearComponetns()
            DisableControls()
        Else
            btn_StripUpdate.Enabled = True
            btn_StripDelete.Enabled = True
            btn_StripSave.Enabled = False
            btn_StripNew.Enabled = False

            ' This query's columns run ID, Arabic name, English name, one place later than the
            ' listing query.
            txtExpID.Text = dtGroup.Rows(0).Item(0).ToString
            txtExpTypeAName.Text = dtGroup.Rows(0).Item(1).ToString
            ' Must stay after the Arabic name line, because setting the Arabic text may copy it into
            ' the English box and this line then overwrites it with the stored English name.
            txtExpTypeEName.Text = dtGroup.Rows(0).Item(2).ToString
            ' A DBNull activation flag shows as unchecked.
            CB_ExpAct.Checked = IIf(IsDBNull(dtGroup.Rows(0).Item("ExpType_Activate")), False, dtGroup.Rows(0).Item("ExpType_Activate"))
            txtExpTypeAName.Focus()
        End If
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripNew.Click
        opr = 1

        EnableControls()
        ' Clearing the Arabic box fires TextChanged, which with opr now 1 also copies the empty
        ' text into the English box.
        ClearComponetns()

        btn_StripSave.Enabled = True
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripNew.Enabled = False
        btn_StripRefresh.Enabled = True
        CB_ExpAct.Checked = True
        'Assign No 
        txtExpID.Text = Val(ExpenseType.GetLastSrl_ExpenseType) + 1
        'assign Focus to the Arabic name
        txtExpTypeAName.Focus()
    End Sub


    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripSave.Click
        ' Any other value, such as 0 before New or Update is pressed, makes Save do nothing.
        If opr = 1 Then
            AddNewOffer()
        ElseIf opr = 2 Then
            UpdateOffer()
        End If
    End Sub
    Private Sub AddNewOffer()
        If Validation() Then Exit Sub

        Dim bl_Msg As Integer
        Dim expenseObj As ExpenseType = New ExpenseType(Val(txtExpID.Text), txtExpTypeAName.Text, txtExpTypeEName.Text, CB_ExpAct.Checked)
        bl_Msg = expenseObj.SaveExpenseType(Val(txtExpID.Text), txtExpTypeAName.Text, txtExpTypeEName.Text, CB_ExpAct.Checked)

        ' A result of -1 stops here, leaving the panel editable and Save enabled for another try.
        If bl_Msg = -1 Then Exit Sub

        Dim msg As frm_Msg = New frm_Msg(SharedFunction.ChangeMessages("SaveComplitedSuccesfully"), False, 0)
        msg.ShowDialog()

        DisableControls()
        ClearComponetns()
        Load_TreeExpenseType()
        btn_StripSave.Enabled = False
        btn_StripNew.Enabled = True
    End Sub
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripUpdate.Click
        ' Value 2 sends Save to UpdateOffer and stops TextChanged from overwriting the English
        ' name while editing.
        opr = 2
        'work with form
        EnableControls()
        btn_StripDelete.Enabled = False
        btn_StripNew.Enabled = False
        btn_StripExit.Enabled = True
        btn_StripRefresh.Enabled = True
        btn_StripSave.Enabled = True
        btn_StripUpdate.Enabled = False

    End Sub

    Private Sub UpdateOffer()
        If Validation() Then Exit Sub
        Dim response As MsgBoxResult
        ' No is the default button, so pressing Enter does not confirm; the DialogResult is
        ' compared with MsgBoxResult, whose Yes values match.
        response = MessageBox.Show(SharedFunction.ChangeMessages("AreYouSureYouWantToUpdateInformation"), SharedFunction.ChangeMessages("EditRecord"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If response = MsgBoxResult.Yes Then

            ExpenseType.ModifyExpenseType(Val(txtExpID.Text), txtExpTypeAName.Text, txtExpTypeEName.Text, CB_ExpAct.Checked)
            Dim msg As frm_Msg = New frm_Msg(SharedFunction.ChangeMessages("UpdateSuccessfully"), False, 0)
            msg.ShowDialog()

            ClearComponetns()
            DisableControls()
            Load_TreeExpenseType()

        End If
        ' Runs whether or not the user confirmed, so answering No leaves the filled boxes enabled
        ' but with Save disabled and New enabled.
        btn_StripSave.Enabled = False
        btn_StripNew.Enabled = True
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripDelete.Click
        Dim childCheck As Integer
        ' Only a result of 1 blocks deletion; any other value goes on to the confirmation.
        childCheck = ExpenseType.CheckChild(Val(txtExpID.Text)) 'return 1 if exist Child in this parant 
        Dim response As MsgBoxResult
        If childCheck = 1 Then
            Dim msg As frm_Msg = New frm_Msg(SharedFunction.ChangeMessages("CannotdeleteBecausethereischildofthisparant"), False, 0)
            msg.ShowDialog()
            Exit Sub
        End If
        response = MessageBox.Show(SharedFunction.ChangeMessages("AreyousureyouwanttoDelete"), SharedFunction.ChangeMessages("ExpensesType"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If response = MsgBoxResult.Yes Then
            ' The ID comes from the text box that AfterSelect filled.
            ExpenseType.RemoveExpenseType(Val(txtExpID.Text))
            Dim msg As frm_Msg = New frm_Msg(SharedFunction.ChangeMessages("DeleteSuccessfully"), False, 0)
            msg.ShowDialog()
            ClearComponetns()
            DisableControls()
            Load_TreeExpenseType()
        End If
        ' Runs even when the user answers No, so Update stays off until another node is selected.
        btn_StripNew.Enabled = True
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripRefresh.Click
        DisableControls()
        btn_StripSave.Enabled = False
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripNew.Enabled = True
        btn_StripExit.Enabled = True
        ClearComponetns()
        Load_TreeExpenseType()
    End Sub

    Private Sub ClearComponetns()
        ' clear Componetns
        txtExpID.Clear()
        ' Clearing the Arabic box first may copy an empty string into the English box, which is
        ' then cleared anyway.
        txtExpTypeAName.Clear()
        txtExpTypeEName.Clear()
        ' Unchecked here, so New rechecks the box after calling this.
        CB_ExpAct.Checked = False
    End Sub

    Private Sub txtExpTypeAName_KeyPress(ByVal sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtExpTypeAName.KeyPress, txtExpTypeEName.KeyPress
        ' Enter (code 13) in either name box moves focus on by sending a Tab keystroke.
        Select Case Asc(e.KeyChar)
            Case 13
                System.Windows.Forms.SendKeys.Send("{TAB}")
        End Select
    End Sub


    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripExit.Click
        Me.Close()
    End Sub
    Private Sub txtExpTypeAName_GotFouces(ByVal Sender As Object, ByVal e As System.EventArgs) Handles txtExpTypeAName.GotFocus
        ' The Arabic box uses installed input language 1, when there is one, and the English box
        ' uses 0.
        If InputLanguage.InstalledInputLanguages.Count > 1 Then InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(1)
        ' Selecting all lets typing replace the current name.
        txtExpTypeAName.SelectAll()
    End Sub
    Private Sub txtExpTypeEName_GotFouces(ByVal Sender As Object, ByVal e As System.EventArgs) Handles txtExpTypeEName.GotFocus
        ' Uses installed language 0 without a count check; a single installed language is enough.
        InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(0)
        txtExpTypeEName.SelectAll()
    End Sub
    Private Sub frmExpensesType_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' VisibleBtn is given this form and its MDI parent when the form closes.
        VisibleBtn(Me, Me.MdiParent)
    End Sub
    Private Sub frmExpensesType_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SharedFunction.ChangeToolStripLanguage(Me.ToolStrip1)
        Load_TreeExpenseType()
        DisableControls()

        Dim area As System.Drawing.Rectangle = Screen.FromControl(Me).WorkingArea
        ' Centres the form in the screen's working area; a 1000-pixel-high area at top 0 and a
        ' 400-pixel form give a top of 300.
        Me.Top = area.Top + (area.Height / 2 - Me.Height / 2)
        Me.Left = area.Left + (area.Width / 2 - Me.Width / 2)

        ' In auto-repair mode the form keeps its horizontal position but is pinned to the top
        ' edge.
        If bSysIsAutoRepair Then
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(Me.Location.X, 0)
        End If
        ' Language switching runs last, after the tree and layout are set up.
        SharedFunction.ChangeLanguage(Me)
    End Sub

    ''' <summary>
    ''' This handler is empty, so toggling the flag has no effect until a save.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_ExpAct.CheckedChanged

    End Sub


    Private Sub txtExpTypeAName_TextChanged(sender As Object, e As EventArgs) Handles txtExpTypeAName.TextChanged
        ' Outside update mode, every change to the Arabic name, typed or loaded, replaces the
        ' English name.
        If opr <> 2 Then
            ' Because the copy also happens when AfterSelect loads a record, the stored English
            ' name must be set after the Arabic one.
            txtExpTypeEName.Text = txtExpTypeAName.Text
        End If
    End Sub

End Class
