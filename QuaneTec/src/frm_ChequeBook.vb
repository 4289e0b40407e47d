''' <summary>
''' Maintains cheque books grouped by bank, with a tree of banks and their books and a set of fields
''' for one book. Picking a book in the tree loads its fields and enables Update and Delete. New and
''' Update set `opr`, and Save reads it to decide whether to add a book or modify one. Both modify
''' and Delete find the book through the ID that the tree selection leaves in `txtBookNo`. Each
''' successful Save or Delete clears the fields and rebuilds the tree.
''' </summary>
Public Class frm_ChequeBook
    ''' <summary>1: Save adds a new cheque book; 2: it modifies the one chosen in the tree.</summary>
    Dim opr As Integer = 1
    Public Sub New()
        ' This runs before `InitializeComponent`, so it takes effect before the designer creates
        ' the controls.
        Call SharedFunction.ChangeLayoutLanguage()
        ' This call is required by the designer.
        InitializeComponent()
    End Sub
    Private Sub frmChequeBook_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If bSysIsAutoRepair = True Then ' تحقق من الوضع
            ' A `Manual` start position is needed for the new `Location` to be honoured; the form
            ' keeps its X and moves to the top edge.
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(Me.Location.X, 0)
        End If
        SharedFunction.ChangeLanguage(Me)
        SharedFunction.ChangeToolStripLanguage(ToolStrip1)
        FillBankCombo(cmbBank)
        ' Branches are filled for whichever bank the bank combo holds once it has been filled.
        FillBankBranchCombo(cmbBankBranch, Val(cmbBank.SelectedValue))
        Load_TreeChekBook()
    End Sub
    ''' <summary>
    ''' The root has Tag 0; level 1 holds the banks (Tag the bank ID) and level 2 the cheque books
    ''' of each bank (Tag the book ID), shown by account number and cheque range.
    ''' </summary>
    Private Sub Load_TreeChekBook()
        TreeChekBook.Nodes.Clear()
        Dim root As New TreeNode(ChangeMessages("Banks"))
        root.Tag = 0
        ' Books are read once and filtered per bank in memory. For example, a bank with ID 3 gets
        ' the filter "Bank_No = 3".
        Dim dtBooks As DataTable = CheckBook.GetAll_CheckBookInformations.Tables(0)
        For Each bankRow As DataRow In Bank.GetAll_BankInformations.Tables(0).Rows
            Dim bankNode As New TreeNode(bankRow(1).ToString)
            ' Tags are stored as strings; `AfterSelect` turns them back into integers with `CInt`.
            bankNode.Tag = bankRow(0).ToString
            For Each book As DataRow In dtBooks.Select("Bank_No = " & bankRow(0))
                Dim bookNode As New TreeNode(book("Account_No") & " (" & book("First_Check_No") & " - " & book("Last_Check_No") & ")")
                bookNode.Tag = book("Check_Master_ID").ToString
                bankNode.Nodes.Add(bookNode)
            Next
            root.Nodes.Add(bankNode)
        Next
        TreeChekBook.Nodes.Add(root)
        root.ForeColor = Drawing.Color.Red
    End Sub
    Private Sub cmbBank_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbBank.SelectionChangeCommitted
        FillBankBranchCombo(cmbBankBranch, Val(cmbBank.SelectedValue))
    End Sub
    ''' <summary>A cheque book chosen in the tree fills the fields for Update and Delete.</summary>
    Private Sub TreeChekBook_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeChekBook.AfterSelect
        ' The root (level 0) and bank nodes (level 1) leave the fields as they are.
        If e.Node.Level <> 2 Then Exit Sub
        Dim dt As DataTable = CheckBook.GetCheckBookInformations_ByID(CInt(e.Node.Tag)).Tables(0)
        If dt.Rows.Count = 0 Then Exit Sub
        txtBookNo.Text = dt.Rows(0)("Check_Master_ID").ToString
        cmbBank.SelectedValue = dt.Rows(0)("Bank_No")
        ' Setting `SelectedValue` in code does not raise `SelectionChangeCommitted`, so branches
        ' are refilled here for the book's bank before the branch is chosen.
        FillBankBranchCombo(cmbBankBranch, dt.Rows(0)("Bank_No"))
        cmbBankBranch.SelectedValue = dt.Rows(0)("Bank_Branch_No")
        txtAccountNo.Text = dt.Rows(0)("Account_No").ToString
        txtReceiptDate.Value = dt.Rows(0)("Receipt_Date")
        txtFirstCheckNo.Text = dt.Rows(0)("First_Check_No").ToString
        txtLastCheckNo.Text = dt.Rows(0)("Last_Check_No").ToString
        btn_StripUpdate.Enabled = True
        btn_StripDelete.Enabled = True
        ' Save stays off until New or Update is pressed, so the loaded book is not saved by
        ' mistake.
        btn_StripSave.Enabled = False
    End Sub
    ''' <summary>Returns True, after its message, when a field that a cheque book needs is empty.</summary>
    Private Function Validation() As Boolean
        If cmbBank.SelectedIndex = -1 Then
            ShowMessageFunction("Pleaseenterbankname")
            Return True
        End If
        If cmbBankBranch.SelectedIndex = -1 Then
            ShowMessageFunction("PlzSelectBranch")
            Return True
        End If
        ' `OrElse` stops at the first field that `CheckEmptyText` reports.
        Return CheckEmptyText(txtAccountNo) OrElse CheckEmptyText(txtFirstCheckNo) OrElse CheckEmptyText(txtLastCheckNo)
    End Function
    Private Sub btn_StripNew_Click(sender As Object, e As EventArgs) Handles btn_StripNew.Click
        ' Resetting `opr` makes the next Save insert rather than modify.
        opr = 1
        ClearComponetns()
        btn_StripSave.Enabled = True
        txtAccountNo.Focus()
    End Sub
    Private Sub btn_StripUpdate_Click(sender As Object, e As EventArgs) Handles btn_StripUpdate.Click
        ' Only the mode changes here; the record is written in Save, using the ID in `txtBookNo`.
        opr = 2
        btn_StripSave.Enabled = True
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
    End Sub
    ''' <summary>A new book takes the next number (SP_GetLastSrl_Ckeck_Master gives the last one plus 1).</summary>
    Private Sub btn_StripSave_Click(sender As Object, e As EventArgs) Handles btn_StripSave.Click
        If Validation() Then Exit Sub
        If opr = 1 Then
            Dim objCheckBook As New CheckBook(CheckBook.GetLastSrl_CheckBook, cmbBank.SelectedValue, cmbBankBranch.SelectedValue, txtAccountNo.Text, txtReceiptDate.Value.Date, txtFirstCheckNo.Text, txtLastCheckNo.Text)
            ' A result of -1 leaves the fields and the tree untouched.
            If objCheckBook.SaveCheckBook() = -1 Then Exit Sub
            ShowMessageFunction("SavedSuccessfully")
        Else
            CheckBook.ModifyCheckBook(Val(txtBookNo.Text), cmbBank.SelectedValue, cmbBankBranch.SelectedValue, txtAccountNo.Text, txtReceiptDate.Value.Date, txtFirstCheckNo.Text, txtLastCheckNo.Text)
            ShowMessageFunction("UpdateSuccessfully")
        End If
        ' `opr` keeps its value, so after an update a later Save still modifies unless New is
        ' pressed.
        ClearComponetns()
        Load_TreeChekBook()
    End Sub
    Private Sub btn_StripDelete_Click(sender As Object, e As EventArgs) Handles btn_StripDelete.Click
        If MessageBox.Show(ChangeMessages("AreyousureyouwanttoDelete"), ChangeMessages("DeleteRecord"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Exit Sub
        ' The ID comes from `txtBookNo`, which the last tree selection filled.
        CheckBook.RemoveCheckBook(Val(txtBookNo.Text))
        ShowMessageFunction("DeleteSuccessfully")
        ClearComponetns()
        Load_TreeChekBook()
    End Sub
    Private Sub btn_StripRefresh_Click(sender As Object, e As EventArgs) Handles btn_StripRefresh.Click
        ClearComponetns()
        Load_TreeChekBook()
    End Sub
    ''' <summary>
    ''' Combos, the Save button and `opr` are left unchanged.
    ''' </summary>
    Private Sub ClearComponetns()
        txtBookNo.Clear()
        txtAccountNo.Clear()
        txtFirstCheckNo.Clear()
        txtLastCheckNo.Clear()
        txtReceiptDate.Value = Date.Today
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
    End Sub
    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btn_StripExit.Click
        Me.Close()
    End Sub
End Class
