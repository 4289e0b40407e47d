Public Class frm_Personalreportmaker
    Public Sub New()
        ' Must run before InitializeComponent, which applies this form's localized resources.
        SharedFunction.ChangeLayoutLanguage()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub frmPersonalreportmaker_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SharedFunction.ChangeLanguage(Me)
        SharedFunction.ChangeLanguageGrid(Me.GV_Employee)
        MaskedTextBox1.Text = Date.Today.ToString("dd/MM/yyyy")
        MaskedTextBox2.Text = Date.Today.ToString("dd/MM/yyyy")
        ' The employees: the root (Tag -1) stands for all of them.
        Dim root As New TreeNode(ChangeMessages("AllUsers"))
        root.Tag = -1
        For Each row As DataRow In User.dtGetUsersByGroup(-1, CompID, LocalBranchNo).Rows
            root.Nodes.Add(New TreeNode(row("User_Full_Name").ToString) With {.Tag = row("Users_ID")})
        Next
        TreeActiveGroup.Nodes.Add(root)
        root.Expand()
    End Sub
    Private Sub TreeActiveGroup_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeActiveGroup.AfterSelect
        txtReceiptVouchNo.Text = If(e.Node.Level = 0, "", e.Node.Tag.ToString)
    End Sub
    ''' <summary>
    ''' The attendance (DailyWork) of the employee whose number is given, or of all, between the two
    ''' dates; Nothing, after its message, when a date is missing.
    ''' </summary>
    Private Function GetSchedule() As DataTable
        For Each txt As MaskedTextBox In {MaskedTextBox1, MaskedTextBox2}
            If Not IsDate(txt.Text) Then
                ShowMessageFunction("Pleaseenteravaliddate")
                txt.Focus()
                Return Nothing
            End If
        Next
        Return DailyWork.GetDailyWorkInformation(If(txtReceiptVouchNo.Text.Trim = "", -1, Val(txtReceiptVouchNo.Text)), MaskedTextBox1.Text, MaskedTextBox2.Text)
    End Function
    ''' <summary>Lists each check in with its check out and the hours between them.</summary>
    Private Sub Btn_ScheduleEmp_Click(sender As Object, e As EventArgs) Handles Btn_ScheduleEmp.Click
        Dim dt As DataTable = GetSchedule()
        If dt Is Nothing Then Exit Sub
        GV_Employee.Rows.Clear()
        For Each row As DataRow In dt.Rows
            Dim hours As String = ""
            If IsDate(row("Check_Out").ToString) Then hours = (DateDiff(DateInterval.Minute, CDate(row("Check_In")), CDate(row("Check_Out"))) / 60).ToString("0.00")
            GV_Employee.Rows.Add(row("User_Name"), row("WDate"), Format(CDate(row("Check_In")), "HH:mm"), If(hours = "", "", Format(CDate(row("Check_Out")), "HH:mm")), hours)
        Next
        If dt.Rows.Count = 0 Then ShowMessageFunction("NoDataForView")
    End Sub
    Private Sub Btn_PrintScheduleEmp_Click(sender As Object, e As EventArgs) Handles Btn_PrintScheduleEmp.Click
        Dim dt As DataTable = GetSchedule()
        If dt Is Nothing Then Exit Sub
        POSBuissnes.PrintCrystalReport.PrintEmployeeDialyWork1111(dt, CB_PrintEmp.Checked.ToString)
    End Sub
End Class
