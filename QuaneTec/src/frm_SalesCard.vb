' Keeps the sales-card records from POSBuissnes.SalesCard in a Windows Forms editor.
' Load_TreeSalesCard lists the cards under one root node. Selecting a card writes its number into
' txtCardNo, and that box's TextChanged handler fetches the card and fills the name, account and
' rate boxes. New and Update set Opr and switch into edit mode, and Save uses Opr to choose
' between adding and updating. Load also starts the on-screen keyboard process, and FormClosed
' ends it.
Imports POSBuissnes
Imports System.Resources
Imports System.ComponentModel
Public Class frm_SalesCard
    ''' <summary>
    ''' Opr is 1 after New and 2 after Update. While it is 0, SaveRecordChanges does nothing.
    ''' </summary>
    Private Opr As Integer
    Dim frmstr As New frm_Store
    Dim oskProcess As Process
    Sub New()
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
    End Sub
    Private Sub frmٍSalesCard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SharedFunction.ChangeToolStripLanguage(ToolStrip1)
        SharedFunction.ChangeLanguage(Me)
        Load_TreeSalesCard()
        brtn_Keyboard1_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Only SaveCard results 1 and 0 show a message. Any other result still falls through to reset
    ''' the form and reload the tree.
    ''' </summary>
    Private Sub AddNewRecord()
        If Validation() Then Return

        Dim result As Integer = POSBuissnes.SalesCard.SaveCard(txtCardNo.Text, txtCardName.Text, txtCardAccount.Text, txtCardRate.Text)

        ' A result of 0 returns early, so the form stays in edit mode with the entered values.
        If result = 1 Then
            Dim F = New frm_Msg(SharedFunction.ChangeMessages("SavedSuccessfully"), False, 0)
            F.ShowDialog()
        Else
            If result = 0 Then
                Dim F = New frm_Msg(SharedFunction.ChangeMessages("ThisnameAlreadyUsed"), False, 0)
                F.ShowDialog()
                Return
            End If
        End If
        DisableControls()
        ClearComponetns()
        Load_TreeSalesCard()
        ' Clearing txtCardNo fires its TextChanged handler, which looks up card 0 and clears the
        ' other boxes if no card is found.
        txtCardNo.Clear()
    End Sub
    Private Sub SaveRecordChanges()
        If Opr = 1 Then
            AddNewRecord()
        ElseIf Opr = 2 Then
            UpdateRecord()
        End If
    End Sub
    Private Sub UpdateRecord()
        If Validation() Then Return

        ' Button2 is the default, so pressing Enter answers No.
        Dim msg As MsgBoxResult = MessageBox.Show(SharedFunction.ChangeMessages("AreYouSureYouWantToUpdateInformation"), SharedFunction.ChangeMessages("Edit"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)

        If msg = MsgBoxResult.Yes Then
            ' Val turns the number text into a Double, for example "15" becomes 15. The name,
            ' account and rate are passed as raw text.
            POSBuissnes.SalesCard.UpdateCard(Val(txtCardNo.Text), txtCardName.Text, txtCardAccount.Text, txtCardRate.Text)

            Dim F = New frm_Msg(SharedFunction.ChangeMessages("UpdateSuccessfully"), False, 0)
            F.ShowDialog()
            ClearComponetns()

            DisableControls()
            Load_TreeSalesCard()
            txtCardNo.Clear()
        End If
    End Sub
    Private Sub DeleteRecord()
        ' Level 1 means a card node under the root. The root is level 0 and can't be deleted.
        If (TreeSalesCard.SelectedNode.Level = 1) Then
            Dim msg As MsgBoxResult = MessageBox.Show(SharedFunction.ChangeMessages("AreyousureyouwanttoDelete"), SharedFunction.ChangeMessages("Delete"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            If msg = MsgBoxResult.Yes Then
                If POSBuissnes.SalesCard.DeleteCard(Val(txtCardNo.Text)) = 1 Then
                    Dim F = New frm_Msg(SharedFunction.ChangeMessages("DeleteSuccessfully"), False, 0)
                    F.ShowDialog()
                Else
                    Dim F = New frm_Msg(SharedFunction.ChangeMessages("DeleteNotCompletedSuccessfully"), False, 0)
                    F.ShowDialog()
                End If
                ClearComponetns()
                DisableControls()
                Load_TreeSalesCard()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns True when the input is invalid, so callers stop on True. Reaching the end returns
    ''' the Boolean default, False, which means the input passed.
    ''' </summary>
    Private Function Validation() As Boolean
        If CheckEmptyText(txtCardNo) Then
            Return True
        ElseIf Not IsNumeric(txtCardNo.Text) Then
            Dim F = New frm_Msg(SharedFunction.ChangeMessages("PleaseEnterNumbersOnly"), False, 0)
            F.ShowDialog()
            txtCardNo.Focus()
            txtCardNo.SelectAll()
            Return True
        ElseIf CheckEmptyText(txtCardName) Then
            Return True
        End If
    End Function
    ''' <summary>
    ''' Leaves txtCardNo alone because callers clear it separately. Clearing it would fire its
    ''' lookup handler.
    ''' </summary>
    Private Sub ClearComponetns()
        txtCardName.Clear()
        txtCardAccount.Clear()
        txtCardRate.Clear()
    End Sub
    Private Sub frmٍSalesCard_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' The keyboard that Load started is closed with the form, however the form is closed.
        If oskProcess IsNot Nothing Then
            ' Kill throws if the keyboard was already closed by the user. Swallowing that lets
            ' Close still release the process handle.
            Try
                oskProcess.Kill()
            Catch ex As Exception
            End Try
            oskProcess.Close()
        End If
        VisibleBtn(Me, Me.MdiParent)
    End Sub
    Private Sub Load_TreeSalesCard()
        TreeSalesCard.Nodes.Clear()
        ' The root node carries Tag 0 so that AfterSelect can pass it to SelectCard like any card
        ' node.
        Dim RootNode As New TreeNode(SharedFunction.ChangeMessages("CreditCards"))
        RootNode.Tag = 0

        Dim ds As DataSet = POSBuissnes.SalesCard.GetAll_Card()
        Dim i As Integer
        For i = 0 To ds.Tables(0).Rows.Count - 1
            ' Column 1 of each row is shown as the node text, and column 0, the card number, is
            ' kept as text in the Tag.
            Dim NewNode As New TreeNode(ds.Tables(0).Rows(i).Item(1).ToString)
            NewNode.Tag = ds.Tables(0).Rows(i).Item(0).ToString
            RootNode.Nodes.Add(NewNode)
        Next i
        TreeSalesCard.Nodes.Add(RootNode)
        RootNode.ForeColor = Color.Red
    End Sub
    Private Sub TreeSalesCard_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeSalesCard.AfterSelect
        ' The lookup runs before the level is checked, so it also runs for the root's Tag 0.
        Dim ds As DataSet = POSBuissnes.SalesCard.SelectCard(TreeSalesCard.SelectedNode.Tag)
        If (TreeSalesCard.SelectedNode.Level = 0) Then
            txtCardNo.Clear()
            ClearComponetns()
            btn_StripUpdate.Enabled = False
            btn_StripDelete.Enabled = False
        Else
            ' An empty result means the card no longer exists, for example after a delete
            ' elsewhere, so the form is cleared as if the root were chosen.
            If ds.Tables(0).Rows.Count = 0 Or TreeSalesCard.SelectedNode.Level = 0 Then
                txtCardNo.Clear()
                ClearComponetns()
                btn_StripUpdate.Enabled = False
                btn_StripDelete.Enabled = False
            Else
                btn_StripUpdate.Enabled = True
                btn_StripDelete.Enabled = True
                ' Only the number is set here. Setting it fires txtCatNo_TextChanged, which loads
                ' the other fields.
                txtCardNo.Text = ds.Tables(0).Rows(0).Item(0).ToString
            End If
        End If
    End Sub
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripNew.Click
        Opr = 1
        EnableControls()
        txtCardNo.Clear()
        ClearComponetns()
        txtCardNo.Enabled = True
        txtCardNo.Focus()
        ' Val turns the GetLastSrl_Card result into a number, and a non-numeric value gives 0. The
        ' TextChanged lookup then fills or clears the other boxes.
        txtCardNo.Text = Val(POSBuissnes.SalesCard.GetLastSrl_Card)
        txtCardNo.SelectAll()
    End Sub
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripUpdate.Click
        Opr = 2
        EnableControls()

        ' The number is the key for UpdateCard, so it is locked while the other fields are edited.
        txtCardNo.Enabled = False
        txtCardName.Focus()
    End Sub
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripDelete.Click
        If (TreeSalesCard.SelectedNode.Level = 1) Then
            DeleteRecord()
            txtCardNo.Clear()
        End If
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripSave.Click
        SaveRecordChanges()
    End Sub
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripRefresh.Click

        DisableControls()
        txtCardNo.Clear()
        ClearComponetns()
        Load_TreeSalesCard()
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Edit mode uses DisableButtons, which leaves Save as the only enabled toolbar button.
    ''' </summary>
    Private Sub EnableControls()
        DisableButtons()
        txtCardNo.Enabled = True
        txtCardName.Enabled = True
        txtCardAccount.Enabled = True
        txtCardRate.Enabled = True
    End Sub
    Private Sub EnableButtons()
        btn_StripNew.Enabled = True
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = True
        btn_StripSave.Enabled = False
    End Sub
    ''' <summary>
    ''' Browse mode leaves only New and Exit enabled. AfterSelect turns Update and Delete back on
    ''' when a card node is chosen.
    ''' </summary>
    Private Sub DisableControls()
        EnableButtons()
        txtCardNo.Enabled = False
        txtCardName.Enabled = False
        txtCardAccount.Enabled = False
        txtCardRate.Enabled = False
    End Sub
    Private Sub DisableButtons()
        btn_StripNew.Enabled = False
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = False
        btn_StripSave.Enabled = True
    End Sub
    Private Sub txtCardName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
     txtCardAccount.KeyDown, txtCardRate.KeyDown,
     txtCardNo.KeyDown, txtCardName.KeyDown
        ' Enter moves focus to the next control in tab order, so the user can step through the
        ' four boxes with the keyboard.
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub txtCardNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCardNo.KeyPress
        numeric_(txtCardName, e, ValidType.Number)
    End Sub
    Private Sub txtCatNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCardNo.TextChanged
        ' This handler runs on every change, including typed keys and changes from code. Each
        ' keystroke queries the card, for example typing "12" looks up 1 and then 12.
        Dim ds As DataSet = POSBuissnes.SalesCard.SelectCard(Val(txtCardNo.Text))
        If ds.Tables(0).Rows.Count > 0 Then
            ' Columns 1, 2 and 3 of the first row fill the name, account and rate boxes in that
            ' order.
            txtCardName.Text = ds.Tables(0).Rows(0).Item(1).ToString
            txtCardAccount.Text = ds.Tables(0).Rows(0).Item(2).ToString
            txtCardRate.Text = ds.Tables(0).Rows(0).Item(3).ToString
        Else
            ClearComponetns()
        End If
    End Sub
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        gStoreForm = True
        Dim frmStore As frm_Store = New frm_Store()
        frmStore.ShowDialog()
    End Sub
    Private Sub txtCardAccount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCardAccount.KeyPress
        numeric_(txtCardAccount, e, ValidType.Number)
    End Sub
    ''' <summary>
    ''' The rate box uses ValidType.Dob, while the number and account handlers use ValidType.Number.
    ''' </summary>
    Private Sub txtCardRate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCardRate.KeyPress
        numeric_(txtCardRate, e, ValidType.Dob)
    End Sub

    Private Sub brtn_Keyboard1_Click(sender As Object, e As EventArgs) Handles btn_Keyboard1.Click
        ' A new keyboard starts only when none is running. If the previous one has exited, its
        ' handle is closed first so it is not leaked when the field is replaced.
        If oskProcess Is Nothing OrElse oskProcess.HasExited Then
            If Not oskProcess Is Nothing AndAlso oskProcess.HasExited Then
                oskProcess.Close()
            End If
            ' The process is stored in oskProcess so FormClosed can end it. Load calls this
            ' handler directly to show the keyboard when the form opens.
            oskProcess = Process.Start("osk")
        End If
    End Sub
    Private Sub frm_SalesCard_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing

    End Sub
End Class
