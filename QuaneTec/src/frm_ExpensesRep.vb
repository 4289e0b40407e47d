Imports POSBuissnes

''' <summary>
''' The expense report: the expenses between two dates and times, of one point or all, of one type
''' or all, within a lowest and a highest value; printed by type, or shown by group.
''' </summary>
Public Class frm_ExpensesRep

    Sub New()
        ' Runs before InitializeComponent, so whatever layout direction it sets is already in
        ' effect when the designer creates the controls.
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
    End Sub

    Private Sub frm_ExpensesRep_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both lists get a leading "All" row with value -1 from FillWithAll; the shown column
        ' follows the interface language, Arabic names when InterfaceLanguage is InterfaceArabic
        ' and English ones otherwise.
        FillWithAll(cmbPoint, Expense.SelectAll_PointSales(LocalBranchNo, CompID), "Point_ID", If(InterfaceLanguage = InterfaceArabic, "Point_AName", "Point_EName"))
        FillWithAll(cmbExpType, ExpenseType.GetAll_ExpenseTypeInformations, "ExpType_ID", If(InterfaceLanguage = InterfaceArabic, "ExpType_ADesc", "ExpType_EDesc"))
        SharedFunction.ChangeLanguage(Me)
        Me.Text = SharedFunction.ChangeMessages("SubExpensesRep")
    End Sub

    ''' <summary>The list with a first row "All" whose value is -1, as the report's queries take it.</summary>
    Private Sub FillWithAll(ByVal cmb As ComboBox, ByVal dt As DataTable, ByVal valueMember As String, ByVal displayMember As String)
        ' NewRow takes the table's own columns, so the extra row has exactly the value and display
        ' columns the binding below uses; inserted at index 0, it is the first and default
        ' selection.
        Dim all As DataRow = dt.NewRow
        all(valueMember) = -1
        all(displayMember) = SharedFunction.ChangeMessages("All")
        dt.Rows.InsertAt(all, 0)
        cmb.DataSource = dt
        cmb.DisplayMember = displayMember
        cmb.ValueMember = valueMember
    End Sub

    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Show.Click
        ' Dates are passed as short-date text and times as the masked boxes' text; Val turns an
        ' empty or non-numeric minimum or maximum into 0.
        Dim dt As DataTable = ExpenseReport.dtAllExpenseReport(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, mtbStartTime.Text, mtbEndTime.Text,
                                                               cmbPoint.SelectedValue, cmbExpType.SelectedValue, Val(txtMinValue.Text), Val(txtMaxValue.Text))
        gvExpenses.DataSource = dt
        ' An empty result makes SUM give DBNull, whose text is empty, so Val gives 0 and the label
        ' shows zero; rows of 12.5 and 7.5 show 20 in FormatDecimals.
        lblTotalExpValue.Text = Val(dt.Compute("SUM(Exp_Value)", "").ToString).ToString(FormatDecimals)
    End Sub

    Private Sub btnPrintReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_PrintReport.Click
        Dim c As New frmCrystal_ReportsViewer
        ' The total is read back from lblTotalExpValue, so it is the sum of the last Show, not one
        ' recomputed for the filters now set.
        c.r = PrintCrystalReport.FillTheCrystal_TotalExpenseType(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, cmbPoint.SelectedValue, mtbStartTime.Text, mtbEndTime.Text, Val(lblTotalExpValue.Text), cmbExpType.SelectedValue)
        c.ShowDialog()
    End Sub

    Private Sub btnDetailsGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_DetailsGroup.Click
        Dim c As New frmCrystal_ReportsViewer
        ' This grouped report takes neither the total nor the minimum and maximum values.
        c.r = PrintCrystalReport.FillTheCrystal_TotalExpenseTypeByGroup(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, cmbPoint.SelectedValue, mtbStartTime.Text, mtbEndTime.Text, cmbExpType.SelectedValue)
        c.ShowDialog()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub
End Class
