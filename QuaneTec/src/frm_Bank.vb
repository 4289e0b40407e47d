' Maintains bank records through a tree of banks on the left and a small edit panel of number,
' Arabic name and English name. Selecting a tree node loads that bank's row into the panel, while
' the New, Update and Delete toolbar buttons only set the shared opr field and button states. The
' Save button performs the insert, update or removal according to opr, then reloads the tree and
' prepares a fresh number. Button enablement is spread across several helpers, so the order of
' calls inside each handler decides which toolbar buttons end up active.
Imports POSBuissnes

Public Class frm_Bank
    ''' <summary>
    ''' Pending operation read by btn_StripSave_Click: 1 inserts a new bank, 3 removes the shown
    ''' bank, and 2 (or any other value) updates it.
    ''' </summary>
    Dim opr As Integer = 1
    Sub New()
        ChangeLayoutLanguage()
        InitializeComponent()
    End Sub

    Private Sub frmBank_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ChangeToolStripLanguage(Me.ToolStrip1)
        ChangeLanguage(Me)
        Load_TreeBank()
    End Sub
    ''' <summary>
    ''' Rebuilds the tree from scratch: one red root whose Tag is 0, with one child per bank row.
    ''' Column 0 is the bank number, used as the child's Tag, and column 1 or 2 is the Arabic or
    ''' English name, chosen by the interface language.
    ''' </summary>
    Private Sub Load_TreeBank()
        Dim Dt As DataSet
        TreeBank.Nodes.Clear()

        Dim RootNode As New TreeNode(ChangeMessages("Banks"))
        RootNode.Tag = 0

        Dt = POSBuissnes.Bank.GetAll_BankInformations()
        For I = 0 To Dt.Tables(0).Rows.Count - 1
            If modGame.InterfaceLanguage = modGame.InterfaceArabic Then
                Dim SubNode As New TreeNode(Dt.Tables(0).Rows(I).Item(1).ToString)
                SubNode.Tag = Dt.Tables(0).Rows(I).Item(0).ToString
                RootNode.Nodes.Add(SubNode)

            Else

                Dim SubNode As New TreeNode(Dt.Tables(0).Rows(I).Item(2).ToString)
                SubNode.Tag = Dt.Tables(0).Rows(I).Item(0).ToString
                RootNode.Nodes.Add(SubNode)


            End If
        Next
        TreeBank.Nodes.Add(RootNode)
        RootNode.ForeColor = Color.Red

    End Sub
    Private Sub TreeBank_AfterSelect(sender As Object, e As System.Windows.Forms.TreeViewEventArgs) Handles TreeBank.AfterSelect

        ' For the root node, btnNew_Click sets opr to 1 and fills a new number, but the lookup
        ' below still runs with the root's Tag 0. Because Level is 0, the panel is then cleared
        ' and disabled again.
        If TreeBank.SelectedNode.Level = 0 Then
            btnNew_Click(sender, e)
        End If
        Dim DtTemp As DataSet

        ' The Tag holds the bank number as a string, so CInt converts it before the lookup.
        DtTemp = POSBuissnes.Bank.GetBankInformations_ByID(CInt(TreeBank.SelectedNode.Tag))
        ' An empty result or the root node leaves nothing to edit, so the panel is emptied and
        ' locked.
        If DtTemp.Tables(0).Rows.Count = 0 Or TreeBank.SelectedNode.Level = 0 Then
            ClearComponetns()
            DisableControls()
        Else
            ' A bank was found: Update and Delete are offered, and Save stays off until one of
            ' them sets opr.
            EnableControls()
            btn_StripUpdate.Enabled = True
            btn_StripDelete.Enabled = True
            btn_StripSave.Enabled = False

            txtBankNo.Text = DtTemp.Tables(0).Rows(0).Item(0).ToString

            txtBankAName.Text = DtTemp.Tables(0).Rows(0).Item(1).ToString
            txtBankEName.Text = DtTemp.Tables(0).Rows(0).Item(2).ToString

            txtBankAName.Focus()

        End If

    End Sub

    Private Sub btnNew_Click(sender As System.Object, e As System.EventArgs)
        opr = 1
        EnableControls()
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False

        ClearComponetns()
        ' The proposed number is the last stored serial plus one; for example, a last serial of 7
        ' gives 8.
        txtBankNo.Text = Val(Bank.GetLastSrl_Bank()) + 1
        txtBankAName.Focus()


    End Sub
    Private Sub EnableControls()
        txtBankAName.Enabled = True
        txtBankEName.Enabled = True

    End Sub
    Private Sub DisableControls()
        txtBankAName.Enabled = False
        txtBankEName.Enabled = False

    End Sub
    ''' <summary>
    ''' True means "stop": it is returned only when CheckEmptyText flags the Arabic name, and
    ''' otherwise the function ends with the default False.
    ''' </summary>
    Private Function Validation() As Boolean

        If CheckEmptyText(txtBankAName) = True Then Return True

    End Function

    ''' <summary>
    ''' Confirms first, with No as the default button, and removes the bank only on Yes. It then
    ''' clears and locks the panel and reloads the tree so the removed node disappears.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Yes_No As MsgBoxResult

        If InterfaceLanguage = InterfaceArabic Then
            Yes_No = MessageBox.Show("هل أنت متأكد من حذف السجل ؟", "حذف سجل", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        Else
            Yes_No = MessageBox.Show("Are you sure you want to Delete ? ", "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        End If

        If Yes_No = MsgBoxResult.Yes Then
            POSBuissnes.Bank.RemoveBank(CInt(Val(txtBankNo.Text)))

            If InterfaceLanguage = InterfaceArabic Then
                Dim frm As New frm_Msg("تمت عمليه الحذف بنجاح", False, 0)
                frm.ShowDialog()

            Else
                Dim frm As New frm_Msg("Delete Successfully", False, 0)
                frm.ShowDialog()
            End If
            ClearComponetns()
            DisableControls()
            Load_TreeBank()


        End If


    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DisableControls()
        btn_StripSave.Enabled = False
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        ClearComponetns()
        Load_TreeBank()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Besides emptying the three boxes, this resets the toolbar so that New is on and Update and
    ''' Delete are off. Callers that need other states must set them after this call.
    ''' </summary>
    Private Sub ClearComponetns()

        txtBankNo.Clear()
        txtBankAName.Clear()
        txtBankEName.Clear()
        btn_StripNew.Enabled = True
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False

    End Sub
 
    Private Sub txtBankAName_GotFocus(sender As Object, e As EventArgs) Handles txtBankAName.GotFocus
        ' Index 1 is taken only when at least two input languages are installed.
        If InputLanguage.InstalledInputLanguages.Count > 1 Then InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(1)
    End Sub

    Private Sub txtBankEName_GotFocus(sender As Object, e As EventArgs) Handles txtBankEName.GotFocus
        InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(0)
    End Sub

    Private Sub txtBankAName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBankEName.KeyPress, txtBankAName.KeyPress
        Dim intKeyAscii As Short = Asc(e.KeyChar)


        ' Character 13 is Enter, and turning it into a Tab moves the focus to the next field
        ' instead of submitting.
        If intKeyAscii = 13 Then
            SendKeys.Send("{TAB}")
        End If

    End Sub

    Private Sub txtBankAName_LostFocus(sender As Object, e As EventArgs) Handles txtBankAName.LostFocus
        InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(0)
    End Sub

    ''' <summary>
    ''' Unlike btnNew_Click, this also enables Save, so the new record can be stored straight away.
    ''' </summary>
    Private Sub btn_StripNew_Click_1(sender As System.Object, e As System.EventArgs) Handles btn_StripNew.Click
        EnableControls()
        btn_StripSave.Enabled = True
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False

        ClearComponetns()
        txtBankNo.Text = Val(Bank.GetLastSrl_Bank()) + 1

        txtBankAName.Focus()
        opr = 1
        txtBankAName.Focus()
        txtBankAName.SelectAll()
    End Sub
 
    Private Sub btn_StripDelete_Click(sender As Object, e As EventArgs) Handles btn_StripDelete.Click
        ' Delete arms opr and enables Save; the record is removed later by Save, after the
        ' confirmation prompt.
        opr = 3
        ' Update and Delete stay enabled here; only Save is armed.
        btn_StripSave.Enabled = True
    End Sub

    Private Sub btn_StripSave_Click(sender As Object, e As EventArgs) Handles btn_StripSave.Click
        Dim ClsBank As Bank
        Dim Yes_No As MsgBoxResult
        Dim Stat As Integer
        If opr = 1 Then
            ' opr 1: the Bank object built from the three fields stores itself through SaveBank,
            ' and its status is checked before the success message is shown.
            If Validation() Then Exit Sub

            ClsBank = New Bank(txtBankNo.Text, txtBankAName.Text, txtBankEName.Text)
            Stat = ClsBank.SaveBank
            If Stat = -1 Or 0 Then Exit Sub
            If InterfaceLanguage = InterfaceArabic Then
                Dim frm As New frm_Msg("تمت عمليه الحفظ بنجاح", False, 0)
                frm.ShowDialog()
            Else
                Dim frm As New frm_Msg("Saved ........Successfully", False, 0)
                frm.ShowDialog()
            End If
            DisableControls()
            ClearComponetns()
            Load_TreeBank()
            ' After each successful save, update or delete, the form is reset and btnNew_Click
            ' runs, which leaves opr at 1 and a fresh number ready for the next entry.
            btnNew_Click(sender, e)
        ElseIf opr = 3 Then
            If InterfaceLanguage = InterfaceArabic Then
                Yes_No = MessageBox.Show("هل أنت متأكد من حذف السجل ؟", "حذف سجل", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            Else
                Yes_No = MessageBox.Show("Are you sure you want to Delete ? ", "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            End If

            If Yes_No = MsgBoxResult.Yes Then
                POSBuissnes.Bank.RemoveBank(CInt(Val(txtBankNo.Text)))

                If InterfaceLanguage = InterfaceArabic Then
                    Dim frm As New frm_Msg("تمت عمليه الحذف بنجاح", False, 0)
                    frm.ShowDialog()

                Else
                    Dim frm As New frm_Msg("Delete Successfully", False, 0)
                    frm.ShowDialog()
                End If
                ClearComponetns()
                DisableControls()
                Load_TreeBank()
                btnNew_Click(sender, e)
            End If
        Else

            ' opr 2, or any value other than 1 and 3: the Arabic name is validated, then a
            ' Yes-default prompt is shown before ModifyBank rewrites both names for the number in
            ' txtBankNo.
            If Validation() Then Exit Sub

            If InterfaceLanguage = InterfaceArabic Then
                Yes_No = MessageBox.Show("هل أنت متأكد من تعديل السجل ؟", "تعديل سجل", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Else
                Yes_No = MessageBox.Show("Are you sure you want to update information ?", "Edit", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            End If

            If Yes_No = MsgBoxResult.Yes Then

                POSBuissnes.Bank.ModifyBank(CInt(Val(txtBankNo.Text)), txtBankAName.Text, txtBankEName.Text)
                If InterfaceLanguage = InterfaceArabic Then
                    Dim frm As New frm_Msg("تمت عمليه التعديل بنجاح", False, 0)
                    frm.ShowDialog()
                Else
                    Dim frm As New frm_Msg("Update Successfully", False, 0)
                    frm.ShowDialog()
                End If

                ClearComponetns()
                DisableControls()
                Load_TreeBank()
                btnNew_Click(sender, e)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the form to its idle state: fields locked and emptied, Save, Update and Delete off,
    ''' and the tree reloaded from storage.
    ''' </summary>
    Private Sub btn_StripRefresh_Click_1(sender As System.Object, e As System.EventArgs) Handles btn_StripRefresh.Click
        DisableControls()
        btn_StripSave.Enabled = False
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        ClearComponetns()
        Load_TreeBank()
    End Sub

    Private Sub btn_StripExit_Click_1(sender As System.Object, e As System.EventArgs) Handles btn_StripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Switches to edit mode: only Save, Refresh and Exit remain usable until Save or Refresh
    ''' resets the toolbar. The text boxes were already enabled when the node was selected.
    ''' </summary>
    Private Sub btn_StripUpdate_Click(sender As Object, e As EventArgs) Handles btn_StripUpdate.Click
        opr = 2

        txtBankAName.Focus()
        txtBankAName.SelectAll()

        btn_StripSave.Enabled = True
        btn_StripRefresh.Enabled = True
        btn_StripExit.Enabled = True
        btn_StripNew.Enabled = False
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
    End Sub


    Private Sub txtBankAName_TextChanged(sender As Object, e As EventArgs) Handles txtBankAName.TextChanged

    End Sub
End Class
