' Collects a discount amount from an on-screen keypad or the keyboard and hands it back through
' public fields. Digit, point and backspace buttons edit the ok text box, and each text change is
' checked against a cap derived from MaximumDiscount; a value over the cap is cleared with a
' message. Done or Enter copies the value into returnVlue and the radio choices into DiscountOn
' and DiscountType, then closes the form, while Cancel or Escape set returnVlue to -1. When
' constructed with IsLoaded False, Load fills in the passed discount and confirms it without user
' input.
Imports POSBuissnes


Public Class frm_Discount
    ''' <summary>
    ''' Maximum number of characters in ok, decimal point included; each keypad button stops
    ''' appending once this is reached.
    ''' </summary>
    Public oklength As Integer = 7
    Dim DiscCust As Decimal = Nothing
    Dim IsLoaded As Boolean = True
    ''' <summary>
    ''' Set to -1 after Cancel or Escape, otherwise to Val of the text at the moment Done accepted
    ''' it.
    ''' </summary>
    Public returnVlue As Double
    ''' <summary>
    ''' True when the discount applies to all items, False for the selected item; keeps its earlier
    ''' value if neither radio is checked.
    ''' </summary>
    Public DiscountOn As Boolean
    ''' <summary>
    ''' True for a percentage, False for a fixed value.
    ''' </summary>
    Public DiscountType As Boolean
    ''' <summary>
    ''' Read from MaxPerOfDiscountInGeneral once, when the form is created, so later changes to that
    ''' value don't reach an open form.
    ''' </summary>
    Public MaximumDiscount As Double = MaxPerOfDiscountInGeneral

    ''' <summary>
    ''' Layout language is switched before InitializeComponent so the controls are built with it.
    ''' The selected-item choice stays disabled when discount changes aren't enabled or when the
    ''' item name starts with DA; otherwise it shows the item name.
    ''' </summary>
    Public Sub New(Optional _DiscCust As Decimal = 0, Optional _IsLoaded As Boolean = True)
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
        RB_SelectedItem.Enabled = bEnableChangeDiscount
        ok.Text = 0
        lbl_TypeT.Text = "%"
        If bEnableChangeDiscount = True Then
            If sItemName.StartsWith("DA") Then
                RB_SelectedItem.Enabled = False
            Else
                RB_SelectedItem.Text = sItemName
                bEnableChangeDiscount = True
            End If
        End If
        DiscCust = _DiscCust
        IsLoaded = _IsLoaded
    End Sub

    Private Sub button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button1.Click

        If ok.Text.Length < oklength Then
            Me.ok.Text += "1"
        End If
        ok.Focus()

    End Sub

    Private Sub button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button2.Click
        If ok.Text.Length < oklength Then
            Me.ok.Text += "2"
        End If
        ok.Focus()
    End Sub

    Private Sub button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button3.Click
        If ok.Text.Length < oklength Then
            Me.ok.Text += "3"
        End If
        ok.Focus()
    End Sub

    Private Sub button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button4.Click
        If ok.Text.Length < oklength Then
            Me.ok.Text += "4"
        End If
        ok.Focus()
    End Sub

    Private Sub button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button5.Click
        If ok.Text.Length < oklength Then
            Me.ok.Text += "5"
        End If
        ok.Focus()
    End Sub

    Private Sub button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button6.Click
        If ok.Text.Length < oklength Then
            Me.ok.Text += "6"
        End If
        ok.Focus()
    End Sub

    Private Sub button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button7.Click
        If ok.Text.Length < oklength Then
            Me.ok.Text += "7"
        End If
        ok.Focus()
    End Sub

    Private Sub button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button8.Click
        If ok.Text.Length < oklength Then
            Me.ok.Text += "8"
        End If
        ok.Focus()
    End Sub

    Private Sub button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button9.Click
        If ok.Text.Length < oklength Then
            Me.ok.Text += "9"
        End If
        ok.Focus()
    End Sub

    ''' <summary>
    ''' A zero is refused as the first character, so a value such as 0.5 can only be started with
    ''' the point button, which writes 0. first.
    ''' </summary>
    Private Sub button0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button0.Click
        If ok.Text.Length < oklength Then
            If ok.Text.Length = 0 Then
            Else
                Me.ok.Text += "0"
            End If
        End If
        ok.Focus()
    End Sub

    Private Sub Backspace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Backspace.Click

        If ok.Text.Length = 0 Then
        Else
            ok.Text = ok.Text.Substring(0, ok.Text.Length - 1)
        End If
        ok.Focus()
    End Sub

    Private Sub buttonc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ok.Text = "0." Then
            ok.Text = ""
        End If
        If ok.Text.Length = 0 Then

        Else
            ok.Text = ok.Text.Substring(0, ok.Text.Length - 1)
        End If
        ok.Focus()
    End Sub


    ''' <summary>
    ''' Despite its name, this runs when the box is clicked, not when its text changes. It mirrors
    ''' the text onto the payment form's cash button and enables that button only when the amount
    ''' covers the total; for example, 20 against a total of 25 disables it.
    ''' </summary>
    Private Sub ok_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ok.Click
        If ok.Text = String.Empty Then
            Btn_DoneD.Visible = False
        Else
            Btn_DoneD.Visible = True
        End If
        frmPayment.BtnCash.Text = ok.Text
        If ok.Text <> "" Then
            Dim Cash = Val(frmPayment.BtnCash.Text)
            Dim Total = Val(frmPayment.Total.Text)
            If Cash >= Total Then
                frmPayment.BtnCash.Enabled = True
            Else
                frmPayment.BtnCash.Enabled = False
            End If
        End If

    End Sub

    Private Sub Button10_Click_1(sender As Object, e As EventArgs) Handles Cancel.Click
        ' -1 marks a cancelled entry.
        returnVlue = -1
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reports every value as valid without looking at nNewValue.
    ''' </summary>
    Public Sub frmKeypad(nNewValue As Integer, ByRef isValid As Boolean)
        isValid = True
    End Sub
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click

        ' On empty text the point arrives as 0., and the Contains check then keeps a second point
        ' out.
        If ok.Text.Length < oklength Then
            If ok.Text = "" Then
                ok.Text = "0."
            End If
            If Not ok.Text.Contains(".") Then
                Me.ok.Text += "."
            End If
        End If
        ok.Focus()
    End Sub

    ''' <summary>
    ''' Does nothing on empty text, so the form stays open.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Btn_DoneD.Click
        If ok.Text.Length > 0 Then
            returnVlue = Val(ok.Text)
            If (RB_SelectedItem.Checked = True) Then
                DiscountOn = False
            End If
            If (RB_AllItem.Checked = True) Then
                DiscountOn = True
            End If

            If (RB_Value.Checked = True) Then
                DiscountType = False
            End If

            If (RB_PercentageMark.Checked = True) Then
                DiscountType = True
            End If
            Me.Close()

        End If
    End Sub

    Private Sub rbtValue_CheckedChanged(sender As Object, e As EventArgs) Handles RB_Value.CheckedChanged
        ' Switching to a fixed value keeps the typed text, while switching to percentage clears
        ' it.
        lbl_TypeT.Text = "*"
        ok.Focus()

    End Sub
    Private Sub rbtPercentage_CheckedChanged(sender As Object, e As EventArgs) Handles RB_PercentageMark.CheckedChanged
        ok.Clear()
        lbl_TypeT.Text = "%"
        ok.Focus()

    End Sub
    Private Sub ok_TextChanged_1(sender As Object, e As EventArgs) Handles ok.TextChanged
        ' A percentage is capped at MaximumDiscount itself, and a fixed value at that percentage
        ' of the price base. For example, a cap of 20 on a non-combo total of 50 allows at most
        ' 10. If no matching radio is checked, MaxDisc stays 0, so any positive entry is rejected.
        Dim MaxDisc As Double
        If RB_PercentageMark.Checked = True Then
            MaxDisc = MaximumDiscount
        ElseIf RB_Value.Checked = True Then
            If RB_AllItem.Checked = True Then
                MaxDisc = dTotalPriceItemOfNonCombo * (MaximumDiscount / 100)
            ElseIf RB_SelectedItem.Checked = True Then
                MaxDisc = dMaxDiscountForSelectedItem * (MaximumDiscount / 100)
            End If
        End If
        If ok.Text.Length > 0 Then

            Try
                If Val(ok.Text) > MaxDisc Then
                    If RB_PercentageMark.Checked = True Then
                        Dim Msg As New frm_Msg(SharedFunction.ChangeMessages("DiscountMostbeequalorlessthanUpperlimitDiscountJD") & MaxDisc & "%", False, 0)
                        Msg.ShowDialog()
                    Else
                        Dim Msg As New frm_Msg(SharedFunction.ChangeMessages("DiscountMostbeequalorlessthanUpperlimitDiscountJD") & MaxDisc, False, 0)
                        Msg.ShowDialog()
                    End If

                    ' Clearing raises this handler again with empty text, which skips the check.
                    ok.Clear()
                End If

            Finally

            End Try


        End If
    End Sub

    Private Sub rbtAllItems_CheckedChanged(sender As Object, e As EventArgs) Handles RB_AllItem.CheckedChanged
        ok.Clear()
        ok.Focus()
    End Sub
    Private Sub rbtSelectedItem_CheckedChanged(sender As Object, e As EventArgs) Handles RB_SelectedItem.CheckedChanged
        ok.Clear()
        ok.Focus()
    End Sub

    Private Sub ok_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ok.KeyPress
        ' Filters typed characters to numbers; typing only matters when Load left the box
        ' writable.
        numeric_(ok, e, ValidType.Number)
    End Sub

    Private Sub frmDiscount_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ok.Focus()
    End Sub

    Private Sub ok_KeyDown(sender As Object, e As KeyEventArgs) Handles ok.KeyDown
        If e.KeyCode = Keys.Return Then
            ' Enter goes through the same Done logic, including its empty-text guard.
            Button11_Click(sender, e)
        End If
        If (e.KeyCode = Keys.Escape) Then
            returnVlue = -1
            Me.Close()
        End If
    End Sub

    Private Sub frmDiscount_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' When ActiveBarcode is False the box is read-only, and input comes only from the keypad
        ' buttons.
        ok.ReadOnly = Not ActiveBarcode
        Try
            ' The fixed-value choice is labelled with the first currency code; any failure is
            ' swallowed and the designer label stays.
            Dim DT = Currency.GetAll_CurrencyInformations.Tables(0)
            If DT.Rows.Count > 0 Then
                RB_Value.Text = DT.Rows(0).Item("Cur_Code").ToString
            End If
        Catch ex As Exception

        End Try
        ' Auto-confirm path. Setting the text runs the cap check first. If the value was cleared,
        ' Done sees empty text and the form stays open. Mono refuses Done's Close while another
        ' dialog (the sales screen) is the active form, as it is until this one is activated: the
        ' dialog's result, which that Close sets, ends the dialog.
        If IsLoaded = False Then
            ok.Text = Val(DiscCust)
            ' Checking All items raises its CheckedChanged only if it wasn't already checked, and
            ' that handler clears the text before Done runs.
            RB_AllItem.Checked = True
            Button11_Click(sender, e)
            ' Non-empty text here means Done accepted the value, so the results are already in the
            ' public fields; the Cancel result is what ends the dialog.
            If ok.Text.Length > 0 Then DialogResult = DialogResult.Cancel
        End If
        SharedFunction.ChangeLanguage(Me)
    End Sub

    Private Sub GroupBox2_Enter(sender As Object, e As EventArgs) Handles GB_DiscOn.Enter

    End Sub

End Class
