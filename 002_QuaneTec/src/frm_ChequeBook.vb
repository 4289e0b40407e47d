Public Class frm_ChequeBook
    Public Sub New()
        ' Runs before InitializeComponent, where the localized resources are applied to each
        ' control.
        Call SharedFunction.ChangeLayoutLanguage()
        ' This call is required by the designer.
        InitializeComponent()
    End Sub
    Private Sub frmChequeBook_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If bSysIsAutoRepair = True Then ' تحقق من الوضع
            ' Pins the form to the top screen edge and keeps its current X.
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(Me.Location.X, 0)
        End If
        SharedFunction.ChangeLanguage(Me)
    End Sub
    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btn_StripExit.Click
        Me.Close()
    End Sub
End Class
