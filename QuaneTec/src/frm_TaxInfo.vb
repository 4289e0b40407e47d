' Maintains tax records through a tree of existing taxes and a small edit form. Selecting a tree
' node writes its ID into txtTaxNo, and that box's TextChanged handler looks the tax up and fills
' the other fields. New and Update set the shared Opr flag and unlock the fields; Save reads Opr
' to choose between adding and modifying. After a successful save or a confirmed delete, the form
' goes back to browse mode and the tree is rebuilt. A second field holds the on-screen keyboard
' process, so one button can both start and stop it.
Imports POSBuissnes
Public Class frm_TaxInfo

    ''' <summary>
    ''' Edit mode: 1 is set by New and 2 by Update. Save reads it and does nothing while it is still
    ''' 0. It is never reset, but DisableControls turns Save off after each completed operation.
    ''' </summary>
    Dim Opr As Integer
    ''' <summary>
    ''' Kept between clicks so the keyboard button can tell whether the keyboard it started is still
    ''' running.
    ''' </summary>
    Dim oskProcess As Process
    Public Sub New()

        ' This call is required by the designer.
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.


    End Sub
    Private Sub frmTax_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SharedFunction.ChangeToolStripLanguage(ToolStrip1)
        SharedFunction.ChangeLanguage(Me)
        Load_TreeTax()
        ' When this global flag is set, the form is pinned to the top edge of the screen and keeps
        ' its horizontal position.
        If bSysIsAutoRepair = True Then
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(Me.Location.X, 0)
        End If
    End Sub

    Private Sub btnSavef_Click(sender As Object, e As EventArgs)



    End Sub

    Private Sub AddNewRecord()
        ' Validation returns True when input is bad, so True means abort.
        If Validation() = True Then Exit Sub
        Dim addResult As Integer
        Dim newTax As New Tax(Val(txtTaxNo.Text), txtTaxARDesc.Text, txtTAXEnDesc.Text, txtTAXPerc.Text, CB_Active.Checked)
        addResult = newTax.AddTax()
        ' AddTax codes: 0 is success, -1 is a duplicate name and 1 is failure. On -1 or 1 the
        ' fields stay editable so the user can correct them. Any other code skips all messages and
        ' falls through to the reset below.
        If (addResult = 0) Then
            Dim frm As New frm_Msg(SharedFunction.ChangeMessages("SavedSuccessfully"), False, 0)
            frm.ShowDialog()
        ElseIf addResult = -1 Then
            Dim frm As New frm_Msg(SharedFunction.ChangeMessages("WorningThisnameAlreadyUsed"), False, 0)
            frm.ShowDialog()
            Exit Sub
        ElseIf (addResult = 1) Then
            Dim frm As New frm_Msg(SharedFunction.ChangeMessages("SaveFail"), False, 0)
            frm.ShowDialog()
            Exit Sub
        End If
        DisableControls()
        ClearComponetns()
        Load_TreeTax()
        txtTaxNo.Clear()
    End Sub
    ''' <summary>
    ''' Returns True at the first failed check. If every check passes, control reaches End Function
    ''' and the Boolean default False is returned. The English description is not checked because it
    ''' is copied from the Arabic one.
    ''' </summary>
    Private Function Validation() As Boolean
        If CheckEmptyText(txtTaxNo) = True Then Return True
        If Not IsNumeric(txtTaxNo.Text) Then MsgBox(SharedFunction.ChangeMessages("PleaseEnterNumbersOnly"), MsgBoxStyle.Information, SharedFunction.ChangeMessages("TaxInformation")) : txtTaxNo.Focus() : txtTaxNo.SelectAll() : Return True
        If CheckEmptyText(txtTaxARDesc) = True Then Return True

        If CheckEmptyText(txtTAXPerc) = True Then Return True

    End Function

    Private Sub btnUpdatef_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub UpdateRecord()
        If Validation() = True Then Exit Sub
        ' The value returned by ModifyTax is not inspected, so the success message follows
        ' whenever the call returns.
        Tax.ModifyTax(Val(txtTaxNo.Text), txtTaxARDesc.Text, txtTAXEnDesc.Text, txtTAXPerc.Text, CB_Active.Checked)
        Dim frm As New frm_Msg(SharedFunction.ChangeMessages("UpdateSuccessfully"), False, 0)
        frm.ShowDialog()

        ClearComponetns()
        DisableControls()
        Load_TreeTax()
        txtTaxNo.Clear()

    End Sub

    Private Sub btnDeletef_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub DeleteRecord()
        ' Only level-1 nodes, which are the individual taxes under the single root, can be
        ' deleted. Selecting the root does nothing here.
        If TreeTax.SelectedNode.Level = 1 Then

            Dim msgboxview As MsgBoxResult = MessageBox.Show(SharedFunction.ChangeMessages("AreyousureyouwanttoDelete"), SharedFunction.ChangeMessages("DeleteRecord"), MessageBoxButtons.YesNo,
                                   MessageBoxIcon.Question, MessageBoxDefaultButton.Button2,
                                   MessageBoxOptions.RightAlign)

            If msgboxview = MsgBoxResult.Yes Then
                Dim res As Integer = 0
                ' Only a result of 1 counts as success. Every other value is reported with the
                ' "used in items" message.
                res = Tax.RemoveTax(Val(txtTaxNo.Text))
                If res = 1 Then
                    Dim frm As New frm_Msg(SharedFunction.ChangeMessages("DeleteSuccessfully"), False, 0)
                    frm.ShowDialog()

                Else
                    Dim frm As New frm_Msg(SharedFunction.ChangeMessages("ThisTaxusedinitems"), False, 0)
                    frm.ShowDialog()
                End If

                ClearComponetns()
                DisableControls()
                Load_TreeTax()
            End If
        End If
    End Sub

    Private Sub btnExitf_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub btnRefreshf_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub btnNewf_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Leaves txtTaxNo alone. Callers clear it separately, and clearing it fires its TextChanged
    ''' lookup.
    ''' </summary>
    Private Sub ClearComponetns()
        txtTaxARDesc.Clear()
        txtTAXEnDesc.Clear()
        txtTAXPerc.Clear()
        CB_Active.Checked = False
    End Sub

    ''' <summary>
    ''' Edit mode: the fields are unlocked and Save is the only enabled strip button.
    ''' </summary>
    Private Sub EnableControls()
        DisableButtons()
        txtTaxNo.Enabled = True
        txtTaxARDesc.Enabled = True
        txtTAXEnDesc.Enabled = True
        txtTAXPerc.Enabled = True
        CB_Active.Enabled = True
    End Sub

    ''' <summary>
    ''' Browse mode: only New and Exit stay enabled. Update and Delete come back only through a tree
    ''' selection.
    ''' </summary>
    Private Sub DisableControls()
        EnableButtons()
        txtTaxNo.Enabled = False
        txtTaxARDesc.Enabled = False
        txtTAXEnDesc.Enabled = False
        txtTAXPerc.Enabled = False
        CB_Active.Enabled = False

    End Sub
    Private Sub EnableButtons()
        btn_StripNew.Enabled = True
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = True
        btn_StripSave.Enabled = False
    End Sub

    Private Sub DisableButtons()
        btn_StripNew.Enabled = False
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = False
        btn_StripSave.Enabled = True
    End Sub

    Private Sub TreeTax_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeTax.AfterSelect
        Dim DT As DataTable = Tax.GetTaxInformations_ByID(TreeTax.SelectedNode.Tag)
        ' Or evaluates both sides, so the root node, with Tag 0, is looked up too. The root, or an
        ' ID with no row, clears the form and blocks Update and Delete.
        If DT.Rows.Count = 0 Or TreeTax.SelectedNode.Level = 0 Then
            txtTaxNo.Clear()
            ClearComponetns()

            btn_StripUpdate.Enabled = False
            btn_StripDelete.Enabled = False

        Else
            btn_StripUpdate.Enabled = True
            btn_StripDelete.Enabled = True

            ' Only the ID is set here. The txtTaxNo TextChanged handler then runs a second lookup
            ' that fills the remaining fields.
            txtTaxNo.Text = DT.Rows(0)(0).ToString


        End If


    End Sub

    Private Sub txtTaxNo_TextChanged(sender As Object, e As EventArgs) Handles txtTaxNo.TextChanged
        ' Fires on every change, including typing during New, so entering an existing number shows
        ' that tax's stored values.
        Dim DT As DataTable = Tax.GetTaxInformations_ByID(Val(txtTaxNo.Text))

        If DT.Rows.Count > 0 Then

            txtTaxARDesc.Text = DT.Rows(0)(1).ToString
            txtTAXEnDesc.Text = DT.Rows(0)(2).ToString
            txtTAXPerc.Text = DT.Rows(0)(3).ToString
            ' An empty column 4 maps to False. Otherwise the text, for example "True", is
            ' converted to a Boolean when assigned to Checked.
            CB_Active.Checked = IIf(DT.Rows(0)(4).ToString = "", False, DT.Rows(0)(4).ToString)

        Else

            ClearComponetns()

        End If

    End Sub

    Private Sub txtTaxARDesc_TextChanged(sender As Object, e As EventArgs) Handles txtTaxARDesc.TextChanged
        ' Every edit of the Arabic description overwrites the English one, including any English
        ' text typed earlier.
        txtTAXEnDesc.Text = txtTaxARDesc.Text
    End Sub

    Private Sub frmTax_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        gModule.VisibleBtn(Me, Me.MdiParent)
    End Sub

    Private Sub txtTaxARDesc_GotFocus(sender As Object, e As EventArgs) Handles txtTaxARDesc.GotFocus
        Try
            If InterfaceLanguage = InterfaceArabic Then
                ' Switches the keyboard to the second installed input language, while the English
                ' box at 228 uses the first. If fewer languages are installed, the index exception
                ' is swallowed by the empty Catch.
                InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(1)
            Else
                ChangeLang("En")
            End If
            txtTaxARDesc.SelectAll()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtTAXEnDesc_GotFocus(sender As Object, e As EventArgs) Handles txtTAXEnDesc.GotFocus
        Try

            If InterfaceLanguage = InterfaceArabic Then
                InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(0)
            Else
                ChangeLang("En")
            End If
            txtTAXEnDesc.SelectAll()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the tree from scratch as one red root with Tag 0 and one child per row. Each child
    ''' is captioned from column 1 for the Arabic interface or column 2 otherwise, and tagged with
    ''' column 0 as text.
    ''' </summary>
    Private Sub Load_TreeTax()
        TreeTax.Nodes.Clear()
        Dim i As Integer
        Dim TaxNode As New TreeNode(SharedFunction.ChangeMessages("SubTax"))
        TaxNode.Tag = 0
        Dim dt As DataTable
        dt = Tax.GetAll_TaxInformations
        For i = 0 To dt.Rows.Count - 1
            Dim node As TreeNode
            If InterfaceLanguage = InterfaceArabic Then
                node = New TreeNode(dt.Rows(i)(1).ToString)
            Else
                node = New TreeNode(dt.Rows(i)(2).ToString)
            End If
            node.Tag = dt.Rows(i)(0).ToString
            TaxNode.Nodes.Add(node)
        Next
        TreeTax.Nodes.Add(TaxNode)
        TaxNode.ForeColor = Color.Red
    End Sub

    Private Sub btn_StripNew_Click(sender As Object, e As EventArgs) Handles btn_StripNew.Click
        Opr = 1

        EnableControls()
        txtTaxNo.Clear()
        ClearComponetns()
        txtTaxNo.Enabled = True
        txtTaxNo.Focus()
        ' Proposes the next number: a last serial of 7 gives "8". Setting Text triggers the
        ' TextChanged lookup, which clears the fields if no tax has that number.
        Dim x As Integer = Tax.GetLastSrl_Tax()

        txtTaxNo.Text = x + 1

        txtTaxNo.SelectAll()

    End Sub

    Private Sub btn_StripUpdate_Click(sender As Object, e As EventArgs) Handles btn_StripUpdate.Click
        Opr = 2
        EnableControls()
        ' The ID is locked so that ModifyTax targets the record that was loaded.
        txtTaxNo.Enabled = False
        txtTaxARDesc.Focus()

    End Sub

    Private Sub btn_StripDelete_Click(sender As Object, e As EventArgs) Handles btn_StripDelete.Click
        Call DeleteRecord()
        ' Runs even when the user answers No, so the ID box is emptied either way.
        txtTaxNo.Clear()
    End Sub

    Private Sub btn_StripSave_Click(sender As Object, e As EventArgs) Handles btn_StripSave.Click
        If Opr = 1 Then

            Call AddNewRecord()
        ElseIf Opr = 2 Then

            Call UpdateRecord()
        End If
    End Sub

    Private Sub btn_StripRefresh_Click(sender As Object, e As EventArgs) Handles btn_StripRefresh.Click
        txtTaxNo.Enabled = False
        DisableControls()
        txtTaxNo.Clear()
        ClearComponetns()
        Load_TreeTax()
    End Sub

    Private Sub btn_StripExit_Click(sender As Object, e As EventArgs) Handles btn_StripExit.Click
        Me.Close()

    End Sub

    Private Sub brtn_Keyboard1_Click(sender As Object, e As EventArgs) Handles btn_Keyboard1.Click

        ' Toggles the keyboard. It starts the keyboard when none is tracked or the tracked one has
        ' exited, closing a stale handle first. Otherwise it kills the running one.
        If oskProcess Is Nothing OrElse oskProcess.HasExited Then
            If oskProcess IsNot Nothing AndAlso oskProcess.HasExited Then
                oskProcess.Close()
            End If
            oskProcess = Process.Start("osk")
        Else


            oskProcess.Kill()
        End If

    End Sub
End Class
