Imports System.Math
Imports PosProgram.DAL
Imports System.Drawing.Text
Imports System.Security.Cryptography
Imports System.Text
Imports POSBuissnes
Public Class frm_CreditSuplier

    ''' <summary>
    ''' Supplier category passed to Supplier.GetAll_SupplierInformations; the CB_ShowExtSupp handler
    ''' switches it between InnerSup and ExtSup and then reloads the combo and the credit grid.
    ''' </summary>
    Dim SuppType As Integer = Enumerations.SupType.InnerSup
    Dim lbl_From As Label
    ''' <summary>
    ''' Handle to the on-screen keyboard started by btn_KeyBoard1, kept so that further clicks start
    ''' no second instance while this one still runs.
    ''' </summary>
    Dim oskProcess As Process

    ''' <summary>
    ''' Credit rows for the selected supplier and the dtpFrom..dtpTo range, bound to GV_SupInfo;
    ''' ColorGrid pairs table row i with grid row i, so both must keep the same order.
    ''' </summary>
    Dim dtCredit As New DataTable
    ''' <summary>
    ''' Payment vouchers for the deposit date range, bound to GV_ReceiptV; Cheque reads it row by
    ''' row alongside that grid while opr is 0.
    ''' </summary>
    Dim dtPament As New DataTable
    Dim dtTotalCredit As New DataTable
    Dim dtTotalDeposite As New DataTable

    ''' <summary>
    ''' Table that Cheque scans instead of dtPament once opr becomes 1.
    ''' </summary>
    Dim dtPamentDate As New DataTable
    ''' <summary>
    ''' Single-row result whose "Value" column of row 0 is shown in lblTotalDeposite.
    ''' </summary>
    Dim dtTotalDepositByDate As New DataTable

    ''' <summary>
    ''' Running total used only inside ColorGrid and reset to 0 at its end, so each call starts from
    ''' zero.
    ''' </summary>
    Dim SumOfCredit As Double = 0
    Dim sum As Integer
    ''' <summary>
    ''' Starts at 0 and becomes 1 when either deposit picker's calendar closes; nothing sets it
    ''' back, and it selects which table Cheque scans.
    ''' </summary>
    Dim opr As Integer = 0
    Dim cryptIV() As Byte = {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0}
    Dim cryptKey As String = "<encryption-key>"
    ''' <summary>
    ''' Collects the characters typed while Btn_CreditReport has focus; the whole collected string,
    ''' trimmed, must equal My.Settings.FirstActiveCode to reveal CB_ShowExtSupp.
    ''' </summary>
    Dim keyDownStrting As String

    Public Sub New()
        ' Runs before InitializeComponent, so it runs before the designer creates any of the
        ' form's controls.
        ChangeLayoutLanguage()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Loads the suppliers of the current SuppType and puts a synthetic "All Suppliers" row (Arabic
    ''' text when the interface is Arabic) with Sup_ID -1 at the top; every handler below treats
    ''' SelectedValue = -1 as "no single supplier".
    ''' </summary>
    Private Sub SupplierName()
        Dim dt As New DataTable

        dt = Supplier.GetAll_SupplierInformations(SuppType).Tables(0)

        Dim drNewRow As DataRow
        drNewRow = dt.NewRow()
        If InterfaceLanguage = InterfaceArabic Then
            drNewRow("Sup_Name") = "كافة الموردين"
        Else
            drNewRow("Sup_Name") = "All Suppliers"
        End If
        drNewRow("Sup_ID") = "-1"
        ' Inserting at index 0 puts the sentinel row first, so it is the item shown when the combo
        ' is bound.
        dt.Rows.InsertAt(drNewRow, 0)

        cmbSupplierName.DataSource = dt
        cmbSupplierName.DisplayMember = "Sup_Name"
        cmbSupplierName.ValueMember = "Sup_ID"

    End Sub

    ''' <summary>
    ''' Reloads the voucher grid for the selected supplier and deposit range, passing the full
    ''' date-time text of both pickers, then refreshes the deposit total and balance.
    ''' </summary>
    Private Sub FillGridReceipt()

        dtPament = PaymentVoucher.ReturnPaymentInformation(cmbSupplierName.SelectedValue, dtpDepositeFrom.Value.ToString, dtpDepositeTo.Value.ToString, CB_ShowExtSupp.Checked)
        GV_ReceiptV.DataSource = dtPament
        TotalDepositeByDate()

    End Sub

    ''' <summary>
    ''' Fetches the deposit total for the deposit range as short dates and sets the balance as total
    ''' credit minus total deposit; e.g. credit "150.5" and deposit 100 give "50.500". The balance
    ''' is only current if lblTotalCredit was computed first.
    ''' </summary>
    Private Sub TotalDepositeByDate()
        dtTotalDepositByDate = PaymentVoucher.ReturnPaymentTotalDepositeByDate(cmbSupplierName.SelectedValue,
                                                                               dtpDepositeFrom.Value.ToShortDateString(),
                                                                               dtpDepositeTo.Value.ToShortDateString(),
                                                                               CB_ShowExtSupp.Checked)
        Cheque()
        ' Val reads the label's leading number and gives 0 for an empty label, so labels cleared
        ' to "" count as zero.
        lblTotalDeposite.Text = dtTotalDepositByDate.Rows(0)("Value")
        lblCAmmount.Text = (Val(lblTotalCredit.Text) - Val(lblTotalDeposite.Text)).ToString("0.000")

    End Sub
    Private Sub FillGridCredit()
        ' Reset first because the loop below adds into the label text itself.
        lblTotalCredit.Text = "0.000"
        dtCredit = PaymentVoucher.ReturnPaymentCreditInformation(cmbSupplierName.SelectedValue,
                                                                dtpFrom.Value.ToString("yyyy-MM-dd"),
                                                                dtpTo.Value.ToString("yyyy-MM-dd"),
                                                                CB_ShowExtSupp.Checked)


        ' In external-supplier mode, column 4 holds Base64 ciphertext; each non-empty cell is
        ' decrypted and rewritten as a two-decimal number before binding. A cell that fails to
        ' decrypt becomes "" in Decrypt, which Val turns into "0.00".
        If CB_ShowExtSupp.Checked Then
            If dtCredit.Rows.Count > 0 Then
                For g As Integer = 0 To dtCredit.Rows.Count - 1

                    If dtCredit.Rows(g)(4).ToString <> "" Then
                        dtCredit.Rows(g)(4) = Val(Decrypt(dtCredit.Rows(g)(4))).ToString("0.00")
                    End If

                Next

            End If

        End If
        GV_SupInfo.DataSource = dtCredit

        ' At this point lblTotalCredit is still "0.000", so the balance this call shows is minus
        ' the deposits; the TotalDepositeByDate call at the end recomputes it.
        FillGridReceipt()

        For i As Integer = 0 To dtCredit.Rows.Count - 1
            ' Rows with StatusID 5 are subtracted and all others added, rounding to three decimals
            ' at each step; e.g. 100 (status 1), 30 (status 5), 20.1234 (status 2) give 100, 70,
            ' then 90.123.
            If dtCredit.Rows(i)("StatusID") <> 5 Then
                lblTotalCredit.Text = Round(Val(lblTotalCredit.Text) + Val(dtCredit.Rows(i)("Payment_Value")), 3)
            Else
                lblTotalCredit.Text = Round(Val(lblTotalCredit.Text) + (Val(Round(dtCredit.Rows(i)("Payment_Value"), 3).ToString) * -1), 3)

            End If

        Next i

        TotalDepositeByDate()
    End Sub
    ''' <summary>
    ''' Decrypts Base64 TripleDES text; the key is the MD5 hash of cryptKey's UTF-8 bytes (16 bytes,
    ''' a valid TripleDES key size) and the IV is cryptIV. Empty input, Nothing (its Length throws
    ''' inside the Try), bad Base64 or a failed decryption all return "".
    ''' </summary>
    Public Function Decrypt(myText As String) As String

        ' Define cryptographic variables
        Dim desCrypto As New TripleDESCryptoServiceProvider()
        Dim hashMD5 As New MD5CryptoServiceProvider()
        Dim utf8 As New UTF8Encoding()
        Dim textByte As Byte()
        Try
            ' Check for empty string
            If myText.Length = 0 Then
                Decrypt = ""
                Exit Function
            End If
            ' Convert input text to byte array
            textByte = Convert.FromBase64String(myText)
            ' Get key and IV from passphrase
            desCrypto.Key = hashMD5.ComputeHash(utf8.GetBytes(cryptKey))
            desCrypto.IV = cryptIV
            ' Decrypt the byte array and convert to string
            Decrypt = utf8.GetString(desCrypto.CreateDecryptor().TransformFinalBlock(textByte, 0, textByte.Length))
        Catch ex As Exception
            Decrypt = ""
        End Try
        Exit Function

    End Function

    Private Sub frmCreditSuplier_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        VisibleBtn(Me, MdiParent)
    End Sub

    ''' <summary>
    ''' FillGridReceipt runs before SupplierName binds the combo. Assigning dtpDepositeFrom at the
    ''' end raises its ValueChanged only when the date actually changes, which reloads the vouchers
    ''' again.
    ''' </summary>
    Private Sub frmCredit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        btn_StatmentOfAccount.Enabled = False
        FillGridReceipt()
        SupplierName()
        FillGridCredit()
        If cmbSupplierName.SelectedValue = -1 Then
            lblTotalDeposite.Text = ""
            lblCAmmount.Text = ""
        End If
        dtpDepositeFrom.Value = dtpFrom.Value

        ' Centres the form on its screen's working area, nudged 30 up and 10 left; e.g. area
        ' height 1040 and form height 600 give Top = 520 - 300 - 30 = 190.
        Dim ScreenView As Rectangle = Screen.FromControl(Me).WorkingArea
        Me.Top = ScreenView.Top + CInt((ScreenView.Height / 2) - (Me.Height / 2) - 30)
        Me.Left = ScreenView.Left + CInt((ScreenView.Width / 2) - (Me.Width / 2) - 10)

        ' In auto-repair mode the form is pinned to the top edge, keeping its horizontal position.
        If bSysIsAutoRepair = True Then
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(Me.Location.X, 0)
        End If

        ChangeLanguage(Me)
        ChangeLanguageGrid(GV_SupInfo)
        ChangeLanguageGrid(GV_ReceiptV)
        TotalDepositeByDate()

        ' These three labels ignore both date ranges and pass only the supplier and the external
        ' flag, giving all-time credit, deposit and balance to three decimals.
        lblAllCreditAmount.Text = PaymentVoucher.ReturnAllPaymentCreditInformation(cmbSupplierName.SelectedValue, CB_ShowExtSupp.Checked).ToString("0.000")

        lblAllTotalDeposite.Text = (PaymentVoucher.ReturnPaymentAllTotalDepositeByDate(cmbSupplierName.SelectedValue, CB_ShowExtSupp.Checked)).ToString("0.000")

        lblAllCAmmount.Text = (Val(lblAllCreditAmount.Text) - Val(lblAllTotalDeposite.Text)).ToString("0.000")

    End Sub

    ''' <summary>
    ''' Enter moves focus through dtpFrom, dtpTo, dtpDepositeFrom, dtpDepositeTo and
    ''' cmbSupplierName, and Enter in the combo returns to dtpFrom.
    ''' </summary>
    Private Sub dtpFrom_KeyDown(sender As Object, e As KeyEventArgs) Handles dtpFrom.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtpTo.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Reloads credits for the new start date, then copies it into dtpDepositeFrom, whose own
    ''' ValueChanged reloads the vouchers for the matching range.
    ''' </summary>
    Private Sub dtpFrom_ValueChanged(sender As Object, e As EventArgs) Handles dtpFrom.ValueChanged
        FillGridCredit()
        If cmbSupplierName.SelectedValue = -1 Then
            lblTotalDeposite.Text = ""
            lblCAmmount.Text = ""
        End If
        TotalDepositeByDate()
        dtpDepositeFrom.Value = dtpFrom.Value
    End Sub

    Private Sub dtpTo_KeyDown(sender As Object, e As KeyEventArgs) Handles dtpTo.KeyDown
        If e.KeyCode = Keys.Enter Then

            dtpDepositeFrom.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Same as the start-date handler, but copies the end date into dtpDepositeTo.
    ''' </summary>
    Private Sub dtpTo_ValueChanged(sender As Object, e As EventArgs) Handles dtpTo.ValueChanged
        FillGridCredit()
        If cmbSupplierName.SelectedValue = -1 Then
            lblTotalDeposite.Text = ""
            lblCAmmount.Text = ""
        End If
        TotalDepositeByDate()
        dtpDepositeTo.Value = dtpTo.Value
    End Sub
    ''' <summary>
    ''' Enter commits the typed selection by calling the SelectionChangeCommitted handler directly,
    ''' passing the key event as its argument.
    ''' </summary>
    Private Sub cmbSupplierName_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbSupplierName.KeyDown

        If e.KeyCode = Keys.Enter Then

            CombCustomer_SelectionChangeCommitted(cmbSupplierName, e)
            dtpFrom.Focus()

        End If

    End Sub
    ''' <summary>
    ''' For "All Suppliers" the statement button is disabled and no rows are coloured; for a single
    ''' supplier the paid rows are coloured and the statement is enabled. Here the all-time labels
    ''' get raw values and a Round result, so 120.5 - 20 shows "100.5", not the "100.500" format
    ''' used at load.
    ''' </summary>
    Private Sub CombCustomer_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbSupplierName.SelectionChangeCommitted
        If cmbSupplierName.SelectedValue = -1 Then
            FillGridCredit()
            FillGridReceipt()
            TotalDepositeByDate()

            btn_StatmentOfAccount.Enabled = False
            lblAllCreditAmount.Text = PaymentVoucher.ReturnAllPaymentCreditInformation(cmbSupplierName.SelectedValue, CB_ShowExtSupp.Checked)
            lblAllTotalDeposite.Text = (PaymentVoucher.ReturnPaymentAllTotalDepositeByDate(cmbSupplierName.SelectedValue, CB_ShowExtSupp.Checked))
            lblAllCAmmount.Text = Round(Val(lblAllCreditAmount.Text) - (Val(lblAllTotalDeposite.Text)), 3)
        Else
            FillGridCredit()
            ColorGrid()
            TotalDepositeByDate()
            btn_StatmentOfAccount.Enabled = True

            lblAllCreditAmount.Text = PaymentVoucher.ReturnAllPaymentCreditInformation(cmbSupplierName.SelectedValue, CB_ShowExtSupp.Checked)
            lblAllTotalDeposite.Text = (PaymentVoucher.ReturnPaymentAllTotalDepositeByDate(cmbSupplierName.SelectedValue, CB_ShowExtSupp.Checked))
            lblAllCAmmount.Text = Round(Val(lblAllCreditAmount.Text) - (Val(lblAllTotalDeposite.Text)), 3)
        End If
    End Sub

    ''' <summary>
    ''' Colours credit rows green in grid order while their running Payment_Value total stays within
    ''' lblTotalDeposite; a row that does not fit is skipped but later rows may still fit. E.g.
    ''' deposit 100 and rows 60, 50, 30 colour 60 and 30 (total 90).
    ''' </summary>
    Private Sub ColorGrid()
        If cmbSupplierName.SelectedValue = -1 Then
            Exit Sub
        End If
        TotalDepositeByDate()

        For i As Integer = 0 To dtCredit.Rows.Count - 1
            If SumOfCredit + dtCredit.Rows(i)("Payment_Value") <= Val(lblTotalDeposite.Text) Then

                SumOfCredit += dtCredit.Rows(i)("Payment_Value")

                GV_SupInfo.Rows(i).DefaultCellStyle.BackColor = Color.Green
            Else
                Continue For
            End If
        Next

        SumOfCredit = 0

    End Sub

    ''' <summary>
    ''' Adds into the field sum the Pymnt_Vouch_Val of each voucher whose EDesc is "Cheque" and
    ''' whose Deposite cell in GV_ReceiptV is False, pairing table row i with grid row i; opr picks
    ''' dtPamentDate or dtPament.
    ''' </summary>
    Private Sub Cheque()
        ' A VB array bound of Count gives Count + 1 slots, one for each row index used below.
        Dim ChequeAmount(dtPamentDate.Rows.Count) As Double
        Dim ChequeAmount2(dtPament.Rows.Count) As Double
        If cmbSupplierName.SelectedValue = -1 Then
            Exit Sub
        End If

        sum = 0

        If opr = 1 Then

            For i As Integer = 0 To dtPamentDate.Rows.Count - 1

                If dtPamentDate.Rows(i)("EDesc").ToString = "Cheque" Then
                    If GV_ReceiptV.Rows(i).Cells("Deposite").Value = False Then
                        ChequeAmount(i) += Val(dtPamentDate.Rows(i)("Pymnt_Vouch_Val").ToString)
                        sum += CDbl(ChequeAmount(i))
                    End If

                End If
            Next
        Else

            For i As Integer = 0 To dtPament.Rows.Count - 1

                If dtPament.Rows(i)("EDesc").ToString = "Cheque" Then
                    If GV_ReceiptV.Rows(i).Cells("Deposite").Value = False Then
                        ChequeAmount2(i) += Val(dtPament.Rows(i)("Pymnt_Vouch_Val").ToString)
                        sum += CDbl(ChequeAmount2(i))
                    End If

                End If
            Next

        End If

    End Sub


    ''' <summary>
    ''' Closing either deposit calendar switches Cheque to dtPamentDate for the rest of the form's
    ''' life, then reloads the vouchers and total.
    ''' </summary>
    Private Sub dtpDepositeTo_CloseUp(sender As Object, e As EventArgs) Handles dtpDepositeTo.CloseUp
        opr = 1

        FillGridReceipt()
        TotalDepositeByDate()
    End Sub
    Private Sub dtpDepositeTo_KeyDown(sender As Object, e As KeyEventArgs) Handles dtpDepositeTo.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmbSupplierName.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Also fires when dtpTo_ValueChanged copies its date into this picker.
    ''' </summary>
    Private Sub dtpDepositeTo_ValueChanged(sender As Object, e As EventArgs) Handles dtpDepositeTo.ValueChanged
        FillGridReceipt()
        TotalDepositeByDate()
    End Sub

    Private Sub dtpDepositeFrom_CloseUp(sender As Object, e As EventArgs) Handles dtpDepositeFrom.CloseUp
        opr = 1
        FillGridReceipt()
        TotalDepositeByDate()
    End Sub
    Private Sub dtpDepositeFrom_KeyDown(sender As Object, e As KeyEventArgs) Handles dtpDepositeFrom.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtpDepositeTo.Focus()
        End If
    End Sub

    Private Sub dtpDepositeFrom_ValueChanged(sender As Object, e As EventArgs) Handles dtpDepositeFrom.ValueChanged
        FillGridReceipt()
        TotalDepositeByDate()
    End Sub

    ''' <summary>
    ''' Only while ReplaceP1P2 is set, each key is turned into its character and added to
    ''' keyDownStrting before the comparison.
    ''' </summary>
    Private Sub buttCreditReport_KeyDown(sender As Object, e As KeyEventArgs) Handles Btn_CreditReport.KeyDown
        If ReplaceP1P2 = True Then
            keyDownStrting += GetAsciiCharacter(e.KeyCode)
            If keyDownStrting.Trim = My.Settings.FirstActiveCode Then
                CB_ShowExtSupp.Visible = True
            End If
        End If


    End Sub
    Public Declare Function ToAscii Lib "User32.dll" (ByVal uVirtKey As Integer, ByVal uScanCode As Integer, ByVal lpbKeyState() As Byte, ByVal lpChar() As Byte, ByVal uFlags As Integer) As Integer
    ''' <summary>
    ''' Fills a 256-byte array with the state of every virtual key, which ToAscii needs in order to
    ''' apply Shift and similar modifiers.
    ''' </summary>
    Public Declare Function GetKeyboardState Lib "User32.dll" (ByVal pbKeyState() As Byte) As Integer

    ''' <summary>
    ''' Takes the current keyboard state and converts the virtual key into one character. When
    ''' ToAscii writes no character or two characters, the function returns Nothing, which as a Char
    ''' is Chr(0).
    ''' </summary>
    Private Function GetAsciiCharacter(ByVal uVirtKey As Integer) As Char
        Dim lpKeyState(255) As Byte
        Dim lpChar(1) As Byte

        GetKeyboardState(lpKeyState)
        If ToAscii(uVirtKey, 0, lpKeyState, lpChar, 0) = 1 Then
            GetAsciiCharacter = Convert.ToChar(lpChar(0))
        Else
            GetAsciiCharacter = Nothing
        End If
    End Function

    ''' <summary>
    ''' Either state reloads the combo, which puts "All Suppliers" back at the top, and reloads the
    ''' credit grid for the new supplier type.
    ''' </summary>
    Private Sub chkShowExtSupp_CheckedChanged(sender As Object, e As EventArgs) Handles CB_ShowExtSupp.CheckedChanged
        If CB_ShowExtSupp.Checked = True Then
            SuppType = Enumerations.SupType.ExtSup

            SupplierName()
            FillGridCredit()
        Else
            SuppType = Enumerations.SupType.InnerSup
            SupplierName()
            FillGridCredit()
        End If

    End Sub

    ''' <summary>
    ''' Sends the credit range, the deposit total currently shown (from the deposit range) and the
    ''' combo text as the supplier name; the viewer is modal and disposed when it closes.
    ''' </summary>
    Private Sub buttCreditReport_Click(sender As Object, e As EventArgs) Handles Btn_CreditReport.Click

        Dim FormReport = New frmCrystal_ReportsViewer
        FormReport.r = POSBuissnes.PrintCrystalReport.PrintDebitReport(cmbSupplierName.SelectedValue,
                                                                       dtpFrom.Value.ToShortDateString(),
                                                                       dtpTo.Value.ToShortDateString(),
                                                                       Val(lblTotalDeposite.Text), cmbSupplierName.Text, CB_ShowExtSupp.Checked)
        FormReport.ShowDialog()
        FormReport.Dispose()

    End Sub

    ''' <summary>
    ''' Enabled only while a single supplier is selected; any error from building the report is
    ''' shown in a message box.
    ''' </summary>
    Private Sub btnStatmentOfAccount_Click(sender As Object, e As EventArgs) Handles btn_StatmentOfAccount.Click

        Try

            Dim frmReport As New frmCrystal_ReportsViewer
            frmReport.r = PrintCrystalReport.SupplierStatmentOfAccount(dtpFrom.Value.ToShortDateString(), dtpTo.Value.ToShortDateString(),
                                                                       cmbSupplierName.SelectedValue, My.Settings.UserId, CompID, LocalBranchNo)
            frmReport.ShowDialog()
            frmReport.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' VB's And binds tighter than Or, so the search runs for any key other than Shift, Alt or
    ''' Enter, or when the text is Nothing. Non-empty text rebinds the combo to name matches from a
    ''' call given only the text, with no sentinel row and no SuppType.
    ''' </summary>
    Private Sub txt_Supplier_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_Supplier.KeyUp
        If Not (e.KeyCode = Keys.Shift) And Not (e.KeyCode = Keys.ShiftKey) And Not (e.KeyCode = Keys.Menu) And Not (e.KeyCode = Keys.Enter) Or IsNothing(txt_Supplier.Text) Then

            If txt_Supplier.Text <> "" Then
                cmbSupplierName.DataSource = Supplier.GetSupplierInformations_BySupNm(txt_Supplier.Text).Tables(0)
                cmbSupplierName.DisplayMember = "Sup_Name"
                cmbSupplierName.ValueMember = "Sup_ID"
            Else
                ' Empty text restores the full list with its sentinel row, then refreshes the
                ' all-time labels for that selection.
                SupplierName()
                lblAllCreditAmount.Text = PaymentVoucher.ReturnAllPaymentCreditInformation(cmbSupplierName.SelectedValue, CB_ShowExtSupp.Checked)
                lblAllTotalDeposite.Text = (PaymentVoucher.ReturnPaymentAllTotalDepositeByDate(cmbSupplierName.SelectedValue, CB_ShowExtSupp.Checked))
                lblAllCAmmount.Text = Round(Val(lblAllCreditAmount.Text) - (Val(lblAllTotalDeposite.Text)), 3)

            End If
        Else

            ' Enter only moves focus to the combo; the grids change only once a selection is
            ' committed there.
            If e.KeyCode = Keys.Enter Then
                cmbSupplierName.Focus()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Starts the Windows on-screen keyboard only when none was started or the last one has exited;
    ''' Close releases the handle of the exited process before a new one replaces it.
    ''' </summary>
    Private Sub btn_KeyBoard1_Click(sender As Object, e As EventArgs) Handles btn_KeyBoard1.Click
        If oskProcess Is Nothing OrElse oskProcess.HasExited Then
            ' If the Windows On-Screen Keyboard is not running or has been closed, start it
            If oskProcess IsNot Nothing AndAlso oskProcess.HasExited Then
                ' Clean up the previous instance if it has exited
                oskProcess.Close()
            End If

            ' Start a new instance of the Windows On-Screen Keyboard
            oskProcess = Process.Start("osk")
        End If
    End Sub
End Class
