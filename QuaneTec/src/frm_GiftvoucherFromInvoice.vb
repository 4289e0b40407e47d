' Runs a form that issues a gift voucher for an amount typed or entered on an on-screen keypad,
' and saves it through POSBuissnes. Load fills the customer lists, shows the last voucher serial
' and draws a five-digit barcode from GetRandomNumber. The payment radio buttons keep paymentType
' in step, and BtnLogo_Click copies a chosen picture into Images\Users through SavingImage.
' btnPrintSave_Click checks the inputs in a fixed order, saves, prints and closes. The owner and
' phone fields look each other up so that either one can fill in the other.
Imports POSBuissnes
Imports System.IO
Imports System.Security.Cryptography


Public Class frm_GiftvoucherFromInvoice

    ''' <summary>
    ''' Upper limit on the length of txtValue for the keypad buttons, so keypad entry stops at 8
    ''' characters. Typing on the keyboard is not held to it.
    ''' </summary>
    Public oklength As Integer = 8
    ''' <summary>
    ''' Payment code passed to AddNew_GiftVoucher: 1 cash, 3 Visa, 4 Master, 5 cheque, 7 credit. It
    ''' starts at 1 to match a cash default.
    ''' </summary>
    Dim paymentType As Integer = 1
    ''' <summary>
    ''' Parent of the working directory at the time the form is built. Voucher pictures are copied
    ''' to and loaded from its Images\Users subfolder.
    ''' </summary>
    Dim mypath As New DirectoryInfo(Path.Combine(Environment.CurrentDirectory, ".."))
    ''' <summary>
    ''' Seeded from the clock ticks reduced below Int32.MaxValue so that the value fits CType to
    ''' Integer. GetRandomNumber uses it only for ranges of one value or fewer.
    ''' </summary>
    Dim objRandom As New System.Random(CType(System.DateTime.Now.Ticks Mod System.Int32.MaxValue, Integer))

    Public Sub New()

        ' This call is required by the designer.
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Shows the cheque number box only while cheque is chosen, and clears it when cheque is left,
    ''' so a stale number is not saved with another payment type.
    ''' </summary>
    Private Sub RBCheque_CheckedChanged(sender As Object, e As EventArgs) Handles RB_Cheque1.CheckedChanged
        If RB_Cheque1.Checked Then

            txtChequeNo.Visible = True
            lbl_ChequeNo.Visible = True
            txtChequeNo.Focus()
            paymentType = 5
        Else
            txtChequeNo.Visible = False
            lbl_ChequeNo.Visible = False
            txtChequeNo.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Shows the customer number and name pickers only for credit, and resets the name selection on
    ''' both transitions so no earlier customer carries over.
    ''' </summary>
    Private Sub RBCredit_CheckedChanged(sender As Object, e As EventArgs) Handles RB_Credit.CheckedChanged
        If RB_Credit.Checked Then
            txtCustomerNo.Visible = True
            lbl_CustName.Visible = True
            cmbCustomerName.Visible = True
            cmbCustomerName.SelectedIndex = -1
            txtCustomerNo.Focus()
            paymentType = 7
        Else
            txtCustomerNo.Visible = False
            lbl_CustName.Visible = False
            cmbCustomerName.Visible = False
            cmbCustomerName.SelectedIndex = -1
            txtCustomerNo.Clear()
        End If
    End Sub
    ''' <summary>
    ''' The Visa, Cash and Master handlers assign their code without testing Checked. Cheque and
    ''' credit assign theirs only in the checked branch.
    ''' </summary>
    Private Sub RBVISA_CheckedChanged(sender As Object, e As EventArgs) Handles RB_Visa1.CheckedChanged
        paymentType = 3
    End Sub
    Private Sub RBCash_CheckedChanged(sender As Object, e As EventArgs) Handles RB_Cash1.CheckedChanged
        paymentType = 1
    End Sub
    Private Sub RBMaster_CheckedChanged(sender As Object, e As EventArgs) Handles RB_Master.CheckedChanged
        paymentType = 4
    End Sub
    Private Sub frmGiftvoucherFromInvoice_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' txtOwner is a combo box bound to the customer table. Its SelectedValue, a Cust_ID, is
        ' saved as the customer id, and its text is saved as the owner name.
        txtOwner.DataSource = POSBuissnes.Customer.SelectAll_CustomerInformation(variables.CompID, variables.LocalBranchNo)
        txtOwner.ValueMember = "Cust_ID"
        txtOwner.DisplayMember = "Cust_Name"
        txtValue.Focus()
        txtDate.Text = DateTime.Now.Date.ToShortDateString()
        ' Shows the current last serial. The save reads the serial again and adds one, so this box
        ' is checked only for being non-empty.
        txtSN.Text = POSBuissnes.Unit.GetLastSrl_Voucher()
        Dim voucherBarcode As String = GetRandomNumber(10000, 99999)
        txtBarcode.Text = voucherBarcode
        cmbCustomerName.DataSource = POSBuissnes.Unit.dtGetCustomerName_GiftVoucher()
        cmbCustomerName.DisplayMember = "Cust_Name"
        cmbCustomerName.ValueMember = "Cust_ID"
        ' Attached after DataSource is set, so the selection changes made while the list binds do
        ' not copy a value into txtCustomerNo.
        AddHandler cmbCustomerName.SelectedIndexChanged, AddressOf cmbCustomerName_SelectedValueChanged

        lbldays.Text = modGame.ValidDate
        ' Centres the form in the working area of its screen. For example, a 1040-pixel-high area
        ' and a 500-pixel form give Top = r.Top + 520 - 250 = r.Top + 270. Halves with fractions
        ' are rounded when the Double is assigned to the Integer property.
        Dim r As Rectangle = Screen.FromControl(Me).WorkingArea
        Top = r.Top + (r.Height / 2 - Height / 2)
        Left = r.Left + (r.Width / 2 - Width / 2)
        SharedFunction.ChangeLanguage(Me)
    End Sub
    ''' <summary>
    ''' Returns an integer from Low to High inclusive, with no bias. It draws 32-bit values from the
    ''' cryptographic generator and rejects those at or above the largest multiple of the range. For
    ''' Low 10000 and High 99999: hi = 100000, range = 90000, and 2^32 mod 90000 = 77296, so bound =
    ''' 4294890000. A draw of 123456 gives 123456 mod 90000 = 33456, so the result is 43456.
    ''' </summary>
    Public Function GetRandomNumber(ByVal Low As Object, ByVal High As Object) As Integer
        Dim lo As Integer = CType(Low, Integer)
        Dim hi As Integer = CType((High + 1), Integer)
        Dim range As Long = CLng(hi) - CLng(lo)
        ' With one value or less in the range, the modulo step adds nothing. Random.Next(lo, hi)
        ' returns lo when hi equals lo + 1 or lo.
        If range <= 1 Then
            Return objRandom.Next(lo, hi)
        End If
        Dim bound As ULong = 4294967296UL - (4294967296UL Mod CULng(range))
        Dim buf(3) As Byte
        Using rng As RandomNumberGenerator = RandomNumberGenerator.Create()
            Do
                rng.GetBytes(buf)
                Dim v As ULong = BitConverter.ToUInt32(buf, 0)
                ' Draws at or above bound would make the low residues more likely, so they are
                ' thrown away and the loop draws again.
                If v < bound Then
                    Return CInt(CLng(lo) + CLng(v Mod CULng(range)))
                End If
            Loop
        End Using
    End Function
    Private Sub cmbCustomerName_TextChanged(sender As Object, e As EventArgs) Handles cmbCustomerName.TextChanged
        txtCustomerNo.Text = cmbCustomerName.ValueMember.ToString
    End Sub
    Private Sub BtnLogo_Click(sender As System.Object, e As System.EventArgs) Handles BtnLogo.Click
        Dim openDialog As New OpenFileDialog

        ' Four filter entries. FilterIndex is 1-based, so 4 picks All Files.
        openDialog.Filter = "Bitmap |*.bmp| JPG | *.jpg | GIF | *.gif | All Files|*.*"
        openDialog.FilterIndex = 4
        ' Puts the working directory back after the dialog. The fallback copies in SavingImage
        ' target the Images\Users folder.
        openDialog.RestoreDirectory = True

        If openDialog.ShowDialog = Windows.Forms.DialogResult.OK Then

            ' SavingImage returns the file name stored under Images\Users, or an empty string when
            ' the user declines to replace a picture or every copy fails.
            Dim img As String = SavingImage(Trim(openDialog.FileName))
            imgPath.Text = img

            Try
                ' Copies the image into a new Bitmap and disposes the loaded one. The file is
                ' therefore not left locked by Image.FromFile and can be replaced on the next
                ' pick. When img is empty, the path names the folder itself, FromFile throws, and
                ' the catch clears the preview.
                Using loaded As Image = Image.FromFile(mypath.FullName & "\Images\Users\" & img)
                    imgVoucher.Image = New Bitmap(loaded)
                End Using
                imgVoucher.ImageLocation = mypath.FullName & "\Images\Users\" & imgPath.Text
            Catch ex As Exception
                imgVoucher.Image = Nothing
            End Try

        End If
    End Sub
    ''' <summary>
    ''' Copies SourcePath into Images\Users, keeping the last segment of the path (split on a
    ''' backslash) as the name. A new folder gets the copy with no questions asked. An existing
    ''' folder that already holds that name first asks whether to overwrite, and a No returns an
    ''' empty string.
    ''' </summary>
    Private Function SavingImage(ByVal SourcePath As String) As String
        Dim part() As String
        part = Split(SourcePath, "\")
        Dim leng As Integer = part.Length
        Dim path As String = ""
        Dim imageFileName As String = ""
        path = mypath.FullName & "\Images\Users\"
        Dim pathdefault As String = mypath.FullName & "\Images\Users\"
        imageFileName = part(leng - 1)

        Dim Filespath As New DirectoryInfo(path)
        If Not Filespath.Exists Then
            Filespath.Create()
            File.Copy(SourcePath, path & imageFileName, True)
            Return imageFileName
        Else
            Dim targetPath As String = path & "\" & imageFileName
            If File.Exists(targetPath) Then
                Dim MyMsg1 As MsgBoxResult

                ' Both the Arabic test and the branch that follows it show the same Yes/No
                ' question with No as the default button. Choosing No ends with an empty result
                ' and nothing is copied.
                If modGame.InterfaceLanguage = modGame.InterfaceArabic Then
                    MyMsg1 = MessageBox.Show("اسم الصورة المدخلة قد تم استخدامه من قبل ! " & vbNewLine & "هل تريد استبدال الصورة القديمة بالصورة المختارة", _
                                             "استبدال الصورة", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, _
                                             MessageBoxOptions.RightAlign)
                    If MyMsg1 = Windows.Forms.DialogResult.Yes Then
                        Dim msg1 As New frm_Msg("تمت عملية استبدال الصورة القديمة بنجاح", False, 0)
                        msg1.ShowDialog()
                    Else
                        Return ""
                    End If
                ElseIf modGame.InterfaceLanguage = modGame.InterfaceArabic Then
                    MyMsg1 = MessageBox.Show(SharedFunction.ChangeMessages("Pictureisexisted") & Environment.NewLine & SharedFunction.ChangeMessages("DoyouwanttoreplacetheoldPicture"), _
                                             SharedFunction.ChangeMessages("Replacepicture"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, _
                                             MessageBoxOptions.RightAlign)
                    If MyMsg1 = Windows.Forms.DialogResult.Yes Then
                        Dim msg1 As New frm_Msg(SharedFunction.ChangeMessages("Picturereplacedhasbeensuccessful"), False, 0)
                        msg1.ShowDialog()
                    Else
                        Return ""
                    End If
                Else

                    MyMsg1 = MessageBox.Show(SharedFunction.ChangeMessages("Pictureisexisted") & Environment.NewLine & SharedFunction.ChangeMessages("DoyouwanttoreplacetheoldPicture"), _
                                             SharedFunction.ChangeMessages("Replacepicture"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, _
                                             MessageBoxOptions.RightAlign)
                    If MyMsg1 = Windows.Forms.DialogResult.Yes Then
                        Dim msg1 As New frm_Msg(SharedFunction.ChangeMessages("Picturereplacedhasbeensuccessful"), False, 0)
                        msg1.ShowDialog()
                    Else
                        Return ""
                    End If

                End If

            End If
            Try
                ' Overwrites any existing file of that name, because the user has either agreed or
                ' there was no clash.
                File.Copy(SourcePath, path & "\" & imageFileName, True)
                Return imageFileName
            Catch ex1 As Exception

                ' The first fallback retries the copy to the same name, built without the extra
                ' separator.
                Dim savedName As String = part(leng - 1)
                Try
                    File.Copy(SourcePath, path & savedName, True)
                Catch ex2 As Exception
                    ' If this copy fails too, or the name has no extension, no picture is kept.
                    Try
                        ' The last fallback renames the copy to the text in imgPath plus the part
                        ' of the file name after its first dot. imgPath still holds the previous
                        ' pick here, because BtnLogo_Click assigns it only after this function
                        ' returns. For example, "logo" and "photo.jpg" give "logo.jpg".
                        Dim part1() As String
                        part1 = Split(savedName, "\")
                        Dim leng1 As Integer = part1.Length
                        Dim part2() As String
                        part2 = Split(part1(leng1 - 1), ".")
                        Dim newname As String = Trim(imgPath.Text) & "." & part2(1)
                        File.Copy(SourcePath, path & newname, True)
                        savedName = newname
                    Catch ex3 As Exception
                        savedName = ""
                    End Try
                End Try

                Return savedName

            End Try
        End If
    End Function

    ''' <summary>
    ''' Validates in order and stops at the first problem: serial present, barcode present and
    ''' accepted by voucherBarcode_Validation, value present and above zero, then the cheque number
    ''' for cheque or the owner name for credit. Only after all checks pass is the voucher saved.
    ''' </summary>
    Private Sub btnPrintSave_Click(sender As Object, e As EventArgs) Handles Btn_PrintSave.Click
        If txtSN.Text.Trim = "" Then
            Dim msg As New frm_Msg(SharedFunction.ChangeMessages("connectionerrorpleasereruntheprogram"), False, 0)
            msg.ShowDialog()
            Exit Sub
        ElseIf txtBarcode.Text.Trim = "" Then
            Dim msg As New frm_Msg(SharedFunction.ChangeMessages("pleasegenerateanewbarcode"), False, 0)
            msg.ShowDialog()
            Exit Sub
        ElseIf Unit.voucherBarcode_Validation(txtBarcode.Text) = False Then
            Dim msg As New frm_Msg(SharedFunction.ChangeMessages("pleasegenerateanewbarcode"), False, 0)
            msg.ShowDialog()
            Exit Sub

        ElseIf txtValue.Text.Trim = "" Then
            Dim msg As New frm_Msg(SharedFunction.ChangeMessages("pleaseenterthevaluethatisgreaterthanzero"), False, 0)
            msg.ShowDialog()
            txtValue.Focus()
            Exit Sub
        ElseIf CDbl(txtValue.Text.Trim) <= 0 Then
            Dim msg As New frm_Msg("please enter the value that is greater than zero", False, 0)
            msg.ShowDialog()
            txtValue.Focus()
            Exit Sub
        ElseIf RB_Cheque1.Checked = True Then
            If txtChequeNo.Text.Trim = "" Then
                Dim msg As New frm_Msg(SharedFunction.ChangeMessages("pleaseenterachequenumber"), False, 0)
                msg.ShowDialog()
                txtChequeNo.Focus()
                Exit Sub
            End If
        ElseIf RB_Credit.Checked = True Then
            ' Credit payment is checked through the owner combo text, not through txtCustomerNo.
            If txtOwner.Text.Trim = "" Then
                Dim msg As New frm_Msg(SharedFunction.ChangeMessages("pleaseenterthecustomernameorchoosehimherfromthelist"), False, 0)
                msg.ShowDialog()
                txtOwner.Focus()
                Exit Sub
            End If
        End If
        Dim gvClass As New POSBuissnes.GiftVoucher

        Dim newDate As DateTime = New DateTime(Convert.ToInt32(txtDate.Value.Year), Convert.ToInt32(txtDate.Value.Month), Convert.ToInt32(txtDate.Value.Day))
        ' The serial is read again at save time, one past the current last serial, rather than
        ' taken from txtSN.
        Dim v_sn As Integer = POSBuissnes.Unit.GetLastSrl_Voucher() + 1
        ' Saves the owner text as the name, the owner combo's SelectedValue as the customer id,
        ' the picture name from imgPath and the current paymentType. The cheque text is cleared
        ' whenever cheque is not chosen.
        Dim ok As Integer = gvClass.AddNew_GiftVoucher(v_sn, txtBarcode.Text, txtOwner.Text, txtPhone.Text, CDbl(txtValue.Text), DateTime.Now, My.Settings.UserId, txtCustFax.Text, imgPath.Text, CStr(txtOwner.SelectedValue), paymentType, txtChequeNo.Text)
        ' 0 means saved, which shows a message, prints the voucher and closes the form. -1 reports
        ' the name as already used, and 1 reports a failed save. In both of those cases the form
        ' stays open for another try.
        If ok = 0 Then

            Dim msg As New frm_Msg(SharedFunction.ChangeMessages("SaveComplitedSuccesfully"), False, 0)
            msg.ShowDialog()
            POSBuissnes.PrintCrystalReport.PrintGiftVoucher()
            Me.Close()
        ElseIf ok = -1 Then
            Dim msg As New frm_Msg(SharedFunction.ChangeMessages("WorningThisnameAlreadyUsed"), False, 0)
            msg.ShowDialog()
            Exit Sub
        ElseIf ok = 1 Then
            Dim msg As New frm_Msg(SharedFunction.ChangeMessages("SaveFail"), False, 0)
            msg.ShowDialog()
            Exit Sub
        End If

    End Sub
    Private Sub btnExit1_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Exit1.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Draws a new five-digit barcode. Save checks the result again with voucherBarcode_Validation
    ''' and asks for a new one if it is rejected.
    ''' </summary>
    Private Sub btnGenerate_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Generate.Click
        Dim voucherBarcode As String = GetRandomNumber(10000, 99999)
        txtBarcode.Text = voucherBarcode
    End Sub

    ''' <summary>
    ''' Wired in Load with AddHandler, not with Handles. Keeps the number box in step with the
    ''' customer picked by name.
    ''' </summary>
    Private Sub cmbCustomerName_SelectedValueChanged(sender As Object, e As EventArgs)
        txtCustomerNo.Text = cmbCustomerName.SelectedValue
    End Sub
    Private Sub txtValue_KeyDown(sender As Object, e As KeyEventArgs) Handles txtValue.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtOwner.Focus()
            txtOwner.SelectAll()
        End If
    End Sub

    Private Sub txtValue_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtValue.KeyPress
        gModule.numeric_(txtValue, e, gModule.ValidType.Dob)
    End Sub

    Private Sub txtCustomerNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCustomerNo.KeyPress
        gModule.numeric_(txtCustomerNo, e, gModule.ValidType.Dob)
    End Sub

    ''' <summary>
    ''' Enter selects the customer by number. CInt fails on empty or non-numeric text, and a number
    ''' with no match leaves SelectedIndex at -1, which is thrown here on purpose. Both cases
    ''' therefore end in the same invalid-number message.
    ''' </summary>
    Private Sub txtCustomerNo_KeyUp(sender As Object, e As KeyEventArgs) Handles txtCustomerNo.KeyUp
        If e.KeyCode = Keys.Enter Then
            Try
                cmbCustomerName.SelectedValue = CInt(txtCustomerNo.Text)
                If cmbCustomerName.SelectedIndex = -1 Then Throw New ArgumentException("txtCustomerNo")
            Catch ex As Exception
                Dim msg As New frm_Msg(SharedFunction.ChangeMessages("customernumberisinvalid"), False, 0)
                msg.ShowDialog()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Button12 adds "1" and Button11 adds "2". Each digit button appends only while the text is
    ''' shorter than oklength and then gives focus back to txtValue.
    ''' </summary>
    Private Sub button1_Click(sender As System.Object, e As System.EventArgs) Handles Button12.Click
        If txtValue.Text.Length < oklength Then
            txtValue.Text &= "1"
        End If
        txtValue.Focus()
    End Sub
    Private Sub button2_Click(sender As System.Object, e As System.EventArgs) Handles Button11.Click
        If txtValue.Text.Length < oklength Then
            txtValue.Text &= "2"
        End If
        txtValue.Focus()
    End Sub
    Private Sub button3_Click(sender As System.Object, e As System.EventArgs) Handles button3.Click
        If txtValue.Text.Length < oklength Then
            txtValue.Text &= "3"
        End If
        txtValue.Focus()
    End Sub
    Private Sub button4_Click(sender As System.Object, e As System.EventArgs) Handles button4.Click
        If txtValue.Text.Length < oklength Then
            txtValue.Text &= "4"
        End If
        txtValue.Focus()
    End Sub
    Private Sub button5_Click(sender As System.Object, e As System.EventArgs) Handles button5.Click
        If txtValue.Text.Length < oklength Then
            txtValue.Text &= "5"
        End If
        txtValue.Focus()
    End Sub

    Private Sub button6_Click(sender As System.Object, e As System.EventArgs) Handles button6.Click
        If txtValue.Text.Length < oklength Then
            txtValue.Text &= "6"
        End If
        txtValue.Focus()
    End Sub

    Private Sub button7_Click(sender As System.Object, e As System.EventArgs) Handles button7.Click
        If txtValue.Text.Length < oklength Then
            txtValue.Text &= "7"
        End If
        txtValue.Focus()
    End Sub
    Private Sub button8_Click(sender As System.Object, e As System.EventArgs) Handles button8.Click
        If txtValue.Text.Length < oklength Then
            txtValue.Text &= "8"
        End If
        txtValue.Focus()
    End Sub
    Private Sub button9_Click(sender As System.Object, e As System.EventArgs) Handles button9.Click
        If txtValue.Text.Length < oklength Then
            txtValue.Text &= "9"
        End If
        txtValue.Focus()
    End Sub
    ''' <summary>
    ''' Zero is ignored on an empty value, so the keypad never starts an amount with a leading zero.
    ''' A decimal such as "0.5" starts with the point button.
    ''' </summary>
    Private Sub button0_Click(sender As System.Object, e As System.EventArgs) Handles button0.Click
        If txtValue.Text.Length < oklength Then
            If txtValue.Text.Length = 0 Then
            Else
                txtValue.Text &= "0"
            End If

        End If
        txtValue.Focus()
    End Sub

    ''' <summary>
    ''' Wired to buttonc. Removes the last character, does nothing when the value is empty, and
    ''' returns focus to txtValue.
    ''' </summary>
    Private Sub Backspace_Click(sender As System.Object, e As System.EventArgs) Handles buttonc.Click
        If txtValue.Text.Length = 0 Then
        Else
            txtValue.Text = txtValue.Text.Substring(0, txtValue.Text.Length - 1)
        End If
        txtValue.Focus()
    End Sub

    ''' <summary>
    ''' Clears a lone "0." in one step, since Button10 inserts it as a unit, and otherwise removes
    ''' the last character.
    ''' </summary>
    Private Sub buttonc_Click(sender As System.Object, e As System.EventArgs)
        If txtValue.Text = "0." Then txtValue.Text = ""
        If txtValue.Text.Length = 0 Then
            Exit Sub
        Else
            txtValue.Text = txtValue.Text.Substring(0, txtValue.Text.Length - 1)
        End If
    End Sub

    ''' <summary>
    ''' Adds a single decimal point. An empty value becomes "0.", "12" becomes "12.", and "12.5" is
    ''' left as it is. At oklength characters nothing changes.
    ''' </summary>
    Private Sub Button10_Click(sender As System.Object, e As System.EventArgs) Handles Button10.Click
        If txtValue.Text.Length < oklength Then
            If txtValue.Text = "" Then txtValue.Text = "0."
            If Not txtValue.Text.Contains(".") Then
                txtValue.Text &= "."
            End If
        End If
        txtValue.Focus()
    End Sub

    ''' <summary>
    ''' Enter acts as Tab and moves focus to the next control.
    ''' </summary>
    Private Sub frmGiftvoucherFromInvoice_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub txtOwner_KeyDown(sender As Object, e As KeyEventArgs) Handles txtOwner.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtPhone.Focus()
            txtPhone.SelectAll()
        End If
    End Sub

    Private Sub txtOwner_TextChanged(sender As Object, e As EventArgs) Handles txtOwner.TextChanged

    End Sub

    Private Sub txtPhone_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPhone.KeyDown
        If e.KeyCode = Keys.Enter Then
            Btn_PrintSave.Focus()
        End If
    End Sub

    Private Sub txtPhone_TextChanged(sender As Object, e As EventArgs) Handles txtPhone.TextChanged

    End Sub

    Private Sub lbldays_Click(sender As Object, e As EventArgs) Handles lbldays.Click

    End Sub

    Private Sub txtOwner_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtOwner.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Fills the phone from column 5 of the selected customer's record. Any failure, such as no
    ''' rows or a value that is not an id, is swallowed and the phone is left as it was.
    ''' </summary>
    Private Sub txtOwner_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles txtOwner.SelectionChangeCommitted
        Try
            Dim dt As DataSet = Customer.GetCustomerInformations_ByID(CInt(txtOwner.SelectedValue), variables.CompID, variables.LocalBranchNo)
            txtPhone.Text = dt.Tables(0).Rows(0).Item(5).ToString
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Looks up a customer by the entered phone and copies column 3 into the owner text. An empty
    ''' phone skips the lookup, and a phone with no match leaves the owner unchanged because the
    ''' error is swallowed.
    ''' </summary>
    Private Sub txtPhone_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtPhone.Validating
        If txtPhone.Text.Trim = "" Then Exit Sub
        Try
            Dim dt As DataSet = POSBuissnes.Customer.GetCustomerInformations_ByPhone(txtPhone.Text, variables.CompID, variables.LocalBranchNo)
            txtOwner.Text = dt.Tables(0).Rows(0).Item(3).ToString
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtCustomerNo_TextChanged(sender As Object, e As EventArgs) Handles txtCustomerNo.TextChanged

    End Sub
End Class
