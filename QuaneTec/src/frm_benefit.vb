Public Class frm_benefit
    Sub New()
        ' Called before InitializeComponent, so the layout language is set before the controls are
        ' created.
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
    End Sub
    Private Sub frmbenefit_Load(sender As Object, e As EventArgs) Handles Me.Load
        SharedFunction.ChangeToolStripLanguage(ToolStrip2)
        If bSysIsAutoRepair = True Then
            ' When bSysIsAutoRepair is set, manual positioning keeps the current X and pins the
            ' form to the screen top.
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(Me.Location.X, 0)
        End If
    End Sub
End Class
