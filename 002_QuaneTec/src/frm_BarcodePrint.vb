Public Class frm_BarcodePrint

    Public Sub New()

        ' This call is required by the designer.
        MyBase.New()
        ' Kept before InitializeComponent, which applies the form's resources once during
        ' construction.
        SharedFunction.ChangeLayoutLanguage()
        Call InitializeComponent()

    End Sub

    Private Sub frmBarcodePrint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If modGame.bSysIsAutoRepair Then
            ' Pins the top edge at zero and keeps the current X position.
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New System.Drawing.Point(Me.Location.X, 0)
        End If
        ChangeLanguage(Me)
        ChangeLanguageGrid(GD_Data)
    End Sub


End Class
