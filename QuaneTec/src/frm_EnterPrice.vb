''' <summary>
''' A numeric keypad dialog for entering a positive price into the textbox ok. The digit and decimal
''' buttons append to ok's text until it reaches oklength characters, and the backspace button trims
''' the last character. The TextChanged handler rejects non-numeric text by removing a character.
''' The done button or the Enter key calls ReturnTheValue, which stores a price above 0 in
''' returnVlue and closes the form. Cancel closes without setting returnVlue.
''' </summary>
Public Class frm_EnterPrice
    ''' <summary>
    ''' Caps the total text length, counting the decimal point and any commas.
    ''' </summary>
    Public oklength As Integer = 10
    ''' <summary>
    ''' Written only by ReturnTheValue just before closing, so after Cancel it keeps its earlier
    ''' value (0 on a new form).
    ''' </summary>
    Public returnVlue As Double
    ''' <summary>
    ''' Records whether the last non-empty text passed IsNumeric.
    ''' </summary>
    Dim ResultCorrectNimber = False
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Each handler refocuses ok so that keystrokes, including Enter for ok_KeyDown, keep
        ' reaching the textbox after a button click.
        ok.Focus()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button1.Click
        ' Each digit button follows this pattern: once the text reaches oklength characters,
        ' further presses are ignored.
        If ok.Text.Length < oklength Then ok.Text += "1"
        ok.Focus()
    End Sub

    Private Sub button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button2.Click
        If ok.Text.Length < oklength Then ok.Text += "2"
        ok.Focus()
    End Sub

    Private Sub button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button3.Click
        If ok.Text.Length < oklength Then ok.Text += "3"
        ok.Focus()
    End Sub

    Private Sub button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button4.Click
        If ok.Text.Length < oklength Then ok.Text += "4"
        ok.Focus()
    End Sub

    Private Sub button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button5.Click
        If ok.Text.Length < oklength Then ok.Text += "5"
        ok.Focus()
    End Sub

    Private Sub button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button6.Click
        If ok.Text.Length < oklength Then ok.Text += "6"
        ok.Focus()
    End Sub

    Private Sub button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button7.Click
        If ok.Text.Length < oklength Then ok.Text += "7"
        ok.Focus()
    End Sub

    Private Sub button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button8.Click
        If ok.Text.Length < oklength Then ok.Text += "8"
        ok.Focus()
    End Sub

    Private Sub button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button9.Click
        If ok.Text.Length < oklength Then ok.Text += "9"
        ok.Focus()
    End Sub

    Private Sub button0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button0.Click
        If ok.Text.Length < oklength Then
            ' A zero is refused as the first character, so an entry such as "0.5" has to start
            ' from the decimal button.
            If ok.Text.Length = 0 Then
            Else
                ok.Text += "0"
            End If
        End If
        ok.Focus()
    End Sub
    Private Sub Backspace_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buttonc.Click

        ' The length converts to Boolean, so empty text is skipped and Substring never gets a
        ' length of -1.
        If ok.Text.Length Then
            ok.Text = ok.Text.Substring(0, ok.Text.Length - 1)
        End If


        ok.Focus()

    End Sub
    ''' <summary>
    ''' This handler has no Handles clause. When it runs, "0." is emptied in one step instead of
    ''' leaving "0".
    ''' </summary>
    Private Sub buttonc_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        If ok.Text = "0." Then
            ok.Text = ""
        End If
        If ok.Text.Length Then
            ok.Text = ok.Text.Substring(0, ok.Text.Length - 1)
        End If


        ok.Focus()

    End Sub

    ''' <summary>
    ''' Despite its name, this handler is wired to ok.Click.
    ''' </summary>
    Private Sub ok_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ok.Click

        ok.Focus()
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles done.Click


        ReturnTheValue()
        ok.Focus()
    End Sub

    Private Sub ReturnTheValue()
        If ok.Text.Length > 0 Then
            ' Commas are stripped because Val stops reading at a comma, so "1,250.5" gives 1250.5.
            ' Text such as "0." gives 0 and shows the message instead.
            If Val(ok.Text.Replace(",", "")) > 0 Then

                returnVlue = Val(ok.Text.Replace(",", ""))
                Me.Close()
            Else
                Dim f As New frm_Msg(SharedFunction.ChangeMessages("Youmustenterapricegreaterthan0sothatyoucancompletetheprocessofplacingthenewprice"), False, 0)
                f.ShowDialog()
                ' Clearing fires TextChanged with empty text, which that handler skips.
                ok.Clear()
            End If
        End If
        ok.Focus()
    End Sub
    Public Sub frmKeypad(ByVal nNewValue As Integer, ByRef isValid As Boolean)
        ' Reports valid whatever nNewValue is.
        isValid = True
        ok.Focus()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click

        If ok.Text.Length < oklength Then


            ' Empty text becomes "0.", and the Contains check then stops a second point; "12"
            ' becomes "12.".
            If ok.Text = "" Then
                ok.Text = "0."
            End If
            If ok.Text.Contains(".") = False Then
                ok.Text += "."

            End If

        End If
        ok.Focus()
    End Sub

    Private Sub ok_KeyDown(sender As Object, e As KeyEventArgs) Handles ok.KeyDown
        ' Enter is ignored while the text is empty.
        If ok.Text.Length > 0 Then
            If e.KeyCode = Keys.Enter Then

                ReturnTheValue()
            End If
        End If

        ok.Focus()
    End Sub

    Private Sub ok_KeyUp(sender As Object, e As KeyEventArgs) Handles ok.KeyUp

    End Sub

    Private Sub ok_TextChanged_1(sender As Object, e As EventArgs) Handles ok.TextChanged

        If ok.Text.Length > 0 Then

            ' A rejected entry is cut by the character before the caret (or its last character),
            ' and that assignment fires this handler again, so the shorter text is checked in turn.
            If Not IsNumeric(ok.Text) Then
                Dim caret As Integer = ok.SelectionStart
                Dim f As New frm_Msg(SharedFunction.ChangeMessages("Pleaseenteravalidnumberanddonotrepeatthedecimal"), False, 0)
                f.ShowDialog()
                ' The character before the caret is removed; for "1.2." with the caret at 4, index
                ' 3 goes and "1.2" remains. A caret at 0 or beyond the end drops the last
                ' character.
                If caret > 0 AndAlso caret <= ok.Text.Length Then
                    ok.Text = ok.Text.Remove(caret - 1, 1)
                Else
                    ok.Text = ok.Text.Substring(0, ok.Text.Length - 1)
                End If
                ' Selecting everything lets the next typed key replace the corrected text.
                ok.SelectAll()
                ResultCorrectNimber = False
            Else
                ResultCorrectNimber = True
            End If
        End If

        ok.Focus()
    End Sub

    Private Sub Cancel_Click(sender As Object, e As EventArgs) Handles Cancel.Click
        ' The Integer 0 becomes the text "0", which passes IsNumeric; returnVlue is left
        ' unchanged.
        ok.Text = 0
        Me.Close()
    End Sub
End Class
