' A Windows Forms dialog that takes one debit or credit card payment through the SumUp integration
' helpers and records the result as a card transaction. On load it reads program settings to
' choose between typing card details by hand and showing the card data passed to the constructor,
' records the current SumUp code as a baseline and starts the payment timer. OK copies the amount
' and card fields into shared members of SumUpIntegrationMethods and calls GenerateCode. Each
' timer tick polls for a code that differs from the baseline, then runs StartSumUpIntegration and,
' unless the status is BadRequest, saves a transaction and closes. Callers read the public
' ID_Transaction, which holds -1 whenever no saved transaction applies.
Imports Newtonsoft.Json
Imports POSBuissnes

Public Class Frm_DebitCreditPayment
    ''' <summary>
    ''' Values compared against PaymentTypes, so the caller passes 1 for debit and 2 for credit; any
    ''' other value takes the debit branches.
    ''' </summary>
    Private Enum Deb_Crd_Payment
        Debit = 1
        Credit = 2
    End Enum
    Dim PaymentTypes As Int16
    Dim Total As Decimal
    Dim firstname As String
    Dim lastname As String
    Dim zip As String
    Dim paymentMethod As String
    Dim type As String
    Dim amount As Double
    Dim ccnumber As String
    Dim ccexp As String
    Dim CustomerSecurityKey As String
    ''' <summary>
    ''' Read by the caller after the dialog closes; -1 means no transaction was stored.
    ''' </summary>
    Public ID_Transaction As Integer = -1
    ''' <summary>
    ''' Baseline code taken at load; the timer only acts on a code that differs from it.
    ''' </summary>
    Public prevSupupCode As String = ""
    Dim EnterCardManual As Boolean = False

    Public Sub New(_PaymentTypes As Int16, _Total As Decimal,
                   _firstname As String, _lastname As String, _zip As String, _paymentMethod As String,
                   _type As String, _amount As String, _ccnumber As String, _ccexp As String)

        Me.InitializeComponent()
        PaymentTypes = _PaymentTypes
        Total = _Total
        firstname = _firstname
        lastname = _lastname
        zip = _zip
        paymentMethod = _paymentMethod
        type = _type
        ' The string argument is converted to Double here, so a non-numeric amount throws during
        ' construction.
        amount = _amount
        ccnumber = _ccnumber
        ccexp = _ccexp
    End Sub

    Private Sub Frm_DebitCreditPayment_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim CardConf As String() = programSettings.GetAllSettings(modGame.PointNumber, CompID, LocalBranchNo)
        ' A DBNull setting gives False; otherwise a value of 0 gives False and any other number
        ' True, so "0" turns manual entry off and "1" turns it on.
        EnterCardManual = IIf(IsDBNull(CardConf(238)), False, True)
        If Not IsDBNull(CardConf(238)) Then
            EnterCardManual = IIf(CardConf(238) = 0, False, True)
        Else
            EnterCardManual = False
        End If

        If PaymentTypes = Deb_Crd_Payment.Credit Then
            lbl_CVV2.Visible = True
            txtCVV2.Visible = True
            lbl_ZipCode.Visible = True
            txtZipCode.Visible = True
            lbl_Billing.Visible = True
            txtBilling.Visible = True
        Else
            lbl_CVV2.Visible = False
            txtCVV2.Visible = False
            lbl_ZipCode.Visible = False
            txtZipCode.Visible = False
            lbl_Billing.Visible = False
            txtBilling.Visible = False
        End If
        lblAmount.Text = Total
        lblResponseCode.Text = ""
        ' Runs after the payment-type branch, so the zip fields stay hidden even for credit.
        txtZipCode.Visible = False
        lbl_ZipCode.Visible = False

        TimerPayment.Start()
        ' Captured before any payment is started so that a code already present on the API is not
        ' mistaken for the result of this payment.
        prevSupupCode = SumUpIntegrationMethods.GetCodeFromAPI()
        If EnterCardManual Then
            txtFullName.Enabled = True
            txtCVV2.Enabled = True
            txtBilling.Enabled = True
            txtZipCode.Enabled = True
            txtMotnth.Enabled = True
            txtYear.Enabled = True
            Me.ActiveControl = txtCardNo
            txtCardNo.SelectAll()
            txtCardNo.Focus()
        Else
            ' ccexp is read as YYMM: "2608" gives month "08" and year "26". It must have at least
            ' four characters or Substring throws.
            txtMotnth.Text = ccexp.Substring(2, 2).Trim
            txtYear.Text = ccexp.Substring(0, 2).Trim
            txtFullName.Text = firstname & "/" & lastname
            txtMotnth.Visible = True
            txtYear.Visible = True
            ' Shows the first four and last four digits around eight stars, so "4111111111111111"
            ' becomes "4111********1111"; ccnumber needs at least four characters.
            txtCardNo.Text = ccnumber.Substring(0, 4) & "********" & ccnumber.Substring(ccnumber.Length - 4, 4)
            If PaymentTypes = Deb_Crd_Payment.Credit Then
                Me.ActiveControl = txtCVV2
                txtCVV2.SelectAll()
                txtCVV2.Focus()
            Else
                btn_OK.Enabled = True
                Me.ActiveControl = Me.btn_OK
                btn_OK.Focus()
            End If
        End If
    End Sub

    Private Sub txtCardNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCardNo.KeyDown
        ' KeyDown fires before the pressed key's character is added, so a length of 15 means this
        ' key arrives on top of 15 characters already typed.
        If EnterCardManual And txtCardNo.Text.Trim.Length = 15 Then
            txtMotnth.Focus()
            txtMotnth.SelectAll()
        End If
    End Sub

    Private Sub btn_OK_Click(sender As Object, e As EventArgs) Handles btn_OK.Click
        ' Disabled so a second click cannot start another payment; it is enabled again only on a
        ' failed integration or a failed save.
        btn_OK.Enabled = False
        Dim cardExpDate As String = ""
        '----- CREDIT CARD EXPIRATION ----
        cardExpDate = txtMotnth.Text.Trim & txtYear.Text.Trim
        If PaymentTypes = Deb_Crd_Payment.Credit Then
            SumUpIntegrationMethods.amount = amount
            SumUpIntegrationMethods.currency = "USD"
            SumUpIntegrationMethods.email = "payments@store.example"
            SumUpIntegrationMethods._name = String.Format("{0} {1}", firstname, lastname)
            SumUpIntegrationMethods.number = txtCardNo.Text.Trim
            SumUpIntegrationMethods.expiryMonth = txtMotnth.Text.Trim
            SumUpIntegrationMethods.expiryYear = txtYear.Text.Trim
            SumUpIntegrationMethods.cvvNumber = txtCVV2.Text.Trim
        Else
            SumUpIntegrationMethods.amount = amount
            SumUpIntegrationMethods.currency = "USD"
            SumUpIntegrationMethods.email = "payments@store.example"
            SumUpIntegrationMethods._name = String.Format("{0} {1}", firstname, lastname)
            SumUpIntegrationMethods.number = txtCardNo.Text.Trim
            SumUpIntegrationMethods.expiryMonth = txtMotnth.Text.Trim
            SumUpIntegrationMethods.expiryYear = txtYear.Text.Trim
            SumUpIntegrationMethods.cvvNumber = txtCVV2.Text.Trim
        End If
        ' These assignments run for both payment types and replace the ones made in the branch
        ' above, so GenerateCode sees the name from txtFullName and the CVV value set here.
        SumUpIntegrationMethods.amount = amount
        SumUpIntegrationMethods.currency = "USD"
        SumUpIntegrationMethods.email = "payments@store.example"
        SumUpIntegrationMethods._name = txtFullName.Text
        SumUpIntegrationMethods.number = txtCardNo.Text.Trim
        SumUpIntegrationMethods.expiryMonth = txtMotnth.Text.Trim
        SumUpIntegrationMethods.expiryYear = txtYear.Text.Trim
        SumUpIntegrationMethods.cvvNumber = "123"
        SumUpIntegrationMethods.GenerateCode()
        ' Polling resumes; the tick handler turns the timer off again once a new code appears.
        TimerPayment.Enabled = True
    End Sub

    Private Sub btn_Retry_Click(sender As Object, e As EventArgs) Handles btn_Retry.Click
        ' Submits again with whatever is currently in the fields, through the same path as OK.
        btn_OK_Click(sender, e)
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        ID_Transaction = -1
        Me.Close()

    End Sub

    Private Sub txtBilling_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBilling.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the billing box submits, finishing the Enter chain that runs from name
            ' through CVV to billing.
            btn_OK_Click(sender, e)
        End If
    End Sub

    Private Sub txtZipCode_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtZipCode.KeyPress, txtCVV2.KeyPress
        ' Shared by the zip and CVV boxes: only digits and backspace get through, and setting
        ' KeyChar to Chr(0) drops any other character.
        If (e.KeyChar >= "0") And (e.KeyChar <= "9") Or (e.KeyChar = ChrW(8)) Then
            If (e.KeyChar = ".") And (sender.Text.IndexOf(".") <> -1) And (sender.selectedText = "") Then
                e.KeyChar = Chr(0)
            End If
        Else
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub txtExpiration_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCardNo.KeyPress, txtExpiration.KeyPress, txtYear.KeyPress, txtMotnth.KeyPress
        ' Keys.Back is 8, the character code of backspace, so backspace passes; any other
        ' character outside codes 48 to 57 ("0" to "9") is marked handled and not inserted.
        If Not Asc(e.KeyChar) = Keys.Back Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub TimerPayment_Tick(sender As Object, e As EventArgs) Handles TimerPayment.Tick
        SumUpIntegrationMethods.Code = SumUpIntegrationMethods.GetCodeFromAPI()
        ' Both tests are required: an empty code means nothing yet, and a code equal to the
        ' baseline is the one that existed before this payment.
        If (Not String.IsNullOrEmpty(SumUpIntegrationMethods.Code)) And SumUpIntegrationMethods.Code <> prevSupupCode Then
            TimerPayment.Enabled = False
            Dim Module1OPSt As IntegrationResponse
            Module1OPSt = SumUpIntegrationMethods.StartSumUpIntegration()
            Dim CheckStatus As String = JsonConvert.SerializeObject(Module1OPSt)
            ' Only BadRequest counts as failure; every other status takes the success path below.
            If Module1OPSt.status = SumUpResponseEnum.BadRequest Then
                Rest.WriteOnLogFile(CheckStatus)
                Me.lblResponseCode.ForeColor = Color.Red
                Me.lblResponseCode.Text = String.Format("{0} - Integration Failed", Integer.Parse(Module1OPSt.status.ToString))
                btn_OK.Enabled = True
                ID_Transaction = -1
            Else
                Me.lblResponseCode.ForeColor = Color.Green
                Me.lblResponseCode.Text = Rest.GetResponceCode(100)
                Dim CC_Transaction As DataTable = Rest.Get_CardTransaction()
                Dim ChackSaveResult As Boolean = False

                ' The new ID is the ID in the first returned row plus one, so 41 gives 42; the
                ' table must hold at least one row or Rows(0) throws.
                ID_Transaction = CC_Transaction.Rows(0)("ID") + 1

                ' Most arguments are fixed values; only the ID, the masked card number, the name,
                ' Total and the billing text come from this form.
                ChackSaveResult = Rest.Add_CardTransaction(ID_Transaction,
                                                                    0, "respTxt", 0, 0, "avsresponse", "cvvresponse", 0, "type", 1, 0,
                                                                    "***",
                                                                    "***",
                                                                    "***", 3, MaskCardNumber(txtCardNo.Text), txtFullName.Text, 0, "***", "***",
                                                                    Total, "***", "***", "***", "***", 0, 0, "***", 0, "***", txtBilling.Text)
                ' After a failed save the timer stays off, so the user has to press OK or Retry to
                ' run the payment again.
                If Not ChackSaveResult Then
                    Dim SaveFailed As New frm_Msg(SharedFunction.ChangeMessages("SaveDoesnotComplitedSuccesfully"), False, 0)
                    SaveFailed.ShowDialog()
                    ID_Transaction = -1
                    btn_OK.Enabled = True
                Else
                    Me.Close()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' A null number is treated as empty; eight or fewer characters become all stars of the same
    ''' length ("1234567" gives seven stars), and longer ones keep four digits at each end, so
    ''' "378282246310005" gives "3782********0005".
    ''' </summary>
    Private Shared Function MaskCardNumber(cardNumber As String) As String
        Dim digits As String = If(cardNumber, "").Trim
        If digits.Length <= 8 Then
            Return New String("*"c, digits.Length)
        End If
        Return digits.Substring(0, 4) & "********" & digits.Substring(digits.Length - 4, 4)
    End Function

    Private Sub txtMotnth_TextChanged(sender As Object, e As EventArgs) Handles txtMotnth.TextChanged
        ' Checked only once exactly two numeric characters are present; a value above 12 keeps
        ' focus in the month box, and anything else moves on to the year.
        If txtMotnth.Text.Trim.Length = 2 And IsNumeric(txtMotnth.Text) Then
            If Val(txtMotnth.Text) > 12 Then
                Dim msgCtrl As New frm_Msg(SharedFunction.ChangeMessages("PlzEnterValidMonth"), False, 0)
                msgCtrl.ShowDialog()

                txtMotnth.SelectAll()
                txtMotnth.Focus()
            Else
                txtYear.Focus()
                txtYear.SelectAll()
            End If
        End If
    End Sub

    Private Sub txtYear_TextChanged(sender As Object, e As EventArgs) Handles txtYear.TextChanged
        If txtYear.Text.Trim.Length = 2 And IsNumeric(txtYear.Text.Trim) Then
            ' The two digits are read as a year after 2000 and must fall between the current year
            ' and six years later; with the current year as N, "20" followed by the digits must
            ' lie between N and N+6.
            If Val("20" & txtYear.Text.Trim) > Date.Now.Year + 6 Or Val("20" & txtYear.Text.Trim) < Date.Now.Year Then
                Dim msgCtrl As New frm_Msg(SharedFunction.ChangeMessages("PlzEnterValidYear"), False, 0)
                msgCtrl.ShowDialog()

                txtYear.SelectAll()
                txtYear.Focus()
            Else
                txtFullName.Focus()
                txtFullName.SelectAll()
            End If

        End If
    End Sub

    Private Sub Frm_DebitCreditPayment_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, including Cancel and the close after a successful save, and sets
        ' ID_Transaction to -1 each time.
        ID_Transaction = -1
    End Sub

    Private Sub txtFullName_KeyDown(sender As Object, e As KeyEventArgs) Handles txtFullName.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' For credit, Enter moves on to the CVV box; for debit, the CVV box is hidden, so
            ' Focus cannot move there and OK stays the active control.
            If PaymentTypes = Deb_Crd_Payment.Credit Then
                txtCVV2.Focus()
                txtCVV2.SelectAll()
            Else
                Me.ActiveControl = Me.btn_OK
                txtCVV2.Focus()
                txtCVV2.SelectAll()
            End If
        End If
    End Sub

    Private Sub txtCVV2_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCVV2.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves on to the billing box, where a further Enter submits the payment.
            txtBilling.Focus()
            txtBilling.SelectAll()
        End If
    End Sub

    Private Sub txtFullName_TextChanged(sender As Object, e As EventArgs) Handles txtFullName.TextChanged

    End Sub

    Private Sub txtCVV2_TextChanged(sender As Object, e As EventArgs) Handles txtCVV2.TextChanged

    End Sub
End Class
