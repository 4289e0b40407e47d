Public Class Frm_permissions

    Public Sub New()
        ' Kept before InitializeComponent, which applies the form's localized resources as it
        ' runs.
        SharedFunction.ChangeLayoutLanguage()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Frmpermissions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SharedFunction.ChangeToolStripLanguage(ToolStrip1)
        SharedFunction.ChangeLanguage(Me)
    End Sub

End Class
