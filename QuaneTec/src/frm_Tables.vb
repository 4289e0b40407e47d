''' <summary>
''' Calls SharedFunction.ChangeLayoutLanguage before InitializeComponent builds the controls, then
''' on Load passes ToolStrip1 and the form itself to SharedFunction's language routines.
''' </summary>
Public Class frm_Tables
    Public Sub New()
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
    End Sub

    Private Sub frmTables_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SharedFunction.ChangeToolStripLanguage(ToolStrip1)

        SharedFunction.ChangeLanguage(Me)
    End Sub
End Class
