' Lets the cashier settle a sale total in another currency. On load the base total is divided by
' the chosen currency's Cur_Convert_Value to show the amount due in that currency. The paid amount
' is typed on an on-screen keypad or the keyboard, and every text change recomputes the change,
' converted back into the base currency. Choosing another currency reloads the shared rate table
' dt and resets the entry. Done accepts only a non-negative change and stores the paid amount, in
' base currency, in ValuePaid.
Imports POSBuissnes

Public Class frm_ConvertCurrency
    ''' <summary>
    ''' Read only in Load and the currency handlers, so the caller must set it before the form is
    ''' shown.
    ''' </summary>
    Public Totale As Double
    ''' <summary>
    ''' Stays 0 unless Done closes the form with enough paid, so closing through the return button
    ''' reports nothing paid.
    ''' </summary>
    Public ValuePaid As Double
    ''' <summary>
    ''' Maximum number of characters the keypad buttons will add to the paid text, decimal point
    ''' included.
    ''' </summary>
    Public oklength As Integer = 8
    ''' <summary>
    ''' Rate row of the selected currency, shared by the conversion, change and Done code, which all
    ''' read Rows(0).
    ''' </summary>
    Dim dt As DataTable
    Dim changeAmount As Double
    Sub New()

        ' Runs before InitializeComponent, so it takes effect before any control is created.
        SharedFunction.ChangeLayoutLanguage()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub frmCoin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SharedFunction.ChangeLanguage(Me)
        txtRequiredValue.Text = Totale
        ' The change starts as the negative total, meaning nothing has been paid yet.
        txtChange.Text = -Totale
        fillcurrency()
    End Sub


    Private Sub fillcurrency()

        Dim dtcurrncy As DataTable = Currency.GetAll_CurrencyInformation()
        If dtcurrncy.Rows.Count > 0 Then
            cmbCoinItem.DataSource = dtcurrncy
            cmbCoinItem.DisplayMember = "Cur_Name"
            cmbCoinItem.ValueMember = "Cur_ID"
            cmbCoinItem.SelectedIndex = 0
        End If
        ' Example: Totale 10 and Cur_Convert_Value 2 show 5.00 due in that currency.
        dt = Currency.GetCurrencyInformation_ByID(CInt(cmbCoinItem.SelectedValue))
        If dt.Rows.Count > 0 Then

            txtTotalConvert.Text = (Val(Totale / dt.Rows(0)("Cur_Convert_Value"))).ToString("N2")
            lbl_JD.Text = dt.Rows(0)("Cur_Code")

            txtValuepaid.Focus()
        End If
    End Sub

    Private Sub Button12_Click_1(sender As Object, e As EventArgs) Handles Btn_CurReturn2.Click
        Me.Close()
    End Sub

    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.Click

        ' The text is compared with a number through late-bound conversion, so the test passes
        ' only once the shown change is 0 or more.
        If txtChange.Text >= 0 Then
            ' Converts back to the base currency: 6 paid at rate 2 stores 12.
            ValuePaid = Val(txtValuepaid.Text) * dt.Rows(0)("Cur_Convert_Value")

            Me.Close()
        Else
            Dim msg As New frm_Msg(SharedFunction.ChangeMessages("PleaseEntercorrectPaidValue") & txtTotalConvert.Text, False, 0)
            msg.ShowDialog()
            txtValuepaid.Clear()
        End If
    End Sub

    Private Sub button0_Click(sender As Object, e As EventArgs) Handles button0.Click
        If txtValuepaid.Text.Length < oklength Then

            ' Skips a leading zero when the entry is empty; Button10 supplies "0." instead.
            If txtValuepaid.Text.Length <> 0 Then
                txtValuepaid.Text &= "0"
            End If
        End If

        txtValuepaid.Focus()
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        If txtValuepaid.Text.Length < oklength Then

            ' An empty entry becomes "0.", which already holds a dot, so the next test adds no
            ' second one.
            If txtValuepaid.Text = "" Then
                txtValuepaid.Text = "0."

            End If

            If txtValuepaid.Text.Contains(".") = False Then
                txtValuepaid.Text &= "."
            End If
        End If

        txtValuepaid.Focus()
    End Sub

    Private Sub buttonc_Click(sender As Object, e As EventArgs) Handles Btn_CurReturn1.Click
        If txtValuepaid.Text.Length <> 0 Then

            ' Backspace: drops the last character, which fires the TextChanged recalculation.
            txtValuepaid.Text = txtValuepaid.Text.Substring(0, txtValuepaid.Text.Length - 1)
        End If
        txtValuepaid.Focus()
    End Sub


    Private Sub button2_Click(sender As Object, e As EventArgs) Handles button2.Click
        If txtValuepaid.Text.Length < oklength Then
            txtValuepaid.Text &= "2"

        End If
        txtValuepaid.Focus()
    End Sub

    Private Sub button3_Click(sender As Object, e As EventArgs) Handles button3.Click
        If txtValuepaid.Text.Length < oklength Then
            txtValuepaid.Text &= "3"

        End If
        txtValuepaid.Focus()
    End Sub

    Private Sub button4_Click(sender As Object, e As EventArgs) Handles button4.Click
        If txtValuepaid.Text.Length < oklength Then
            txtValuepaid.Text &= "4"

        End If
        txtValuepaid.Focus()
    End Sub
    Private Sub button5_Click(sender As Object, e As EventArgs) Handles button5.Click
        If txtValuepaid.Text.Length < oklength Then
            txtValuepaid.Text &= "5"

        End If
        txtValuepaid.Focus()
    End Sub
    Private Sub button6_Click(sender As Object, e As EventArgs) Handles button6.Click
        If txtValuepaid.Text.Length < oklength Then
            txtValuepaid.Text &= "6"

        End If
        txtValuepaid.Focus()
    End Sub

    Private Sub button7_Click(sender As Object, e As EventArgs) Handles button7.Click
        If txtValuepaid.Text.Length < oklength Then
            txtValuepaid.Text &= "7"

        End If
        txtValuepaid.Focus()
    End Sub

    Private Sub button8_Click(sender As Object, e As EventArgs) Handles button8.Click
        If txtValuepaid.Text.Length < oklength Then

            txtValuepaid.Text &= "8"
        End If
        txtValuepaid.Focus()
    End Sub
    Private Sub button9_Click(sender As Object, e As EventArgs) Handles button9.Click
        If txtValuepaid.Text.Length < oklength Then
            txtValuepaid.Text &= "9"

        End If
        txtValuepaid.Focus()
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        If txtValuepaid.Text.Length < oklength Then
            txtValuepaid.Text &= "1"


        End If
        txtValuepaid.Focus()
    End Sub
    Private Sub ok_TextChanged(sender As Object, e As EventArgs) Handles txtValuepaid.TextChanged
        If txtValuepaid.Text.Length > 0 Then
            If Not IsNumeric(txtValuepaid.Text) Then
                Dim msg As New frm_Msg(SharedFunction.ChangeMessages("PleaseEnterRealNumberandDontduplicateDot"), False, 0)
                msg.ShowDialog()
                ' Removing the bad character fires this handler again with the shortened text.
                txtValuepaid.Text = txtValuepaid.Text.Substring(0, txtValuepaid.Text.Length - 1)
                txtValuepaid.SelectAll()
            Else
                Dim totalConvert As Double
                ' The due amount is read back from its N2 text, so the change uses the rounded
                ' figure; if parsing fails it counts as 0.
                Double.TryParse(txtTotalConvert.Text, totalConvert)
                ' Example: 6 paid against 5.00 due gives 1, shown as 2.00 at rate 2.
                changeAmount = Val(txtValuepaid.Text) - totalConvert
                ' An entry worth 0, such as "0.", leaves the last shown change in place.
                If txtValuepaid.Text > 0 AndAlso dt.Rows.Count > 0 Then


                    txtChange.Text = Val(changeAmount * Val(dt.Rows(0)("Cur_Convert_Value"))).ToString("N2")
                End If
            End If
        Else
            ' An empty entry resets the change to the unpaid state.
            txtChange.Text = -Totale
            txtValuepaid.Focus()
        End If
    End Sub


    Private Sub cmbCoinItem_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbCoinItem.SelectionChangeCommitted
        dt = Currency.GetCurrencyInformation_ByID(CInt(cmbCoinItem.SelectedValue))
        txtTotalConvert.Text = (Val(Totale / dt.Rows(0)("Cur_Convert_Value"))).ToString("N2")
        lbl_JD.Text = dt.Rows(0)("Cur_Code")
        ' Clearing the paid text already resets the change through TextChanged; the last line sets
        ' it again explicitly.
        txtChange.Clear()
        txtValuepaid.Clear()
        txtValuepaid.Focus()
        txtChange.Text = -Totale
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles ll_PayedCurrency.LinkClicked
        Using Cur As New frm_Currency()
            Cur.ShowDialog()
            ' Reloads the list after the modal currency form closes, so edits made there show up
            ' here.
            fillcurrency()
        End Using
    End Sub
    Private Sub frmConvertCurrency_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        txtValuepaid.Focus()
    End Sub
    Private Sub txtValuepaid_KeyUp(sender As Object, e As KeyEventArgs) Handles txtValuepaid.KeyUp
        If e.KeyCode = Keys.Enter Then
            ' Enter works like the Done button.
            btnDone_Click(sender, e)

        End If
    End Sub

    Private Sub txtValuepaid_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValuepaid.KeyPress
        numeric_(txtValuepaid, e, ValidType.Dob)
    End Sub
End Class
