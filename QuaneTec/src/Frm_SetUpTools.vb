Public Class Frm_SetUpTools
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Frm_SetUpTools_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Runs once, before the form is first shown, with this form.
        ChangeLanguage(Me)
    End Sub
End Class
