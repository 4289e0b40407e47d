''' <summary>
''' Collects a numeric quantity through an on-screen keypad, building the entry as text in the ok
''' box. The digit, decimal-point and backspace handlers edit that text, and the keypad buttons stop
''' adding characters once it reaches oklength. The done handler accepts the entry only when its Val
''' does not exceed Quantity, storing it in returnVlue and closing; otherwise it shows a message and
''' clears the box. Callers set Quantity before showing the form and read returnVlue afterwards.
''' Cancel closes without touching returnVlue.
''' </summary>
Public Class frm_KeypadQuantity

    ''' <summary>
    ''' Cap on the text length that the digit and decimal-point buttons will extend.
    ''' </summary>
    Public oklength As Integer = 8
    Public Quantity As Double
    Public returnVlue As Double

    Public Sub New()
        ChangeLayoutLanguage()
        InitializeComponent()
      
    End Sub

    Private Sub button1_Click(sender As System.Object, e As System.EventArgs) Handles button1.Click
        If ok.Text.Length < oklength Then
            ok.Text += "1"
        End If
    End Sub

    Private Sub button2_Click(sender As System.Object, e As System.EventArgs) Handles button2.Click
        If ok.Text.Length < oklength Then
            ok.Text += "2"
        End If
    End Sub

    Private Sub button3_Click(sender As System.Object, e As System.EventArgs) Handles button3.Click
        If ok.Text.Length < oklength Then
            ok.Text += "3"
        End If
    End Sub

    Private Sub button4_Click(sender As System.Object, e As System.EventArgs) Handles button4.Click
        If ok.Text.Length < oklength Then
            ok.Text += "4"
        End If
    End Sub

    Private Sub button5_Click(sender As System.Object, e As System.EventArgs) Handles button5.Click
        If ok.Text.Length < oklength Then
            ok.Text += "5"
        End If
    End Sub

    Private Sub button6_Click(sender As System.Object, e As System.EventArgs) Handles button6.Click
        If ok.Text.Length < oklength Then
            ok.Text += "6"
        End If
    End Sub

    Private Sub button7_Click(sender As System.Object, e As System.EventArgs) Handles button7.Click
        If ok.Text.Length < oklength Then
            ok.Text += "7"
        End If
    End Sub

    Private Sub button8_Click(sender As System.Object, e As System.EventArgs) Handles button8.Click
        If ok.Text.Length < oklength Then
            ok.Text += "8"
        End If
    End Sub

    Private Sub button9_Click(sender As System.Object, e As System.EventArgs) Handles button9.Click
        If ok.Text.Length < oklength Then
            ok.Text += "9"
        End If
    End Sub

    Private Sub button0_Click(sender As System.Object, e As System.EventArgs) Handles button0.Click

        If ok.Text.Length < oklength Then
            ' A zero is refused while the box is empty, so keypad entries never begin with 0; "0."
            ' from the decimal button still allows values such as 0.05.
            If ok.Text.Length <> 0 Then
                ok.Text += "0"
            End If
        End If
    End Sub

    Private Sub Backspace_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Backspace.Click
        If ok.Text.Length <> 0 Then
            ok.Text = ok.Text.Substring(0, ok.Text.Length - 1)
        End If
    End Sub

    Private Sub buttonc_Click(sender As System.Object, e As System.EventArgs)
        ' The text "0." is cleared whole, so removing characters never leaves a bare "0".
        If ok.Text = "0." Then ok.Text = ""
        If ok.Text.Length <> 0 Then
            ok.Text = ok.Text.Substring(0, ok.Text.Length - 1)
        End If
    End Sub

    Private Sub ok_TextChanged(sender As System.Object, e As System.EventArgs) Handles ok.Click

    End Sub

    Private Sub Button10_Click_1(sender As System.Object, e As System.EventArgs) Handles Cancel.Click
        Me.Close()
    End Sub

    Private Sub Button11_Click(sender As System.Object, e As System.EventArgs) Handles done.Click
        If ok.Text.Length > 0 Then

            ' Val reads the leading number, e.g. with Quantity 5, "4.5" returns 4.5 and closes,
            ' while "7" shows the message and clears the box; "0." gives 0 and is accepted.
            If Quantity >= Val(ok.Text) Then
                returnVlue = Val(ok.Text)
                Me.Close()
            Else
                Dim frm = New frm_Msg(CStr(ChangeMessages("Pleaseselectalargerquantitythanspecifiedbecausethelowestnumberisallowed") & Quantity), False, 0)
                frm.ShowDialog()
                ok.Clear()
            End If


        End If
    End Sub

    Private Sub frmKeypadQuantity_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Typing into the box is allowed only while ActiveBarcode is true; otherwise input comes
        ' from the buttons.
        ok.ReadOnly = Not ActiveBarcode
        ChangeLanguage(Me)
    End Sub


    ''' <summary>
    ''' Sets isValid to True whatever nNewValue is.
    ''' </summary>
    Public Sub frmKeypad(ByVal nNewValue As Integer, ByRef isValid As Boolean)

        isValid = True
    End Sub
    Private Sub Button10_Click(sender As System.Object, e As System.EventArgs) Handles Button10.Click
        If ok.Text.Length < oklength Then
            ' An empty box becomes "0."; later presses add a point only if none is present.
            If ok.Text = "" Then ok.Text = "0."
            If Not ok.Text.Contains(".") Then ok.Text += "."
        End If
    End Sub
End Class
