' Maintains offer records through the POSBuissnes.Offer calls, scoped to the current CompID and
' LocalBranchNo. A tree lists every record, and selecting one puts its number into txtOfferNo.
' That change fires a lookup which fills the Arabic and English names, the Effective checkbox and
' the date and time pickers. New and Update set the Opr field and unlock the inputs, and Save then
' inserts or updates according to Opr. After a successful save or delete, the form locks its
' inputs again and rebuilds the tree.
Imports POSBuissnes
Imports POSDataAccess
Imports System.Data.SqlClient

Public Class frm_Offers
    ''' <summary>
    ''' Records the pending save mode: 1 after New, 2 after Update. It starts at 0, and
    ''' SaveRecordChanges ignores any value other than 1 or 2.
    ''' </summary>
    Private Opr As Integer
    Private Sub frmOffers_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        VisibleBtn(Me, Me.MdiParent)
    End Sub
    Private Sub frmOffers_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ChangeToolStripLanguage(ToolStrip1)
        Load_TreeOffer()
        ChangeLanguage(Me)
    End Sub
    ''' <summary>
    ''' Rebuilds the tree from scratch. The red root node has Tag 0, and each child's Tag is the
    ''' row's column 0 as a string. A child shows column 1 when the interface is Arabic and column 2
    ''' otherwise.
    ''' </summary>
    Private Sub Load_TreeOffer()
        TreeOffers.Nodes.Clear()
        Dim TreeNode1 As New TreeNode(ChangeMessages("Offers"))
        TreeNode1.Tag = 0
        Dim DT As DataTable = POSBuissnes.Offer.SelectOffer(CompID, LocalBranchNo)
        For index As Integer = 0 To DT.Rows.Count - 1
            If InterfaceLanguage = InterfaceArabic Then
                Dim ChildeNode As New TreeNode(DT.Rows(index).Item(1).ToString())
                ChildeNode.Tag = DT.Rows(index).Item(0).ToString()
                TreeNode1.Nodes.Add(ChildeNode)
            Else
                Dim ChildeNode As New TreeNode(DT.Rows(index).Item(2).ToString())
                ChildeNode.Tag = DT.Rows(index).Item(0).ToString()
                TreeNode1.Nodes.Add(ChildeNode)
            End If
        Next
        TreeOffers.Nodes.Add(TreeNode1)
        TreeNode1.ForeColor = Color.Red
    End Sub
    Private Sub TreeMainCategory_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeOffers.AfterSelect
        ' The lookup runs before the level test, so even the root's Tag 0 is queried. Only level-1
        ' nodes carry a record key.
        Dim dt As DataTable = POSBuissnes.Offer.selectOffer_ByID(TreeOffers.SelectedNode.Tag, CompID, LocalBranchNo)
        If TreeOffers.SelectedNode.Level = 0 Then
            txtOfferNo.Clear()
            ClearComponetns()
            btn_StripUpdate.Enabled = False
            btn_StripDelete.Enabled = False
            Exit Sub
        End If
        If dt.Rows.Count = 0 Or TreeOffers.SelectedNode.Level = 0 Then
            txtOfferNo.Clear()
            ClearComponetns()
            btn_StripUpdate.Enabled = False
            btn_StripDelete.Enabled = False
        Else
            btn_StripUpdate.Enabled = True
            btn_StripDelete.Enabled = True
            ' Setting txtOfferNo fires txtCatNo_TextChanged, which loads the rest of the record's
            ' fields. This handler only fills the number.
            txtOfferNo.Text = dt.Rows(0).Item(0).ToString
        End If
    End Sub
    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btn_StripNew.Click
        Opr = 1
        EnableControls()
        txtOfferNo.Clear()
        ClearComponetns()
        txtOfferNo.Enabled = True
        txtOfferNo.Focus()
        ' Proposes the next number as Val of the stored maximum plus one. For example, a maximum
        ' of "12" gives 13. The text change triggers a lookup, which finds no row and leaves the
        ' fields cleared.
        txtOfferNo.Text = Val(POSBuissnes.Offer.GetMaxOfferNo(CompID, LocalBranchNo)) + 1
        txtOfferNo.SelectAll()
    End Sub
    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btn_StripUpdate.Click
        Opr = 2
        EnableControls()
        ' The number stays locked during an update, so Offer_Update receives the same number the
        ' fields were loaded from.
        txtOfferNo.Enabled = False
        txtOfferADesc.Focus()
    End Sub
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btn_StripDelete.Click
        If TreeOffers.SelectedNode.Level = 1 Then
            DeleteRecord()
        End If
    End Sub
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btn_StripSave.Click
        SaveRecordChanges()
    End Sub
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btn_StripRefresh.Click
        DisableControls()
        txtOfferNo.Clear()
        ClearComponetns()
        Load_TreeOffer()
    End Sub
    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btn_StripExit.Click
        Me.Close()
    End Sub
    Dim frmstr As New frm_Store
    Public Sub New()
        ChangeLayoutLanguage()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    'Save
    Private Sub SaveRecordChanges()
        ' Opr chooses between insert and update.
        If Opr = 1 Then
            AddNewRecord()
        ElseIf Opr = 2 Then
            UpdateRecord()
        End If
    End Sub
    Private Sub AddNewRecord()
        ' Validation returns True when input is rejected, so the method stops with the form still
        ' editable.
        If Validation() = True Then Exit Sub
        Dim ERR_NO As Integer = POSBuissnes.Offer.Offer_Insert(txtOfferNo.Text, CB_NonActive.Checked, True, txtOfferADesc.Text, txtOfferEDesc.Text, dtpFromDate.Value, dtpToDate.Value, dtpFromTime.Value, dtpToTime.Value, "", "", CompID, LocalBranchNo)
        ' 0 means inserted. -1 and 1 show the same message and keep the form in edit mode so the
        ' user can correct it. Any other code skips the message and falls through to the reset
        ' below.
        If ERR_NO = 0 Then
            Dim i As New frm_Msg(ChangeMessages("SavedSuccessfully"), False, 0)
            i.ShowDialog()
        ElseIf ERR_NO = -1 Then
            Dim i As New frm_Msg(ChangeMessages("ThisnameAlreadyUsed"), False, 0)
            i.ShowDialog()
            Exit Sub
        ElseIf ERR_NO = 1 Then
            Dim i As New frm_Msg(ChangeMessages("ThisnameAlreadyUsed"), False, 0)
            i.ShowDialog()
            Exit Sub
        End If
        ' This reset returns the form to browse mode and reloads the tree so the new record
        ' appears.
        DisableControls()
        ClearComponetns()
        Load_TreeOffer()
        txtOfferNo.Clear()
    End Sub
    Private Sub UpdateRecord()
        If Validation() = True Then Exit Sub
        ' Button2 makes No the default, so pressing Enter does not update.
        Dim Message2 As MsgBoxResult = MessageBox.Show(ChangeMessages("AreYouSureYouWantToUpdateInformation"), "EditRecord", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        If Message2 = MsgBoxResult.Yes Then
            POSBuissnes.Offer.Offer_Update(txtOfferNo.Text, CB_NonActive.Checked, True, txtOfferADesc.Text, txtOfferEDesc.Text, dtpFromDate.Value, dtpToDate.Value, dtpFromTime.Value, dtpToTime.Value, "", "", CompID, LocalBranchNo)
            Dim F As New frm_Msg(ChangeMessages("UpdateSuccessfully"), False, 0)
            F.ShowDialog()
            ClearComponetns()
            DisableControls()
            Load_TreeOffer()
            txtOfferNo.Clear()
        End If
    End Sub
    'Delete
    Private Sub DeleteRecord()
        If TreeOffers.SelectedNode.Level = 1 Then
            Dim Message2 As MsgBoxResult = MessageBox.Show(ChangeMessages("AreyousureyouwanttoDelete"), ChangeMessages("DeleteRecord"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            If Message2 = MsgBoxResult.Yes Then
                ' A record is deleted only when CheckOfferUsed returns 0. Any other value blocks
                ' the delete and shows the message below. The number comes from
                ' Val(txtOfferNo.Text), so "7" becomes 7.
                If POSBuissnes.Offer.CheckOfferUsed(Val(txtOfferNo.Text), CompID, LocalBranchNo) = 0 Then
                    POSBuissnes.Offer.Offer_Delete(Val(txtOfferNo.Text), CompID, LocalBranchNo)
                    Dim f As New frm_Msg(ChangeMessages("DeleteSuccessfully"), False, 0)
                    f.ShowDialog()
                    ClearComponetns()
                    DisableControls()
                    Load_TreeOffer()
                Else
                    Dim f As New frm_Msg(ChangeMessages("Thisofferusermaynotbedeleted"), False, 0)
                    f.ShowDialog()
                End If
            End If
        End If
    End Sub
    'Enable Controls
    Private Sub EnableControls()
        ' Entering edit mode calls DisableButtons, which leaves Save as the only enabled toolbar
        ' button. That keeps New, Update, Delete and Exit from running mid-edit.
        DisableButtons()
        txtOfferNo.Enabled = True
        txtOfferADesc.Enabled = True
        txtOfferEDesc.Enabled = True
        CB_NonActive.Enabled = True

        dtpFromDate.Enabled = True
        dtpFromTime.Enabled = True
        dtpToDate.Enabled = True
        dtpToTime.Enabled = True
    End Sub
    Private Sub EnableButtons()
        btn_StripNew.Enabled = True
        ' After leaving edit mode, Update and Delete stay off until a tree selection finds a
        ' record and turns them back on.
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = True
        btn_StripSave.Enabled = False
    End Sub
    'Disable Controls
    Private Sub DisableControls()
        EnableButtons()
        txtOfferNo.Enabled = False
        txtOfferADesc.Enabled = False
        txtOfferEDesc.Enabled = False
        CB_NonActive.Enabled = False
        dtpFromDate.Enabled = False
        dtpFromTime.Enabled = False
        dtpToDate.Enabled = False
        dtpToTime.Enabled = False
    End Sub
    Private Sub DisableButtons()
        btn_StripNew.Enabled = False
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = False
        btn_StripSave.Enabled = True
    End Sub
    'Validate If Data Empty Or Not ....
    Private Function Validation() As Boolean
        If CheckEmptyText(txtOfferNo) = True Then
            Return True
        End If
        ' IsNumeric rejects input such as "12a" before it reaches the insert or update call.
        If IsNumeric(txtOfferNo.Text) Then
        Else
            Dim i As New frm_Msg(ChangeMessages("PleaseEnterNumbersOnly"), False, 0)
            i.ShowDialog()
            txtOfferNo.Focus()
            txtOfferNo.SelectAll()
            Return True
        End If
        If CheckEmptyText(txtOfferADesc) = True Then
            Return True
        End If
    End Function
    Private Sub ClearComponetns()
        txtOfferADesc.Clear()
        txtOfferEDesc.Clear()
        CB_NonActive.Checked = False
        ' Cleared pickers show the current moment.
        dtpFromDate.Value = Date.Now
        dtpFromTime.Value = Date.Now
        dtpToDate.Value = Date.Now
        dtpToTime.Value = Date.Now
    End Sub
    Private Sub txtCatADesc_GotFocus(sender As Object, e As EventArgs) Handles txtOfferADesc.GotFocus
        ' The Arabic description switches to the second installed input language. The count check
        ' avoids an index error on machines with a single layout.
        If InputLanguage.InstalledInputLanguages.Count > 1 Then
            InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(1)
        End If
    End Sub
    Private Sub txtCatEDesc_GotFocus(sender As Object, e As EventArgs) Handles txtOfferEDesc.GotFocus
        InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(0)
    End Sub
    Private Sub cmbStores_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtOfferEDesc.KeyPress, txtOfferADesc.KeyPress, txtOfferNo.KeyPress
        ' Character 13 (Enter) is turned into Tab, so Enter moves focus to the next control.
        Select Case Asc(e.KeyChar)
            'Enter
            Case 13
                SendKeys.Send("{TAB}")
        End Select
    End Sub
    Private Sub txtCatNo_TextChanged(sender As Object, e As EventArgs) Handles txtOfferNo.TextChanged
        ' Runs on every change to the number, including each keystroke, and queries the store each
        ' time. Val reads the leading digits, so "12" becomes 12 and non-numeric text becomes 0.
        ' An unmatched number clears the fields.
        Dim dt As DataTable = POSBuissnes.Offer.selectOffer_ByID(Val(txtOfferNo.Text), CompID, LocalBranchNo)
        If dt.Rows.Count > 0 Then
            ' The stored Effective value goes through its string form, for example "True", into
            ' Checked. The date and time columns are likewise converted from strings under the
            ' current culture.
            CB_NonActive.Checked = dt.Rows(0).Item("Effective").ToString
            txtOfferADesc.Text = dt.Rows(0).Item("Offer_Name_A").ToString()
            ' This order matters because setting the Arabic name copies it into the English box.
            ' The English value is written afterwards so the stored text wins.
            txtOfferEDesc.Text = dt.Rows(0).Item("Offer_Name_E").ToString()
            dtpFromDate.Value = dt.Rows(0).Item("Offer_Period_M_Frome").ToString()
            dtpToDate.Value = dt.Rows(0).Item("Offer_Period_M_To").ToString()
            dtpFromTime.Value = dt.Rows(0).Item("Start_Time").ToString()
            dtpToTime.Value = dt.Rows(0).Item("End_Time").ToString()
        Else
            ClearComponetns()
        End If
    End Sub
    Private Sub txtCatADesc_TextChanged(sender As Object, e As EventArgs) Handles txtOfferADesc.TextChanged
        ' Mirrors every Arabic edit into the English name. The user can then change the English
        ' text, but any later Arabic edit overwrites it again.
        txtOfferEDesc.Text = txtOfferADesc.Text
    End Sub
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        ' Sets gStoreForm before showing a new store form modally.
        gStoreForm = True
        Dim storeForm As New frm_Store
        storeForm.ShowDialog()
    End Sub
    Private Sub txtCatEDesc_KeyDown(sender As Object, e As KeyEventArgs) Handles txtOfferEDesc.KeyDown
    End Sub
    Private Sub txtCatEDesc_TextChanged(sender As Object, e As EventArgs) Handles txtOfferEDesc.TextChanged
    End Sub
    Private Sub dtpFromDate_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dtpToDate.KeyPress, dtpToTime.KeyPress, dtpFromTime.KeyPress, dtpFromDate.KeyPress
        ' Gives the date and time pickers the same Enter-to-Tab movement as the text boxes.
        Select Case Asc(e.KeyChar)
            'Enter
            Case 13
                SendKeys.Send("{TAB}")
        End Select

    End Sub
    Private Sub dtpFromDate_ValueChanged(sender As Object, e As EventArgs) Handles dtpFromDate.ValueChanged
    End Sub
End Class
