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
    End Sub
End Class
