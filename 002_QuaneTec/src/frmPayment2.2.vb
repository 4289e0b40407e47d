Imports POSBuissnes

Partial Public Class frmPayment2
    Inherits System.Windows.Forms.Form

    Friend WithEvents Change As Label
    Friend WithEvents Total As Label
    Private WithEvents ok As TextBox


    Private arrSetting() As String
    Public DtMultiPayment As DataTable
    Private DateEnter As Date
    Public Shared IsExit As Boolean 'Indicate wheather window is exit or return back
    Public Shared AccountId As String
    Private Enum Deb_Crd_Payment
        Debit = 1
        Credit = 2
    End Enum


    Public Enum PaymentsTypes
        Cash = 1
        Change = 2
        Visa = 3
        Master = 4
        Cheque = 5
        Gift = 6
        Credit = 7
        MoreThanOneWay = 8
        Tax_Free = 9
        AmericanExpress = 10
        FoodStamp = 11
        DiscoverdCard = 12
        PointsCard = 13

    End Enum

    ''' <summary>
    ''' Runs the checks in order and stops at the first that fails. Each failure shows a message,
    ''' resets the entry and returns False so the caller records nothing. Food stamps are capped at
    ''' the EBT total; other types are capped at the remaining amount in Tag.
    ''' </summary>
    Private Function ValueValidation() As Boolean
        'if value is more than required 

        Dim _ret As Boolean = True
        'Allow to enter more value to food stamps 1-3-2021
        If cmbcreditCardType.SelectedValue = PaymentsTypes.FoodStamp And (Val(Txt_payment.Text)) > (Val(lbl_TotalEBT.Text)) Then
            Txt_payment.Text = lbl_TotalEBT.Text
            Dim Tmsg As New frm_Msg(ChangeMessages("ValueMoreThanReqierd"), False, 0)
            Tmsg.ShowDialog()
            Tmsg.Dispose()
            _ret = False
            Txt_payment.Select()
        ElseIf (Val(Txt_payment.Text)) > (Val(Txt_payment.Tag)) _
            And cmbcreditCardType.SelectedValue <> PaymentsTypes.Change And cmbcreditCardType.SelectedValue <> PaymentsTypes.FoodStamp And cmbcreditCardType.SelectedValue <> PaymentsTypes.PointsCard And
            (arrSetting(262) = "") Then
            ' Change, food-stamp and points payments skip this over-payment check. It also applies
            ' only while setting 262 is empty, so any value there allows over-payment.
            Dim Tmsg As New frm_Msg(ChangeMessages("ValueMoreThanReqierd"), False, 0)
            Tmsg.ShowDialog()
            Tmsg.Dispose()
            Txt_payment.Text = Txt_payment.Tag
            _ret = False
            Txt_payment.Select()
        ElseIf Not IsNumeric(Val(Txt_payment.Text)) Or Txt_payment.Text = "" Or Txt_payment.Text = "0" Then
            ' An empty entry or exactly "0" is refused and reset to the amount still owed.
            Dim Tmsg As New frm_Msg("Enter a valid value", False, 0)
            Tmsg.ShowDialog()
            Tmsg.Dispose()
            _ret = False
            Txt_payment.Text = Txt_payment.Tag
            Txt_payment.Select()
        ElseIf Val(lbl_TotalEBT.Text) = 0 And cmbcreditCardType.SelectedValue = PaymentsTypes.FoodStamp Then
            Dim Tmsg As New frm_Msg("Your Payment Method is not valid", False, 0)
            Tmsg.ShowDialog()
            Tmsg.Dispose()
            _ret = False
            Txt_payment.Select()
        ElseIf IsNothing(cmbcreditCardType.SelectedValue) Then
            Dim Tmsg As New frm_Msg("Your Payment Method is not valid", False, 0)
            Tmsg.ShowDialog()
            Tmsg.Dispose()
            _ret = False
            Txt_payment.Select()
        ElseIf (Val(Txt_payment.Text)) > (Val(Txt_payment.Tag)) _
            And (cmbcreditCardType.SelectedValue = PaymentsTypes.PointsCard) Then
            Dim Tmsg As New frm_Msg(ChangeMessages("ValueMoreThanReqierd"), False, 0)
            Tmsg.ShowDialog()
            Tmsg.Dispose()
            ' A points payment above the amount owed is reset to the available points rather than
            ' to the owed amount.
            Txt_payment.Text = TxtPoints
            _ret = False
            Txt_payment.Select()
        End If
        Return _ret
    End Function

    Private Sub Btn_CardReader_Click(sender As Object, e As EventArgs) Handles Btn_CardReader.Click
        Dim _ret As Boolean

        'if value is more than required 
        _ret = ValueValidation()
        If Not _ret Then
            Exit Sub
        End If

        ' With a zero total only the EBT part is being paid. The next prompt is the EBT balance
        ' minus the food-stamp rows, e.g. EBT 30 and 10 paid gives 20.
        If Val(Total.Text) = 0 Then
            CreateDT()
            DtMultiPayment.Rows.Add(DtMultiPayment.Rows.Count + 1, cmbcreditCardType.SelectedValue, Txt_payment.Text.ToString(), cmbcreditCardType.Text, isDebit, False)
            ' '11' is the stored value of PaymentsTypes.FoodStamp, so renumbering the enum breaks
            ' this filter.
            Txt_payment.Text = CType((Val(lbl_TotalEBT.Text) - Val(DtMultiPayment.Compute("Sum(PayValue)", "PaymentType='11'").ToString())), String)
            Txt_payment.Tag = Txt_payment.Text

        Else

            CreateDT()
            If (cmbcreditCardType.SelectedValue = PaymentsTypes.FoodStamp) Then
                DtMultiPayment.Rows.Add(DtMultiPayment.Rows.Count + 1, cmbcreditCardType.SelectedValue, Txt_payment.Text.ToString(), cmbcreditCardType.Text, isDebit, False)
                ' Compute returns DBNull when no row matches, which is why the sum defaults to 0.
                Dim ObjSum = DtMultiPayment.Compute("Sum(PayValue)", "PaymentType<>'11'")
                Dim nPayValue As Decimal = 0
                Dim nLastPayValue As Decimal = 0
                If ObjSum IsNot DBNull.Value Then
                    nPayValue = ObjSum
                End If
                ' If the full EBT total was used, the next prompt is the total less the
                ' non-food-stamp payments. Otherwise the unused EBT is added to Total, e.g. Total
                ' 50, EBT 30, entered 20 makes Total 60.
                If Val(Txt_payment.Text) = (Val(lbl_TotalEBT.Text)) Then
                    nLastPayValue = (Val(Total.Text) - nPayValue).ToString
                Else
                    Total.Text = Val(Total.Text) + (Val(lbl_TotalEBT.Text)) - (Val(Txt_payment.Text))
                    nLastPayValue = Val(Total.Text) - nPayValue
                End If
                ' After a food-stamp payment the method switches to Visa for the balance.
                cmbcreditCardType.SelectedValue = CInt(PaymentsTypes.Visa)
                Txt_payment.Text = nLastPayValue.ToString("N2")
                Txt_payment.Tag = Txt_payment.Text

            ElseIf (cmbcreditCardType.SelectedValue <> PaymentsTypes.FoodStamp) Then
                Dim ObjSum = DtMultiPayment.Compute("Sum(PayValue)", "PaymentType<>'11'")
                Dim nPayValue As Decimal = 0
                If ObjSum IsNot DBNull.Value Then
                    nPayValue = ObjSum
                End If

                Dim nRemains As String
                ' Amount still owed excludes food-stamp rows, e.g. Total 50 with 20 cash paid
                ' gives "30.00".
                nRemains = (Val(Total.Text) - nPayValue).ToString("0.00")
                If Val(Txt_payment.Text) > Val(nRemains) Then
                    ' On over-payment only the owed amount is recorded and the excess becomes
                    ' change, e.g. 40 entered against 30 records 30 and shows 10.00.
                    DtMultiPayment.Rows.Add(DtMultiPayment.Rows.Count + 1, cmbcreditCardType.SelectedValue, nRemains, cmbcreditCardType.Text, isDebit, False)
                    ok.Text = ""
                    ok.Tag = ""
                    Change.Text = Val(CType(Txt_payment.Text, Double) - CType(nRemains, Double)).ToString("N2")

                    Txt_payment.Text = CType(0, String)
                    Txt_payment.Tag = 0
                ElseIf Val(Txt_payment.Text) = Val(nRemains) Then
                    DtMultiPayment.Rows.Add(DtMultiPayment.Rows.Count + 1, cmbcreditCardType.SelectedValue, Txt_payment.Text, cmbcreditCardType.Text, isDebit, False)
                    ok.Text = ""
                    ok.Tag = ""
                    Change.Text = Val(CType(Txt_payment.Text, Double) - CType(nRemains, Double)).ToString("N2")

                    Txt_payment.Text = CType(0, String)
                    Txt_payment.Tag = 0
                Else
                    ' On part payment the entry is recorded and the remainder is offered next,
                    ' e.g. 10 against 30 prompts 20.00 and Change shows -10.00.
                    DtMultiPayment.Rows.Add(DtMultiPayment.Rows.Count + 1, cmbcreditCardType.SelectedValue, Val(Txt_payment.Text), cmbcreditCardType.Text, isDebit, False)
                    ok.Text = ""
                    ok.Tag = ""
                    Change.Text = Val(CType(Txt_payment.Text, Double) - CType(nRemains, Double)).ToString("N2")
                    Txt_payment.Text = Math.Abs(Val(nRemains) - Val(Txt_payment.Text)).ToString("0.00")
                    Txt_payment.Tag = Txt_payment.Text
                End If

            End If
            Txt_payment.SelectAll()

        End If


        ' The list is rebuilt from every row, with each row put in front, so the newest payment
        ' shows first.
        lblPaymentsAmount.Text = ""
        If cmbcreditCardType.SelectedValue = PaymentsTypes.PointsCard Then
            cmbcreditCardType.SelectedIndex = 1
        End If
        Dim strPayValue As String
        For i = 0 To (DtMultiPayment.Rows.Count - 1)
            strPayValue = ""

            ' Cash and change rows carry no debit/credit prefix.
            If DtMultiPayment.Rows(i)("PaymentType") <> PaymentsTypes.Cash And
                DtMultiPayment.Rows(i).Item("PaymentType") <> PaymentsTypes.Change Then

                If DtMultiPayment.Rows(i).Item("isdebit") Then
                    strPayValue = ChangeMessages("Debit")
                Else
                    strPayValue = ChangeMessages("CreditPay")
                End If

                strPayValue += "_"
            End If

            lblPaymentsAmount.Text = strPayValue & DtMultiPayment.Rows(i)("PaymentEDesc") & ":" & DtMultiPayment.Rows(i)("PayValue").ToString() & vbCrLf & lblPaymentsAmount.Text

        Next i

        ' Two or more rows mark the sale as MoreThanOneWay; a single row takes the points type or
        ' the selected method.
        If (DtMultiPayment.Rows.Count - 1) > 0 Then
            nPaymentsType = PaymentsTypes.MoreThanOneWay
        Else
            If CB_PayPoint.Checked = True Then
                nPaymentsType = PaymentsTypes.PointsCard
            Else
                nPaymentsType = cmbcreditCardType.SelectedValue
            End If
        End If

    End Sub

    Private Sub TimerDelay_Tick(sender As Object, e As EventArgs) Handles TimerDelay.Tick
        ' Beeps once, 10 seconds after DateEnter, then stops the timer.
        If Date.Now >= DateEnter.AddSeconds(10) Then
            Console.Beep(500, 1000)
            TimerDelay.Stop()
            Exit Sub
        End If
    End Sub

    Private Sub Txt_payment_KeyDown(sender As Object, e As KeyEventArgs) Handles Txt_payment.KeyDown
        If e.KeyCode = Keys.Return Then
            ' Enter in the amount box does the same as the card-reader button.
            Call Btn_CardReader_Click(sender, e)
        End If
    End Sub

    Private Sub cmbcreditCardType_QueryAccessibilityHelp(sender As Object, e As QueryAccessibilityHelpEventArgs) Handles cmbcreditCardType.QueryAccessibilityHelp

    End Sub

    Private Sub Txt_payment_TextChanged(sender As Object, e As EventArgs) Handles Txt_payment.TextChanged

    End Sub
    Private Sub frmPayment2_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            frmFrontOffice.CmdCustomerIndexProcessing = True
        End If
        ' IsExit is left unchanged when FlagCust is 1.
        If FlagCust <> 1 Then
            IsExit = True
        End If
    End Sub

    Private Sub cmbcreditCardType_DragEnter(sender As Object, e As DragEventArgs) Handles cmbcreditCardType.DragEnter

    End Sub

    Private Sub FillCardSetting()

        Dim dtCardSetting As New DataTable
        dtCardSetting = programsettings.GetCardSetting
        Try
            If dtCardSetting.Rows.Count <> 0 Then
                ' Only the first settings row is read, and no rows give an empty AccountId. An
                ' exception leaves the previous value unchanged.
                AccountId = CStr(dtCardSetting.Rows(0).Item("AccountID"))
            Else
                AccountId = ""
            End If

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Creates the table of the payments entered so far, once per invoice.
    ''' </summary>
    Private Sub CreateDT()
        If DtMultiPayment IsNot Nothing Then Exit Sub
        DtMultiPayment = New DataTable
        DtMultiPayment.Columns.Add("PayID", GetType(Short))
        DtMultiPayment.Columns.Add("PaymentType", GetType(String))
        DtMultiPayment.Columns.Add("PayValue", GetType(Double))
        DtMultiPayment.Columns.Add("PaymentEDesc", GetType(String))
        DtMultiPayment.Columns.Add("isdebit", GetType(Boolean))
        DtMultiPayment.Columns.Add("IsPaid", GetType(Boolean))
    End Sub
End Class
