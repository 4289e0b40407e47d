' Event handlers of the dialog that collects one or more payments for a sale and passes the result
' back through shared and public variables. An amount is typed into Txt_payment, directly or
' through the keypad box ok, while Txt_payment.Tag holds the amount still owed.
' Btn_CardReader_Click checks an entry with ValueValidation, records it as a row of DtMultiPayment
' (created on first use by CreateDT), and recomputes the owed amount, the change and the summary
' label. btnDone_Click settles any remainder as credit or through Btn_CardReader_Click, then
' DoneAndSave charges unpaid card rows through ChargeCards before ending the dialog with OK. Load
' must run first, because it fills arrSetting and the starting totals that every handler reads.
Imports POSBuissnes

Partial Public Class frmPayment2
    Inherits System.Windows.Forms.Form

    Friend WithEvents Change As Label
    ''' <summary>
    ''' The amount payable outside the EBT share. Food-stamp and delivery handlers change it, and
    ''' every remaining amount is computed against it.
    ''' </summary>
    Friend WithEvents Total As Label
    Private WithEvents ok As TextBox


    ''' <summary>
    ''' Filled in Load. ValueValidation reads entry 262: when it is empty, paying more than is owed
    ''' is refused for every way except Change, FoodStamp and PointsCard.
    ''' </summary>
    Private arrSetting() As String
    ''' <summary>
    ''' Holds one row per recorded payment. It stays Nothing until the first payment, and callers
    ''' outside the dialog read it after the dialog closes.
    ''' </summary>
    Public DtMultiPayment As DataTable
    ''' <summary>
    ''' TimerDelay_Tick beeps once the clock is ten seconds past this time.
    ''' </summary>
    Private DateEnter As Date
    Public Shared IsExit As Boolean 'Indicate wheather window is exit or return back
    ''' <summary>
    ''' Filled by FillCardSetting. When it is empty, ChargeCards charges nothing.
    ''' </summary>
    Public Shared AccountId As String
    ''' <summary>
    ''' The card amount that an earlier try of this sale charged already (set by the sales screen).
    ''' ChargeCards takes the card payments out of it first and does not charge them again.
    ''' </summary>
    Public CardChargedBefore As Double
    Private Enum Deb_Crd_Payment
        Debit = 1
        Credit = 2
    End Enum


    ''' <summary>
    ''' PaymentType stores these numbers as text, so DataTable filters compare with quoted strings,
    ''' such as '11' for FoodStamp.
    ''' </summary>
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
    ''' Runs the checks in order and acts only on the first one that fails: it shows a message,
    ''' resets or refocuses the amount box and returns False, and the caller then records nothing.
    ''' For example, with Tag 50.00, Visa chosen and setting 262 empty, an entry of 60 is reset to
    ''' 50.00.
    ''' </summary>
    Private Function ValueValidation() As Boolean
        'if value is more than required 

        Dim _ret As Boolean = True
        'Allow to enter more value to food stamps 1-3-2021
        If cmbcreditCardType.SelectedValue = PaymentsTypes.FoodStamp And (Val(Txt_payment.Text)) > (Val(lbl_TotalEBT.Text)) Then
            ' Food stamps are capped at the EBT share, not at Tag. With lbl_TotalEBT at 20.00, an
            ' entry of 25 becomes 20.00.
            Txt_payment.Text = lbl_TotalEBT.Text
            Dim Tmsg As New frm_Msg(ChangeMessages("ValueMoreThanReqierd"), False, 0)
            Tmsg.ShowDialog()
            Tmsg.Dispose()
            _ret = False
            Txt_payment.Select()
        ElseIf (Val(Txt_payment.Text)) > (Val(Txt_payment.Tag)) _
            And cmbcreditCardType.SelectedValue <> PaymentsTypes.Change And cmbcreditCardType.SelectedValue <> PaymentsTypes.FoodStamp And cmbcreditCardType.SelectedValue <> PaymentsTypes.PointsCard And
            (arrSetting(262) = "") Then
            Dim Tmsg As New frm_Msg(ChangeMessages("ValueMoreThanReqierd"), False, 0)
            Tmsg.ShowDialog()
            Tmsg.Dispose()
            ' Puts back the amount still owed.
            Txt_payment.Text = Txt_payment.Tag
            _ret = False
            Txt_payment.Select()
        ElseIf Not IsNumeric(Txt_payment.Text) Or Txt_payment.Text = "" Or Txt_payment.Text = "0" Then
            ' An entry that is no number, empty or exactly "0" is refused and reset to the amount still owed.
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
            Txt_payment.Text = TxtPoints
            _ret = False
            Txt_payment.Select()
        End If
        Return _ret
    End Function

    ''' <summary>
    ''' Records the entry in the amount box as one payment. When Total is 0, the whole sale is EBT,
    ''' and only the food-stamp balance is tracked. Otherwise the remaining amount is worked out
    ''' against Total and the non-EBT rows. Finally the summary label and nPaymentsType are rebuilt
    ''' from all rows.
    ''' </summary>
    Private Sub Btn_CardReader_Click(sender As Object, e As EventArgs) Handles Btn_CardReader.Click
        Dim _ret As Boolean

        'if value is more than required 
        _ret = ValueValidation()
        If Not _ret Then
            Exit Sub
        End If

        If Val(Total.Text) = 0 Then
            CreateDT()
            ' PayID is the row count plus 1, so the ids run 1, 2, 3 in order of entry.
            DtMultiPayment.Rows.Add(DtMultiPayment.Rows.Count + 1, cmbcreditCardType.SelectedValue, Txt_payment.Text, cmbcreditCardType.Text, isDebit, False)
            ' The box then shows the EBT share left after all food-stamp rows. With an EBT share
            ' of 20.00 and 12.00 in stamps, it shows 8.
            Txt_payment.Text = CType((Val(lbl_TotalEBT.Text) - Val(DtMultiPayment.Compute("Sum(PayValue)", "PaymentType='11'").ToString())), String)
            Txt_payment.Tag = Txt_payment.Text

        Else

            CreateDT()
            If (cmbcreditCardType.SelectedValue = PaymentsTypes.FoodStamp) Then
                DtMultiPayment.Rows.Add(DtMultiPayment.Rows.Count + 1, cmbcreditCardType.SelectedValue, Txt_payment.Text, cmbcreditCardType.Text, isDebit, False)
                ' Food-stamp rows are left out of this sum because Total already excludes the EBT
                ' share.
                Dim ObjSum = DtMultiPayment.Compute("Sum(PayValue)", "PaymentType<>'11'")
                Dim nPayValue As Decimal = 0
                Dim nLastPayValue As Decimal = 0
                ' Compute gives DBNull when no row matches, so the sum stays 0 then.
                If ObjSum IsNot DBNull.Value Then
                    nPayValue = ObjSum
                End If
                ' If the stamps cover the whole EBT share, the remainder is Total minus the other
                ' payments. If not, the unpaid EBT part moves onto Total: Total 30.00, EBT 20.00
                ' and stamps of 15.00 make Total 35.00.
                If Val(Txt_payment.Text) = (Val(lbl_TotalEBT.Text)) Then
                    nLastPayValue = (Val(Total.Text) - nPayValue).ToString
                Else
                    Total.Text = Val(Total.Text) + (Val(lbl_TotalEBT.Text)) - (Val(Txt_payment.Text))
                    nLastPayValue = Val(Total.Text) - nPayValue
                End If
                ' After stamps, the rest defaults to Visa.
                cmbcreditCardType.SelectedValue = CInt(PaymentsTypes.Visa)
                Txt_payment.Text = nLastPayValue.ToString("0.00")
                Txt_payment.Tag = Txt_payment.Text

            ElseIf (cmbcreditCardType.SelectedValue <> PaymentsTypes.FoodStamp) Then
                Dim ObjSum = DtMultiPayment.Compute("Sum(PayValue)", "PaymentType<>'11'")
                Dim nPayValue As Decimal = 0
                If ObjSum IsNot DBNull.Value Then
                    nPayValue = ObjSum
                End If

                Dim nRemains As String
                ' Worked out before the new row is added, so this is what was owed before this
                ' entry.
                nRemains = (Val(Total.Text) - nPayValue).ToString("0.00")
                ' Three cases. Over-payment records only nRemains and shows the rest as change:
                ' Total 30.00 and cash 50 store 30.00 and show change 20.00. An exact amount
                ' records the entry and shows 0.00. An under-payment records the entry and leaves
                ' the gap in the box and Tag.
                If Val(Txt_payment.Text) > Val(nRemains) Then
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
                    DtMultiPayment.Rows.Add(DtMultiPayment.Rows.Count + 1, cmbcreditCardType.SelectedValue, Val(Txt_payment.Text), cmbcreditCardType.Text, isDebit, False)
                    ok.Text = ""
                    ok.Tag = ""
                    Change.Text = Val(CType(Txt_payment.Text, Double) - CType(nRemains, Double)).ToString("N2")
                    Txt_payment.Text = Math.Abs(Val(nRemains) - Val(Txt_payment.Text)).ToString("0.00")
                    Txt_payment.Tag = Txt_payment.Text
                End If

            End If
            ' Selects the new amount so that the next typing replaces it.
            Txt_payment.SelectAll()

        End If


        ' The label is rebuilt from every row, and each line is put in front of the earlier ones,
        ' so the newest payment is listed first. Rows other than Cash and Change get a Debit or
        ' Credit prefix taken from isdebit.
        lblPaymentsAmount.Text = ""
        ' After a points payment, the second way in the list is selected.
        If cmbcreditCardType.SelectedValue = PaymentsTypes.PointsCard Then
            cmbcreditCardType.SelectedIndex = 1
        End If
        Dim strPayValue As String
        For i = 0 To (DtMultiPayment.Rows.Count - 1)
            strPayValue = ""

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

        ' More than one row means MoreThanOneWay. With a single row, the type comes from the
        ' points box or the way selected now.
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

    ''' <summary>
    ''' Ticks before the ten seconds are up do nothing. The first tick after them beeps at 500 Hz
    ''' for one second and stops the timer.
    ''' </summary>
    Private Sub TimerDelay_Tick(sender As Object, e As EventArgs) Handles TimerDelay.Tick
        If Date.Now >= DateEnter.AddSeconds(10) Then
            Console.Beep(500, 1000)
            TimerDelay.Stop()
            Exit Sub
        End If
    End Sub

    Private Sub Txt_payment_KeyDown(sender As Object, e As KeyEventArgs) Handles Txt_payment.KeyDown
        ' Enter in the amount box records the payment, just as the card-reader button does.
        If e.KeyCode = Keys.Return Then
            Call Btn_CardReader_Click(sender, e)
        End If
    End Sub

    Private Sub cmbcreditCardType_QueryAccessibilityHelp(sender As Object, e As QueryAccessibilityHelpEventArgs) Handles cmbcreditCardType.QueryAccessibilityHelp

    End Sub

    Private Sub Txt_payment_TextChanged(sender As Object, e As EventArgs) Handles Txt_payment.TextChanged

    End Sub
    Private Sub frmPayment2_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Mono gives UserClosing for a close by the dialog's result too: only an unpaid close
        ' keeps the customer.
        If e.CloseReason = CloseReason.UserClosing AndAlso DialogResult <> DialogResult.OK Then
            frmFrontOffice.CmdCustomerIndexProcessing = True
        End If
        ' IsExit is set unless the premiums or the receipt voucher were asked for (FlagCust 1).
        ' This handler only ever sets it.
        If FlagCust <> 1 Then
            IsExit = True
        End If
    End Sub

    Private Sub cmbcreditCardType_DragEnter(sender As Object, e As DragEventArgs) Handles cmbcreditCardType.DragEnter

    End Sub

    ''' <summary>
    ''' Takes AccountID from the first row of the card setting; an empty table gives an empty id.
    ''' Any exception while reading it, such as a null AccountID that CStr cannot convert, is
    ''' swallowed and leaves AccountId as it was.
    ''' </summary>
    Private Sub FillCardSetting()

        Dim dtCardSetting As New DataTable
        dtCardSetting = programsettings.GetCardSetting
        Try
            If dtCardSetting.Rows.Count <> 0 Then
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
        ' Once the table exists, later calls keep it, so earlier payments stay in it until the
        ' invoice is done.
        If DtMultiPayment IsNot Nothing Then Exit Sub
        DtMultiPayment = New DataTable
        DtMultiPayment.Columns.Add("PayID", GetType(Short))
        DtMultiPayment.Columns.Add("PaymentType", GetType(String))
        DtMultiPayment.Columns.Add("PayValue", GetType(Double))
        DtMultiPayment.Columns.Add("PaymentEDesc", GetType(String))
        DtMultiPayment.Columns.Add("isdebit", GetType(Boolean))
        DtMultiPayment.Columns.Add("IsPaid", GetType(Boolean))
    End Sub
    Private Sub frmPayment2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ChangeLanguage(Me)
        ' Must come before any validation, because ValueValidation indexes arrSetting.
        arrSetting = programsettings.GetAllSettings(PointNumber, CompID, LocalBranchNo)
        FillCardSetting()
        ' The ways a sale is paid here; the first row (2) is cash, which alone may be over-paid.
        cmbcreditCardType.DisplayMember = If(InterfaceLanguage = InterfaceArabic, "ADesc", "EDesc")
        cmbcreditCardType.ValueMember = "Pymnt_Type_ID"
        cmbcreditCardType.DataSource = Rest.dtAllPaymentsTypesMulti
        ' With EBT the amount to pay leaves out the EBT share, as on the multi-payment screen.
        If _CustEBT Then
            Total.Text = (TotalInvWithoutTax - TotalEBTWithoutTax).ToString("0.00")
            lbl_TotalEBT.Text = TotalEBTWithoutTax.ToString("0.00")
        Else
            Total.Text = TotalInvWithTax.ToString("0.00")
            lbl_TotalEBT.Text = TotalEBTWithTax.ToString("0.00")
        End If
        ' Both start at the full amount payable. From here on, Tag is what is still owed.
        Txt_payment.Text = Total.Text
        Txt_payment.Tag = Total.Text
        Change.Text = "0.00"
        lbl_CustomerName.Text = CusName
        cmdCustomer.DataSource = Customer.GetAll_CustomerInformations(CompID, LocalBranchNo).Tables(0)
        cmdCustomer.DisplayMember = "Cust_Name"
        cmdCustomer.ValueMember = "Cust_ID"
        ' Brings back the customer chosen the last time the dialog was used.
        cmdCustomer.SelectedValue = SelectedValueCustomerCombo
        ' The members come before DataSource, so that SelectedValue is the driver's number.
        cmbDriver.DisplayMember = "User_Full_Name"
        cmbDriver.ValueMember = "Users_ID"
        cmbDriver.DataSource = User.GetAll_Drivers(LocalBranchNo, CompID).Tables(0)
        ' Takeaway is the default. Checking RB_Table or RB_Delivery next fires their handlers,
        ' which overwrite it. RB_Delivery also adds the delivery charge to the Total set above.
        iOrder_Type_No = enmOrderType.Takeaway
        If FromTable Then
            RB_Table.Checked = True
        ElseIf SelectDelavery Then
            RB_Delivery.Checked = True
        End If
        ' The driver controls and option boxes are synced by hand here because their handlers run
        ' only when a check state changes.
        ShowDriver(RB_Delivery2.Checked Or RB_DeleviryPend.Checked)
        ShowOptionBoxes(sender, e)
        ' A reservation closed from the table diagram is paid in full at once. Done ends the
        ' dialog by its result, which ends ShowDialog under Mono even inside Load.
        If bCloseTheInvoiceAutomaticForTableReservation = True Then
            btnDone_Click(sender, e)
        End If
    End Sub

    Private Sub frmPayment2_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The special-sale buttons are shown according to the matching Allow flags.
        btn_Sample.Visible = AllowSampleOperation
        btn_Wasted.Visible = AllowWastedOperation
        btn_StaffMeals.Visible = AllowStaffOperation
        btn_ReturnsProduct.Visible = AllowReturnProductOperation
        Txt_payment.SelectAll()
        Txt_payment.Focus()
    End Sub

    Private Sub frmPayment2_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Stops both timers so that neither ticks after the form has closed.
        TimerDelay.Stop()
        TimerCards.Stop()
    End Sub

    ''' <summary>
    ''' Pays what is still in the amount box with the chosen way, then closes the invoice when
    ''' nothing is left to pay.
    ''' </summary>
    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.Click
        ' On credit the customer owes what is left.
        If CB_Credit.Checked AndAlso Val(Txt_payment.Tag) > 0 Then
            CreateDT()
            ' The credit row takes the whole amount still owed and uses the current isDebit.
            DtMultiPayment.Rows.Add(DtMultiPayment.Rows.Count + 1, CInt(PaymentsTypes.Credit), Val(Txt_payment.Tag), CB_Credit.Text, isDebit, False)
            nPaymentsType = If(DtMultiPayment.Rows.Count > 1, PaymentsTypes.MoreThanOneWay, PaymentsTypes.Credit)
            Txt_payment.Text = "0"
            Txt_payment.Tag = 0
        End If
        If Val(Txt_payment.Tag) > 0 Then
            ' The row count before the call shows whether Btn_CardReader_Click actually added a
            ' payment.
            Dim nRows As Integer = If(DtMultiPayment Is Nothing, 0, DtMultiPayment.Rows.Count)
            Btn_CardReader_Click(sender, e)
            ' A refused amount has shown its message already.
            If DtMultiPayment Is Nothing OrElse DtMultiPayment.Rows.Count = nRows Then Exit Sub
        End If
        DoneAndSave()
    End Sub

    ''' <summary>
    ''' Finishes the sale only when payments exist and nothing is owed (Tag 0). Otherwise it beeps
    ''' and asks for a correct amount.
    ''' </summary>
    Private Sub DoneAndSave()
        If DtMultiPayment IsNot Nothing AndAlso Val(Txt_payment.Tag) = 0 Then
            ' A declined card keeps the dialog open, so the payments can be changed and Done
            ' pressed again.
            If Not ChargeCards() Then Exit Sub
            ' The caller reads these after the dialog closes, with bIsDoneAndSave.
            returnVlue = Val(Change.Text)
            SelectedValueCustomerCombo = cmdCustomer.SelectedValue
            ' The money paid by points, as the points that the card gives for it.
            CustomerPointPayed = Val(DtMultiPayment.Compute("Sum(PayValue)", "PaymentType='" & CInt(PaymentsTypes.PointsCard) & "'").ToString) / IIf(Val(PointValue) = 0, 1, Val(PointValue))
            bIsTaxFree = CB_TaxFree.Checked
            If dtpDriver.Visible Then
                DriverDate = dtpDriver.Value
                Drivertime = mtbDriver.Text
            End If
            ' Together with DialogResult OK, this tells the caller that the sale is complete.
            bIsDoneAndSave = True
            DialogResult = DialogResult.OK
        Else
            Console.Beep()
            Dim Tmsg As New frm_Msg("Please Enter correct Paid Value", False, 0)
            Tmsg.ShowDialog()
            Tmsg.Dispose()
            Txt_payment.Select()
        End If
    End Sub

    ''' <summary>
    ''' With a card gateway account set (FillCardSetting), each card payment not yet paid is charged
    ''' with the customer's card, unless CardChargedBefore still covers it. A declined charge is
    ''' shown and leaves the invoice open.
    ''' </summary>
    Private Function ChargeCards() As Boolean
        If String.IsNullOrEmpty(AccountId) Then Return True
        ' Rows marked IsPaid are skipped, so after a decline, pressing Done again does not charge
        ' earlier cards a second time.
        For Each row As DataRow In DtMultiPayment.Rows
            Dim nType As Integer = Val(row("PaymentType").ToString)
            If row("IsPaid") OrElse Not IsCardType(nType) Then Continue For
            ' For example, with 30.00 charged before and card rows of 20.00 and 15.00, the first
            ' row is marked paid and 10.00 is left. The second row is then charged in full,
            ' because 10.00 does not cover it.
            If CardChargedBefore >= row("PayValue") Then CardChargedBefore -= row("PayValue") : row("IsPaid") = True : Continue For
            Dim sExpiry As String = "", sCVV2 As String = ""
            ' The expiry date and CVV2 come from the customer found by card number. If no customer
            ' is found, empty strings are sent.
            Dim dtCard As DataTable = Customer.SelectCustByCard(If(CustomerCardNo, ""))
            If dtCard.Rows.Count > 0 Then
                sExpiry = dtCard.Rows(0)("ExpirationCard").ToString
                sCVV2 = dtCard.Rows(0)("CVV2").ToString
            End If
            Dim payment As New BPVB.BluePay
            payment.setCCInformation(If(CustomerCardNo, ""), sExpiry, sCVV2)
            ' Each card row is a separate authorization, for that row's amount as text.
            payment.auth(row("PayValue").ToString)
            payment.process()
            ' On a decline, earlier rows keep their IsPaid mark and the rest stay unpaid.
            If Not payment.isSuccessfulTransaction Then
                Dim Tmsg As New frm_Msg("Transaction false", False, 0)
                Tmsg.ShowDialog()
                Tmsg.Dispose()
                Return False
            End If
            row("IsPaid") = True
        Next
        Return True
    End Function

    Private Function IsCardType(ByVal nType As Integer) As Boolean
        ' Only these four ways are charged to a card. Cash, cheque, gift, credit, food stamps and
        ' points are not.
        Return nType = PaymentsTypes.Visa Or nType = PaymentsTypes.Master Or nType = PaymentsTypes.AmericanExpress Or nType = PaymentsTypes.DiscoverdCard
    End Function

    ''' <summary>
    ''' Pays the amount in the box in cash.
    ''' </summary>
    Private Sub BtnCash_Click(sender As Object, e As EventArgs) Handles BtnCash.Click
        ' Change (2) is one of the ways ValueValidation lets go over the amount owed, so paying in
        ' cash can give change.
        cmbcreditCardType.SelectedValue = CInt(PaymentsTypes.Change)
        Btn_CardReader_Click(sender, e)
    End Sub

    Private Sub btn_PayBack_Click(sender As Object, e As EventArgs) Handles btn_PayBack.Click
        ' Closes without a sale. The customer choice is kept for the next time the dialog opens.
        bIsDoneAndSave = False
        SelectedValueCustomerCombo = cmdCustomer.SelectedValue
        Close()
    End Sub

    ''' <summary>
    ''' The keypad types into ok, which gives the amount box its value; ok is emptied after each
    ''' payment, so the next key starts a new amount.
    ''' </summary>
    Private Sub ok_TextChanged(sender As Object, e As EventArgs) Handles ok.TextChanged
        If ok.Text <> "" Then Txt_payment.Text = ok.Text
    End Sub

    Private Sub button_Click(sender As Object, e As EventArgs) Handles button1.Click, button2.Click, button3.Click, button4.Click, button5.Click, button6.Click, button7.Click, button8.Click, button9.Click
        ' The digit is the button's name after its six-letter prefix, so button7 adds "7".
        ' oklength caps how long the entry can get.
        If ok.Text.Length < oklength Then ok.Text += CType(sender, Button).Name.Substring(6)
        Txt_payment.Focus()
    End Sub

    Private Sub button0_Click(sender As Object, e As EventArgs) Handles button0.Click
        ' A zero is refused as the first character, so amounts do not begin with 0.
        If ok.Text.Length < oklength AndAlso ok.Text.Length <> 0 Then ok.Text += "0"
        Txt_payment.Focus()
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        If ok.Text.Length < oklength Then
            ' An empty entry becomes "0.", and a second decimal point is ignored.
            If ok.Text = "" Then ok.Text = "0"
            If Not ok.Text.Contains(".") Then ok.Text += "."
        End If
        Txt_payment.Focus()
    End Sub

    Private Sub Backspace_Click(sender As Object, e As EventArgs) Handles buttonc.Click
        If ok.Text.Length <> 0 Then ok.Text = ok.Text.Substring(0, ok.Text.Length - 1)
        ' Deleting the last character puts the owed amount back in the box.
        If ok.Text = "" Then Txt_payment.Text = Txt_payment.Tag
        Txt_payment.Focus()
    End Sub

    Private Sub ShowDriver(ByVal bShow As Boolean)
        cmbDriver.Visible = bShow
        lbl_Driver.Visible = bShow
        dtpDriver.Visible = bShow
        mtbDriver.Visible = bShow
        ' Only a delivery that shows its driver takes him.
        DriverName = If(bShow, cmbDriver.SelectedValue?.ToString, Nothing)
    End Sub

    Private Sub RB_Table_CheckedChanged(sender As Object, e As EventArgs) Handles RB_Table.CheckedChanged
        ' Unchecking is ignored. Only the newly checked button sets the order type and clears the
        ' delivery charge.
        If Not RB_Table.Checked Then Exit Sub
        iOrder_Type_No = enmOrderType.ResturantTable
        ParDeliveryValue = 0
    End Sub

    Private Sub RB_Takeaway_CheckedChanged(sender As Object, e As EventArgs) Handles RB_Takeaway.CheckedChanged
        If Not RB_Takeaway.Checked Then Exit Sub
        iOrder_Type_No = enmOrderType.Takeaway
        ParDeliveryValue = 0
    End Sub

    ''' <summary>
    ''' Delivery adds the taxed delivery charge to the amount to pay, and takes it off again when
    ''' another order type is chosen. With DeliveryValue 2 and DeliveryTaxPer 16 it adds 2.32.
    ''' </summary>
    Private Sub RB_Delivery_CheckedChanged(sender As Object, e As EventArgs) Handles RB_Delivery.CheckedChanged
        Dim nDelivery As Double = DeliveryValue * (1 + (DeliveryTaxPer / 100))
        If RB_Delivery.Checked Then
            iOrder_Type_No = enmOrderType.Delivery
            ParDeliveryValue = nDelivery
        Else
            ' The handler runs on both check and uncheck, so the same charge is added and later
            ' taken off again. The box is rebuilt from Tag, so any amount typed in it is dropped.
            nDelivery = -nDelivery
        End If
        Total.Text = (Val(Total.Text) + nDelivery).ToString("0.00")
        Txt_payment.Text = (Val(Txt_payment.Tag) + nDelivery).ToString("0.00")
        Txt_payment.Tag = Txt_payment.Text
    End Sub

    Private Sub RB_Delivery2_CheckedChanged(sender As Object, e As EventArgs) Handles RB_Delivery2.CheckedChanged
        ' Unlike RB_Delivery, this adds no delivery charge; it only shows the driver controls.
        If RB_Delivery2.Checked Then iOrder_Type_No = enmOrderType.Delivery
        ShowDriver(RB_Delivery2.Checked Or RB_DeleviryPend.Checked)
    End Sub

    ''' <summary>
    ''' A pending delivery is saved for its driver by the sales screen (IsSaveDeleviry).
    ''' </summary>
    Private Sub RB_DeleviryPend_CheckedChanged(sender As Object, e As EventArgs) Handles RB_DeleviryPend.CheckedChanged
        IsSaveDeleviry = RB_DeleviryPend.Checked
        If RB_DeleviryPend.Checked Then iOrder_Type_No = enmOrderType.Delivery
        ShowDriver(RB_Delivery2.Checked Or RB_DeleviryPend.Checked)
    End Sub

    Private Sub RB_DeleviryPend_Click(sender As Object, e As EventArgs) Handles RB_DeleviryPend.Click
        cmbDriver.Focus()
    End Sub

    ''' <summary>
    ''' An order for later is saved as a takeaway, with no date or time of its own.
    ''' </summary>
    Private Sub RB_Order_CheckedChanged(sender As Object, e As EventArgs) Handles RB_Order.CheckedChanged
        If RB_Order.Checked Then iOrder_Type_No = enmOrderType.Takeaway
        ShowDriver(RB_Delivery2.Checked Or RB_DeleviryPend.Checked)
    End Sub

    ''' <summary>
    ''' EBT pays the EBT share with food stamps.
    ''' </summary>
    Private Sub RB_EBT_CheckedChanged(sender As Object, e As EventArgs) Handles RB_EBT.CheckedChanged
        If Not RB_EBT.Checked Then Exit Sub
        cmbcreditCardType.SelectedValue = CInt(PaymentsTypes.FoodStamp)
        Txt_payment.Text = lbl_TotalEBT.Text
    End Sub

    Private Sub CB_PrintA4_CheckedChanged(sender As Object, e As EventArgs) Handles CB_PrintA4.CheckedChanged
        ' The print-to-A4 choice goes into the shared PrintToA4 flag.
        PrintToA4 = CB_PrintA4.Checked
    End Sub

    ''' <summary>
    ''' The sales screen opens the premiums after the sale when FlagPremuims and FlagCust are 1, and
    ''' the receipt voucher (CheckBox1) when FlagCust alone is 1.
    ''' </summary>
    Private Sub CB_Premuims_CheckedChanged(sender As Object, e As EventArgs) Handles CB_Premuims.CheckedChanged
        FlagPremuims = If(CB_Premuims.Checked, 1, 0)
        ' FlagCust is 1 while either box is checked.
        FlagCust = If(CB_Premuims.Checked Or CheckBox1.Checked, 1, 0)
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        FlagCust = If(CB_Premuims.Checked Or CheckBox1.Checked, 1, 0)
    End Sub

    Private Sub cb_creditCardP_CheckedChanged(sender As Object, e As EventArgs) Handles cb_creditCardP.CheckedChanged
        ' New payment rows take this value. Unchecking the credit-card box makes them debit.
        isDebit = Not cb_creditCardP.Checked
    End Sub

    Private Sub cb_multi_CheckedChanged(sender As Object, e As EventArgs) Handles cb_multi.CheckedChanged
        IsMulti = cb_multi.Checked
    End Sub

    ''' <summary>
    ''' Points pay at most the amount left, each at the points tab's value (PointValue).
    ''' </summary>
    Private Sub CB_PayPoint_CheckedChanged(sender As Object, e As EventArgs) Handles CB_PayPoint.CheckedChanged
        If CB_PayPoint.Checked Then
            cmbcreditCardType.SelectedValue = CInt(PaymentsTypes.PointsCard)
            ' The amount is the points' value, capped at what is owed. With 200 points at 0.05 and
            ' 8.00 owed, it shows 8.00.
            Txt_payment.Text = Math.Min(TxtPoints * CDec(Val(PointValue)), CDec(Val(Txt_payment.Tag))).ToString("0.00")
        Else
            ' Unchecking goes back to the first way and the full amount owed.
            cmbcreditCardType.SelectedIndex = 0
            Txt_payment.Text = Txt_payment.Tag
        End If
    End Sub

    Private Sub cmbDriver_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDriver.SelectedIndexChanged
        ' DriverName follows whatever driver is selected, as long as the selection is not empty.
        If cmbDriver.SelectedValue IsNot Nothing Then DriverName = cmbDriver.SelectedValue.ToString
    End Sub

    ''' <summary>
    ''' A card way asks for the card to be swiped and is the invoice's card type; cash and credit
    ''' leave the card type empty, as the cash box and the reports count them.
    ''' </summary>
    Private Sub cmbcreditCardType_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbcreditCardType.SelectedValueChanged
        ' While the data is being bound, SelectedValue can be Nothing or a DataRowView instead of
        ' a type id, so those values are skipped.
        If cmbcreditCardType.SelectedValue Is Nothing OrElse TypeOf cmbcreditCardType.SelectedValue Is DataRowView Then Exit Sub
        CardType = If(IsCardType(cmbcreditCardType.SelectedValue), cmbcreditCardType.SelectedValue.ToString, "")
        lbl_Swipe.Visible = IsCardType(cmbcreditCardType.SelectedValue)
        Txt_payment.Focus()
    End Sub

    Private Sub txtCustomerCard_TextChanged(sender As Object, e As EventArgs) Handles txtCustomerCard.TextChanged
        ' Trimmed here, because ChargeCards and the card lookup use this value directly.
        CustomerCardNo = txtCustomerCard.Text.Trim
    End Sub

    ''' <summary>
    ''' Enter finds the card's customer and points.
    ''' </summary>
    Private Sub txtCustomerCard_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCustomerCard.KeyPress
        ' Any key other than Enter goes to numeric_ with ValidType.Number and is not looked up.
        If e.KeyChar <> ChrW(Keys.Enter) Then
            numeric_(txtCustomerCard, e, ValidType.Number)
            Exit Sub
        End If
        Dim dtCard As DataTable = Customer.SelectCustByCard(CustomerCardNo)
        ' An unknown card shows a message and changes nothing.
        If dtCard.Rows.Count = 0 Then
            Dim Tmsg As New frm_Msg("Your Payment Method is not valid", False, 0)
            Tmsg.ShowDialog()
            Tmsg.Dispose()
            Exit Sub
        End If
        ' Only the first customer found for the card is used.
        cmdCustomer.SelectedValue = dtCard.Rows(0)("Cust_ID")
        lbl_CustomerName.Text = dtCard.Rows(0)("Cust_Name").ToString
        TxtPoints = Customer.GetTotalPoints(CustomerCardNo)
        lblPointValue.Text = TxtPoints.ToString
        RefreshValues()
    End Sub

    ''' <summary>The date and time the order is to be delivered, keyed on the delay keypad.</summary>
    Private Sub btn_DelaySplash_Click(sender As Object, e As EventArgs) Handles btn_DelaySplash.Click
        Using frm As New Frm_DelaySplash
            frm.ShowDialog()
            ' A dialog closed with no date changes nothing. Otherwise the date and time go to the
            ' shared fields and to the driver controls.
            If frm.returnDate <> "" Then
                DriverDate = CDate(frm.returnDate)
                Drivertime = frm.returnVlue
                dtpDriver.Value = DriverDate
                mtbDriver.Text = Drivertime
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Each option box shows its number box while checked.
    ''' </summary>
    Private Sub ShowOptionBoxes(sender As Object, e As EventArgs) Handles CB_TaxFree.CheckedChanged, CB_Cheque.CheckedChanged, CB_GiftVoucher.CheckedChanged
        ' Load also calls this, so that the boxes match the starting check states.
        tbTaxFree.Visible = CB_TaxFree.Checked
        lblTaxFree.Visible = CB_TaxFree.Checked
        btnTaxFreeImage.Visible = CB_TaxFree.Checked
        tbChequeNo.Visible = CB_Cheque.Checked
        lblCheque.Visible = CB_Cheque.Checked
        tbGiftNumber.Visible = CB_GiftVoucher.Checked
        lblGiftCard.Visible = CB_GiftVoucher.Checked
        gvGift.Visible = CB_GiftVoucher.Checked
    End Sub

    ''' <summary>
    ''' As on the first payment screen: the tax-free customer's document image, chosen from a file.
    ''' </summary>
    Private Sub btnTaxFreeImage_Click(sender As Object, e As EventArgs) Handles btnTaxFreeImage.Click
        With OpenFileDialog1
            .CheckFileExists = True
            .ShowReadOnly = False
            .Filter = "Bitmap |*.bmp| JPG | *.jpg | GIF | *.gif | All Files|*.*"
            ' Index 4 selects "All Files" by default.
            .FilterIndex = 4
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtLogoPath.Text = .FileName
                ' Image.FromFile keeps the file open for as long as the image is in use.
                imgCompay.Image = Image.FromFile(.FileName)
            End If
        End With
    End Sub

    Private Sub tbTaxFree_TextChanged(sender As Object, e As EventArgs) Handles tbTaxFree.TextChanged
        ' The tax-free, cheque and gift numbers are kept trimmed in shared fields as they are
        ' typed.
        sTaxFreeN = tbTaxFree.Text.Trim
    End Sub

    Private Sub tbChequeNo_TextChanged(sender As Object, e As EventArgs) Handles tbChequeNo.TextChanged
        sChequeN = tbChequeNo.Text.Trim
    End Sub

    Private Sub tbGiftNumber_TextChanged(sender As Object, e As EventArgs) Handles tbGiftNumber.TextChanged
        sGiftBarcode = tbGiftNumber.Text.Trim
    End Sub
    ''' <summary>
    ''' Asks for a password on the keypad. An entry of 0 returns False with no message. Any other
    ''' entry is compared with the trimmed expected password, and a mismatch beeps, plays a sound
    ''' and shows an error.
    ''' </summary>
    Private Function CheckIfPasswordIsCorrect(ByVal Password As String) As Boolean
        Dim retVlue As Boolean = False
        Using WithKeypad = New frm_Password(False)
            WithKeypad.ShowDialog()
            Dim kyValue As String = WithKeypad.returnVlue.ToString  'Return Entered Value
            If kyValue <> 0 Then
                If kyValue = If(Password, "").Trim Then
                    retVlue = True
                Else
                    Console.Beep()
                    PlayAudioMethod("IncorrectPassword.wav")
                    Dim WithErrors = New frm_Msg(If(InterfaceLanguage = InterfaceArabic, "رقم الباسورد الذي قمت بإدخاله غير صحيح", "Incorrect Password"), False, 0)
                    WithErrors.ShowDialog()
                End If
            End If
        End Using
        Txt_payment.Focus()
        Return retVlue
    End Function

    Private Sub PlayAudioMethod(ByVal fileName As String)
        ' Sound plays only when DisplayMessagesMethod is 1 or 2. The file is taken from the Sound
        ' folder under mypath, and any playback error is ignored.
        If DisplayMessagesMethod = 1 Or DisplayMessagesMethod = 2 Then
            Try
                My.Computer.Audio.Play(mypath.FullName & "\Sound\" & fileName)
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub btn_Wasted_Click(sender As Object, e As EventArgs) Handles btn_Wasted.Click
        ' Waste and sample share bIsWastedAndSample, and bTypeIsWasted tells them apart. Both
        ' close the dialog without OK.
        If CheckIfPasswordIsCorrect(Wasted_Password) Then
            bIsWastedAndSample = True
            bTypeIsWasted = True
            Close()
        End If
    End Sub

    Private Sub btn_Sample_Click(sender As Object, e As EventArgs) Handles btn_Sample.Click
        If CheckIfPasswordIsCorrect(Sample_Password) Then
            bIsWastedAndSample = True
            bTypeIsWasted = False
            Close()
        End If
    End Sub

    Private Sub btn_StaffMeals_Click(sender As Object, e As EventArgs) Handles btn_StaffMeals.Click
        ' A staff meal also records the user chosen in frm_SelectUser.
        If CheckIfPasswordIsCorrect(StaffMeals_Password) Then
            bStaffMeals = True
            Using WithUser = New frm_SelectUser()
                WithUser.ShowDialog()
                nUserID = WithUser.nReturnUserID
            End Using
            Close()
        End If
    End Sub

    Private Sub btn_ReturnsProduct_Click(sender As Object, e As EventArgs) Handles btn_ReturnsProduct.Click
        If CheckIfPasswordIsCorrect(ReturnProduct_Password) Then
            isReturnPruduct = True
            Close()
        End If
    End Sub
    ''' <summary>
    ''' Credit is for a customer on record; customer 1 is the cash customer. The sales screen checks
    ''' the credit limit.
    ''' </summary>
    Private Sub CB_Credit_CheckedChanged(sender As Object, e As EventArgs) Handles CB_Credit.CheckedChanged
        ' Unchecking the box here raises this handler again, and that second run does nothing.
        If CB_Credit.Checked AndAlso (cmdCustomer.SelectedValue Is Nothing OrElse cmdCustomer.SelectedValue = 1) Then
            CB_Credit.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' An empty barcode does nothing. Only the first row returned is used.
    ''' </summary>
    Private Sub FillGiftVoucher()
        ' Runs on Enter and again on Validating, so leaving the box also looks the voucher up.
        ' ValidDate is passed along with the barcode.
        If sGiftBarcode = "" Then Exit Sub
        Dim dtGift As DataTable = POSBuissnes.GiftVoucher.GetGiftVoucherByBarcode(sGiftBarcode, ValidDate)
        gvGift.DataSource = dtGift
        ExpDate = If(dtGift.Rows.Count > 0, dtGift.Rows(0)("ExpDate").ToString, "")
        GiftValue = If(dtGift.Rows.Count > 0, dtGift.Rows(0)("CurrentValue").ToString, "")
    End Sub

    Private Sub tbGiftNumber_KeyDown(sender As Object, e As KeyEventArgs) Handles tbGiftNumber.KeyDown
        If e.KeyCode = Keys.Enter Then FillGiftVoucher()
    End Sub

    Private Sub tbGiftNumber_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles tbGiftNumber.Validating
        FillGiftVoucher()
    End Sub
End Class
