''' <summary>
''' Dialog that shows a message and counts down in lblTimeShow, testing the database connection each
''' time the count reaches 1 and closing once the test succeeds; when no cancel button is shown,
''' Timer1 closes it on its first tick.
''' </summary>
Public Class frmMsg
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If btnExit.Visible = False Then Me.Close()
    End Sub

    Private Sub frmMsg_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Timer1.Enabled = True
        Timer2.Enabled = True
    End Sub
    Sub New(Msg As String, Optional ShowCancelBtn As Boolean = False)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        lblMsg.Text = Msg
        btnExit.Visible = ShowCancelBtn
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        lblTimeShow.Text = Val(lblTimeShow.Text) - 1
        ' Example: starting at 5, ticks show 4, 3, 2, 1; at 1 the timer pauses during the test,
        ' and on failure the count restarts from 5.
        If Val(lblTimeShow.Text) = 1 Then
            Timer2.Enabled = False
            If CheckConniction.TestConnection() Then Me.Close() Else lblTimeShow.Text = 5 : Timer2.Enabled = True
        End If
    End Sub
End Class
