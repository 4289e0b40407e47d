Imports POSBuissnes

''' <summary>
''' The branch's expenses: each has its type, value, date and point, and whether it is taken out of
''' the point's cash, which the cash inquiry and the sales report sum for the point.
''' </summary>
Public Class frm_Expenses

    Sub New()
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
    End Sub

    ''' <summary>1 after New and 2 after Update; Save does nothing for any other value.</summary>
    Private opr As Integer

    ''' <summary>
    ''' Loads the combos and the grid before DisableControls, which sets opr to 0 so grid clicks can
    ''' fill the fields; ChangeLanguage runs last, once every control holds its data.
    ''' </summary>
    Private Sub frm_Expenses_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SharedFunction.ChangeToolStripLanguage(Me.ToolStrip1)
        FillExpensesTypeCombos(cmbExpType)
        cmbPoint.DataSource = Expense.SelectAll_PointSales(LocalBranchNo, CompID)
        ' The point list shows the Arabic or English name column to match the interface language,
        ' while Point_ID is kept as the value stored with the expense.
        cmbPoint.DisplayMember = If(InterfaceLanguage = InterfaceArabic, "Point_AName", "Point_EName")
        cmbPoint.ValueMember = "Point_ID"
        gvExpenses.DataSource = Expense.GetAll_ExpenseInformations
        DisableControls()
        SharedFunction.ChangeLanguage(Me)
    End Sub

    Private Sub EnableControls(ByVal enable As Boolean)
        cmbExpType.Enabled = enable
        txtExpValue.Enabled = enable
        dtpExpDate.Enabled = enable
        cmbPoint.Enabled = enable
        CB_DedOfExp.Enabled = enable
        txtNotes.Enabled = enable
        btn_StripSave.Enabled = enable
    End Sub

    ''' <summary>
    ''' Resetting opr to 0 makes Save do nothing and lets gvExpenses_CellClick load records again.
    ''' </summary>
    Private Sub DisableControls()
        EnableControls(False)
        btn_StripNew.Enabled = True
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        opr = 0
    End Sub

    ''' <summary>True means stop: a type and a value above 0 are required.</summary>
    Private Function Validation() As Boolean
        If cmbExpType.SelectedValue Is Nothing Then
            Dim msg As New frm_Msg(SharedFunction.ChangeMessages("PleaseSelect"), False, 0)
            msg.ShowDialog()
            cmbExpType.Focus()
            Return True
        ElseIf Val(txtExpValue.Text) <= 0 Then
            Dim msg As New frm_Msg(SharedFunction.ChangeMessages("Pleaseenterexpensevalue"), False, 0)
            msg.ShowDialog()
            txtExpValue.Focus()
            Return True
        End If
        Return False
    End Function

    Private Sub gvExpenses_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles gvExpenses.CellClick
        ' Ignores header clicks (row index -1) and any click while New or Update is active, so a
        ' click cannot overwrite fields being edited.
        If e.RowIndex < 0 OrElse opr <> 0 Then Exit Sub
        ' Only the Exp_ID cell is read from the grid; the full record is fetched again by that id.
        Dim dt As DataTable = Expense.GetExpenseInformations(gvExpenses.Rows(e.RowIndex).Cells("Exp_ID").Value)
        If dt.Rows.Count = 0 Then Exit Sub
        txtExpID.Text = dt.Rows(0)("Exp_ID").ToString
        cmbExpType.SelectedValue = dt.Rows(0)("Exp_Type_No")
        txtExpValue.Text = dt.Rows(0)("Exp_Value").ToString
        ' A NULL date leaves the picker on the value it already shows.
        If Not IsDBNull(dt.Rows(0)("Exp_Date")) Then dtpExpDate.Value = dt.Rows(0)("Exp_Date")
        cmbPoint.SelectedValue = dt.Rows(0)("Point_ID").ToString
        ' A NULL Point_Deducte counts as not deducted.
        CB_DedOfExp.Checked = IIf(IsDBNull(dt.Rows(0)("Point_Deducte")), False, dt.Rows(0)("Point_Deducte"))
        txtNotes.Text = dt.Rows(0)("Exp_Notes").ToString
        btn_StripUpdate.Enabled = True
        btn_StripDelete.Enabled = True
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripNew.Click
        opr = 1
        ClearComponetns()
        EnableControls(True)
        btn_StripNew.Enabled = False
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        ' A new expense starts as taken out of the point's cash.
        CB_DedOfExp.Checked = True
        ' The new id is the last serial plus one, e.g. a last serial of 41 shows 42.
        txtExpID.Text = Expense.GetLastSrl_Expense + 1
        txtExpValue.Focus()
    End Sub

    ''' <summary>
    ''' Update works on the record that the last grid click loaded into the fields, including its id
    ''' in txtExpID.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripUpdate.Click
        opr = 2
        EnableControls(True)
        btn_StripNew.Enabled = False
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripSave.Click
        ' The opr check comes first, so Validation and its messages only run while New or Update
        ' is active.
        If opr = 0 OrElse Validation() Then Exit Sub
        If opr = 1 Then
            ' Appending "" turns an empty selection into "", so Val stores point 0 instead of
            ' failing on Nothing.
            Dim oExpense As New Expense(Val(txtExpID.Text), cmbExpType.SelectedValue, Val(txtExpValue.Text), dtpExpDate.Value, txtNotes.Text, CB_DedOfExp.Checked, Val(cmbPoint.SelectedValue & ""), My.Settings.UserId)
            oExpense.SaveExpense()
            Dim msg As New frm_Msg(SharedFunction.ChangeMessages("SaveComplitedSuccesfully"), False, 0)
            msg.ShowDialog()
        Else
            ' Any answer but Yes exits before RefreshForm, so the fields stay enabled and opr
            ' stays 2 for another try.
            If MessageBox.Show(SharedFunction.ChangeMessages("AreYouSureYouWantToUpdateInformation"), SharedFunction.ChangeMessages("EditRecord"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Exit Sub
            Expense.ModifyExpense(Val(txtExpID.Text), cmbExpType.SelectedValue, Val(txtExpValue.Text), dtpExpDate.Value, txtNotes.Text, CB_DedOfExp.Checked, Val(cmbPoint.SelectedValue & ""), My.Settings.UserId)
            Dim msg As New frm_Msg(SharedFunction.ChangeMessages("UpdateSuccessfully"), False, 0)
            msg.ShowDialog()
        End If
        ' Clears the fields, sets opr back to 0 and reloads the grid after either kind of save.
        RefreshForm()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripDelete.Click
        If MessageBox.Show(SharedFunction.ChangeMessages("AreyousureyouwanttoDelete"), SharedFunction.ChangeMessages("Expenses"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Exit Sub
        ' Deletes by the id in txtExpID, which the last grid click filled.
        Expense.RemoveExpense(Val(txtExpID.Text))
        Dim msg As New frm_Msg(SharedFunction.ChangeMessages("DeleteSuccessfully"), False, 0)
        msg.ShowDialog()
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Also handles the Refresh button, so refreshing abandons any unsaved New or Update.
    ''' </summary>
    Private Sub RefreshForm() Handles btn_StripRefresh.Click
        ClearComponetns()
        DisableControls()
        gvExpenses.DataSource = Expense.GetAll_ExpenseInformations
    End Sub

    Private Sub ClearComponetns()
        txtExpID.Clear()
        txtExpValue.Clear()
        txtNotes.Clear()
        dtpExpDate.Value = Date.Now
        ' Starts unchecked; btnNew_Click sets it back to checked after clearing.
        CB_DedOfExp.Checked = False
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripExit.Click
        Me.Close()
    End Sub
End Class
