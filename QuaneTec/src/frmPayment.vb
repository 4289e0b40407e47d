' Collects the tender for a sale that the caller has already priced in shared values such as
' dTotalPrice and dTotalTax, then closes and leaves the outcome in public fields. Keypad buttons
' and the ok box build the amount paid. ok_TextChanged, CheckNonCash and the tax-free, delivery
' and customer handlers each recompute Total and Change, and several of them call one another so
' the two labels stay in step. Check boxes for card, cheque, gift and credit move a shared
' counter, set nPaymentsType and disable cash while any is ticked. Done, Enter or F5 run the
' cheque and tax-free checks and then DoneAndSave, which closes only when Change is not negative;
' the caller then reads bIsDoneAndSave, returnVlue, nPaymentsType and the other flags.
Imports System.Resources
Imports Microsoft.Win32
Imports System.IO
Imports QuariLia

Public Class frmPayment

#Region "PaymentsTypes"
    ''' <summary>
    ''' Numeric payment codes left in nPaymentsType. Change marks a cash tender typed into ok, and
    ''' DoneAndSave sets MoreThanOneWay when more than one non-cash method is ticked.
    ''' </summary>
    Public Enum PaymentsTypes As Integer
        Cash = 1
        Change = 2
        Visa = 3
        Master = 4
        Cheque = 5
        Gift = 6
        Credit = 7
        MoreThanOneWay = 8
        Tax_Free = 9
    End Enum

    ''' <summary>
    ''' Parent of the working directory; PlayAudioMethod looks for its Sound folder under here.
    ''' </summary>
    Dim mypath As New IO.DirectoryInfo(IO.Path.Combine(Environment.CurrentDirectory, ".."))

#End Region
#Region "Public Variables"

    ''' <summary>
    ''' Delivery charge including DeliveryTaxPer, set when delivery is chosen for a taxed sale and
    ''' reset to 0 by the takeaway and table handlers. With DeliveryValue 2 and DeliveryTaxPer 16 it
    ''' becomes 2 * 1.16 = 2.32.
    ''' </summary>
    Public ParDeliveryValue As Double = 0
    Public ExpDate As String
    Public GiftValue As String
    Public CashierID As Short 'Barcode ID

    ''' <summary>
    ''' Most characters the keypad buttons will build in ok; each digit button and the dot button
    ''' stop adding at this length.
    ''' </summary>
    Public oklength As Integer = 8

    ''' <summary>
    ''' Starts as Cash and is overwritten by whichever payment handler ran last, so with one method
    ''' ticked it names that method.
    ''' </summary>
    Public nPaymentsType As Integer = PaymentsTypes.Cash

    Public bIsTaxFree As Boolean = False
    Public sTaxFreeN As String = String.Empty

    Public sGiftBarcode As String = String.Empty

    Public sChequeN As String = String.Empty
    ''' <summary>
    ''' Count of ticked non-cash methods, raised and lowered by each check box handler. DoneAndSave
    ''' reads it to choose MoreThanOneWay, and ok_KeyUp treats 0 as a cash sale.
    ''' </summary>
    Dim nNumberOfChecked As Integer = 0
    Public iOrder_Type_No As Integer
    ''' <summary>
    ''' When the caller sets this before showing the form, Payment_Load presses Done by itself so
    ''' the invoice closes without cashier input.
    ''' </summary>
    Public bCloseTheInvoiceAutomaticForTableReservation As Boolean = False
    ''' <summary>
    ''' Read from the company record on load; for a delivery order it decides whether the delivery
    ''' tax is added to Total.
    ''' </summary>
    Dim CompanyIncludeTax As Boolean = False
    ''' <summary>
    ''' Change owed, copied from the Change label when DoneAndSave succeeds.
    ''' </summary>
    Public returnVlue As Double
    ''' <summary>
    ''' Carries the customer choice both ways: Payment_Load selects it, and Back and DoneAndSave
    ''' write the current choice back.
    ''' </summary>
    Public SelectedValueCustomerCombo As Integer
    Public bIsDoneAndSave As Boolean = False
    ''' <summary>
    ''' bIsWastedAndSample marks the sale as wasted or sample, and bTypeIsWasted tells which of the
    ''' two it is.
    ''' </summary>
    Public bIsWastedAndSample As Boolean = False
    Public bTypeIsWasted As Boolean = False
    Public bStaffMeals As Boolean = False
    ''' <summary>
    ''' User picked in the staff-meal dialog; -1 until one is chosen.
    ''' </summary>
    Public nUserID As Integer = -1
    Public isReturnPruduct As Boolean = False

    Public bIsAddNewUser As Boolean = False
#End Region
    Public Sub New()

        ' The UI culture is set before InitializeComponent so the designer loads the Arabic or
        ' English resources for every control.
        If modGame.InterfaceLanguage = modGame.InterfaceArabic Then
            Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo("ar")
        Else
            Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo("en")
        End If

        InitializeComponent()

    End Sub
    Private Sub Payment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The amount box accepts typing only when a barcode reader is active; the keypad buttons
        ' still append to it because they set Text in code.
        ok.ReadOnly = Not modGame.ActiveBarcode
        ' Column 10 of company 1 holds the include-tax setting, converted from its text to
        ' Boolean.
        Dim dt As Data.DataSet = POSBuissnes.Company.GetCompanyInformations_ByID(1)
        If dt.Tables(0).Rows.Count > 0 Then
            CompanyIncludeTax = dt.Tables(0).Rows(0).Item(10).ToString
        End If

        cmdCustomer.Enabled = False
        Dim taxFree As Double = 10

        Total.Text = dTotalPrice.ToString("N2")
        ' Customers of the current company and branch, shown by name and keyed by Cust_ID.
        cmdCustomer.DataSource = POSBuissnes.Customer.GetAll_CustomerInformations(variables.CompID, variables.LocalBranchNo).Tables(0)

        cmdCustomer.DisplayMember = "Cust_Name"
        cmdCustomer.ValueMember = "Cust_ID"

        ' The handler is called once by hand for the restored customer and only then attached, so
        ' the totals reflect that customer before any later change also runs it.
        cmdCustomer.SelectedValue = SelectedValueCustomerCombo
        cmdCustomer_SelectedValueChanged(sender, e)
        AddHandler cmdCustomer.SelectedIndexChanged, AddressOf cmdCustomer_SelectedValueChanged

        iOrder_Type_No = enmOrderType.Takeaway
        ' A table number other than -1 means the sale came from a table, so the table order type
        ' is preselected, which fires rdbTable_CheckedChanged.
        If Not nR_ID = -1 Then
            rdbTable.Checked = True
        End If
        ' Runs the Done handler straight away with Change at 0, so the paid-amount check in
        ' DoneAndSave passes.
        If bCloseTheInvoiceAutomaticForTableReservation = True Then
            Total.Text = dTotalPrice.ToString("N2")
            lblChange.Text = 0
            Change.Text = 0

            Button11_Click(sender, e)

        End If
        ok.SelectAll()
        ok.Focus()
        ' In auto-repair mode the form is pinned to the top edge of the screen.
        If bSysIsAutoRepair Then
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(Me.Location.X, 0)
        End If

    End Sub

    Private Sub cash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCash.Click

    End Sub

    Private Sub cash_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCash.TextChanged

    End Sub
    ''' <summary>
    ''' Back leaves without saving: the caller sees bIsDoneAndSave False and keeps the current
    ''' customer.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        bIsDoneAndSave = False
        SelectedValueCustomerCombo = cmdCustomer.SelectedValue
        Close()

    End Sub

    ''' <summary>
    ''' Validates the tender and recomputes Change against the shown Total. A non-numeric entry
    ''' shows a message and drops its last character, which raises this handler again with the
    ''' shorter text. With ok 20 and Total 15.50, Change becomes 4.50, and a typed amount marks the
    ''' payment as Change.
    ''' </summary>
    Private Sub ok_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ok.TextChanged

        If ok.Text.Length > 0 Then
            If Not IsNumeric(ok.Text) Then
                If modGame.InterfaceLanguage = modGame.InterfaceArabic Then


                    Dim WithErrors = New frm_Msg("الرجاء إدخال رقم صحيح وعدم تكرار الخانة العشرية", False, 0)
                    WithErrors.ShowDialog()

                Else
                    Dim WithErrors = New frm_Msg("Please Enter Real Number ! and Don't duplicate Dot . symbol", False, 0)
                    WithErrors.ShowDialog()
                End If
                ok.Text = ok.Text.Substring(0, ok.Text.Length - 1)
                ok.SelectAll()
            Else
                nPaymentsType = PaymentsTypes.Change
                ' ok.Text is a string here and is converted to a number by the subtraction.
                Change.Text = ((ok.Text) - CDbl(Total.Text)).ToString("N2")
            End If
        Else
            Change.Text = "0.000"
        End If
        ' The second pass repeats the calculation on the text as it stands after any trimming
        ' above.
        ok.Focus()
        If ok.Text.Length > 0 Then
            nPaymentsType = PaymentsTypes.Change
            Change.Text = ((ok.Text) - CDbl(Total.Text)).ToString("N2")
        Else
            Change.Text = "0.000"

        End If

    End Sub

    ''' <summary>
    ''' Each digit button appends one character while ok is shorter than oklength, and
    ''' ok_TextChanged then recomputes Change.
    ''' </summary>
    Private Sub button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button1.Click

        If ok.Text.Length < oklength Then ok.Text += "1"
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

    ''' <summary>
    ''' Zero is not appended to an empty box, so the amount never starts with a leading zero.
    ''' </summary>
    Private Sub button0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button0.Click

        If ok.Text.Length < oklength Then
            If ok.Text.Length <> 0 Then ok.Text += "0"
        End If
        ok.Focus()

    End Sub

    ''' <summary>
    ''' Removes the last character and does nothing on an empty box.
    ''' </summary>
    Private Sub Backspace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonc.Click

        If ok.Text.Length <> 0 Then ok.Text = ok.Text.Substring(0, ok.Text.Length - 1)
        ok.Focus()
    End Sub
    Private Sub buttonc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If ok.Text = "0." Then ok.Text = ""
        If ok.Text.Length <> 0 Then ok.Text = ok.Text.Substring(0, ok.Text.Length - 1)
    End Sub

    ''' <summary>
    ''' Done button. With the tax-free box ticked it needs both a tax-free number and an image path;
    ''' otherwise it shows a message and returns, leaving the form open. A ticked cheque needs a
    ''' cheque number before DoneAndSave runs, and without one only a message is shown.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDone.Click
        ' An empty tender counts as exact payment, so Change is set to 0 for the paid-amount
        ' check.
        If ok.Text = "" Then
            Change.Text = 0
        End If
        If cbTaxFree.Checked = True Then
            If tbTaxFree.Text.Trim = "" Then
                If modGame.InterfaceLanguage = modGame.InterfaceArabic Then


                    Dim WithErrors = New frm_Msg("الرجاء إدخال رقم قيمه الخصم", False, 0)
                    WithErrors.ShowDialog()

                Else
                    Dim WithErrors = New frm_Msg("Please Enter The TaxFree", False, 0)
                    WithErrors.ShowDialog()
                End If

                tbTaxFree.Focus()


                Exit Sub
            ElseIf txtLogoPath.Text.Trim = "" Then
                If modGame.InterfaceLanguage = modGame.InterfaceArabic Then


                    Dim WithErrors = New frm_Msg("الرجاء إدخال الصوره", False, 0)
                    WithErrors.ShowDialog()

                Else
                    Dim WithErrors = New frm_Msg("Please Enter The ImageTax", False, 0)
                    WithErrors.ShowDialog()
                End If

                txtLogoPath.Focus()


                Exit Sub
            Else
                ' AddNewRecord runs only when the cheque check and the paid-amount check in
                ' DoneAndSave will pass, so the form closes after its record is stored.
                If Not (cbCheque.Checked AndAlso tbChequeNo.Text.Length = 0) AndAlso (Change.Text) >= 0 Then
                    AddNewRecord()
                End If
            End If

        End If

        If cbCheque.Checked = True Then

            If tbChequeNo.Text.Length = 0 Then
                If modGame.InterfaceLanguage = modGame.InterfaceArabic Then


                    Dim WithErrors = New frm_Msg("الرجاء إدخال رقم الشيك", False, 0)
                    WithErrors.ShowDialog()

                Else
                    Dim WithErrors = New frm_Msg("Please Enter The Cheque No", False, 0)
                    WithErrors.ShowDialog()
                End If

            Else
                DoneAndSave()

            End If
        Else

            DoneAndSave()

        End If
    End Sub

    ''' <summary>
    ''' Stores the tax-free record. The next invoice number is the current maximum for the company
    ''' and branch plus one, so with a maximum of 120 the record uses 121. The image bytes come from
    ''' saveImg, and the customer, cashier, dTotalTax and the current time go with them.
    ''' </summary>
    Private Sub AddNewRecord()


        Dim CustomName As String = cmdCustomer.Text
        Dim CustCode As Integer = cmdCustomer.SelectedValue

        Dim InvoiceNo As Integer = POSBuissnes.Invoice.MaxInvoice(variables.CompID, variables.LocalBranchNo)
        InvoiceNo = InvoiceNo + 1
        Dim TaxDate As Date = Date.Now
        Dim TaxValue As Integer = POSBuissnes.PaymentType.GetTax(saveImg(txtLogoPath.Text), InvoiceNo, CustomName, CustCode, CashierID, dTotalTax, TaxDate)
    End Sub
    ''' <summary>
    ''' Returns the bytes of the chosen image; an empty path falls back to clearImg.jpg in the img
    ''' folder under the startup path. The result is returned untyped, as an Object holding the Byte
    ''' array.
    ''' </summary>
    Public Function saveImg(ByVal sImagePath As String)

        Dim sPath As String
        Dim returnValue As Byte()

        If sImagePath = "" Then
            sImagePath = Application.StartupPath() & "\img\" & "clearImg.jpg"
            sPath = LTrim(RTrim(sImagePath))
        Else
            sPath = LTrim(RTrim(sImagePath))

        End If

        returnValue = ReadFile(sPath)
        Return returnValue
    End Function
    ''' <summary>
    ''' Reads the whole file in one call, sized by FileInfo.Length. Any exception, such as a missing
    ''' file, is caught, and the function then returns Nothing.
    ''' </summary>
    Private Function ReadFile(ByVal sPath As String) As Byte()

        Try

            'Initialize byte array with a null value initially.
            Dim data As Byte() = Nothing

            'Use FileInfo object to get file size.
            Dim fInfo As New FileInfo(sPath)
            Dim numBytes As Long = fInfo.Length
            'Open FileStream to read file
            Using fStream As New FileStream(sPath, FileMode.Open, FileAccess.Read)

            'Use BinaryReader to read file stream into byte array.
            Using br As New BinaryReader(fStream)

            'When you use BinaryReader, you need to supply number of bytes 
            'to read from file.
            'In this case we want to read entire file. 
            'So supplying total number of bytes.
            data = br.ReadBytes(CInt(numBytes))
            End Using
            End Using
            ReadFile = data
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Same cheque rule as the Done button but without the tax-free checks; ok_KeyUp uses it when a
    ''' tender has been typed.
    ''' </summary>
    Private Sub PressDoneButton()
        If cbCheque.Checked = True Then

            If tbChequeNo.Text.Length = 0 Then
                If modGame.InterfaceLanguage = modGame.InterfaceArabic Then


                    Dim WithErrors = New frm_Msg("الرجاء إدخال رقم الشيك", False, 0)
                    WithErrors.ShowDialog()

                Else
                    Dim WithErrors = New frm_Msg("Please Enter The Cheque No", False, 0)
                    WithErrors.ShowDialog()
                End If

            Else
                DoneAndSave()

            End If
        Else

            DoneAndSave()

        End If
    End Sub
    ''' <summary>
    ''' Accepts every value: isValid is always set True.
    ''' </summary>
    Public Sub frmKeypad(ByVal nNewValue As Integer, ByRef isValid As Boolean)
        isValid = True
    End Sub
    ''' <summary>
    ''' Decimal point button: an empty box becomes 0., and a dot is added only if none is there yet,
    ''' so at most one appears.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click

        If ok.Text.Length < oklength Then
            If ok.Text = "" Then
                ok.Text = "0."
            End If
            If Not ok.Text.Contains(".") Then
                ok.Text += "."
            End If
        End If
        ok.Focus()
    End Sub
    ''' <summary>
    ''' Closes the form only when Change is zero or more. On success it records the outcome for the
    ''' caller and shows the change on the front office screen; when more than one non-cash method
    ''' is ticked it reports MoreThanOneWay. Otherwise it plays a sound, beeps three times, shows an
    ''' error page and clears the tender so the cashier types again.
    ''' </summary>
    Private Sub DoneAndSave()
        ' Change.Text is compared as a number: a label reading 0.000 or 4.50 passes, -3.00 does
        ' not.
        If (Change.Text) >= 0 Then
            bIsDoneAndSave = True
            bIsTaxFree = cbTaxFree.Checked
            returnVlue = (Change.Text)
            frmFrontOffice.lbl_ChangeValue.Visible = True
            frmFrontOffice.lbl_Change.Visible = True
            frmFrontOffice.lbl_ChangeValue.Text = CDbl(Change.Text).ToString("N2")
            If nNumberOfChecked > 1 Then
                nPaymentsType = PaymentsTypes.MoreThanOneWay
            End If
            bIsDoneAndSave = True
            SelectedValueCustomerCombo = cmdCustomer.SelectedValue

            ' A non-black customer colour is the tax-free-customer mark set in
            ' cmdCustomer_SelectedValueChanged. Such a sale is saved as tax-free, with 0000 when
            ' no number was entered.
            If cmdCustomer.ForeColor <> Color.Black Then

                If tbTaxFree.Text.Length > 0 Then
                    sTaxFreeN = tbTaxFree.Text
                    bIsTaxFree = True

                Else
                    bIsTaxFree = True
                    sTaxFreeN = "0000"
                End If
            End If
            Me.Close()

        Else
            PlayAudioMethod("PaidValueIsIncorrect.wav")
            Console.Beep()
            Console.Beep()
            Console.Beep()


            Using WithErrors = New frm_ErrorsPage(True)
                WithErrors.ErrorMsg = IIf(
                                   (modGame.InterfaceLanguage = modGame.InterfaceArabic),
                                   "الرجاء إدخال المبلغ المطلوب كاملا قبل إغلاق الفاتورة ",
                                   "Please Enter correct Paid Value "
                               )
                WithErrors.opr = clsgModule.EnumeratorPage.opc_I
                WithErrors.ShowDialog()
                WithErrors.Dispose()

            End Using
            ok.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Runs together with cbTaxFree_CheckStateChanged when the box is toggled.
    ''' </summary>
    Private Sub cbTaxFree_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbTaxFree.CheckedChanged
        tbTaxFree.Focus()
    End Sub

    Private Sub Button11_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Shows the gift number box and grid only while ticked. Each toggle clears the number and
    ''' moves the non-cash counter by one, and CheckNonCash then zeroes Change and disables cash
    ''' while any non-cash method is ticked.
    ''' </summary>
    Private Sub cbGiftVoucher_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbGiftVoucher.CheckStateChanged
        lblGiftCard.Visible = cbGiftVoucher.Checked
        tbGiftNumber.Visible = cbGiftVoucher.Checked
        tbGiftNumber.Clear()
        If cbGiftVoucher.Checked Then
            tbGiftNumber.Focus()
            nPaymentsType = PaymentsTypes.Gift
            nNumberOfChecked += 1
        Else
            nNumberOfChecked -= 1
            sGiftBarcode = String.Empty
        End If
        gvGift.Visible = cbGiftVoucher.Checked
        Call CheckNonCash()
    End Sub

    ''' <summary>
    ''' Clears the tender, shows the cheque number box only while ticked, and keeps the non-cash
    ''' counter and nPaymentsType in step.
    ''' </summary>
    Private Sub cbCheque_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbCheque.CheckStateChanged
        ok.Clear()
        tbChequeNo.Visible = cbCheque.Checked
        tbChequeNo.Clear()
        If cbCheque.Checked Then
            tbChequeNo.Focus()
            nPaymentsType = PaymentsTypes.Cheque
            nNumberOfChecked += 1
        Else
            nNumberOfChecked -= 1
            sChequeN = String.Empty
        End If
        lblCheque.Visible = cbCheque.Checked
        CheckNonCash()
        ok.Focus()
    End Sub

    ''' <summary>
    ''' Rebuilds Total from dTotalPrice, taking dTotalTax off when a tax-free number is present,
    ''' then recomputes Change. With dTotalPrice 11.60, dTotalTax 1.60 and ok 20, Total becomes
    ''' 10.00 and Change 10.00. The takeaway, table, delivery and customer handlers call it to reset
    ''' Total before adding anything else.
    ''' </summary>
    Private Sub tbTaxFree_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbTaxFree.TextChanged

        ' For a customer marked tax-free the number is forced to 0000, so the tax stays removed.
        If cmdCustomer.ForeColor <> Color.Black Then
            tbTaxFree.Text = "0000"

        End If

        If tbTaxFree.Text.Length > 0 Then
            Total.Text = (dTotalPrice - dTotalTax).ToString("N2")
            If ok.Text.Length = 0 Then
                Change.Text = "0.000"
            Else

                Change.Text = ((ok.Text) - CDbl(Total.Text)).ToString("N2")
            End If
            sTaxFreeN = tbTaxFree.Text
        Else
            sTaxFreeN = String.Empty
            Total.Text = (dTotalPrice).ToString("N2")
            If ok.Text.Length = 0 Then
                Change.Text = "0.000"
            Else

                Change.Text = ((ok.Text) - CDbl(Total.Text)).ToString("N2")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Before credit is allowed for a named customer, the balance owed is worked out as TotalPaid
    ''' minus TotalReceipt and compared with Cust_Max. With TotalPaid 500 and TotalReceipt 200 the
    ''' customer owes 300, which is refused against a limit of 250; a limit of 0 is refused
    ''' outright. Customer value 1 skips these checks.
    ''' </summary>
    Private Sub cbCredit_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbCredit.CheckStateChanged
        ok.Clear()

        If cmdCustomer.SelectedValue <> 1 Then    'this customer without record 
            Dim dt As Data.DataSet = POSBuissnes.Customer.GetCustomerInformations_ByID(cmdCustomer.SelectedValue, variables.CompID, variables.LocalBranchNo)
            Dim dtTotalPaid As Data.DataTable = CType(POSBuissnes.ReceiptVoucher.ReturnCreditInformationTotal(cmdCustomer.SelectedValue), Data.DataTable)
            Dim dtTotalDepsoit As Data.DataTable = CType(POSBuissnes.ReceiptVoucher.ReturnTotalDepositeByCutomerID(cmdCustomer.SelectedValue), Data.DataTable)

            Dim totalNeeded As Double = 0.0
            If dtTotalPaid.Rows.Count > 0 Then
                totalNeeded = Val(dtTotalPaid.Rows(0).Item("TotalPaid").ToString)
            End If
            If dtTotalDepsoit.Rows.Count > 0 Then
                totalNeeded -= Val(dtTotalDepsoit.Rows(0).Item("TotalReceipt").ToString)
            End If
            Dim totalCredit As Double = dt.Tables(0).Rows(0).Item("Cust_Max").ToString
            If cbCredit.Checked AndAlso totalCredit = 0 Then

                If modGame.InterfaceLanguage = modGame.InterfaceArabic Then


                    Dim WithErrors = New frm_Msg("لا يمكن بيع هذا الزبون لان صقف الذمة يساوي صفر", False, 0)
                    WithErrors.ShowDialog()

                Else
                    Dim WithErrors = New frm_Msg("Can not sell this customer because Credit Limit equals zero", False, 0)
                    WithErrors.ShowDialog()
                End If

                ' Unticking the box below raises this handler again, and that call takes one off
                ' the counter; this increment cancels it so the count is unchanged.
                nNumberOfChecked += 1
                cbCredit.Checked = False
                Exit Sub
            ElseIf cbCredit.Checked AndAlso totalNeeded > totalCredit Then
                If modGame.InterfaceLanguage = modGame.InterfaceArabic Then


                    Dim WithErrors = New frm_Msg("لا يمكن بيع هذا الزبون لانه تجاوز صقف الذمة", False, 0)
                    WithErrors.ShowDialog()

                Else
                    Dim WithErrors = New frm_Msg("Can not sell this customer because it exceeded Credit Limit", False, 0)
                    WithErrors.ShowDialog()
                End If
                nNumberOfChecked += 1
                cbCredit.Checked = False
                Exit Sub
            End If
        End If


        If cbCredit.Checked Then
            nNumberOfChecked += 1
            nPaymentsType = PaymentsTypes.Credit
        Else
            nNumberOfChecked -= 1
        End If
        CheckNonCash()
        ok.Focus()
    End Sub
    ''' <summary>
    ''' Card handlers clear the tender, move the non-cash counter and set nPaymentsType;
    ''' CheckNonCash then zeroes Change while a card is ticked.
    ''' </summary>
    Private Sub cbMaster_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbMaster.CheckStateChanged
        ok.Clear()
        If cbMaster.Checked Then
            nNumberOfChecked += 1
            nPaymentsType = PaymentsTypes.Master
        Else
            nNumberOfChecked -= 1
        End If
        CheckNonCash()
        ok.Focus()
    End Sub

    ''' <summary>
    ''' Same pattern as the Master card handler, for Visa.
    ''' </summary>
    Private Sub cbVISA_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbVISA.CheckStateChanged
        ok.Clear()
        If cbVISA.Checked Then
            nNumberOfChecked += 1
            nPaymentsType = PaymentsTypes.Visa
        Else
            nNumberOfChecked -= 1
        End If
        CheckNonCash()
        ok.Focus()
    End Sub
    ''' <summary>
    ''' Keeps sChequeN in step with the box and marks the payment as cheque once a number is typed.
    ''' </summary>
    Private Sub tbChequeNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbChequeNo.TextChanged
        If tbChequeNo.Text.Length > 0 Then
            sChequeN = tbChequeNo.Text
            nPaymentsType = PaymentsTypes.Cheque
        Else
            sChequeN = String.Empty
        End If
    End Sub
    ''' <summary>
    ''' Enter looks up the gift voucher; leaving the box does the same through its Validating
    ''' handler.
    ''' </summary>
    Private Sub tbGiftNumber_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbGiftNumber.KeyDown
        If e.KeyCode = Keys.Enter Then
            FillGiftVoucher()
        End If
    End Sub
    ''' <summary>
    ''' Looks up the voucher for sGiftBarcode valid at ValidDate and shows it in the grid. ExpDate
    ''' and GiftValue take the first row's Expiry and Value; with no rows, or if reading them fails,
    ''' both become empty strings. An empty barcode leaves the grid and both values as they were.
    ''' </summary>
    Private Sub FillGiftVoucher()
        If Not sGiftBarcode.ToString = "" Then
            gvGift.DataSource = POSBuissnes.GiftVoucher.GetGiftVoucherByBarcode(sGiftBarcode, ValidDate)
            Try
                If gvGift.RowCount > 0 Then
                    ExpDate = gvGift.Rows(0).Cells("Expiry").Value
                    GiftValue = gvGift.Rows(0).Cells("Value").Value
                Else
                    ExpDate = ""
                    GiftValue = ""
                End If
            Catch ex As Exception
                ExpDate = ""
                GiftValue = ""

            End Try
        End If
    End Sub
    Private Sub tbGiftNumber_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbGiftNumber.TextChanged
        gvGift.Visible = True
        If tbGiftNumber.Text.Length > 0 Then
            sGiftBarcode = tbGiftNumber.Text
        Else
            sGiftBarcode = String.Empty
        End If
    End Sub
    ''' <summary>
    ''' If any of Master, Credit, Visa, gift or cheque is ticked, Change is 0 and the cash button is
    ''' disabled. Otherwise Change is worked out from dTotalPrice rather than from Total: with a
    ''' tax-free number dTotalTax is taken off the price, and for delivery the delivery charge is
    ''' added. With no tender typed, Change shows 0.000 in every branch.
    ''' </summary>
    Private Sub CheckNonCash()
        If (Not (cbMaster.Checked = False AndAlso cbCredit.Checked = False) OrElse cbVISA.Checked = True) Or cbGiftVoucher.Checked = True OrElse cbCheque.Checked = True Then
            Change.Text = 0
            BtnCash.Enabled = False

        Else
            If ok.Text.Length = 0 Then
                If tbTaxFree.Text.Length = 0 Then
                    If rdbDelivery.Checked = True Then
                        'Delivery Order
                        If CompanyIncludeTax = False Then

                            Change.Text = "0.000"
                        Else
                            If SalePriceType = 0 Then
                                Change.Text = "0.000"
                            Else
                                Change.Text = "0.000"


                            End If

                        End If
                    Else
                        Change.Text = "0.000"
                    End If
                Else
                    If rdbDelivery.Checked = True Then
                        Change.Text = "0.000"
                    Else
                        Change.Text = "0.000"
                    End If

                End If
            Else
                If tbTaxFree.Text.Length = 0 Then
                    ' For a taxed delivery the charge is grossed up by ValueOfTaxInGeneral: ok 30,
                    ' dTotalPrice 20, DeliveryValue 2 and a rate of 16 give 30 - 20 - 2.32 = 7.68.
                    If rdbDelivery.Checked = True Then
                        'Delivery Order
                        Change.Text = ((ok.Text) - dTotalPrice - (DeliveryValue * ((1 + (ValueOfTaxInGeneral / 100))))).ToString("N2")

                    Else
                        Change.Text = ((ok.Text) - dTotalPrice).ToString("N2")
                    End If

                Else
                    ' Tax-free delivery adds the charge without tax: ok 30, dTotalPrice 11.60,
                    ' dTotalTax 1.60 and DeliveryValue 2 give 30 - 11.60 + 1.60 - 2 = 18.00.
                    If rdbDelivery.Checked = True Then

                        Change.Text = ((ok.Text) - dTotalPrice + dTotalTax - DeliveryValue).ToString("N2")
                    Else
                        Change.Text = ((ok.Text) - dTotalPrice + dTotalTax).ToString("N2")

                    End If
                End If
            End If

            BtnCash.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Clears the tender and shows the tax-free fields and image button only while ticked.
    ''' Unticking also restores the full Total and drops the tax-free number.
    ''' </summary>
    Private Sub cbTaxFree_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbTaxFree.CheckStateChanged
        ok.Clear()
        btnTaxFreeImage.Visible = cbTaxFree.Checked
        tbTaxFree.Visible = cbTaxFree.Checked
        tbTaxFree.Clear()
        If cbTaxFree.Checked = True Then
            tbTaxFree.Focus()
        Else
            sTaxFreeN = String.Empty
            Total.Text = (dTotalPrice).ToString("N2")
            tbTaxFree.Clear()
        End If
        lblTaxFree.Visible = cbTaxFree.Checked
        ok.Focus()
    End Sub

    ''' <summary>
    ''' Enter or F5 with a tender goes through the cheque check. An empty tender goes straight to
    ''' DoneAndSave, taken as cash when no other method is checked.
    ''' </summary>
    Private Sub ok_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ok.KeyUp

        If (e.KeyCode = Windows.Forms.Keys.Return Or e.KeyCode = Windows.Forms.Keys.F5) Then
            If ok.Text.Length > 0 Then
                PressDoneButton()

            Else
                If nNumberOfChecked = 0 Then nPaymentsType = PaymentsTypes.Cash
                DoneAndSave()

            End If


        End If

        ' Escape closes without touching bIsDoneAndSave or the saved customer choice.
        If e.KeyCode = Windows.Forms.Keys.Escape Then

            Me.Close()
        End If


    End Sub


    ''' <summary>
    ''' Shows each special-sale button only when modGame allows that operation.
    ''' </summary>
    Private Sub frmPayment_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        btnSample.Visible = modGame.AllowSampleOperation
        btnWasted.Visible = modGame.AllowWastedOperation
        btnStaffMeals.Visible = modGame.AllowStaffOperation
        btnReturnsProduct.Visible = modGame.AllowReturnProductOperation

        ok.Focus()
    End Sub

    ''' <summary>
    ''' Switching to takeaway resets Total through tbTaxFree_TextChanged, which drops any delivery
    ''' charge, and clears ParDeliveryValue.
    ''' </summary>
    Private Sub RTakeaway_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbTakeaway.CheckedChanged

        tbTaxFree_TextChanged(sender, e)
        iOrder_Type_No = enmOrderType.Takeaway
        CheckNonCash()
        ParDeliveryValue = 0
        ok.Focus()
    End Sub


    ''' <summary>
    ''' Fires both when delivery is ticked and when it is unticked. Ticking clears the tender and
    ''' adds the delivery charge to the Total shown; unticking rebuilds Total without it through
    ''' tbTaxFree_TextChanged. Either way it then recomputes Change through ok_TextChanged and
    ''' CheckNonCash.
    ''' </summary>
    Private Sub RDelivery_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbDelivery.CheckedChanged

        If rdbDelivery.Checked = True Then

            ok.Text = ""
            ' A tax-free sale adds the bare DeliveryValue to Total and sets the delivery order
            ' type here.
            If tbTaxFree.Text.Length > 0 Then
                Total.Text = (CDbl(Total.Text) + DeliveryValue).ToString("N2")
                If BtnCash.Enabled = True Then
                    If ok.Text.Length = 0 Then
                        Change.Text = "0.000"
                    Else

                        Change.Text = ((ok.Text) - CDbl(Total.Text)).ToString("N2")
                    End If
                Else
                    Change.Text = 0
                End If
                iOrder_Type_No = enmOrderType.Delivery

            Else
                ' With Total 20.00, DeliveryValue 2 and DeliveryTaxPer 16, Total becomes 22.00
                ' when the company does not include tax and 22.32 when it does; ParDeliveryValue
                ' is 2.32 either way.
                If CompanyIncludeTax = False Then

                    Total.Text = (CDbl(Total.Text) + DeliveryValue).ToString("N2")
                    ParDeliveryValue = DeliveryValue * ((1 + (DeliveryTaxPer / 100)))
                Else
                    Total.Text = (CDbl(Total.Text) + (DeliveryValue * ((1 + (DeliveryTaxPer / 100))))).ToString("N2")
                    ParDeliveryValue = DeliveryValue * ((1 + (DeliveryTaxPer / 100)))
                End If

                ' rdbDelivery is ticked on this path, so the delivery order type is the one set.
                If rdbTable.Checked = True Then
                    iOrder_Type_No = enmOrderType.ResturantTable
                ElseIf rdbTakeaway.Checked = True Then
                    iOrder_Type_No = enmOrderType.Takeaway
                ElseIf rdbDelivery.Checked = True Then
                    iOrder_Type_No = enmOrderType.Delivery
                End If
            End If
        Else
            tbTaxFree_TextChanged(sender, e)
        End If
        ok_TextChanged(sender, e)

        CheckNonCash()
        ok.Focus()


    End Sub

    ''' <summary>
    ''' The first customer in the list, or no selection, cannot use tax-free, cheque or credit.
    ''' </summary>
    Private Sub cmdCustomer_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCustomer.SelectedIndexChanged


        If cmdCustomer.SelectedIndex = 0 Or cmdCustomer.SelectedIndex = -1 Then
            cbTaxFree.Enabled = False
            cbCheque.Enabled = False
            cbCredit.Enabled = False
        Else
            cbTaxFree.Enabled = True
            cbCheque.Enabled = True
            cbCredit.Enabled = True
        End If
        ok.Focus()
    End Sub


    ''' <summary>
    ''' Switching to a table order resets Total the same way as takeaway and clears
    ''' ParDeliveryValue.
    ''' </summary>
    Private Sub rdbTable_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdbTable.CheckedChanged
        tbTaxFree_TextChanged(sender, e)
        iOrder_Type_No = enmOrderType.ResturantTable
        CheckNonCash()
        ParDeliveryValue = 0
        ok.Focus()
    End Sub

    ''' <summary>
    ''' Attached by hand to SelectedIndexChanged in Payment_Load. A result of 2 from the tax-free
    ''' lookup takes dTotalTax off Total, turns the name green and puts 0000 in the tax-free number;
    ''' any other result restores the black name and the full price. It then reruns the tax-free and
    ''' delivery handlers so a ticked delivery charge is added again on the new Total.
    ''' </summary>
    Private Sub cmdCustomer_SelectedValueChanged(sender As Object, e As EventArgs)
        ' Clearing the tender first means Change reads zero after every customer change.
        ok.Clear()
        Dim nCustID As Integer = cmdCustomer.SelectedValue
        If (POSBuissnes.Customer.CheckIfTaxFreeTheCustomer(nCustID, variables.CompID, variables.LocalBranchNo) = 2) Then
            Total.Text = (dTotalPrice - dTotalTax).ToString("N2")
            If ok.Text.Length = 0 Then
                Change.Text = "0.000"
            Else

                Change.Text = ((ok.Text) - CDbl(Total.Text)).ToString("N2")
            End If
            sTaxFreeN = "0000"
            cmdCustomer.ForeColor = Color.Green
            tbTaxFree.Text = "0000"
        Else
            cmdCustomer.ForeColor = Color.Black
            tbTaxFree.Clear()
            sTaxFreeN = String.Empty
            Total.Text = (dTotalPrice).ToString("N2")
            If ok.Text.Length = 0 Then
                Change.Text = "0.000"
            Else

                Change.Text = ((ok.Text) - CDbl(Total.Text)).ToString("N2")
            End If
        End If

        tbTaxFree_TextChanged(sender, e)
        RDelivery_CheckedChanged(sender, e)
        ok.Focus()
    End Sub
    ''' <summary>
    ''' Key filters: the number boxes use the Number rule of numeric_, and the tender box uses its
    ''' Dob rule.
    ''' </summary>
    Private Sub tbTaxFree_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbTaxFree.KeyPress
        numeric_(CType(sender, TextBox), e, ValidType.Number)
    End Sub

    Private Sub tbChequeNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbChequeNo.KeyPress
        numeric_(CType(sender, TextBox), e, ValidType.Number)
    End Sub
    Private Sub tbGiftNumber_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbGiftNumber.KeyPress
        numeric_(CType(sender, TextBox), e, ValidType.Number)
    End Sub
    Private Sub ok_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ok.KeyPress
        numeric_(CType(ok, TextBox), e, ValidType.Dob)
    End Sub
    ''' <summary>
    ''' Shows the password keypad and compares the entered value with the trimmed expected password.
    ''' A match returns True; a mismatch beeps, plays a sound and shows a message; an entry of 0
    ''' returns False with no message.
    ''' </summary>
    Private Function CheckIfPasswordIsCorrect(ByVal Password As String) As Boolean
        Dim retVlue As Boolean = False
        Using WithKeypad = New frm_Password(False)
            WithKeypad.ShowDialog()
            Dim kyValue As String = WithKeypad.returnVlue.ToString  'Return Entered Value

            If kyValue <> 0 Then

                If kyValue = Password.Trim Then
                    retVlue = True
                Else

                    Console.Beep()
                    Console.Beep()
                    Console.Beep()
                    PlayAudioMethod("IncorrectPassword.wav")
                    If modGame.InterfaceLanguage = modGame.InterfaceArabic Then


                        Dim WithErrors = New frm_Msg("رقم الباسورد الذي قمت بإدخاله غير صحيح", False, 0)
                        WithErrors.ShowDialog()

                    Else
                        Dim WithErrors = New frm_Msg("Incorrect Password", False, 0)
                        WithErrors.ShowDialog()
                    End If

                End If

            End If
            WithKeypad.Dispose()
        End Using


        ok.Focus()

        Return retVlue

    End Function

    ''' <summary>
    ''' Each special-sale button asks for its own password and, on success, sets the flags the
    ''' caller reads and closes without setting bIsDoneAndSave.
    ''' </summary>
    Private Sub btnWasted_Click(sender As Object, e As EventArgs) Handles btnWasted.Click
        If CheckIfPasswordIsCorrect(modGame.Wasted_Password) Then
            bIsWastedAndSample = True
            bTypeIsWasted = True
            Close()
        End If
    End Sub

    Private Sub btnSample_Click(sender As Object, e As EventArgs) Handles btnSample.Click
        If CheckIfPasswordIsCorrect(modGame.Sample_Password) Then
            bIsWastedAndSample = True
            bTypeIsWasted = False
            Close()
        End If
    End Sub

    ''' <summary>
    ''' A staff meal also records which user it is for, taken from the user picker.
    ''' </summary>
    Private Sub btnStaffMeals_Click(sender As Object, e As EventArgs) Handles btnStaffMeals.Click
        If CheckIfPasswordIsCorrect(modGame.StaffMeals_Password) Then
            bStaffMeals = True
            Using WithUser = New frm_SelectUser()
                WithUser.ShowDialog()
                nUserID = WithUser.nReturnUserID
            End Using
            Close()
        End If
    End Sub

    Private Sub btnReturnsProduct_Click(sender As Object, e As EventArgs) Handles btnReturnsProduct.Click
        If CheckIfPasswordIsCorrect(modGame.ReturnProduct_Password) Then
            isReturnPruduct = True
            Close()
        End If
    End Sub
    Private Sub addUser()

    End Sub
    Private Sub cmdCustomer_KeyUp(sender As Object, e As KeyEventArgs) Handles cmdCustomer.KeyUp
        If (e.KeyCode = Windows.Forms.Keys.Return) Then
            addUser()
        End If
    End Sub

    Private Sub cmdCustomer_MouseLeave(sender As Object, e As EventArgs) Handles cmdCustomer.MouseLeave
        addUser()
    End Sub


    ''' <summary>
    ''' Runs on every change update while the COM1 display is on. For a tax-free sale the display
    ''' total adds dTotalTax back, unformatted: 10.00 plus 1.60 shows 11.6.
    ''' </summary>
    Private Sub Change_TextChanged(sender As Object, e As EventArgs) Handles Change.TextChanged

        If EnableCustomerDisplayCOM1 Then
            Dim TotalReturn As Double

            If Total.Text = "" Then
                TotalReturn = 0.0

            Else
                TotalReturn = Total.Text + If(tbTaxFree.Text.Length > 0, dTotalTax, 0)
            End If
            ' Writes total and change to the customer display; a False result shows a message, and
            ' the form carries on.
            If POSBuissnes.PrintCrystalReport.SetTextForCustomerDisplayCOM("Total : " & TotalReturn & " JD", "Change: " & Change.Text & " JD") = False Then

                Dim WithErrors = New frm_Msg("تعذر  اتصال في البورد", False, 0)
                WithErrors.ShowDialog()

            End If

        End If
    End Sub

    ''' <summary>
    ''' Opens the currency converter with the current Total; a positive amount paid there replaces
    ''' the tender, which raises ok_TextChanged to recompute Change.
    ''' </summary>
    Private Sub btnCurrency_CheckedChanged(sender As Object, e As EventArgs) Handles btnCurrency.CheckedChanged

        Using WithKeypad = New frm_ConvertCurrency()
            WithKeypad.Totale = Total.Text

            WithKeypad.ShowDialog()
            If WithKeypad.ValuePaid > 0 Then

                ok.Text = WithKeypad.ValuePaid
            End If
            WithKeypad.Dispose()
        End Using

    End Sub

    ''' <summary>
    ''' Picks the tax-free document image; its path in txtLogoPath is what Done requires and what
    ''' AddNewRecord stores. FilterIndex 4 opens on All Files, and the previous preview is disposed
    ''' before loading so its file is released.
    ''' </summary>
    Private Sub btnTaxFreeImage_Click(sender As Object, e As EventArgs) Handles btnTaxFreeImage.Click

        Dim imagePath As String
        With OpenFileDialog1
            .CheckFileExists = True
            .ShowReadOnly = False
            .Filter = "Bitmap |*.bmp| JPG | *.jpg | GIF | *.gif | All Files|*.*"
            .FilterIndex = 4
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                If imgCompay.Image IsNot Nothing Then imgCompay.Image.Dispose()
                imagePath = OpenFileDialog1.FileName
                txtLogoPath.Text = imagePath
                imgCompay.Image = Image.FromFile(imagePath)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Plays a sound from the Sound folder under mypath only when DisplayMessagesMethod is 1 or 2;
    ''' a missing file or playback error is ignored.
    ''' </summary>
    Private Sub PlayAudioMethod(ByVal fileName As String)
        If DisplayMessagesMethod = 1 Or DisplayMessagesMethod = 2 Then
            Try
                My.Computer.Audio.Play(mypath.FullName & "\Sound\" & fileName)

            Catch ex As Exception

            End Try
        End If
    End Sub
    Private Sub Change_Click(sender As Object, e As EventArgs) Handles Change.Click

    End Sub

    ''' <summary>
    ''' Runs along with the CheckStateChanged handler and only sets focus and the gift payment type.
    ''' </summary>
    Private Sub cbGiftVoucher_CheckedChanged(sender As Object, e As EventArgs) Handles cbGiftVoucher.CheckedChanged
        tbGiftNumber.Focus()
        If cbGiftVoucher.Checked Then nPaymentsType = PaymentsTypes.Gift
    End Sub

    Private Sub gvGift_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles gvGift.CellContentClick

    End Sub

    ''' <summary>
    ''' Leaving the gift box looks the voucher up, as Enter does.
    ''' </summary>
    Private Sub tbGiftNumber_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles tbGiftNumber.Validating
        FillGiftVoucher()
    End Sub

End Class
