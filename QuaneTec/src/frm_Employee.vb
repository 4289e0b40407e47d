Imports POSBuissnes
''' <summary>
''' The people report: the employees (users) of this company and branch.
''' </summary>
Public Class frm_Employee
    Public Sub New()
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
    End Sub

    Private Sub frmEmployee_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ChangeLanguage(Me)
        gvEmployee.DataSource = User.GetAll_UserInformations(LocalBranchNo, CompID).Tables(0)
        ChangeLanguageGrid(gvEmployee)
    End Sub

    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub
End Class
