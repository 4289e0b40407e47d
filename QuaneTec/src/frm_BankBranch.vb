' Maintains bank branch records through a form that shows banks and their branches in a tree, with
' fields for editing the selected branch. Selecting a tree node fills or clears the fields, and
' the toolstrip buttons set opr to 1 for a new record or 2 for an edit, which the save handler
' reads to choose between inserting and modifying. After each save, edit or delete, the fields are
' cleared and locked and the tree is rebuilt from the data layer. Two Load handlers run on form
' load: one fills the bank combo and the tree, the other applies language settings.
Imports POSDataAccess
Imports POSBuissnes
Public Class frm_BankBranch
    ''' <summary>
    ''' Operation mode read by btn_StripSave_Click: 1 inserts a new branch, 2 modifies the branch
    ''' numbered in txtBankBranchNo; it starts at 1, so a save before any button press inserts.
    ''' </summary>
    Dim opr As Integer = 1
    Public Sub New()
        ' The layout language is set before InitializeComponent, so the designer-built controls
        ' are created after that setting takes effect.
        SharedFunction.ChangeLayoutLanguage()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub txtBankBranchAName_GotFocus(sender As Object, e As EventArgs) Handles txtBankBranchAName.GotFocus
        ' The Arabic name field switches to the second installed input language, when there is
        ' one.
        If InputLanguage.InstalledInputLanguages.Count > 1 Then InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(1)
    End Sub

    ''' <summary>
    ''' Leaving the Arabic name field returns to the first installed input language, undoing the
    ''' switch made on focus.
    ''' </summary>
    Private Sub txtBankBranchAName_LostFocus(sender As Object, e As EventArgs) Handles txtBankBranchAName.LostFocus
        InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(0)
    End Sub

    Private Sub frm_BankBranch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FillBankCombo(cmbBank)
        Load_TreeBankBransh()
    End Sub
    ''' <summary>
    ''' Builds three tree levels: a root tagged 0, one node per bank labelled with column 1 and
    ''' tagged with column 0, and under each bank one node per branch tagged with the branch ID from
    ''' column 0; AfterSelect tells them apart by node Level.
    ''' </summary>
    Private Sub Load_TreeBankBransh()
        TreeBankBransh.Nodes.Clear()
        Dim lngCountryArCount As Integer
        Dim lngCountryEnCount As Integer
        Dim TreeArroot As TreeNode = New TreeNode(ChangeMessages("BankBranches"))
        TreeArroot.Tag = 0
        Dim dt As DataSet = Bank.GetAll_BankInformations
        Dim dt1 As DataSet

        For lngCountryArCount = 0 To dt.Tables(0).Rows.Count - 1
            Dim CityNode As TreeNode = New TreeNode(dt.Tables(0).Rows(lngCountryArCount).Item(1).ToString())
            CityNode.Tag = dt.Tables(0).Rows(lngCountryArCount).Item(0).ToString()
            ' One branch query runs per bank, so five banks mean six data calls in total.
            dt1 = BankBranch.GetBankBranch_ByBankID(dt.Tables(0).Rows(lngCountryArCount).Item(0).ToString)
            For lngCountryEnCount = 0 To dt1.Tables(0).Rows.Count - 1
                Dim NodeEn As TreeNode = New TreeNode(dt1.Tables(0).Rows(lngCountryEnCount).Item(1).ToString())
                NodeEn.Tag = dt1.Tables(0).Rows(lngCountryEnCount).Item(0).ToString()
                CityNode.Nodes.Add(NodeEn)
            Next
            TreeArroot.Nodes.Add(CityNode)
        Next

        TreeBankBransh.Nodes.Add(TreeArroot)
        TreeArroot.ForeColor = Drawing.Color.Red
    End Sub
    Private Sub TreeBankBransh_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeBankBransh.AfterSelect
        ' The root starts a new branch and exits here, without the branch lookup.
        If TreeBankBransh.SelectedNode.Level = 0 Then
            btn_StripNew_Click(sender, e)
            Exit Sub
        End If
        ' A bank node resets the fields, then btn_StripNew_Click re-enables them in new mode, and
        ' the combo is preset to that bank so a new branch is filed under it.
        If TreeBankBransh.SelectedNode.Level = 1 Then
            ClearComponetns()
            DisableControls()
            btn_StripNew_Click(sender, e)

            ' The bank ID is stored in the Tag as a string and converted with CInt; the lookup
            ' must return at least one row for Rows(0) to exist.
            Dim dtBank As DataSet = Bank.GetBankInformations_ByID(CInt(TreeBankBransh.SelectedNode.Tag))
            cmbBank.SelectedValue = dtBank.Tables(0).Rows(0).Item(0).ToString

            Exit Sub
        End If
        ' Only level-2 nodes reach this point, and their Tag is the branch ID.
        Dim dt As DataSet = BankBranch.GetBankBranchInformations_ByID(CInt(TreeBankBransh.SelectedNode.Tag))
        ' A branch ID with no matching row leaves the fields empty and locked.
        If dt.Tables(0).Rows.Count = 0 Then
            ClearComponetns()
            DisableControls()
            Exit Sub
        End If


        EnableControls()

        If dt.Tables(0).Rows.Count = 0 Or TreeBankBransh.SelectedNode.Level = 0 Or TreeBankBransh.SelectedNode.Level = 1 Then
            Exit Sub
        End If

        ' Columns are read by position: 0 branch number, 1 bank ID, 2 Arabic name, 3 English name,
        ' 4 address, 5 telephone, 6 fax, the same order passed to the BankBranch constructor and
        ' ModifyBankBranch.
        txtBankBranchNo.Text = dt.Tables(0).Rows(0).Item(0).ToString
        cmbBank.SelectedValue = dt.Tables(0).Rows(0).Item(1).ToString
        txtBankBranchAName.Text = dt.Tables(0).Rows(0).Item(2).ToString
        txtBankBranchEName.Text = dt.Tables(0).Rows(0).Item(3).ToString
        txtAddress.Text = dt.Tables(0).Rows(0).Item(4).ToString
        txtTel.Text = dt.Tables(0).Rows(0).Item(5).ToString
        txtFax.Text = dt.Tables(0).Rows(0).Item(6).ToString

        txtBankBranchAName.Focus()

        ' A loaded branch can be updated or deleted, but Save stays off until Update switches opr
        ' to 2.
        btn_StripUpdate.Enabled = True
        btn_StripDelete.Enabled = True
        btn_StripSave.Enabled = False


    End Sub
    Private Sub EnableControls()

        txtAddress.Enabled = True
        txtBankBranchAName.Enabled = True
        txtBankBranchEName.Enabled = True
        txtFax.Enabled = True
        txtTel.Enabled = True
        cmbBank.Enabled = True

    End Sub
    Private Sub DisableControls()
        txtAddress.Enabled = False
        txtBankBranchAName.Enabled = False
        txtBankBranchEName.Enabled = False
        txtFax.Enabled = False
        txtTel.Enabled = False
        cmbBank.Enabled = False
    End Sub
    ''' <summary>
    ''' Returns True when validation fails, so callers exit on True; with a non-empty Arabic name
    ''' and a chosen bank no Return runs and the function yields the default False.
    ''' </summary>
    Private Function Validation() As Boolean
        If CheckEmptyText(txtBankBranchAName) = True Then
            Return True
        End If
        If cmbBank.SelectedIndex = -1 Then
            MsgBox("ألرجاء تحديد البنك")
            cmbBank.Focus()
            Return True
        End If
    End Function
    Private Sub btn_StripSave_Click(sender As Object, e As EventArgs) Handles btn_StripSave.Click
        If opr = 1 Then


            If Validation() Then Exit Sub
            Dim result As Integer
            ' The new branch number is the last serial plus one, so a last serial of 12 gives 13.
            Dim objBankBranch As BankBranch = New BankBranch(Val(BankBranch.GetLastSrl_BankBranch) + 1, CInt(cmbBank.SelectedValue), txtBankBranchAName.Text, txtBankBranchEName.Text, txtAddress.Text, txtTel.Text, txtFax.Text)

            result = objBankBranch.SaveBankBranch()
            ' A result of -1 exits without a message and keeps the entered values on screen.
            If result = -1 Then
                Exit Sub
            Else
                MsgBox("تمت عمليه الحفظ بنجاح")

                DisableControls()
                ClearComponetns()
                Load_TreeBankBransh()
                Exit Sub
            End If
        End If

        ' Edit mode asks for confirmation, then writes every field back under the number shown in
        ' txtBankBranchNo.
        If opr = 2 Then
            If Validation() Then Exit Sub
            Dim result As MsgBoxResult = MessageBox.Show("هل أنت متأكد من تعديل السجل ؟", "تعديل سجل", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)

            ' Comparing the DialogResult with MsgBoxResult.Yes works because both Yes values are
            ' 6.
            If result = MsgBoxResult.Yes Then

                BankBranch.ModifyBankBranch(Val(txtBankBranchNo.Text), CInt(cmbBank.SelectedValue), txtBankBranchAName.Text, txtBankBranchEName.Text, txtAddress.Text, txtTel.Text, txtFax.Text)

                MsgBox("تمت عمليه التعديل بنجاح")
                ClearComponetns()
                DisableControls()
                Load_TreeBankBransh()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Switches to edit mode; only Save, Refresh and Exit stay enabled until the edit is saved or
    ''' refreshed.
    ''' </summary>
    Private Sub btn_StripUpdate_Click(sender As Object, e As EventArgs) Handles btn_StripUpdate.Click
        opr = 2
        txtBankBranchAName.Focus()
        txtBankBranchAName.SelectAll()

        btn_StripSave.Enabled = True
        btn_StripRefresh.Enabled = True
        btn_StripExit.Enabled = True
        btn_StripNew.Enabled = False
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
    End Sub
    ''' <summary>
    ''' Only the text fields are cleared; the combo keeps its selection.
    ''' </summary>
    Private Sub ClearComponetns()
        txtBankBranchNo.Clear()
        txtBankBranchAName.Clear()
        txtBankBranchEName.Clear()
        txtAddress.Clear()
        txtFax.Clear()
        txtTel.Clear()
        btn_StripDelete.Enabled = False
        btn_StripDelete.Enabled = False
    End Sub
    ''' <summary>
    ''' Enter, character code 13, in any listed field sends Tab, moving focus to the next control in
    ''' tab order.
    ''' </summary>
    Private Sub cmbBank_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBankBranchAName.KeyPress, txtBankBranchEName.KeyPress, txtAddress.KeyPress, txtTel.KeyPress, txtFax.KeyPress, cmbBank.KeyPress, txtBankBranchNo.KeyPress
        Dim intKey As Int16 = Asc(e.KeyChar)
        If intKey = 13 Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub txtBankBranchEName_GotFocus(sender As Object, e As EventArgs) Handles txtBankBranchEName.GotFocus
        InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(0)
    End Sub

    ''' <summary>
    ''' When bSysIsAutoRepair is set, the form is moved to the top edge of the screen while keeping
    ''' its horizontal position.
    ''' </summary>
    Private Sub frmBankBranch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ChangeToolStripLanguage(ToolStrip1)
        ChangeLanguage(Me)
        If bSysIsAutoRepair Then
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(Me.Location.X, 0)
        End If
    End Sub

    ''' <summary>
    ''' After confirmation, removes the branch numbered in txtBankBranchNo and rebuilds the tree.
    ''' </summary>
    Private Sub btn_StripDelete_Click(sender As Object, e As EventArgs) Handles btn_StripDelete.Click
        Dim result As MsgBoxResult = MessageBox.Show("هل أنت متأكد من حذف السجل ؟", "حذف سجل", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        If result = MsgBoxResult.Yes Then

            BankBranch.RemoveBankBranch(Val(txtBankBranchNo.Text))

            MsgBox("تمت عمليه الحذف بنجاح")
            ClearComponetns()
            DisableControls()
            Load_TreeBankBransh()

            ' The buttons end in the same state that Update sets.
            btn_StripSave.Enabled = True
            btn_StripRefresh.Enabled = True
            btn_StripExit.Enabled = True
            btn_StripNew.Enabled = False
            btn_StripUpdate.Enabled = False
            btn_StripDelete.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Also called by AfterSelect for the root and bank nodes, so selecting them always starts a
    ''' new record.
    ''' </summary>
    Private Sub btn_StripNew_Click(sender As Object, e As EventArgs) Handles btn_StripNew.Click
        opr = 1
        EnableControls()
        btn_StripSave.Enabled = True
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        ClearComponetns()
        txtBankBranchAName.Focus()
    End Sub

    ''' <summary>
    ''' Returns the form to its idle state: fields locked, Save, Update and Delete off, and the tree
    ''' reloaded from the data layer.
    ''' </summary>
    Private Sub btn_StripRefresh_Click(sender As Object, e As EventArgs) Handles btn_StripRefresh.Click
        DisableControls()
        btn_StripSave.Enabled = False
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        ClearComponetns()
        Load_TreeBankBransh()
        ClearComponetns()
    End Sub

    Private Sub btn_StripExit_Click(sender As Object, e As EventArgs) Handles btn_StripExit.Click
        Me.Close()
    End Sub
End Class
