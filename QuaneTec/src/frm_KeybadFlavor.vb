''' <summary>
''' Implements an on-screen numeric keypad that builds a number as text in the ok box and hands it
''' back through returnVlue. Each digit and point button appends to the text only while it is
''' shorter than oklength, and backspace trims it. Done parses the text and closes the form, while
''' Cancel closes it without assigning returnVlue, so a caller reads the field after the form
''' closes.
''' </summary>
Public Class frm_KeybadFlavor

    ''' <summary>
    ''' Caps the character count of ok, decimal point included; with 8, "1234.567" fills it.
    ''' </summary>
    Public oklength As Integer = 8
    ''' <summary>
    ''' Assigned only by done_Click, so after Cancel it keeps 0 or an earlier value.
    ''' </summary>
    Public returnVlue As Double
    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click

        Me.Close()

    End Sub

    Private Sub button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button1.Click

        If ok.Text.Length < oklength Then
            ok.Text += "1"
        End If


    End Sub

    Private Sub button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button2.Click

        If ok.Text.Length < oklength Then
            ok.Text += "2"
        End If

    End Sub

    Private Sub button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button3.Click
        If ok.Text.Length < oklength Then
            ok.Text += "3"
        End If
    End Sub

    Private Sub button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button4.Click
        If ok.Text.Length < oklength Then
            ok.Text += "4"
        End If
    End Sub

    Private Sub button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button5.Click
        If ok.Text.Length < oklength Then
            ok.Text += "5"
        End If
    End Sub

    Private Sub button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button6.Click
        If ok.Text.Length < oklength Then
            ok.Text += "6"
        End If
    End Sub

    Private Sub button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button7.Click
        If ok.Text.Length < oklength Then
            ok.Text += "7"
        End If
    End Sub

    Private Sub button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button8.Click
        If ok.Text.Length < oklength Then
            ok.Text += "8"
        End If
    End Sub

    Private Sub button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button9.Click
        If ok.Text.Length < oklength Then
            ok.Text += "9"
        End If
    End Sub

    Private Sub button0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button0.Click
        If ok.Text.Length < oklength Then
            ' Refuses a zero on empty text, so no leading zeros appear; "0.5" is reached through
            ' the point button instead.
            If ok.Text.Length <> 0 Then
                ok.Text += "0"
            End If
        End If
    End Sub

    Private Sub buttonc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Backspace.Click
        ' The empty check keeps Substring from getting a length of -1.
        If ok.Text.Length <> 0 Then
            ok.Text = ok.Text.Substring(0, ok.Text.Length - 1)
        End If
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        If ok.Text.Length < oklength Then
            ' Empty text becomes "0.", which the Contains test then leaves alone; "12" becomes
            ' "12." and "1.5" is unchanged.
            If ok.Text = "" Then
                ok.Text = "0."
            End If
            If Not (ok.Text.Contains(".")) Then
                ok.Text += "."
            End If
        End If
    End Sub

    Private Sub done_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles done.Click
        ' Empty text leaves the form open with returnVlue untouched.
        If ok.Text.Length > 0 Then
            ' Val reads the leading number, so "12." gives 12.
            returnVlue = Val(ok.Text)
            Me.Close()
        End If

    End Sub

    Private Sub ok_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ok.TextChanged

    End Sub

    Private Sub frmKeybadFlavor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Typing into ok is allowed only when modGame.ActiveBarcode is True.
        ok.ReadOnly = Not modGame.ActiveBarcode
    End Sub
End Class
