' Records a gift voucher sale and prints it. On load the form fills two customer lists, shows the
' last voucher serial and draws a five-digit barcode. The amount is typed or entered on the
' keypad, and the payment radio buttons set paymentType and show the cheque or customer fields. An
' optional picture is copied into Images\Users under the parent of the working directory, and its
' bare file name is kept in imgPath.Text. The save button checks the fields in a fixed order,
' stops at the first failure, hands everything to GiftVoucher.AddNew_GiftVoucher, then prints and
' closes when the result is 0.
Imports System.ComponentModel
Imports System.IO
Imports System.Security.Cryptography
Imports POSBuissnes
Imports POSDataAccess


Public Class frm_Giftvoucher


    ''' <summary>
    ''' Caps the keypad buttons at 8 characters in txtValue. Typing on the keyboard is filtered by
    ''' numeric_ instead and is not checked against this length.
    ''' </summary>
    Public oklength As Integer = 8
    ''' <summary>
    ''' Starts at 1 and is overwritten by whichever payment radio handler runs last. The value is
    ''' sent unchanged to AddNew_GiftVoucher as the payment type.
    ''' </summary>
    Dim paymentType As Integer = 1
    ''' <summary>
    ''' Parent of the working directory as it was when the form was built. SavingImage and
    ''' BtnLogo_Click both build the Images\Users path from it, so they must agree on this base.
    ''' </summary>
    Private mypath As New DirectoryInfo(Path.Combine(Environment.CurrentDirectory, ".."))

    Private objRandom As New Random(DateTime.Now.Ticks Mod Integer.MaxValue)
    ''' <summary>
    ''' Cryptographic source for GetRandomNumber, which fills each voucher barcode.
    ''' </summary>
    Private ReadOnly barcodeRng As RandomNumberGenerator = RandomNumberGenerator.Create()


    Public Sub New()

        Call ChangeLayoutLanguage() ' change fonts and direction  & automatic change tips language
        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Runs on both check and uncheck. Clearing the cheque number on uncheck matters because
    ''' txtChequeNo.Text is always passed to the save call, so other payment types store an empty
    ''' cheque number.
    ''' </summary>
    Private Sub RBCheque_CheckedChanged(sender As Object, e As EventArgs) Handles RB_Cheque.CheckedChanged
        If RB_Cheque.Checked Then
            txtChequeNo.Visible = True
            lbl_ChequeNo.Visible = True
            txtChequeNo.Focus()
            paymentType = frmPayment.PaymentsTypes.Cheque ' return the right value if the user choose cheque mode

        Else
            txtChequeNo.Visible = False
            lbl_ChequeNo.Visible = False
            txtChequeNo.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Shows or hides the customer number and name picker and resets the selection both ways. The
    ''' customer ID actually saved comes from txtOwner.SelectedValue, not from these fields.
    ''' </summary>
    Private Sub RBCredit_CheckedChanged(sender As Object, e As EventArgs) Handles RB_Credit.CheckedChanged
        If RB_Credit.Checked Then
            txtCustomerNo.Visible = True
            lbl_CustName.Visible = True
            cmbCustomerName.Visible = True
            cmbCustomerName.SelectedIndex = -1
            txtCustomerNo.Focus()
            paymentType = frmPayment.PaymentsTypes.Credit ' return the right value if the user choose credit mode

        Else
            txtCustomerNo.Visible = False
            lbl_CustName.Visible = False
            cmbCustomerName.Visible = False
            cmbCustomerName.SelectedIndex = -1
            txtCustomerNo.Clear()
        End If
    End Sub

    Private Sub RBVISA_CheckedChanged(sender As Object, e As EventArgs) Handles RB_VISA.CheckedChanged
        paymentType = frmPayment.PaymentsTypes.Visa
    End Sub
    Private Sub RBCash_CheckedChanged(sender As Object, e As EventArgs) Handles RB_Cash.CheckedChanged
        paymentType = frmPayment.PaymentsTypes.Cash
    End Sub
    Private Sub RBMaster_CheckedChanged(sender As Object, e As EventArgs) Handles RB_Master.CheckedChanged
        paymentType = frmPayment.PaymentsTypes.Master
    End Sub

    Private Sub frmGiftvoucher_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        VisibleBtn(Me, MdiParent)

    End Sub

    Private Sub frmGiftvoucher_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtOwner.DataSource = Customer.SelectAll_CustomerInformationByID(CompID, LocalBranchNo)
        txtOwner.ValueMember = "Cust_ID"
        txtOwner.DisplayMember = "Cust_Name"
        txtValue.Focus()
        txtDate.Text = DateTime.Now.Date.ToShortDateString
        ' Shows the last stored serial as returned. btnPrintSave_Click does not read this box for
        ' the serial; it only requires it to be non-empty and asks Unit for the serial again.
        txtSN.Text = Unit.GetLastSrl_Voucher()
        ' Integer result in 10000..99999 converted to text, so the barcode always has five digits.
        Dim barcode As String = GetRandomNumber(10000, 99999)
        txtBarcode.Text = barcode

        cmbCustomerName.DataSource = Unit.dtGetCustomerName_GiftVoucher()
        cmbCustomerName.DisplayMember = "Cust_Name"
        cmbCustomerName.ValueMember = "Cust_ID"
        With cmbCustomerName
            ' Attached only after the data source and members are set, so selection changes raised
            ' while the list is being bound do not reach the handler.
            AddHandler .SelectedIndexChanged, AddressOf cmbCustomerName_SelectedValueChanged
        End With
        lbldays.Text = ValidDate
        ' Centres the form in the working area of the screen it is on. For example, a working area
        ' 1040 high starting at 0 and a form 600 high give Top = 0 + CInt(520 - 300) = 220.
        Dim theScreen As Rectangle = Screen.FromControl(Me).WorkingArea
        Me.Top = theScreen.Top + CInt((theScreen.Height / 2) - (Me.Height / 2))
        Me.Left = theScreen.Left + CInt((theScreen.Width / 2) - (Me.Width / 2))
        '------------------------------------
        Call ChangeLanguage(Me)
        '------------------------------------
    End Sub
    ''' <summary>
    ''' Returns a uniform integer in Low..High inclusive. It uses rejection sampling over unsigned
    ''' 32-bit draws from barcodeRng and throws when High is below Low. For 10000..99999 the range
    ''' is 90000.
    ''' </summary>
    Public Function GetRandomNumber(ByVal Low As Object, ByVal High As Object) As Integer
        Dim lowValue As Integer = CInt(Low)
        Dim range As Long = CLng(High) - lowValue + 1
        If range <= 0 Then
            Throw New ArgumentOutOfRangeException("Low")
        End If
        ' Largest multiple of range not above 2^32. Draws at or past it are redrawn so every
        ' remainder is equally likely. For range 90000: 4294967296 \ 90000 = 47721, and 47721 *
        ' 90000 = 4294890000.
        Dim limit As Long = (4294967296L \ range) * range
        Dim buffer(3) As Byte
        Dim sample As Long
        Do
            barcodeRng.GetBytes(buffer)
            sample = BitConverter.ToUInt32(buffer, 0)
        Loop While sample >= limit
        Return CInt(lowValue + (sample Mod range))
    End Function

    Private Sub cmbCustomerName_TextChanged(sender As Object, e As EventArgs) Handles cmbCustomerName.TextChanged
        txtCustomerNo.Text = cmbCustomerName.ValueMember.ToString()
    End Sub

    ''' <summary>
    ''' Filter index 4 is the All Files entry. SavingImage returns the bare file name, or an empty
    ''' string when the user declines an overwrite or the copy fails.
    ''' </summary>
    Private Sub BtnLogo_Click(sender As Object, e As EventArgs) Handles BtnLogo.Click
        Dim openDialog As New OpenFileDialog
        ' Set the file dialog to filter for graphics files.
        openDialog.Filter =
                    "Bitmap |*.bmp| JPG | *.jpg | GIF | *.gif | All Files|*.*"
        openDialog.FilterIndex = 4
        openDialog.RestoreDirectory = True

        If openDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Dim returnPath As String = SavingImage(Trim(openDialog.FileName))
            imgPath.Text = returnPath
            Try
                ' An empty name or an unreadable file lands in the Catch and clears the preview,
                ' but imgPath.Text keeps what SavingImage returned.
                imgVoucher.Image = System.Drawing.Image.FromFile(mypath.FullName + "\Images\Users\" + returnPath)
                imgVoucher.ImageLocation = mypath.FullName + "\Images\Users\" + imgPath.Text
            Catch ex As Exception
                imgVoucher.Image = Nothing
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Copies the chosen picture into Images\Users and returns the name it was saved under. A
    ''' missing folder is created and the file copied at once. An existing file of the same name
    ''' needs a Yes in an Arabic or English prompt, chosen by InterfaceLanguage, before it is
    ''' overwritten.
    ''' </summary>
    Private Function SavingImage(ByVal SourcePath As String) As String
        ' Handle Creating Directory 
        Dim SplitsPath() As String = Split(SourcePath, "\")
        Dim Len As Integer = SplitsPath.Length
        Dim SaveFolderPath As String = ""
        Dim FileName As String = ""
        SaveFolderPath = mypath.FullName + "\Images\Users\"
        Dim Users_FolderPath As String = mypath.FullName + "\Images\Users\"
        ' File name is the last backslash-separated part, so C:\pics\logo.jpg gives logo.jpg.
        ' Pictures from different folders with the same name therefore collide.
        FileName = SplitsPath(Len - 1)
        Dim di As New IO.DirectoryInfo(SaveFolderPath)
        If Not di.Exists Then
            ' If the directory doesn't exist, create it.
            di.Create()
            ' after creating the folder  copy the image to the new folder  
            System.IO.File.Copy(SourcePath, SaveFolderPath + FileName, True)
            Return FileName
        Else
            Dim SaveEXisted As String = SaveFolderPath + "\" + FileName
            If System.IO.File.Exists(SaveEXisted) Then
                Dim MsgResult As MsgBoxResult
                If InterfaceLanguage = InterfaceArabic Then
                    MsgResult = MessageBox.Show("اسم الصورة المدخلة قد تم استخدامه من قبل ! " & Environment.NewLine & "هل تريد استبدال الصورة القديمة بالصورة المختارة", "استبدال الصورة", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
                    ' The success notice is shown before the copy below runs, so a later copy
                    ' failure still falls into the Catch.
                    If MsgResult = MsgBoxResult.Yes Then
                        Dim labletxt As String = "تمت عملية استبدال الصورة القديمة بنجاح"
                        Dim msgForm As New frm_Msg(labletxt, False, 0)
                        msgForm.ShowDialog()
                    Else
                        ' Declining returns an empty name, so the caller shows no picture and
                        ' saves none.
                        Return ""
                    End If
                Else
                    MsgResult = MessageBox.Show("Picture is existed ! " & Environment.NewLine & "Do you want to replace the old Picture ?", "Replace picture!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
                    If MsgResult = MsgBoxResult.Yes Then
                        Dim labletxt As String = "Picture replaced has been successful"
                        Dim msgForm As New frm_Msg(labletxt, False, 0)
                        msgForm.ShowDialog()
                    Else
                        Return ""
                    End If
                End If
            End If
        End If
        ' Overwrite is set to True, so an accepted replacement replaces the stored picture.
        Try
            ' copy the image to the folder  
            System.IO.File.Copy(SourcePath, SaveFolderPath + "\" + FileName, True)
            Return FileName
        Catch ex As Exception
            ' If copying into Images\Users fails, the picture is copied under its bare name into
            ' the current working directory instead. An empty name is returned, as the caller
            ' only looks under Images\Users.
            Dim returnFileName As String = SplitsPath(Len - 1)
            Try
                System.IO.File.Copy(SourcePath, returnFileName, True)
                Return ""

            Catch ex2 As Exception
                Try
                    Dim allSplitsPath() As String = Split(returnFileName, "\")
                    Dim length2 As Integer = allSplitsPath.Length
                    Dim arraySlash() As String = Split(allSplitsPath(length2 - 1), ".")
                    Dim newName As String = Trim(imgPath.Text) + "." + arraySlash(1)
                    My.Computer.FileSystem.RenameFile(SourcePath, SourcePath)
                    System.IO.File.Copy(SourcePath, returnFileName, True)
                Catch ex3 As Exception
                End Try

                Return ""
            End Try

        End Try
    End Function
    ''' <summary>
    ''' Checks run in order: serial present, barcode present and accepted by
    ''' Unit.voucherBarcode_Validation, amount present and above zero, cheque number for cheque
    ''' payments, owner for credit. Each failure shows a ChangeMessages text and exits without
    ''' saving.
    ''' </summary>
    Private Sub btnPrintSave_Click(sender As Object, e As EventArgs) Handles Btn_PrintSave.Click
        If txtSN.Text.Trim = "" Then
            Dim labletxt As String = ChangeMessages("connectionerrorpleasereruntheprogram")
            Dim msgForm As New frm_Msg(labletxt, False, 0)
            msgForm.ShowDialog()
            Exit Sub
        End If

        If txtBarcode.Text.Trim = "" Then
            Dim labletxt As String = ChangeMessages("pleasegenerateanewbarcode")
            Dim msgForm As New frm_Msg(labletxt, False, 0)
            msgForm.ShowDialog()
            Exit Sub
        End If
        ' A false result sends the user to Btn_Generate for a different barcode. The text box
        ' itself is not changed here.
        If Not Unit.voucherBarcode_Validation(txtBarcode.Text) Then
            Dim labletxt As String = ChangeMessages("pleasegenerateanewbarcode")
            Dim msgForm As New frm_Msg(labletxt, False, 0)
            msgForm.ShowDialog()
            Exit Sub
        End If
        If txtValue.Text.Trim = "" Then
            Dim labletxt As String = ChangeMessages("pleaseenterthevaluethatisgreaterthanzero")
            Dim msgForm As New frm_Msg(labletxt, False, 0)
            msgForm.ShowDialog()
            txtValue.Focus()
            Exit Sub
        End If
        ' Zero and negative values are rejected here.
        If CDbl(txtValue.Text.Trim) <= 0 Then
            Dim labletxt As String = ChangeMessages("pleaseenterthevaluethatisgreaterthanzero")
            Dim msgForm As New frm_Msg(labletxt, False, 0)
            msgForm.ShowDialog()
            txtValue.Focus()
            Exit Sub
        End If
        If RB_Cheque.Checked Then
            If txtChequeNo.Text.Trim = "" Then
                Dim labletxt As String = ChangeMessages("pleaseenterachequenumber")
                Dim msgForm As New frm_Msg(labletxt, False, 0)
                msgForm.ShowDialog()
                txtChequeNo.Focus()
                Exit Sub

            End If

        End If
        ' For credit sales the owner name must be typed or picked. Other payment types may save
        ' with an empty owner.
        If RB_Credit.Checked Then
            If txtOwner.Text.Trim = "" Then
                Dim labletxt As String = ChangeMessages("pleaseenterthecustomernameorchoosehimherfromthelist")
                Dim msgForm As New frm_Msg(labletxt, False, 0)
                msgForm.ShowDialog()
                txtOwner.Focus()
                Exit Sub
            End If
        End If


        Dim returnValue As Integer
        Dim ObjGift As New GiftVoucher
        Dim ExpiredDate_Dtm As New DateTime(Convert.ToInt32(txtDate.Value.Year), Convert.ToInt32(txtDate.Value.Month), Convert.ToInt32(txtDate.Value.Day))


        ' Serial is read again at save time and incremented. A stored last serial of 41 gives 42,
        ' whatever txtSN shows.
        Dim DefaultSerial As Integer = Unit.GetLastSrl_Voucher() + 1

        ' CStr of SelectedValue gives the chosen Cust_ID, or an empty string when the owner was
        ' typed rather than picked. imgPath.Text is empty when no picture was stored.
        returnValue = ObjGift.AddNew_GiftVoucher(DefaultSerial, txtBarcode.Text, txtOwner.Text, txtPhone.Text, CDbl(txtValue.Text),
                                                   DateTime.Now, My.Settings.UserId, txtCustFax.Text, imgPath.Text, CStr(txtOwner.SelectedValue), paymentType, txtChequeNo.Text)
        ' 0 means saved: confirm, print, and close the form. -1 and 1 each show their own message
        ' and keep the form open. Any other value shows nothing.
        If returnValue = 0 Then
            Dim labletxt As String = ChangeMessages("SaveComplitedSuccesfully")
            Dim msgForm As New frm_Msg(labletxt, False, 0)
            msgForm.ShowDialog()
            ''''''''''''''print voucher'''''''''''''''

            PrintCrystalReport.PrintGiftVoucher()
            Me.Close()
        Else
            If returnValue = -1 Then
                Dim labletxt As String = ChangeMessages("WorningThisnameAlreadyUsed")
                Dim msgForm As New frm_Msg(labletxt, False, 0)
                msgForm.ShowDialog()
            ElseIf returnValue = 1 Then
                Dim labletxt As String = ChangeMessages("SaveFail")
                Dim msgForm As New frm_Msg(labletxt, False, 0)
                msgForm.ShowDialog()
            End If

        End If
    End Sub


    Private Sub btnExit1_Click(sender As Object, e As EventArgs) Handles Btn_Exit1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Draws a fresh barcode in the same 10000..99999 range as on load.
    ''' </summary>
    Private Sub btnGenerate_Click(sender As Object, e As EventArgs) Handles Btn_Generate.Click
        Dim barcode As String = GetRandomNumber(10000, 99999)
        txtBarcode.Text = barcode
    End Sub
    ''' <summary>
    ''' Wired in frmGiftvoucher_Load. Copies the selected Cust_ID into the number box; when nothing
    ''' is selected, CStr gives an empty string.
    ''' </summary>
    Private Sub cmbCustomerName_SelectedValueChanged(sender As Object, e As EventArgs)
        txtCustomerNo.Text = CStr(cmbCustomerName.SelectedValue)
    End Sub

    Private Sub txtValue_KeyDown(sender As Object, e As KeyEventArgs) Handles txtValue.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtOwner.Focus()
            txtOwner.SelectAll()
        End If
    End Sub

    Private Sub txtValue_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValue.KeyPress
        Call numeric_(txtValue, e, ValidType.Dob)
    End Sub

    Private Sub txtCustomerNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCustomerNo.KeyPress
        Call numeric_(txtCustomerNo, e, ValidType.Dob)
    End Sub
    ''' <summary>
    ''' Enter looks up the typed number in the name list. Non-numeric text makes CInt throw, and an
    ''' unknown ID leaves SelectedIndex at -1, which is turned into an exception. Both end in the
    ''' same "invalid number" message.
    ''' </summary>
    Private Sub txtCustomerNo_KeyUp(sender As Object, e As KeyEventArgs) Handles txtCustomerNo.KeyUp
        If e.KeyCode = Keys.Enter Then
            Try
                cmbCustomerName.SelectedValue = CInt(txtCustomerNo.Text)
                If cmbCustomerName.SelectedIndex = -1 Then Throw New ArgumentException("txtCustomerNo")
            Catch ex As Exception
                Dim labletxt As String = ChangeMessages("customernumberisinvalid")
                Dim msgForm As New frm_Msg(labletxt, False, 0)
                msgForm.ShowDialog()
                Exit Sub
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Each digit button appends only while the text is shorter than oklength, so "1234567" takes
    ''' one more digit and "12345678" takes none. Focus returns to txtValue so keyboard typing can
    ''' continue.
    ''' </summary>
    Private Sub button1_Click(sender As Object, e As EventArgs) Handles Button12.Click
        If txtValue.Text.Length < oklength Then txtValue.Text += "1"
        txtValue.Focus()
    End Sub

    Private Sub button2_Click(sender As Object, e As EventArgs) Handles Button11.Click
        If txtValue.Text.Length < oklength Then txtValue.Text += "2"
        txtValue.Focus()
    End Sub

    Private Sub button3_Click(sender As Object, e As EventArgs) Handles button3.Click
        If txtValue.Text.Length < oklength Then txtValue.Text += "3"
        txtValue.Focus()
    End Sub

    Private Sub button4_Click(sender As Object, e As EventArgs) Handles button4.Click
        If txtValue.Text.Length < oklength Then txtValue.Text += "4"
        txtValue.Focus()
    End Sub

    Private Sub button5_Click(sender As Object, e As EventArgs) Handles button5.Click
        If txtValue.Text.Length < oklength Then txtValue.Text += "5"
        txtValue.Focus()
    End Sub

    Private Sub button6_Click(sender As Object, e As EventArgs) Handles button6.Click
        If txtValue.Text.Length < oklength Then txtValue.Text += "6"
        txtValue.Focus()
    End Sub

    Private Sub button7_Click(sender As Object, e As EventArgs) Handles button7.Click
        If txtValue.Text.Length < oklength Then txtValue.Text += "7"
        txtValue.Focus()
    End Sub

    Private Sub button8_Click(sender As Object, e As EventArgs) Handles button8.Click
        If txtValue.Text.Length < oklength Then txtValue.Text += "8"
        txtValue.Focus()
    End Sub

    Private Sub button9_Click(sender As Object, e As EventArgs) Handles button9.Click
        If txtValue.Text.Length < oklength Then txtValue.Text += "9"
        txtValue.Focus()
    End Sub

    ''' <summary>
    ''' Zero is not appended to empty text, which prevents a leading zero. A value below one starts
    ''' with the decimal button, which writes "0.".
    ''' </summary>
    Private Sub button0_Click(sender As Object, e As EventArgs) Handles button0.Click
        If txtValue.Text.Length < oklength Then
            If txtValue.Text.Length <> 0 Then txtValue.Text += "0"
        End If
        txtValue.Focus()
    End Sub

    ''' <summary>
    ''' Drops the last character. With empty text it does nothing.
    ''' </summary>
    Private Sub Backspace_Click(sender As Object, e As EventArgs) Handles buttonc.Click
        If txtValue.Text.Length <> 0 Then
            txtValue.Text = txtValue.Text.Substring(0, txtValue.Text.Length - 1)
        End If
        txtValue.Focus()
    End Sub

    ''' <summary>
    ''' Text of exactly "0." is cleared whole. Any other text loses its last character, so "12.5"
    ''' becomes "12.".
    ''' </summary>
    Private Sub buttonc_Click(sender As Object, e As EventArgs)
        If txtValue.Text = "0." Then txtValue.Text = ""
        If txtValue.Text.Length <> 0 Then txtValue.Text = txtValue.Text.Substring(0, txtValue.Text.Length - 1)
    End Sub

    ''' <summary>
    ''' Adds a single decimal point: empty text becomes "0.", "12" becomes "12.", and text already
    ''' holding a point is left alone. The length cap applies here too.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        If txtValue.Text.Length < oklength Then
            If txtValue.Text = "" Then txtValue.Text = "0."
            If Not txtValue.Text.Contains(".") Then txtValue.Text += "."
        End If
        txtValue.Focus()
    End Sub

    ''' <summary>
    ''' Turns Enter into a Tab press so the form moves focus to the next control.
    ''' </summary>
    Private Sub frmGiftvoucher_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub txtOwner_DragOver(sender As Object, e As DragEventArgs) Handles txtOwner.DragOver

    End Sub

    ''' <summary>
    ''' Enter moves along the chain amount, owner, phone, then the save button.
    ''' </summary>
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
    ''' Fills the phone from column 5 of the first row for the chosen customer. A missing row or
    ''' non-numeric SelectedValue throws and is ignored, leaving the phone unchanged.
    ''' </summary>
    Private Sub txtOwner_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles txtOwner.SelectionChangeCommitted

        Try
            Dim ds As DataSet = Customer.GetCustomerInformations_ByID(CInt(txtOwner.SelectedValue), CompID, LocalBranchNo)

            txtPhone.Text = ds.Tables(0).Rows(0).Item(5).ToString
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reverse lookup when leaving the phone box: column 3 of the first matching row becomes the
    ''' owner text. Blank input skips the query, and a failed lookup is ignored.
    ''' </summary>
    Private Sub txtPhone_Validating(sender As Object, e As CancelEventArgs) Handles txtPhone.Validating
        If txtPhone.Text.Trim = "" Then
            Exit Sub
        End If
        Try
            Dim ds As DataSet = Customer.GetCustomerInformations_ByPhone(txtPhone.Text, CompID, LocalBranchNo)
            txtOwner.Text = ds.Tables(0).Rows(0).Item(3).ToString
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtCustomerNo_TextChanged(sender As Object, e As EventArgs) Handles txtCustomerNo.TextChanged
    End Sub

    Private Sub txtSN_TextChanged(sender As Object, e As EventArgs) Handles txtSN.TextChanged

    End Sub

    ''' <summary>
    ''' Enter (character code 13) runs the same phone lookup as SelectionChangeCommitted, for owners
    ''' chosen by typing.
    ''' </summary>
    Private Sub txtOwner_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtOwner.KeyPress
        Dim keyAscii As Short
        keyAscii = Asc(e.KeyChar)
        If keyAscii = 13 Then
            Try
                Dim ds As DataSet = Customer.GetCustomerInformations_ByID(CInt(txtOwner.SelectedValue), CompID, LocalBranchNo)
                txtPhone.Text = ds.Tables(0).Rows(0).Item(5).ToString
            Catch ex As Exception
            End Try
        End If

    End Sub

End Class
