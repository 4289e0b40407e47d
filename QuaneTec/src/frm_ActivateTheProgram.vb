Imports POSBuissnes
Imports System.IO

Public Class frm_ActivateTheProgram
    ''' <summary>
    ''' Set to True only after an activation succeeds, just before the form closes or the
    ''' application restarts, so a caller can read it once the dialog returns.
    ''' </summary>
    Public bResultOfActivation As Boolean = False
    ''' <summary>
    ''' Copied into lblMessage when the form loads, so the caller must set it before showing the
    ''' form.
    ''' </summary>
    Public sTextOfMessage As String = ""
    Public PressExit As Boolean = False
    Dim XError_No As String
    Dim DtDuplicateInvoice As DataTable
    Dim InvCount As Integer
    ''' <summary>
    ''' The tick count is reduced modulo Integer.MaxValue so that it fits the Integer seed parameter
    ''' of Random.
    ''' </summary>
    Dim objRandom As New Random(System.DateTime.Now.Ticks Mod Integer.MaxValue)
    ''' <summary>
    ''' Holds the activation code for the hidden path: it is built from keystrokes sent to
    ''' Btn_OkActive, replaced by pasted clipboard text, or computed by ActvateMass. Button1_Click
    ''' and ActivateProgram then check it against lbl_ErrorNo.
    ''' </summary>
    Dim ActivatCodeKey As String = ""
    ''' <summary>
    ''' ChangeLayoutLanguage runs before InitializeComponent, so it runs before any of the form's
    ''' controls exist.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        ChangeLayoutLanguage()
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub txtRemittanceCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRemittanceCode.KeyPress
        numeric_(Me.txtRemittanceCode, e, ValidType.Number)
    End Sub

    Private Sub txtActivationCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtActivationCode.KeyPress
        numeric_(Me.txtRemittanceCode, e, ValidType.Number)
    End Sub

    ''' <summary>
    ''' Errors from ChangeLanguage are swallowed so that a language failure does not stop the form
    ''' from loading.
    ''' </summary>
    Private Sub frmActivateTheProgram_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ChangeLanguage(Me)
        Catch
        End Try
        Dim nSavRemittanceCode As Integer
        Try
            Dim myDS As DataSet
            ' Reads company record 1. If the query throws, the whole block is skipped and both
            ' date labels keep their designer text.
            myDS = Company.GetCompanyInformations_ByID(1)
            If myDS.Tables(0).Rows.Count > 0 Then
                Me.lbl_StartDate.Text = myDS.Tables(0).Rows.Item(0).Item("Start_WorkDate")
                Try
                    Me.lbl_MantananceDate.Text = myDS.Tables(0).Rows.Item(0).Item("ExpirationMaintenanceDate")
                Catch ex As Exception
                    ' A missing or unreadable maintenance date falls back to this placeholder text
                    ' instead of aborting the load.
                    Me.lbl_MantananceDate.Text = "00/00/0000"
                End Try
            End If
        Catch

        End Try

        lblMessage.Text = sTextOfMessage
        ' This random value is replaced a few lines later by the stored remittance code.
        txtRemittanceCode.Text = GetRandomNumber(10, 999999999)
        ' Produces a challenge number from 10 to 999999999 inclusive. The hidden activation path
        ' uses it as its remittance code.
        lbl_ErrorNo.Text = GetRandomNumber(10, 999999999)
        Btn_OkActive.Focus()

        nSavRemittanceCode = Security.AuthorityToUseTheProgramInformation
        txtRemittanceCode.Text = nSavRemittanceCode


        DtDuplicateInvoice = Invoice.GetDuplicateInvoices
        Lbl_DuplicateInvoices.Text = ""
        ' Builds a space-padded list of duplicate invoice numbers. For example, invoices 12 and 15
        ' give " 12  15 ".
        For p As Integer = 0 To DtDuplicateInvoice.Rows.Count - 1
            Lbl_DuplicateInvoices.Text = Lbl_DuplicateInvoices.Text & " " & DtDuplicateInvoice.Rows(p).Item("invoice_no") & " "
        Next
    End Sub
    ''' <summary>
    ''' Activation runs through four checks in order: both boxes filled, the remittance code not
    ''' already recorded (count 0), the activation code valid for that remittance code, and the
    ''' point record updated. Each failed check shows its own message and clears a different set of
    ''' fields.
    ''' </summary>
    Private Sub btnActivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Activate.Click
        If txtActivationCode.Text.Trim <> "" And txtRemittanceCode.Text.Trim <> "" Then
            ' A nonzero count means this remittance code was already used. Both boxes are cleared
            ' so the user must start with a new code.
            If Security.nCountOfRecordOfRemittanceCode(txtRemittanceCode.Text) = 0 Then
                If Security.bVerifyTheValidityOfActivationCode(txtRemittanceCode.Text, txtActivationCode.Text) = True Then
                    If Security.bUpdatePointInformationAndActiveIt(txtActivationCode.Text, txtRemittanceCode.Text) = True Then
                        Dim msg_new = New frm_Msg(ChangeMessages("ActivateSystemIsSuccesfully"), False, 0)
                        msg_new.ShowDialog()
                        'عند وجود حقل هذا الكود في قاعدة البيانات تعديل 5-5-2015
                        If Security.AddNewRemittanceCodeToHistor(txtRemittanceCode.Text) = False Then
                            Dim msg_new1 = New frm_Msg("يرجى مراجعه مسؤول النظام لم يتم تسجيل النسخة بالكامل", False, 0)
                            msg_new1.ShowDialog()
                        End If
                        '--------------------------

                        txtActivationCode.Clear()
                        txtRemittanceCode.Clear()
                        ' Set before Close so that the caller sees the result after the dialog
                        ' returns.
                        bResultOfActivation = True
                        Me.Close()
                    Else
                        Dim msg_new = New frm_Msg("لم تتم عملية تفعيل النظام يرجى مراجعه مسؤول النظام", False, 0)
                        msg_new.ShowDialog()

                    End If


                Else
                    Dim msg_new = New frm_Msg("رمز التفعيل غير صحيح", False, 0)
                    msg_new.ShowDialog()
                    txtActivationCode.Clear()
                End If
            Else
                txtRemittanceCode.Focus()
                Dim msg_new = New frm_Msg("تم استخدامه رقم التفعيل من قبل, الرجاء الاتصال على الرقم 00962700000000 للحصول على رقم تفعيل جديد", False, 0)
                msg_new.ShowDialog()
                txtActivationCode.Clear()
                txtRemittanceCode.Clear()
            End If
        Else
            ' If either box is empty, focus moves back to the remittance code box and no message
            ' is shown.
            txtRemittanceCode.Focus()

        End If
    End Sub

    Private Sub btnExist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub
    Function GetRandomNumber( _
    ByVal Low As Object, ByVal High As Object) As Integer

        ' Random.Next excludes its upper bound, so High + 1 makes High itself a possible result.
        Return objRandom.Next(CType(Low, Integer), _
                   CType(High + 1, Integer))

    End Function

    ''' <summary>
    ''' Runs the same check sequence as btnActivate_Click. Here lbl_ErrorNo is the remittance code
    ''' and the keystroke buffer ActivatCodeKey is the activation code.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_OkActive.Click
        If ActivatCodeKey <> "" And lbl_ErrorNo.Text.Trim <> "" Then
            If Security.nCountOfRecordOfRemittanceCode(lbl_ErrorNo.Text) = 0 Then
                If Security.bVerifyTheValidityOfActivationCode(lbl_ErrorNo.Text, ActivatCodeKey) = True Then
                    If Security.bUpdatePointInformationAndActiveIt(ActivatCodeKey, lbl_ErrorNo.Text) = True Then

                        'عند وجود حقل هذا الكود في قاعدة البيانات تعديل 5-5-2015
                        If Security.ISYear Then
                            ' When ISYear is set, the maintenance expiry is moved one year past
                            ' the date shown in the label, and the company form is then opened
                            ' modally.
                            Company.UpdateMantinanceDate(CDate(Me.lbl_MantananceDate.Text).AddYears(1))
                            Dim myForm As New QuaneTec.frm_Company
                            myForm.ShowDialog()

                        End If

                        If InvCount > 0 Then

                        End If
                        Dim msg_new = New frm_Msg("تم اصلاح الخطأ", False, 0)
                        msg_new.ShowDialog()

                        If Security.AddNewRemittanceCodeToHistor(lbl_ErrorNo.Text) = False Then
                            Dim msg_new1 = New frm_Msg("يرجى مراجعه مسؤول النظام لم يتم تسجيل النسخة بالكامل", False, 0)
                            msg_new1.ShowDialog()
                        End If

                        ' Both values are cleared so that a second press cannot reuse the same
                        ' code and number.
                        ActivatCodeKey = ""
                        lbl_ErrorNo.Text = ""

                        bResultOfActivation = True
                        Me.Close()
                    Else
                        Dim msg_new = New frm_Msg("لم تتم عملية الاتصال بقاعدة البيانات يرجى مراجعه مسؤول النظام", False, 0)
                        msg_new.ShowDialog()
                    End If

                Else
                    Dim msg_new = New frm_Msg("مازال الخطأ موجود", False, 0)
                    msg_new.ShowDialog()
                    ' A rejected key is discarded completely, so the user retypes it from the
                    ' start.
                    ActivatCodeKey = ""
                End If
            Else
                lbl_ErrorNo.Focus()
                Dim msg_new = New frm_Msg("تم استخدام الرقم من قبل", False, 0)
                msg_new.ShowDialog()
                txtActivationCode.Clear()
                lbl_ErrorNo.Text = ""
            End If
        Else
            lbl_ErrorNo.Focus()

        End If

        ' Focus returns to the button so that further typing keeps reaching Button1_KeyPress and
        ' the buffer.
        Btn_OkActive.Focus()

    End Sub


    Private Sub Button1_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Btn_OkActive.KeyDown
        ' F1 shows the challenge number, and F2 shows the start date and maintenance date labels.
        If e.KeyData = Keys.F1 Then
            lbl_txError.Visible = True
            lbl_ErrorNo.Visible = True
        End If
        If e.KeyData = Keys.F2 Then
            lbl_StartDate.Visible = True
            lbl_MantananceDate.Visible = True
            lbl_StartWorkDate.Visible = True
            lbl_EndDateMaintanance.Visible = True

        End If
        Btn_OkActive.Focus()
    End Sub


    Private Sub Button1_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Btn_OkActive.KeyPress
        Dim s As Integer
        s = Asc(e.KeyChar)

        ' Character code 8 is Backspace. It removes the last buffered character and does nothing
        ' when the buffer is empty.
        If (s = 8) Then
            If ActivatCodeKey.Count > 0 Then
                ActivatCodeKey = ActivatCodeKey.Remove(ActivatCodeKey.Count - 1)
            End If
        Else
            ' Any other character the button receives is appended to the activation buffer.
            ActivatCodeKey = ActivatCodeKey & e.KeyChar
        End If
    End Sub

    Private Sub btn_Copy_Click(sender As System.Object, e As System.EventArgs) Handles btn_CopyActive.Click
        Dim slAll As String
        Lbl_DuplicateInvoices.Text = ""

        lbl_ErrorNo.Visible = True
        lbl_txError.Visible = True
        txtRemittanceCode.Visible = True

        ' Puts the challenge number on the clipboard so the user can pass it on to obtain a
        ' matching code.
        Clipboard.Clear()
        Clipboard.SetText(lbl_ErrorNo.Text)
        slAll = Clipboard.GetText()
    End Sub

    Private Sub btn_Paste_Click(sender As System.Object, e As System.EventArgs) Handles btn_PasteActive.Click
        ' Pasted text replaces anything typed so far, and the verification then runs straight away
        ' through Button1_Click.
        ActivatCodeKey = Clipboard.GetText()

        Button1_Click(sender, e)

    End Sub
    Private Sub FixFileLanguage()
        Dim x As String
        Dim dt, dt_PointSales As DataTable
        ' When the first line of LoginLanguage.txt is "0", the file is replaced with the
        ' InterfaceLanguage value from the first user-language row.
        If File.Exists(Directory.GetCurrentDirectory & "\LoginLanguage.txt") Then
            Dim file1 As System.IO.StreamReader
            file1 = New System.IO.StreamReader(Directory.GetCurrentDirectory & "\LoginLanguage.txt")
            x = file1.ReadLine
            file1.Close()
            If x = "0" Then
                ' The file is deleted first, so the append-mode writer leaves only the language
                ' number in it.
                File.Delete(Directory.GetCurrentDirectory & "\LoginLanguage.txt")
                Dim objWrite As New System.IO.StreamWriter(Directory.GetCurrentDirectory & "\LoginLanguage.txt", True)
                dt = User.GetAll_Language
                Dim sl As Integer = Convert.ToInt32(dt.Rows(0)("InterfaceLanguage"))
                objWrite.Write(sl)
                objWrite.Close()

            End If
        End If

        dt_PointSales = Expense.SelectAll_PointSales(1, 1)

        ' Sets the shared PointNumber from the first point-of-sale row, which GetAllSettings then
        ' uses. An empty table throws at this line.
        PointNumber = dt_PointSales.Rows(0)("Point_ID").ToString
        Dim myModule As String() = programsettings.GetAllSettings(PointNumber, CompID, LocalBranchNo)
        ' Setting 100 is treated as a file path, and mass.txt is created in that path's folder.
        Dim sPath As String = Path.GetDirectoryName(myModule(100).ToString)
        Try
            ' Directory.GetFiles throws if the folder does not exist, and the handler below then
            ' shows the ChooseBackup message.
            Dim files As String() = Directory.GetFiles(sPath)
            Dim Filepath As String = sPath & "\mass.txt"
            If Not File.Exists(Filepath) Then
                File.Create(Filepath).Dispose()
            End If
        Catch ex As Exception
            Dim msg = New frm_Msg(ChangeMessages("ChooseBackup"), False, 0)
            msg.ShowDialog()
            msg.Dispose()
        End Try

    End Sub
    ''' <summary>
    ''' Issues a fresh challenge number and derives three candidate codes from it with fixed
    ''' arithmetic chains. It stores one candidate according to ActvationType, then runs
    ''' Invoice.FixError, FixFileLanguage and ActivateProgram in that order. For the number 10, N
    ''' gives 25, 68, 485, 3885; M gives 35, 64, 199, 1191; F gives 35, 134, 1081, 9735.
    ''' </summary>
    Public Sub ActvateMass(ByVal ActvationType)
        lbl_ErrorNo.Text = GetRandomNumber(10, 999999999)
        Dim N1, N2, N3, N4 As String

        N1 = (Val(lbl_ErrorNo.Text) * 2) + 5
        N2 = (CDbl(N1) * 3) - 7
        N3 = (CDbl(N2) * 7) + 9
        N4 = (CDbl(N3) * 8) + 5

        Dim M1, M2, M3, M4 As String

        M1 = (Val(lbl_ErrorNo.Text) * 4) - 5
        M2 = (CDbl(M1) * 2) - 6
        M3 = (CDbl(M2) * 3) + 7
        M4 = (CDbl(M3) * 6) - 3

        Dim F1, F2, F3, F4 As String

        F1 = (Val(lbl_ErrorNo.Text) * 3) + 5
        F2 = (CDbl(F1) * 4) - 6
        F3 = (CDbl(F2) * 8) + 9
        F4 = (CDbl(F3) * 9) + 6

        ' Type 1 selects the M chain, 2 the F chain and 3 the N chain. Any other value leaves
        ' ActivatCodeKey as it was.
        If ActvationType = 1 Then
            ActivatCodeKey = M4
        ElseIf ActvationType = 3 Then
            ActivatCodeKey = N4
        ElseIf ActvationType = 2 Then
            ActivatCodeKey = F4
        End If
        Invoice.FixError()
        FixFileLanguage()
        ActivateProgram()

    End Sub
    ''' <summary>
    ''' Runs the same checks as Button1_Click with three differences: maintenance-date errors are
    ''' ignored, "Setup mass.txt" decides whether the success message appears, and the application
    ''' restarts instead of the form closing.
    ''' </summary>
    Private Sub ActivateProgram()
        If ActivatCodeKey <> "" And lbl_ErrorNo.Text.Trim <> "" Then
            If Security.nCountOfRecordOfRemittanceCode(lbl_ErrorNo.Text) = 0 Then
                If Security.bVerifyTheValidityOfActivationCode(lbl_ErrorNo.Text, ActivatCodeKey) = True Then
                    If Security.bUpdatePointInformationAndActiveIt(ActivatCodeKey, lbl_ErrorNo.Text) = True Then

                        'عند وجود حقل هذا الكود في قاعدة البيانات تعديل 5-5-2015
                        If Security.ISYear Then
                            Try
                                ' If the label text cannot be read as a date, the error is ignored
                                ' and activation continues.
                                Company.UpdateMantinanceDate(CDate(Me.lbl_MantananceDate.Text).AddYears(1))
                            Catch ex As Exception

                            End Try
                        End If

                        If InvCount > 0 Then

                        End If
                        Dim file1 As System.IO.StreamReader
                        ' "Setup mass.txt" is read from the current directory and must exist
                        ' there. The completion message is shown unless its first line equals 1.
                        file1 = My.Computer.FileSystem.OpenTextFileReader(Directory.GetCurrentDirectory & "\Setup mass.txt")
                        Dim x2 As String = file1.ReadLine
                        file1.Close()
                        If x2 <> 1 Then
                            Dim msg_new = New frm_Msg(ChangeMessages("FixErrorDone"), False, 0)
                            msg_new.ShowDialog()
                        End If


                        'عند وجود حقل هذا الكود في قاعدة البيانات تعديل 5-5-2015
                        If Security.AddNewRemittanceCodeToHistor(lbl_ErrorNo.Text) = False Then

                            Dim msg_new2 = New frm_Msg(ChangeMessages("PlzCallAdmin"), False, 0)
                            msg_new2.ShowDialog()
                        End If

                        ActivatCodeKey = ""
                        lbl_ErrorNo.Text = ""

                        bResultOfActivation = True

                        ' Restarting the application ends this form, so no explicit Close is
                        ' needed.
                        Application.Restart()

                    Else
                        ' The message key is passed exactly as written, including its trailing
                        ' space.
                        Dim msg_new = New frm_Msg(ChangeMessages("DisconnectDB "), False, 0)
                        msg_new.ShowDialog()
                    End If

                Else
                    Dim msg_new = New frm_Msg(ChangeMessages("ErrorStill"), False, 0)
                    msg_new.ShowDialog()
                    ActivatCodeKey = ""
                End If
            Else
                lbl_ErrorNo.Focus()
                ' The challenge number has already been recorded, so the number is cleared and the
                ' message is shown.
                Dim msg_new = New frm_Msg(ChangeMessages("CodeUsed"), False, 0)
                msg_new.ShowDialog()
                txtActivationCode.Clear()
                lbl_ErrorNo.Text = ""
            End If
        Else

        End If
    End Sub
End Class
