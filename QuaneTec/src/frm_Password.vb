Public Class frm_Password
    ''' <summary>
    ''' The entered password; "0" when the prompt is cancelled or left empty, so the callers'
    ''' "returnVlue &lt;&gt; 0" test reads it as no entry.
    ''' </summary>
    Public returnVlue As String = "0"

    ''' <summary>
    ''' EnableTxt True lets the password be typed on the keyboard as well as on the keypad.
    ''' </summary>
    Public Sub New(ByVal EnableTxt As Boolean)
        InitializeComponent()
        txtPassword.ReadOnly = Not EnableTxt
    End Sub

    Private Sub Digit_Click(sender As Object, e As EventArgs) Handles button0.Click, button1.Click, button2.Click, button3.Click, button4.Click, button5.Click, button6.Click, button7.Click, button8.Click, button9.Click
        txtPassword.Text &= CType(sender, Button).Text
    End Sub

    Private Sub Backspace_Click(sender As Object, e As EventArgs) Handles Btn_Backspace.Click
        If txtPassword.Text.Length <> 0 Then
            txtPassword.Text = txtPassword.Text.Substring(0, txtPassword.Text.Length - 1)
        End If
    End Sub

    Private Sub done_Click(sender As Object, e As EventArgs) Handles done.Click
        If txtPassword.Text <> "" Then returnVlue = txtPassword.Text
        DialogResult = DialogResult.OK
    End Sub

    Private Sub Cancel_Click(sender As Object, e As EventArgs) Handles Cancel.Click
        DialogResult = DialogResult.Cancel
    End Sub
End Class
