''' <summary>
''' A keypad dialog for entering a future time as up to four digits, which are combined with the
''' date picker's day. Each digit button appends to MyTime and calls CheckTime, which either shows
''' the zero-padded entry in the ok box or rejects it and resets to "0000". When done is clicked,
''' the entry is validated again and returnVlue is set to a 24-hour "HH:mm" string. returnDate is
''' set to the picker's text only on success, just before the form closes. In barcode mode the ok
''' box is editable, and its text replaces the keyed digits.
''' </summary>
Public Class Frm_DelaySplash
    ''' <summary>
    ''' Caps how many digits the buttons accept. CheckTime still pads to a fixed four characters
    ''' whatever this holds.
    ''' </summary>
    Public oklength As Integer = 4
    ''' <summary>
    ''' Holds only the digits keyed so far, for example "93" while the box shows "9300".
    ''' </summary>
    Private MyTime As String = ""
    Public returnVlue As String
    Public returnDate As String

    Public Sub New()
        ChangeLayoutLanguage()
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Every digit handler follows this pattern: once MyTime reaches oklength, further presses are
    ''' ignored and no check runs.
    ''' </summary>
    Private Sub button2_Click(sender As Object, e As EventArgs) Handles button2.Click

        If MyTime.Length < oklength Then
            MyTime &= "2"
            CheckTime()
        End If

    End Sub
    Private Sub button3_Click(sender As Object, e As EventArgs) Handles button3.Click

        If MyTime.Length < oklength Then
            MyTime &= "3"
            CheckTime()
        End If

    End Sub
    Private Sub button4_Click(sender As Object, e As EventArgs) Handles button4.Click

        If MyTime.Length < oklength Then
            MyTime &= "4"
            CheckTime()
        End If

    End Sub
    Private Sub button5_Click(sender As Object, e As EventArgs) Handles button5.Click

        If MyTime.Length < oklength Then
            MyTime &= "5"
            CheckTime()
        End If

    End Sub
    Private Sub button6_Click(sender As Object, e As EventArgs) Handles button6.Click

        If MyTime.Length < oklength Then
            MyTime &= "6"
            CheckTime()
        End If

    End Sub
    Private Sub button7_Click(sender As Object, e As EventArgs) Handles button7.Click

        If MyTime.Length < oklength Then
            MyTime &= "7"
            CheckTime()
        End If

    End Sub
    Private Sub button8_Click(sender As Object, e As EventArgs) Handles button8.Click

        If MyTime.Length < oklength Then
            MyTime &= "8"
            CheckTime()
        End If

    End Sub
    Private Sub button9_Click(sender As Object, e As EventArgs) Handles button9.Click

        If MyTime.Length < oklength Then
            MyTime &= "9"
            CheckTime()
        End If

    End Sub
    Private Sub button0_Click(sender As Object, e As EventArgs) Handles Button0.Click

        If MyTime.Length < oklength Then
            MyTime &= "0"
            CheckTime()
        End If

    End Sub
    Private Sub Backspace_Click(sender As Object, e As EventArgs) Handles Btn_Backspace.Click

        ' Drops the last digit and revalidates, so the display shrinks back, for example "930" to
        ' "9300" becomes "93" to "9300". On an empty entry it does nothing.
        If MyTime.Length <> 0 Then
            MyTime = MyTime.Substring(0, MyTime.Length - 1)
            CheckTime()
        Else
            MyTime = ""
        End If

    End Sub

    Private Sub ok_TextChanged(sender As Object, e As EventArgs) Handles ok.TextChanged

    End Sub

    Private Sub Button10_Click_1(sender As Object, e As EventArgs) Handles Cancel.Click
        Me.Close()

    End Sub
    ''' <summary>
    ''' Ignores nNewValue and always reports the value as valid.
    ''' </summary>
    Public Sub frmKeypad(nNewValue As Integer, ByRef isValid As Boolean)
        isValid = True
    End Sub

    Private Sub frmKeypadQuantity_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The box is typed into only in barcode mode; otherwise it mirrors the keyed digits.
        ok.ReadOnly = Not ActiveBarcode
        ChangeLanguage(Me)
        MyTime = ""
        ok.Focus()
    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click

        If MyTime.Length < oklength Then
            MyTime &= "1"
            CheckTime()
        End If

    End Sub

    Private Sub done_Click(sender As Object, e As EventArgs) Handles done.Click

        Try
            ' Colons are removed so that a typed "14:30" is checked as 1430, like keyed digits.
            If ActiveBarcode Then MyTime = ok.Text.Replace(":", "")
            If Val(MyTime) > 2359 Then
                Dim msg As New frm_Msg(ChangeMessages("TimeError"), False, 0)
                msg.ShowDialog()
                MyTime = ""
                ok.Text = Val("0").ToString("0000")
                ok.Focus()
                Exit Sub
            End If

            ' This check shows its message and exits before conversion runs.
            If Val(MyTime) = 0 Then
                Dim msg As New frm_Msg(ChangeMessages("PleaseEnterTimeValue"), False, 0)
                msg.ShowDialog()
                Exit Sub
            End If
            returnVlue = Convert.ToDateTime(dtpDriver.Value.ToShortDateString + " " + ok.Text)
            ' Rejects any time that is not later than now. It clears the entry but keeps the
            ' picked date.
            If CDate(returnVlue) <= Date.Now Then

                Dim msg As New frm_Msg(ChangeMessages("TimeLessThanNow"), False, 0)
                msg.ShowDialog()
                ok.Text = Val("0").ToString("0000")
                MyTime = ""
                ok.Focus()
                Exit Sub
            End If

            ' The hour is the first two keyed digits. With fewer than two digits Substring throws,
            ' and the Catch shows an error and leaves the form open with returnDate unset.
            If Val(MyTime.Substring(0, 2)) > 12 Then
                ' Hours above 12 get " PM" appended before parsing. Both branches overwrite the
                ' full date-time stored above with just "HH:mm".
                returnVlue = Convert.ToDateTime(ok.Text + " PM").ToString("HH:mm")
            Else
                returnVlue = Convert.ToDateTime(ok.Text).ToString("HH:mm")
            End If

            ' Runs only after every check has passed, so a cancelled or failed entry leaves
            ' returnDate unset.
            returnDate = dtpDriver.Text
            Me.Close()
        Catch ex As Exception
            Dim msg As New frm_Msg(ChangeMessages("TimeError"), False, 0)
            msg.ShowDialog()
        End Try


    End Sub
    Private Sub CheckTime()

        ' The entry is checked as its zero-padded display, e.g. "3" as "3000", so hours and minutes stay valid.
        Dim padded As String = MyTime.PadRight(4, "0"c)
        ' "247" pads to "2470" and fails on minutes 70. "25" pads to "2500" and fails as above
        ' 2359. Either way, the whole entry is discarded, not just the last digit.
        If Val(padded) > 2359 Or Val(padded.Substring(2, 2)) > 59 Then
            Dim msg As New frm_Msg(ChangeMessages("TimeError"), False, 0)
            msg.ShowDialog()
            MyTime = ""
            ok.Text = Val("0").ToString("0000")
            ok.Focus()
            Exit Sub
        End If
        ok.Text = MyTime.PadRight(4, "0"c)
    End Sub

    Private Sub button4_ClientSizeChanged(sender As Object, e As EventArgs) Handles button4.ClientSizeChanged

    End Sub
End Class
