Public Class frm_Keypad
    ''' <summary>
    ''' The entered number as text; "0" when the keypad is cancelled.
    ''' </summary>
    Public returnVlue As String = "0"
    ''' <summary>
    ''' Set by the close-cash caller, which treats this keypad and Frm_CashCount alike.
    ''' </summary>
    Public okClose As Boolean = False

    ''' <summary>
    ''' The callers pass the price type of the line (5) or -1; the keypad reads numbers the same
    ''' way for both.
    ''' </summary>
    Public Sub New(ByVal nKeypadType As Integer)
        InitializeComponent()
    End Sub

    Private Sub frmKeypad_Load(sender As Object, e As EventArgs) Handles Me.Load
        ok.ReadOnly = Not ActiveBarcode
    End Sub

    Private Sub Digit_Click(sender As Object, e As EventArgs) Handles button0.Click, button1.Click, button2.Click, button3.Click, button4.Click, button5.Click, button6.Click, button7.Click, button8.Click, button9.Click
        ok.Text &= CType(sender, Button).Text
    End Sub

    Private Sub btn_Point_Click(sender As Object, e As EventArgs) Handles btn_Point.Click
        If ok.Text = "" Then ok.Text = "0"
        If Not ok.Text.Contains(".") Then ok.Text &= "."
    End Sub

    Private Sub Backspace_Click(sender As Object, e As EventArgs) Handles Btn_Backspace.Click
        If ok.Text.Length <> 0 Then
            ok.Text = ok.Text.Substring(0, ok.Text.Length - 1)
        End If
    End Sub

    ''' <summary>
    ''' While the caller allows a minimum (bAllowSetMinimumAmountForKeypad), a value under
    ''' nMinimumAmountForKeypad is refused and the entry is cleared.
    ''' </summary>
    Private Sub done_Click(sender As Object, e As EventArgs) Handles done.Click
        If ok.Text = "" Then Exit Sub
        If bAllowSetMinimumAmountForKeypad AndAlso Val(ok.Text) < nMinimumAmountForKeypad Then
            Dim frm = New frm_Msg(CStr(ChangeMessages("Pleaseselectalargerquantitythanspecifiedbecausethelowestnumberisallowed") & nMinimumAmountForKeypad), False, 0)
            frm.ShowDialog()
            ok.Clear()
            Exit Sub
        End If
        returnVlue = ok.Text
        DialogResult = DialogResult.OK
    End Sub

    Private Sub Cancel_Click(sender As Object, e As EventArgs) Handles Cancel.Click
        DialogResult = DialogResult.Cancel
    End Sub
End Class
