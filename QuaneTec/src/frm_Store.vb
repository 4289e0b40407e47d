' Maintains warehouse (store) records through one form: a tree lists the stores of the current
' company and local branch, and selecting a node puts its number into txtStoreNo, whose
' TextChanged handler loads the rest of the fields. The New and Update buttons set Opr to 1 or 2
' and unlock the fields, and Save uses Opr to choose between AddNewRecord and UpdateRecord. Every
' successful add, update or delete clears the fields, locks them again and rebuilds the tree.
' EnableControls/DisableControls and DisableButtons/EnableButtons switch the form between an
' editing state and a browsing state.
Imports POSDataAccess

Public Class frm_Store
    ''' <summary>
    ''' Pending operation for Save: 1 means add, 2 means update, and any other value makes Save do
    ''' nothing.
    ''' </summary>
    Dim Opr As Integer
    Public myds As DataSet
    ''' <summary>
    ''' Handle of the on-screen keyboard process, kept so repeated clicks reuse a running keyboard
    ''' instead of starting another.
    ''' </summary>
    Dim oskProcess As System.Diagnostics.Process
    Public Sub New()
        ' Called ahead of InitializeComponent, so its effect is already in place when the designer
        ' creates the controls.
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
    End Sub
#Region " Loading "
    ''' <summary>
    ''' If reading the account integration settings throws, the handler hides the cost account
    ''' fields and returns early, which also skips the auto-repair repositioning at the end.
    ''' </summary>
    Private Sub frmStore_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'ToolTips
        SharedFunction.ChangeToolStripLanguage(ToolStrip1)
        'Change the language of the form
        SharedFunction.ChangeLanguage(Me)
        'Load the tree view
        Load_TreeStore()
        cmbBranchs.DataSource = POSBuissnes.Branchs.GetAll_SalesBranchsInformations(variables.CompID)
        ' The branch list shows the Arabic or English name depending on the interface language,
        ' but its value is always BranchNo, which Save, Update and the row loader read and write
        ' through SelectedValue.
        If InterfaceArabic = InterfaceLanguage Then
            cmbBranchs.DisplayMember = "BranchNameAr"
        Else
            cmbBranchs.DisplayMember = "BranchNameEn"
        End If
        cmbBranchs.ValueMember = "BranchNo"

        Dim dt As DataTable
        Try
            dt = POSBuissnes.programsettings.FillAccountIntegration
        Catch ex As Exception
            lbl_CostCalc.Visible = False
            txtCostAccount.Visible = False
            Return
        End Try
        ' The cost account field is shown only when the integration settings table has at least
        ' one row.
        If dt.Rows.Count > 0 Then
            lbl_CostCalc.Visible = True
            txtCostAccount.Visible = True
        Else
            lbl_CostCalc.Visible = False
            txtCostAccount.Visible = False
        End If
        If bSysIsAutoRepair Then
            ' Places the form at the top edge of the screen and keeps its horizontal position.
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(Me.Location.X, 0)
        End If
    End Sub
#End Region
#Region " Saving "
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripSave.Click
        If Opr = 1 Then
            AddNewRecord()
        ElseIf Opr = 2 Then
            UpdateRecord()
        End If
        ' After saving, if gStoreForm is set and the default frm_MainCategory instance shows in
        ' the taskbar, a new main category form is opened and this form closes.
        If gStoreForm = True And frm_MainCategory.ShowInTaskbar Then
            Dim f As New frm_MainCategory
            f.Hide()
            f.Show()
            gCustomerForm = False
            txtStoreNo.Clear()
            Me.Close()
        End If
    End Sub
#End Region
#Region "Adding New Records"
    Private Sub AddNewRecord()
        ' Validation returns True when the input is invalid, so True stops the add.
        If Validation() = True Then Return
        Dim saveresult As Integer
        Dim objStore As New POSBuissnes.Store(Val(txtStoreNo.Text), txtStoreAName.Text, txtStoreEName.Text, _
                    txtAddress.Text, txtPhone1.Text, txtPhone2.Text, txtNotes.Text, _
                    CB_Defaultinvoice.Checked, CB_PurchasesStore.Checked, txtCostAccount.Text, cmbBranchs.SelectedValue, CompID)
        ' SaveStore returns 1 on success, -1 when the name is already in use and 0 on failure. The
        ' -1 and 0 cases return early so the fields stay editable for correction. Any other value
        ' runs the success cleanup without showing a message.
        saveresult = objStore.SaveStore
        If saveresult = 1 Then
            Dim fm_msg As New frm_Msg(ChangeMessages("SavedSuccessfully"), False, 0)
            fm_msg.ShowDialog()
        ElseIf saveresult = -1 Then
            Dim Fm_Msg As New frm_Msg(ChangeMessages("UnsuccessfullySaveProductDescriptionalreadyusedpleaseChooseanothername"), False, 0)
            Fm_Msg.ShowDialog()
            Return
        ElseIf saveresult = 0 Then
            Dim fm_msg As New frm_Msg(ChangeMessages("SaveDoesnotComplitedSuccesfully"), False, 0)
            fm_msg.ShowDialog()
            Return
        End If
        ' Locks the fields and clears them, then rebuilds the tree so the new store appears in it.
        DisableControls()
        'Call the new Method ClearComponetns()
        ClearComponetns()
        Load_TreeStore()
        txtStoreNo.Enabled = False
    End Sub
#End Region
#Region "Validation"
    ''' <summary>
    ''' Returns True on the first failed check: an empty store number, a non-numeric store number
    ''' such as "12a", or an empty Arabic name. When every check passes, the function falls through
    ''' to the default False.
    ''' </summary>
    Private Function Validation() As Boolean
        If CheckEmptyText(txtStoreNo) = True Then
            Return True

        ElseIf IsNumeric(txtStoreNo.Text) = False Then
            Dim fm_msg As New frm_Msg(ChangeMessages("PleaseEnterNumbersOnly"), False, 0)
            fm_msg.ShowDialog()
            txtStoreNo.Focus()
            txtStoreNo.SelectAll()
            Return True
        End If
        If CheckEmptyText(txtStoreAName) = True Then
            Return True

        End If
    End Function
#End Region
#Region "Update"
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripUpdate.Click
        ' The store number stays locked because it is the key that ModifyStore updates by. The
        ' other fields are unlocked for editing.
        Opr = 2
        EnableControls()
        txtStoreNo.Enabled = False
        txtStoreAName.Focus()
    End Sub
#End Region
#Region "Updating Records"
    Private Sub UpdateRecord()

        If Validation() = True Then Return

        ' The question box defaults to its second button (No), so pressing Enter cancels the
        ' update.
        Dim MyMsgBox As MsgBoxResult = MessageBox.Show(ChangeMessages("AreYouSureYouWantToUpdateInformation"), ChangeMessages("Edit"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        If MyMsgBox = MsgBoxResult.Yes Then

            ' The result of ModifyStore is not inspected, so the success message follows any call
            ' that returns without throwing.
            POSBuissnes.Store.ModifyStore(Val(txtStoreNo.Text), txtStoreAName.Text, txtStoreEName.Text, _
                                         txtAddress.Text, txtPhone1.Text, txtPhone2.Text, txtNotes.Text, CB_Defaultinvoice.Checked, CB_PurchasesStore.Checked, txtCostAccount.Text, cmbBranchs.SelectedValue)

            Dim fm_msg As New frm_Msg(ChangeMessages("UpdateSuccessfully"), False, 0)
            fm_msg.ShowDialog()
            ClearComponetns()
            DisableControls()
            Load_TreeStore()
            txtStoreNo.Clear()
            txtStoreNo.Enabled = False
        End If
    End Sub
#End Region
#Region "Deleting"
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripDelete.Click
        ' Only store nodes (level 1) can be deleted. A store for which CheckChild returns 1 still
        ' has main groups and is blocked.
        If TreeStores.SelectedNode.Level = 1 Then
            Dim ch As Integer = POSBuissnes.Store.CheckChild(TreeStores.SelectedNode.Tag)
            If ch = 1 Then
                Dim fm_msg As New frm_Msg(ChangeMessages("CantCancleThisWhereHouseItsHaveMainGroups"), False, 0)
                fm_msg.ShowDialog()
                Return
            End If
            DeleteRecord()
            txtStoreNo.Clear()
        End If
    End Sub
#End Region
#Region "Deleting Records"
    Private Sub DeleteRecord()
        ' RemoveStore deletes by the number in txtStoreNo, which AfterSelect filled from the
        ' selected node.
        If TreeStores.SelectedNode.Level = 1 Then
            Dim MyMsgBox As MsgBoxResult = MessageBox.Show(ChangeMessages("AreyousureyouwanttoDelete"), ChangeMessages("Delete"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            If MyMsgBox = MsgBoxResult.Yes Then
                POSBuissnes.Store.RemoveStore(Val(txtStoreNo.Text))
                Dim fm_msg As New frm_Msg(ChangeMessages("DeleteSuccessfully"), False, 0)
                fm_msg.ShowDialog()
                ClearComponetns()
                DisableControls()
                Load_TreeStore()
                txtStoreNo.Enabled = False
            End If
        End If
    End Sub
#End Region
#Region "Operations"
#Region "Enabling Controls"
    Private Sub EnableControls()
        ' Switches to the editing state, leaving only Save active. Both check boxes stay disabled
        ' even while editing.
        DisableButtons()
        txtStoreNo.Enabled = True
        txtAddress.Enabled = True
        txtNotes.Enabled = True
        txtCostAccount.Enabled = True
        cmbBranchs.Enabled = True
        txtPhone1.Enabled = True
        txtStoreAName.Enabled = True
        txtPhone2.Enabled = True
        txtStoreEName.Enabled = True
        CB_Defaultinvoice.Enabled = False
        CB_PurchasesStore.Enabled = False
    End Sub
#End Region
#Region "Enabling Buttons"
    ''' <summary>
    ''' Browsing state: Update and Delete stay off until a store node is selected in the tree.
    ''' </summary>
    Private Sub EnableButtons()

        btn_StripNew.Enabled = True
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = True
        btn_StripSave.Enabled = False

    End Sub
#End Region
#Region "Disabling All Controls"
    Private Sub DisableControls()
        EnableButtons()
        txtAddress.Enabled = False
        txtNotes.Enabled = False
        txtCostAccount.Enabled = False
        cmbBranchs.Enabled = False
        txtPhone1.Enabled = False
        txtStoreAName.Enabled = False
        txtPhone2.Enabled = False
        txtStoreEName.Enabled = False
        CB_Defaultinvoice.Enabled = False
        CB_PurchasesStore.Enabled = False
    End Sub
#End Region
#Region "Disabling All Buttons"
    Private Sub DisableButtons()
        btn_StripNew.Enabled = False
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = False
        btn_StripSave.Enabled = True
    End Sub
#End Region
#End Region
#Region " Adding New Row "
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripNew.Click
        ' Sets the operation to add before the fields are unlocked, so the next Save inserts a
        ' record.
        Opr = 1
        EnableControls()
        txtStoreNo.Clear()
        ClearComponetns()
        txtStoreNo.Enabled = True
        txtStoreNo.Focus()
        ' Proposes the next store number as the last serial plus one, for example 7 becomes 8, or
        ' 1 when the last serial is empty. Setting the text fires TextChanged, which clears the
        ' fields when no store has that number.
        txtStoreNo.Text = Val(POSBuissnes.Store.GetLastSrl_Store) + 1
        txtStoreNo.SelectAll()
    End Sub
#End Region
#Region " Clear Components "
    Private Sub ClearComponetns()
        txtStoreAName.Clear()
        txtStoreEName.Clear()
        txtAddress.Clear()
        txtPhone1.Clear()
        txtPhone2.Clear()
        txtNotes.Clear()
        txtCostAccount.Clear()
        ' Resets the branch to the first entry, so the branch list must hold at least one item.
        cmbBranchs.SelectedIndex = 0
        CB_Defaultinvoice.Checked = False
        CB_PurchasesStore.Checked = False
    End Sub
#End Region
#Region " Refresh "
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripRefresh.Click
        txtStoreNo.Enabled = False
        DisableControls()
        txtStoreNo.Clear()
        ClearComponetns()
        Load_TreeStore()
    End Sub
#End Region
#Region " Exit "
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripExit.Click
        Me.Close()
    End Sub
#End Region
#Region " Some Custom Codes "
    Private Sub txtStoreAName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStoreAName.GotFocus
        ' The Arabic name switches to the second installed input language, when there is one, and
        ' the English name to the first.
        If System.Windows.Forms.InputLanguage.InstalledInputLanguages.Count > 1 Then System.Windows.Forms.InputLanguage.CurrentInputLanguage = System.Windows.Forms.InputLanguage.InstalledInputLanguages(1)
    End Sub
    Private Sub txtStoreEName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStoreEName.GotFocus
        System.Windows.Forms.InputLanguage.CurrentInputLanguage = System.Windows.Forms.InputLanguage.InstalledInputLanguages(0)
    End Sub
#End Region

#Region " Operations With Tree View "

    ''' <summary>
    ''' Runs on every edit of the number, so typing "12" looks up store 1 and then store 12. The row
    ''' is read by column position: columns 1 to 6 hold the names, address, phones and notes, 7 and
    ''' 8 hold the two flags, 9 the cost account and 10 the branch.
    ''' </summary>
    Private Sub txtStoreNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStoreNo.TextChanged
        Dim ds As DataSet
        ds = POSBuissnes.Store.GetStoreInformations_ByID(Val(txtStoreNo.Text))
        If ds.Tables(0).Rows.Count > 0 Then

            txtStoreAName.Text = ds.Tables(0).Rows(0).Item(1).ToString
            txtStoreEName.Text = ds.Tables(0).Rows(0).Item(2).ToString
            txtAddress.Text = ds.Tables(0).Rows(0).Item(3).ToString
            txtPhone1.Text = ds.Tables(0).Rows(0).Item(4).ToString
            txtPhone2.Text = ds.Tables(0).Rows(0).Item(5).ToString
            txtNotes.Text = ds.Tables(0).Rows(0).Item(6).ToString
            txtCostAccount.Text = ds.Tables(0).Rows(0).Item(9).ToString
            cmbBranchs.SelectedValue = ds.Tables(0).Rows(0).Item(10).ToString
            ' The flag columns are converted to strings and then to Boolean, so each must read
            ' "True" or "False".
            CB_Defaultinvoice.Checked = ds.Tables(0).Rows(0).Item(7).ToString
            CB_PurchasesStore.Checked = ds.Tables(0).Rows(0).Item(8).ToString
        Else
            ClearComponetns()
        End If
    End Sub
    Private Sub txtStoreAName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStoreAName.TextChanged
        ' Copies the Arabic name into the English name on each keystroke. The English name can
        ' still be edited afterwards.
        txtStoreEName.Text = txtStoreAName.Text
    End Sub

    Private Sub txtCostAccount_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCostAccount.KeyPress
        ' Keys for the cost account are filtered through gModule.numeric_ with the Number type.
        ' This field is also handled by the shared Enter-to-Tab handler below.
        gModule.numeric_(Me.txtCostAccount, e, ValidType.Number)
    End Sub

    Private Sub TreeStores_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeStores.AfterSelect
        ' The lookup also runs for the root node, whose Tag is 0. Either the root or a missing row
        ' clears the form and turns off Update and Delete.
        Dim ds As DataSet = POSBuissnes.Store.GetStoreInformations_ByID(TreeStores.SelectedNode.Tag)
        If ds.Tables(0).Rows.Count = 0 Or TreeStores.SelectedNode.Level = 0 Then
            txtStoreNo.Clear()
            ClearComponetns()
            btn_StripUpdate.Enabled = False
            btn_StripDelete.Enabled = False
        Else
            btn_StripUpdate.Enabled = True
            btn_StripDelete.Enabled = True
            ' Setting the number triggers txtStoreNo_TextChanged, which fills in the remaining
            ' fields.
            txtStoreNo.Text = ds.Tables(0).Rows(0).Item(0).ToString
        End If
    End Sub

    Private Sub frmStore_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' When the form closes, gModule.VisibleBtn is given this form and its MDI parent.
        gModule.VisibleBtn(Me, Me.MdiParent)
    End Sub

#End Region
#Region "Load Tree Store"
    ''' <summary>
    ''' Builds one red root node with one child per store. Each child shows the Arabic name (column
    ''' 1) or the English name (column 2) and keeps the store number (column 0) as a string in its
    ''' Tag, which the delete and select handlers read back.
    ''' </summary>
    Private Sub Load_TreeStore()
        TreeStores.Nodes.Clear()
        Dim i As Integer
        Dim Node As TreeNode
        Dim ds As DataSet
        Node = New TreeNode(ChangeMessages("WhereHouse"))
        Node.Tag = 0
        ds = POSBuissnes.Store.GetAll_StoreInformations(variables.CompID, variables.LocalBranchNo)
        For i = 0 To ds.Tables(0).Rows.Count - 1
            Dim Child As TreeNode
            If InterfaceLanguage = InterfaceArabic Then
                Child = New TreeNode(ds.Tables(0).Rows(i).Item(1).ToString)
            Else
                Child = New TreeNode(ds.Tables(0).Rows(i).Item(2).ToString)
            End If
            Child.Tag = ds.Tables(0).Rows(i).Item(0).ToString
            Node.Nodes.Add(Child)
        Next
        TreeStores.Nodes.Add(Node)
        Node.ForeColor = Color.Red
    End Sub
#End Region
    Private Sub brtn_Keyboard1_Click(sender As Object, e As EventArgs) Handles btn_Keyboard1.Click
        VisibleKeyBoard()
    End Sub
    Private Sub VisibleKeyBoard()
        ' Starts a new keyboard only when none was started or the last one has exited. An exited
        ' process is closed first to release its handle.
        If oskProcess Is Nothing OrElse oskProcess.HasExited Then
            If oskProcess IsNot Nothing AndAlso oskProcess.HasExited Then
                oskProcess.Close()
            End If
            oskProcess = System.Diagnostics.Process.Start("osk")
        End If
    End Sub

    Private Sub txtStoreNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtStoreAName.KeyPress, txtStoreEName.KeyPress, txtAddress.KeyPress, txtPhone1.KeyPress, txtPhone2.KeyPress, txtNotes.KeyPress, txtStoreNo.KeyPress, cmbBranchs.KeyPress, CB_Defaultinvoice.KeyPress, txtCostAccount.KeyPress
        ' Enter (character code 13) is turned into a Tab, so pressing Enter moves focus to the
        ' next field in every control listed.
        Dim keyChar As Short = Asc(e.KeyChar)
        If keyChar = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
End Class
