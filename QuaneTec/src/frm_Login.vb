Imports System.IO
Imports System.Net
Imports System.Net.NetworkInformation
Imports System.Net.Sockets
Imports System.Data.SqlClient
Imports POSBuissnes
Imports System.Threading
Imports Microsoft.Win32
Imports System.IO.Compression
''' <summary>
''' The login window reads local text files (Pos.txt, Tos.txt, Setup mass.txt, LoginLanguage.txt,
''' Version.txt) and loads the company, branch and settings from the database. It checks the licence
''' days and, for a valid user and password, opens MainForm for administrators or frmFrontOffice for
''' cashiers, then hides itself. It also records check-in and check-out, backs up the database on
''' BackWorkCopy and uploads the archive over FTP. It transfers invoices through an HTTP API on
''' BackgroundWorker1 and checks the server for a newer version.
''' </summary>
Public Class frm_Login

#Region "Variables"
    ''' <summary>
    ''' Holds the login button's image stream only while Load reads it; Load closes it.
    ''' </summary>
    Private fs As FileStream
    Dim con, con1 As SqlConnection
    Dim cmd As SqlCommand
    Dim dread As SqlDataReader
    Private datepare As Date
    ''' <summary>
    ''' Set True by Load only after the settings were read; UpdateMass clears it when the offline
    ''' checks fail. While it is False, the login, check-in and check-out handlers do nothing.
    ''' </summary>
    Dim allowtoUseThisProgram As Boolean = False
    ''' <summary>
    ''' Set True in Load when setting 151 is False (password box read-only) and handed to
    ''' frm_Password when the box is clicked.
    ''' </summary>
    Dim EnableTxt As Boolean = False
    ''' <summary>
    ''' Tos returns server1 when the first line of Tos.txt is "server", otherwise server2, so "1"
    ''' marks the server computer.
    ''' </summary>
    Public server1 As String = "1"
    Public server2 As String = "0"
    ''' <summary>
    ''' The parent of the working directory; the Sound and Images folders are read beneath it.
    ''' </summary>
    Dim mypath As New DirectoryInfo(Path.Combine(Environment.CurrentDirectory, ".."))
    ''' <summary>
    ''' Title and i drive the scrolling window caption in TimerDateTime_Tick. Several For loops
    ''' below use this same field i as their counter, so after them the caption restarts from
    ''' wherever the counter stopped.
    ''' </summary>
    Dim Title As String = ""
    Dim i As Integer = -1
    Dim dtUserInformation As DataTable
    Dim oDailyWork As DailyWork
    Dim CoutOfRegister As Int16
    Dim countOfRegisterIn As Int16
    Dim countOfRegisterOut As Int16
    Const vbAPINull As Integer = 0
    Const ODBC_ADD_DSN As Short = 1
    ''' <summary>
    ''' Characters typed on certain buttons; the KeyDown handlers compare the collected text with
    ''' key sequences from Branchs, and Backspace empties it.
    ''' </summary>
    Private keyDownStrting As String = ""
    Dim oskProcess As Process
    Dim CurrentHour As Integer = Date.Now.Hour
    Dim TransferMessage As Integer
    Dim ProcessBackUp As Boolean = False
    ''' <summary>
    ''' The copied database file made by BackupMDF_File; BackWorkCopy_DoWork moves it into the
    ''' Storage folder when the database is an attached file.
    ''' </summary>
    Dim newMDF_Path As String = ""
    Dim CompNote As String = ""
    Dim KeyDownTransfer As String = ""
    Dim Clientversion As String = ""
    Dim BranchNote1 As String = ""
    Dim O_Reset As POSBuissnes.Rest
    Dim RestartFlag As Boolean = False
    Dim Ofrm_language As New Frm_LanguageSetting
    Dim SetupValue As String
    Dim CurrentAddress As String = ""
    ''' <summary>
    ''' Result of the licence check in CheckDate. Positive values are days left; 0 to -4 trigger a
    ''' reminder; values below -4 lead to the payment dialog. CheckBlack also treats -5 and below as
    ''' the cut-off.
    ''' </summary>
    Dim nReminderDays As Int16
    ''' <summary>
    ''' Set by UpdateMass; TransDataToServer uploads only while it is True.
    ''' </summary>
    Dim hasIntenetConnection As Boolean = False
    Dim BlackSettingServer As Boolean = True
    ''' <summary>
    ''' Program settings by index. This class reads indices 151, 163, 224, 237, 240 and 241, and the
    ''' array is reloaded whenever the login is shown again.
    ''' </summary>
    Dim arrsetting() As String
    ''' <summary>
    ''' Point number read from Pos.txt in Load; the initial value 1 is stored as the text "1".
    ''' CheckBlack compares it with 1.
    ''' </summary>
    Dim Type As String = 1
    Dim Reset As Boolean = False
    ''' <summary>
    ''' The whole text of pos.txt, compared with 1 and with PointTransferingServer; only point 1
    ''' uploads backups and records the backup date.
    ''' </summary>
    Dim CurrPos As String
    ''' <summary>
    ''' Shared FTP folder address, set by TransDataToServer, DownloadFromServer and UpdateMass
    ''' before they list a folder.
    ''' </summary>
    Dim url As String = ""
    Dim lastJobRunDate As DateTime = DateTime.MinValue
    Public CommandLine As String
    ''' <summary>
    ''' Filled by GetPointInfo from the point's row. LastInv defaults to one month back and
    ''' LastBackup to today; UpdateMass measures its day limits from them.
    ''' </summary>
    Dim LastInv As Date
    Dim LastBackup As Date
    Dim oShared As New POSBuissnes.A_SharedClass
    Private Declare Function SQLConfigDataSource Lib "ODBCCP32.DLL" (ByVal hwndParent As Long, ByVal fRequest As Long, ByVal lpszDriver As String, ByVal lpszAttributes As String) As Long
#End Region

    ''' <summary>
    ''' Values of User_Group_No: 1 opens MainForm, 2 opens frmFrontOffice, and any other group only
    ''' records a check-in.
    ''' </summary>
    Public Enum UserGroups As Integer
        Administrator = 1
        Cashier = 2
    End Enum

    ''' <summary>
    ''' A User_Status of 2 refuses login, check-in and check-out with the closed-account sound and
    ''' message.
    ''' </summary>
    Public Enum UserStatus As Integer
        Active = 1
        Inactive = 2
    End Enum

    Public Enum enTypeChecked As Integer
        checkIn = 1
        checkOut = 2
    End Enum

    Public Sub New()
        Dim FilSett As String = Directory.GetCurrentDirectory() + "\Setup mass.txt"
        ' A new file gets just "0", so ReadFileSetupMass returns False and the language wizard in
        ' Load is skipped until the file holds "1".
        If (Not File.Exists(FilSett)) Then
            File.Create(FilSett).Dispose()
            My.Computer.FileSystem.WriteAllText(Directory.GetCurrentDirectory() & "\Setup mass.txt", "0", True)
        End If
        Dim filLang As String = Directory.GetCurrentDirectory() + "\LoginLanguage.txt"
        ' LoginLanguage.txt holds the language ID that the last successful login wrote. "2"
        ' selects culture ID 1 and "1" selects English; any other text keeps the current UI
        ' culture but still becomes InterfaceLanguage.
        If File.Exists(filLang) Then
            Dim st As String = ""
            Dim sr As StreamReader
            sr = New StreamReader(Directory.GetCurrentDirectory() & "\LoginLanguage.txt")
            st = sr.ReadLine()
            If st = "2" Then
                System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo(1)
            ElseIf st = "1" Then
                System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("en")
            End If
            InterfaceLanguage = st
            sr.Close()
        Else
            System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo(1)
            InterfaceLanguage = InterfaceArabic
        End If
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' DailyWork reports how many check-ins and check-outs the user has. A check-in is written only
    ''' when the counts are equal (no open shift); a check-out only when check-ins exceed
    ''' check-outs. With 3 in and 2 out, a check-in does nothing and shows nothing, while a
    ''' check-out is recorded. With 2 and 2, a check-out beeps and reports that the user already
    ''' checked out.
    ''' </summary>
    Private Sub RecordingUserCheckInOut(ByVal dtUser As DataTable, ByVal typeChecked As enTypeChecked)
        oDailyWork = New DailyWork
        oDailyWork.dUser_ID = dtUser.Rows(0)("Users_ID")
        oDailyWork.dUser_Name = dtUser.Rows(0)("User_Full_Name")
        countOfRegisterIn = oDailyWork.CheckingIfTheUserHasCheck_In()
        countOfRegisterOut = oDailyWork.CheckingIfTheUserHasCheck_Out()

        If typeChecked = enTypeChecked.checkIn Then
            If countOfRegisterIn = countOfRegisterOut Then
                oDailyWork.dCheck_In = Date.Now
                If oDailyWork.Check_In() = True Then
                    PlayAudioMethod("CheckInSuccessful.wav")
                    ' DisplayMessagesMethod 0 or 2 shows message boxes; PlayAudioMethod plays
                    ' sounds for 1 or 2, so 2 gives both.
                    If DisplayMessagesMethod = 0 Or DisplayMessagesMethod = 2 Then
                        ShowMessage("RegistratonSuss")
                    End If
                Else
                    PlayAudioMethod("System Fil.wav")
                    ' The failure message appears only in the Arabic interface; the sound and
                    ' beeps happen in every language.
                    If InterfaceLanguage = InterfaceArabic Then
                        ShowMessage("FailSys")
                    End If
                    Console.Beep()
                    Console.Beep()
                    Console.Beep()
                End If
            Else
            End If
        End If
        If typeChecked = enTypeChecked.checkOut Then
            If countOfRegisterIn > countOfRegisterOut Then
                oDailyWork.dCheck_Out = Date.Now
                If oDailyWork.Check_Out() = True Then
                    PlayAudioMethod("CheckOutSuccessful.wav")
                    If DisplayMessagesMethod = 0 Or DisplayMessagesMethod = 2 Then
                        ShowMessage("LogingOut")
                    End If
                Else
                    PlayAudioMethod("System Fil.wav")
                    If InterfaceLanguage = InterfaceArabic Then
                        ShowMessage("FailSys")
                    End If
                    Console.Beep()
                    Console.Beep()
                    Console.Beep()
                End If
            Else
                Console.Beep()
                Console.Beep()
                Console.Beep()
                PlayAudioMethod("AleardyCheckedout.wav")
                If DisplayMessagesMethod = 0 Or DisplayMessagesMethod = 2 Then
                    ShowMessage("YouAlredyCheckout")
                End If
                ' This early exit leaves oDailyWork set; the callers, or ClearVariables after a
                ' login, clear it later.
                Exit Sub
            End If
        End If
        oDailyWork = Nothing
    End Sub
    ''' <summary>
    ''' Hands the current language's words for available and suspended to User.ChangeCust_Status, so
    ''' the stored status texts follow the interface language.
    ''' </summary>
    Private Sub TranslateCustStatus()
        Dim DB_StrAv As String = SharedFunction.ChangeMessages("available")
        Dim DB_StrSp As String = SharedFunction.ChangeMessages("suspend")
        Dim bRes As Boolean = User.ChangeCust_Status(DB_StrAv, DB_StrSp, CompID, LocalBranchNo)
    End Sub
    Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Login.Click
        ' Built only so its btn_ScreenOrders_Click can open the order screens below; this form is
        ' not shown here.
        Dim dfMe As New frm_Settings(False, False, False, False, "", 1)
        Try
            If allowtoUseThisProgram = True Then
                ' With this setting, old screen transactions are deleted on every login attempt,
                ' even one that later fails.
                If My.Settings.ClosedScreenOrdersFromUser Then
                    Dim oSC As New ScreenTransactions()
                    ScreenTransactions.Delete_OldScreenTransaction()
                End If
                If Not txtPassword.Text.Length <= 0 Then
                    dtUserInformation = New DataTable
                    ' A password of "1" is looked up as typed; any other is encrypted first,
                    ' matching the stored form that EncryptPwd keeps (it also leaves "1"
                    ' unencrypted).
                    If txtPassword.Text.Trim <> "1" Then
                        EncPass = POSDataAccess.SharedModule.Encrypt(txtPassword.Text.ToString)
                    Else
                        EncPass = (txtPassword.Text.Trim.ToString)
                    End If
                    dtUserInformation = User.GetUserInformations_ByIDAndPassword(cmdUsersName.SelectedValue, EncPass, CompID, LocalBranchNo).Tables(0)
                    Try
                        ' UserID, UserPass and My.Settings.UserId take the chosen user before the
                        ' password is verified, so they hold it even after a failed attempt.
                        UserID = cmdUsersName.SelectedValue
                        UserPass = txtPassword.Text
                    Catch ex As Exception
                    End Try
                    My.Settings.UserId = cmdUsersName.SelectedValue
                    If dtUserInformation.Rows.Count < 1 Then
                        Console.Beep()
                        Console.Beep()
                        Console.Beep()
                        PlayAudioMethod("IncorrectUserNameOrPassword.wav")
                        If DisplayMessagesMethod = 0 Or DisplayMessagesMethod = 2 Then
                            ShowMessage("WrongPassword")
                        End If
                        Exit Sub
                    End If
                    If dtUserInformation.Rows(0)("User_Status") = UserStatus.Inactive Then
                        Console.Beep()
                        Console.Beep()
                        Console.Beep()
                        PlayAudioMethod("ClosedAccount.wav")
                        If DisplayMessagesMethod = 0 Or DisplayMessagesMethod = 2 Then
                            ShowMessage("UserAccountClosed")
                            Exit Sub
                        End If
                        Exit Sub
                    End If
                    ' Group, language and user ID become global; the language is also saved to the
                    ' database so the user's reports follow it.
                    My.Settings.UserGroup = dtUserInformation.Rows(0)("User_Group_No")
                    InterfaceLanguage = dtUserInformation.Rows(0)("Language_ID")
                    User_ID = dtUserInformation.Rows(0)("Users_ID")
                    User.Update_InterFaceLanguageandRep(InterfaceLanguage)
                    ' The file is deleted and rewritten because the StreamWriter opens in append
                    ' mode; this leaves only the new language ID for the next start's constructor
                    ' to read.
                    If File.Exists(Directory.GetCurrentDirectory() & "\LoginLanguage.txt") = True Then
                        Dim strone As String = (Directory.GetCurrentDirectory() & "\LoginLanguage.txt")
                        File.Delete(strone)
                        Dim sw As New StreamWriter((Directory.GetCurrentDirectory() & "\LoginLanguage.txt"), True)
                        sw.Write(InterfaceLanguage)
                        sw.Close()
                    Else
                        Dim sw As New StreamWriter((Directory.GetCurrentDirectory() & "\LoginLanguage.txt"), True)
                        sw.Write(InterfaceLanguage)
                        sw.Close()
                    End If
                    If UserGroups.Administrator = dtUserInformation.Rows(0)("User_Group_No") Then
                        Dim frm As New MainForm("")
                        frm.dtAdministratorInformation = dtUserInformation
                        Var.ShowProduct = dtUserInformation.Rows(0)("ShowProducts")
                        Var.ShowCost = dtUserInformation.Rows(0)("OperSalesReport")
                        ' Each login is also a check-in; when the user already has an open shift,
                        ' RecordingUserCheckInOut does nothing.
                        RecordingUserCheckInOut(frm.dtAdministratorInformation, enTypeChecked.checkIn)
                        UnVisibleKeyBoard(oskProcess)
                        ' The order screens open first, so that the window manager puts this window,
                        ' mapped after them, in front (Mono's SendToBack comes before it maps them).
                        If arrsetting(163) = 1 Then
                            dfMe.btn_ScreenOrders_Click(sender, e, True)
                        End If
                        frm.Show()
                        ' The login is only hidden, not closed: FormClosing refuses to close while
                        ' other forms are open, and VisibleChanged reloads users and settings when
                        ' it is shown again.
                        Me.Hide()
                    ElseIf UserGroups.Cashier = dtUserInformation.Rows(0)("User_Group_No") Then
                        Dim [oF] As New frmFrontOffice
                        [oF].dtCashier = dtUserInformation
                        ' Off the server computer, the sales screen is placed at the top-left
                        ' corner.
                        If Tos <> "1" Then
                            [oF].Location = New System.Drawing.Point(1, 1)
                        End If
                        RecordingUserCheckInOut([oF].dtCashier, enTypeChecked.checkIn)
                        UnVisibleKeyBoard(oskProcess)
                        ' The order screens open first, so that the window manager puts this window,
                        ' mapped after them, in front (Mono's SendToBack comes before it maps them).
                        If arrsetting(163) = 1 Then
                            dfMe.btn_ScreenOrders_Click(sender, e, True)
                        End If
                        [oF].Show()
                        Me.Hide()
                    ElseIf Not UserGroups.Administrator = dtUserInformation.Rows(0)("User_Group_No") And Not UserGroups.Cashier = dtUserInformation.Rows(0)("User_Group_No") Then
                        RecordingUserCheckInOut(dtUserInformation, enTypeChecked.checkIn)
                    Else
                        Console.Beep()
                        Console.Beep()
                        Console.Beep()
                        PlayAudioMethod("ClosedAccount.wav")
                        If DisplayMessagesMethod = 0 Or DisplayMessagesMethod = 2 Then
                            ShowMessage("Pleasereviewyoursystemadministratortoobtainanewusernumber")
                        End If
                    End If
                End If
            End If
            ' Runs whenever the attempt ends without an early exit; ClearVariables then drops the
            ' user table and the typed key sequence.
            UserName = cmdUsersName.Text
            txtPassword.Clear()
            ClearVariables()
        Catch ex As Exception
            ' Err.Description carries the message of the caught exception.
            MsgBox(Err.Description)
        End Try
    End Sub
    ''' <summary>
    ''' Walks every user whose stored password is not "1", blank, a single space or null. Decrypt
    ''' returning empty is taken to mean the text is not yet encrypted, so it is encrypted and
    ''' saved. A stored plain "1234" is rewritten encrypted, and an already encrypted one stays. The
    ''' loop counter is the field i.
    ''' </summary>
    Private Sub EncryptPwd()
        Dim dtUser As New DataSet
        dtUser = User.SelecAlltUses(CompID, LocalBranchNo)
        Dim decpwd As String = ""
        Dim Mypwd As String = ""
        Dim flag As Integer = 1
        For i = 0 To dtUser.Tables(0).Rows.Count - 1
            If dtUser.Tables(0).Rows(i)("User_Pw").ToString <> "1" And dtUser.Tables(0).Rows(i)("User_Pw").ToString <> " " And Not IsDBNull(dtUser.Tables(0).Rows(i)("User_Pw")) And dtUser.Tables(0).Rows(i)("User_Pw").ToString <> "" Then
                decpwd = SharedFunction.Decrypt(dtUser.Tables(0).Rows(i)("User_Pw").ToString)
                If decpwd = "" Then
                    flag = User.UpdateUserPwd(POSDataAccess.SharedModule.Encrypt(dtUser.Tables(0).Rows(i)("User_Pw")), dtUser.Tables(0).Rows(i)("Users_ID"), CompID, LocalBranchNo)
                End If
            End If
        Next
    End Sub
    Private Sub ShowMessage(ByVal MsgText As String)
        Dim frm As New frm_Msg(SharedFunction.ChangeMessages(MsgText), False, 0)
        frm.ShowDialog()
    End Sub
    ''' <summary>
    ''' Only on the point that transfers to the server: returns whole days since the date in
    ''' LastInv.txt, 10 when that text is not a date, and 0 with no file or on any other point. A
    ''' date three days ago gives 3.
    ''' </summary>
    Private Function CheckTransData() As Integer
        Dim sr As StreamReader
        Dim strtime As String = ""
        Dim Days As Integer = 0
        Dim Pointr As Integer = ReadFilePointNumber()
        If PointTransferingServer = Pointr Then
            If File.Exists(Directory.GetCurrentDirectory() & "\LastInv.txt") Then
                sr = My.Computer.FileSystem.OpenTextFileReader(Directory.GetCurrentDirectory() & "\LastInv.txt")
                strtime = sr.ReadLine
                sr.Close()
                Try
                    Dim lastDate As Date = CDate(strtime)
                    Dim datenow As Date = Date.Now
                    Days = DateDiff(DateInterval.Day, lastDate.Date, datenow.Date)
                Catch ex As Exception
                    Days = 10
                End Try
            End If
        End If
        Return Days
    End Function
    ''' <summary>
    ''' The first line of Pos.txt, which holds this computer's point number.
    ''' </summary>
    Private Function ReadFilePointNumber() As String
        Dim sr As StreamReader
        Dim strinFormat As String = ""
        sr = My.Computer.FileSystem.OpenTextFileReader(Directory.GetCurrentDirectory() & "\Pos.txt")
        strinFormat = sr.ReadLine
        Return strinFormat
    End Function
    ''' <summary>
    ''' Skipped during a restart or while a backup is already running, and refused when no database
    ''' name is set. The worker starts only on point 1 with a non-demo connection; otherwise the
    ''' progress controls are hidden again.
    ''' </summary>
    Private Sub GetBackup()
        If CSModule.IsRestart = True Then
            Exit Sub
        End If
        UserID = cmdUsersName.SelectedValue
        If BackWorkCopy.IsBusy <> True Then
            If My.Settings.dbName = "" Or IsNothing(My.Settings.dbName) Then
                ShowMessage("DisconnectDB")
                Exit Sub
            End If
            PrgWorker.Visible = True
            lbl_BackupData.Visible = True
            Dim strfile As String = Directory.GetCurrentDirectory() & "\pos.txt"
            Dim Typpos As String = My.Computer.FileSystem.ReadAllText(strfile)
            Dim isdem As Boolean = TestConniction.DemoConniction()
            If Typpos = 1 And Not isdem Then
                BackWorkCopy.RunWorkerAsync()
            Else
                lbl_BackupData.Visible = False
                PrgWorker.Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same start as GetBackup but without the point and demo checks, so a backup runs from any
    ''' point.
    ''' </summary>
    Private Sub Cancel_Click(sender As Object, e As EventArgs) Handles btn_CancelLog.Click
        If CSModule.IsRestart = True Then
            Exit Sub
        End If
        UserID = cmdUsersName.SelectedValue
        If BackWorkCopy.IsBusy <> True Then
            If My.Settings.dbName = "" Or IsNothing(My.Settings.dbName) Then
                ShowMessage("DisconnectDB")
                Exit Sub
            End If
            PrgWorker.Visible = True
            lbl_BackupData.Visible = True
            BackWorkCopy.RunWorkerAsync()
        End If
    End Sub
    ''' <summary>
    ''' Runs on the BackWorkCopy thread, so every control change goes through Invoke. It works only
    ''' on point 1, online, and when the head office answers a ping. It creates databases/, then the
    ''' company-note folder, then the branch-note folder, uploads the .rar there, records the backup
    ''' date, and lists the folder to prune old archives. The progress bar moves from 80 to 100
    ''' along the way.
    ''' </summary>
    Private Sub TransDataToServer(Optional BackupFilePath As String = "", Optional BackupFileName As String = "", Optional DBName As String = "", Optional BackupFileAccName As String = "")
        If CurrPos = 1 And hasIntenetConnection AndAlso IsServerAvailable() Then
            ' A ";"-separated record whose fields 2 and 3 decrypt to the FTP user and password and
            ' field 4 to the base address.
            Dim BackupInfo As String = POSBuissnes.Rest.BackupInfo()
            Dim Arrsingetting() As String = BackupInfo.Split(";")
            ' With no server record, the hidden button turns red and CheckLastBackup decides
            ' whether to warn or close.
            If BackupInfo = "" Then
                btn_CloseHidden.BackColor = Color.Red
                CheckLastBackup()
                Exit Sub
            End If
            Dim flag As Boolean = False
            Dim BuckZipe_AccNameValidation = ""
            Dim BackuppNameValidation = ""
            PrgWorker.Invoke(Sub()
                                 PrgWorker.Visible = True
                                 For i = 80 To 85
                                     PrgWorker.Value = i
                                     lbl_BackupData.Text = i & "% "

                                     lbl_BackupData.ForeColor = Color.Black

                                     lbl_BackupData.Refresh()
                                 Next
                             End Sub)
            ' The server name is the backup name with ".Bak" replaced by ".rar"; the replace is
            ' case-sensitive, so a ".bak" name keeps its extension.
            BuckZipe_AccNameValidation = BackupFileName.Replace(".Bak", ".rar")
            Dim Date_Now As String
            Dim dtBranch As DataTable = Branchs.GetAll_BranchsInformations(CompID)

            If dtBranch.Rows.Count <> 0 AndAlso dtBranch.Rows(0)("CompNote") <> "" AndAlso dtBranch.Rows(0)("BranchNote") <> "" Then

                ' Date_Now holds the company note, the first folder level under databases/.
                Date_Now = dtBranch.Rows(0)("CompNote")

                Dim request As FtpWebRequest

                request = DirectCast(WebRequest.Create(SharedFunction.Decrypt(Arrsingetting(4)) & "databases"), FtpWebRequest)
                request.Credentials = New NetworkCredential(SharedFunction.Decrypt(Arrsingetting(2)), SharedFunction.Decrypt(Arrsingetting(3)))
                request.Method = WebRequestMethods.Ftp.MakeDirectory
                ' Errors from MakeDirectory are ignored, so a folder that already exists does not
                ' stop the upload.
                Try
                    Using resp As FtpWebResponse = DirectCast(request.GetResponse(), FtpWebResponse)
                    End Using
                Catch ex As Exception
                End Try
                Dim request1 As FtpWebRequest

                request1 = DirectCast(WebRequest.Create(SharedFunction.Decrypt(Arrsingetting(4)) & "databases/" & Date_Now), FtpWebRequest)
                request1.Credentials = New NetworkCredential(SharedFunction.Decrypt(Arrsingetting(2)), SharedFunction.Decrypt(Arrsingetting(3)))
                request1.Method = WebRequestMethods.Ftp.MakeDirectory
                Try
                    Using resp As FtpWebResponse = DirectCast(request1.GetResponse(), FtpWebResponse)
                    End Using
                Catch ex As Exception
                End Try

                Dim brancheNOTE_Now As String = ""

                brancheNOTE_Now = dtBranch.Rows(0)("BranchNote")

                Dim request2 As FtpWebRequest

                request2 = DirectCast(WebRequest.Create(SharedFunction.Decrypt(Arrsingetting(4)) & "databases/" & Date_Now & "/" & brancheNOTE_Now), FtpWebRequest)
                request2.Credentials = New NetworkCredential(SharedFunction.Decrypt(Arrsingetting(2)), SharedFunction.Decrypt(Arrsingetting(3)))
                request2.Method = WebRequestMethods.Ftp.MakeDirectory
                Try
                    Using resp As FtpWebResponse = DirectCast(request2.GetResponse(), FtpWebResponse)
                    End Using
                Catch ex As Exception
                End Try

                Dim UploadStats As Boolean = True

                Dim BrhNote As String = ""

                brancheNOTE_Now = dtBranch.Rows(0)("BranchNote")

                Dim reqFTP As FtpWebRequest
                reqFTP = DirectCast(FtpWebRequest.Create(SharedFunction.Decrypt(Arrsingetting(4)) & "databases/" + Date_Now), FtpWebRequest)
                reqFTP.Credentials = New NetworkCredential(SharedFunction.Decrypt(Arrsingetting(2)), SharedFunction.Decrypt(Arrsingetting(3)))
                reqFTP.Method = WebRequestMethods.Ftp.UploadFile
                ' The upload happens only when the file exists and its path contains ".rar";
                ' BackWorkCopy_DoWork passes only .rar archive paths.
                If (File.Exists(BackupFilePath)) Then
                    Try
                        ' Code to Upload file to FTP server
                        If BackupFilePath.Contains(".rar") Then
                            PrgWorker.Invoke(Sub()
                                                 PrgWorker.Visible = True
                                                 For i = 85 To 90
                                                     PrgWorker.Value = i
                                                     lbl_BackupData.Text = i & "% "

                                                     lbl_BackupData.ForeColor = Color.Red

                                                     lbl_BackupData.Refresh()
                                                 Next
                                             End Sub)
                            ' No progress UI is shown; the timeout is 1000000 ms, and a cancel
                            ' does nothing.
                            My.Computer.Network.UploadFile(BackupFilePath, SharedFunction.Decrypt(Arrsingetting(4)) & "databases/" + Date_Now & "/" & brancheNOTE_Now & "/" + BuckZipe_AccNameValidation, SharedFunction.Decrypt(Arrsingetting(2)), SharedFunction.Decrypt(Arrsingetting(3)), False, 1000000, FileIO.UICancelOption.DoNothing)
                        End If
                        ' The backup date is recorded only after the upload returns; an exception
                        ' skips it and the label shows NotCompleted.
                        writeBackupDateInTextFile()
                        PrgWorker.Invoke(Sub()
                                             PrgWorker.Visible = True
                                             For i = 91 To 95
                                                 PrgWorker.Value = i
                                                 lbl_BackupData.Text = i & "% "
                                                 lbl_BackupData.ForeColor = Color.Blue

                                                 lbl_BackupData.Refresh()
                                             Next
                                         End Sub)
                    Catch ex As Exception
                        lbl_BackupData.Invoke(Sub()
                                                  lbl_BackupData.Text = (SharedFunction.ChangeMessages("NotCompleted"))
                                                  lbl_BackupData.ForeColor = Color.Red
                                                  lbl_BackupData.Refresh()
                                              End Sub)
                    End Try
                End If
                url = SharedFunction.Decrypt(Arrsingetting(4)) & "databases/" & Date_Now & "/" & brancheNOTE_Now & "/"
                Dim credentials As NetworkCredential = New NetworkCredential(SharedFunction.Decrypt(Arrsingetting(2)), SharedFunction.Decrypt(Arrsingetting(3)))
                Dim line As String = ""
                Dim ftpRequest As FtpWebRequest = DirectCast(FtpWebRequest.Create(url), FtpWebRequest)
                ftpRequest.Method = WebRequestMethods.Ftp.ListDirectory
                ftpRequest.Credentials = credentials
                Dim BackuppName As String = BuckZipe_AccNameValidation
                ' A failed listing throws out of this method into the catch of
                ' BackWorkCopy_DoWork, which ends the backup silently.
                Using response As FtpWebResponse = DirectCast(ftpRequest.GetResponse(), FtpWebResponse)
                    Using respStream As Stream = response.GetResponseStream()
                        Using reader As StreamReader = New StreamReader(respStream)
                            Dim progressStep As Integer = 1
                            Dim listOk As Boolean = True

                            While Not reader.EndOfStream
                                line = reader.ReadLine()

                                Try
                                    ' Each listed name is checked against the new archive's name.
                                    ' Any failure marks listOk False, so the final 95–100 progress
                                    ' is not shown.
                                    DeleteOldBackUpFromServer(line, BuckZipe_AccNameValidation, url, credentials)
                                Catch ex As Exception
                                    lbl_BackupData.Invoke(Sub()
                                                              lbl_BackupData.Text = (SharedFunction.ChangeMessages("NotCompleted"))
                                                              lbl_BackupData.ForeColor = Color.Red
                                                              lbl_BackupData.Refresh()
                                                          End Sub)
                                    listOk = False
                                End Try

                            End While

                            If listOk = True Then
                                lbl_BackupData.Invoke(Sub()
                                                          For progressStep = 95 To 100
                                                              PrgWorker.Value = progressStep
                                                              lbl_BackupData.Text = progressStep & "%"
                                                              lbl_BackupData.ForeColor = Color.Blue
                                                              lbl_BackupData.Refresh()
                                                          Next
                                                      End Sub)

                            End If
                        End Using
                    End Using
                End Using
            End If
        End If
    End Sub
    ''' <summary>
    ''' On point 1, stores today's date for the point through UpdatePoints_SearchItems with kind 4.
    ''' </summary>
    Private Sub writeBackupDateInTextFile()
        If CurrPos = 1 Then
            Dim dr As Boolean = POSBuissnes.PointOfSales.UpdatePoints_SearchItems(1, Date.Now.Date, CompID, LocalBranchNo, 4)
        End If
    End Sub
    ''' <summary>
    ''' Runs only when PointTransferingServer is 0 and LastBackUp.txt exists. An age of 28 or 29
    ''' days shows a reminder; 30 or more shows ImportantMsg and asks the login to close. At 31 days
    ''' the window closes, unless FormClosing refuses because other forms are open or a backup runs.
    ''' </summary>
    Private Sub CheckLastBackup()
        If PointTransferingServer = 0 Then
            If File.Exists(Directory.GetCurrentDirectory & "\LastBackUp.txt") Then
                Dim sr As StreamReader
                sr = My.Computer.FileSystem.OpenTextFileReader(Directory.GetCurrentDirectory & "\LastBackUp.txt")
                Dim lastBackupText As String
                lastBackupText = sr.ReadLine
                sr.Close()
                Dim dtLastBackup As Date = CDate(lastBackupText)
                Dim DaysDiff As Long
                DaysDiff = DateDiff(DateInterval.Day, Date.Now, dtLastBackup)
                If Math.Abs(DaysDiff) >= 28 And Math.Abs(DaysDiff) <= 29 Then
                    ShowMessage("BackupMsg")
                ElseIf (Math.Abs(DaysDiff) >= 30) Then
                    ShowMessage("ImportantMsg")
                    Me.Close()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Both names must contain the database name. Each is stripped of ".rar" and that name, and its
    ''' first 10 characters are parsed as the dd-MM-yyyy date that the backup suffix starts with.
    ''' The server file is deleted when it is more than 20 days older than the new one, or from the
    ''' same day under a different name. A file 25 days older is deleted, one 5 days older is kept,
    ''' and a newer one (negative difference) is kept.
    ''' </summary>
    Private Sub DeleteOldBackUpFromServer(FileInServer As String, BackupCurrent As String, folderUrl As String, credentials As NetworkCredential)

        Dim strFielServer As String = FileInServer
        Dim BackupCurrentRar As String = BackupCurrent
        Try
            If (Not FileInServer.IndexOf(My.Settings.dbName) = -1) And (Not BackupCurrent.IndexOf(My.Settings.dbName) = -1) Then
                strFielServer = strFielServer.Replace(".rar", "")
                strFielServer = strFielServer.Replace(My.Settings.dbName, "")
                strFielServer = strFielServer.Substring(0, 10)

                BackupCurrentRar = BackupCurrentRar.Replace(".rar", "")
                BackupCurrentRar = BackupCurrentRar.Replace(My.Settings.dbName, "")
                BackupCurrentRar = BackupCurrentRar.Substring(0, 10)

                Dim DtFileServer As DateTime = Convert.ToDateTime(strFielServer)
                Dim FormateDate As String = "dd-MM-yyyy"
                strFielServer = DtFileServer.ToString(FormateDate)

                DtFileServer = Convert.ToDateTime(BackupCurrentRar)
                BackupCurrentRar = DtFileServer.ToString(FormateDate)

                ' DateDiff counts from the server file's date to the current one, so it is
                ' positive when the server file is older.
                Dim DaysDiff As Long = DateDiff("d", strFielServer, BackupCurrentRar)
                If DaysDiff > 20 Or DaysDiff = 0 Then
                    If (Not FileInServer = BackupCurrent) Then
                        Dim request As FtpWebRequest

                        request = (DirectCast(WebRequest.Create(folderUrl & FileInServer), FtpWebRequest))
                        request.Method = WebRequestMethods.Ftp.DeleteFile
                        request.Credentials = credentials

                        request.GetResponse()
                    End If
                End If
            End If
        Catch ex As Exception
            ' The message overwrites LogFile.txt, and only when that file already exists.
            If File.Exists(Directory.GetCurrentDirectory & "\LogFile.txt") Then
                Dim SW = New StreamWriter(Directory.GetCurrentDirectory & "\LogFile.txt")
                SW.Write("////" + ex.Message + "    This error created on " + CStr(Date.Now) + "  /// ")
                SW.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Treats archives of 0 to 5 bytes as empty, shows ZeroLength and returns True, which stops the
    ''' upload.
    ''' </summary>
    Private Function HasZeroLength(ByVal filePath As String) As Boolean
        Dim bolRet = False

        Dim oInf As New FileInfo(filePath)
        Dim lSize As Long = oInf.Length
        If lSize = 0 Or lSize = 1 Or (lSize >= 1 And lSize <= 5) Then
            ShowMessage("ZeroLength")
            bolRet = True
        End If
        Return bolRet
    End Function
    ''' <summary>
    ''' Verifies the password the same way as btnLogin_Click and records a check-in without opening
    ''' any window.
    ''' </summary>
    Private Sub btnCheckIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_CheckIn.Click
        If allowtoUseThisProgram = True Then
            If Not txtPassword.Text.Length <= 0 Then
                dtUserInformation = New DataTable
                If txtPassword.Text.Trim <> "1" Then
                    EncPass = POSDataAccess.SharedModule.Encrypt(txtPassword.Text.ToString)
                Else
                    EncPass = (txtPassword.Text.Trim.ToString)
                End If
                dtUserInformation = User.GetUserInformations_ByIDAndPassword(cmdUsersName.SelectedValue, EncPass, CompID, LocalBranchNo).Tables(0)
                My.Settings.UserId = cmdUsersName.SelectedValue
                If dtUserInformation.Rows.Count < 1 Then
                    Console.Beep()
                    Console.Beep()
                    Console.Beep()
                    PlayAudioMethod("IncorrectUserNameOrPassword.wav")
                    If DisplayMessagesMethod = 0 Or DisplayMessagesMethod = 2 Then
                        ShowMessage("WrongPassword")
                    End If
                    Exit Sub
                End If
                If dtUserInformation.Rows(0)("User_Status") = UserStatus.Inactive Then
                    Console.Beep()
                    Console.Beep()
                    Console.Beep()
                    PlayAudioMethod("ClosedAccount.wav")
                    If DisplayMessagesMethod = 0 Or DisplayMessagesMethod = 2 Then
                        ShowMessage("UserAccountClosed")
                    End If
                    Exit Sub
                End If
                RecordingUserCheckInOut(dtUserInformation, enTypeChecked.checkIn)
            End If
        End If
        txtPassword.Clear()
        oDailyWork = Nothing
    End Sub
    Public Function GetComputerName() As String
        Return Dns.GetHostName()
    End Function
    ''' <summary>
    ''' Reads Tos.txt on every access; a first line of "server" gives "1", any other gives "0". The
    ''' file must exist.
    ''' </summary>
    Public ReadOnly Property Tos As String
        Get
            Dim srs As New StreamReader(Directory.GetCurrentDirectory() + "\Tos.txt")
            If srs.ReadLine = "server" Then
                Return Me.server1
            Else
                Return Me.server2
            End If
        End Get
    End Property
    ''' <summary>
    ''' Used by Load on the server computer. The password goes to the lookup unencrypted, unlike
    ''' btnLogin_Click, and no check-in is recorded. There the cashier window shrinks to a 150×100
    ''' topmost box near the screen corner.
    ''' </summary>
    Private Sub loginto()
        Try
            If allowtoUseThisProgram = True Then
                If txtPassword.Text.Length > 0 Then
                    dtUserInformation = New DataTable
                    dtUserInformation = User.GetUserInformations_ByIDAndPassword(cmdUsersName.SelectedValue, txtPassword.Text, CompID, LocalBranchNo).Tables(0)
                    My.Settings.UserId = cmdUsersName.SelectedValue
                    If dtUserInformation.Rows.Count < 1 Then
                        Console.Beep()
                        Console.Beep()
                        Console.Beep()
                        PlayAudioMethod("IncorrectUserNameOrPassword.wav")
                        If DisplayMessagesMethod = 0 Or DisplayMessagesMethod = 2 Then
                            ShowMessage("WrongPassword")
                        End If
                    Else
                        If dtUserInformation.Rows(0)("User_Status") = UserStatus.Inactive Then
                            Console.Beep()
                            Console.Beep()
                            Console.Beep()
                            PlayAudioMethod("ClosedAccount.wav")
                            If DisplayMessagesMethod = 0 Or DisplayMessagesMethod = 2 Then
                                ShowMessage("UserAccountClosed")
                            End If
                            Exit Sub
                        Else
                            My.Settings.UserGroup = dtUserInformation.Rows(0)("User_Group_No")
                        End If
                        InterfaceLanguage = dtUserInformation.Rows(0)("Language_ID")
                        If UserGroups.Administrator = dtUserInformation.Rows(0)("User_Group_No") Then
                            Dim frm As New MainForm("")
                            frm.dtAdministratorInformation = dtUserInformation
                            frm.Show()
                            Me.Hide()
                        ElseIf UserGroups.Cashier = dtUserInformation.Rows(0)("User_Group_No") Then
                            Dim frm As New frmFrontOffice
                            frm.dtCashier = dtUserInformation
                            frm.Show()
                            If Tos = "1" Then
                                frm.Location = New System.Drawing.Point(873, 668)
                                frm.Size = New System.Drawing.Size(150, 100)
                                frm.TopMost = True
                            End If
                            Me.Hide()
                            Me.Visible = False
                        Else
                            Console.Beep()
                            Console.Beep()
                            Console.Beep()
                            PlayAudioMethod("ClosedAccount.wav")
                            If DisplayMessagesMethod = 0 Or DisplayMessagesMethod = 2 Then
                                ShowMessage("NoPermissionToUsed")
                            End If
                        End If
                    End If
                End If
            End If
            txtPassword.Clear()
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub
    Public Function GetNetTime(ByVal PCName As Object) As Object
        Dim strTime As String
        Dim strDateTime As String
        Dim sCommand As String
        sCommand = "command.com NET TIME \\" & PCName & " > d:\time.txt"

        Dim sr As New StreamReader("D:\" & vbCrLf & vbCrLf & ".txt")

        strTime = sr.ReadLine
        Dim iLngth As Integer
        iLngth = InStr(1, strTime, "is ", vbTextCompare)
        strTime = Mid(strTime, iLngth + 3)
        iLngth = InStr(1, strTime, " ", vbTextCompare)
        strTime = Mid(strTime, iLngth + 1)

        iLngth = InStr(1, strTime, "M", vbTextCompare)

        strDateTime = CStr(Format(strTime, "H:M AM/PM"))
        Dim time1 As System.DateTime = CDate(strDateTime)
        Return strDateTime
    End Function
    ''' <summary>
    ''' Every value below -4 ends with the payment dialog. The codes -1000, -2000 and -3000 are all
    ''' at or below -60, so they take the first branch; -5 to -59 reach the last test, which also
    ''' sets PointNumber from the first point. Only -1000 also disables the login controls
    ''' afterwards. 0 to -4 show DepositMust followed by the number.
    ''' </summary>
    Private Sub CheckDate()
        nReminderDays = POSBuissnes.Security.AuthorityToUseTheProgramInformation()
        Me.lblRemainderDay.Text = CStr(nReminderDays)
        If nReminderDays < -4 Then
            Dim rsl As Boolean = True
            If nReminderDays <= -60 Then
                rsl = False
            Else
                If CheckSysDate = True Then
                    If nReminderDays = -1000 Then
                        ShowMessage("DateModified ")
                        rsl = False
                    End If
                End If
                If nReminderDays = -2000 Then
                    Using frmC As New frm_ActivateTheProgram()
                        frmC.sTextOfMessage = SharedFunction.ChangeMessages("ActivationCodeIncorrect")
                        frmC.ShowDialog()
                        rsl = frmC.bResultOfActivation
                    End Using
                End If
                If nReminderDays = -3000 Then
                    ShowMessage("InCorrectPoint")
                End If
                If nReminderDays <> -1000 And nReminderDays <> -2000 And nReminderDays <> -3000 Then
                    Dim dtF As DataTable = POSBuissnes.Expense.SelectAll_PointSales(LocalBranchNo, CompID)
                    PointNumber = dtF.Rows(0)("Point_ID").ToString
                    rsl = False
                End If
            End If
            If rsl = False Then
                ' A payment dialog returning an activation type other than -1 has it applied
                ' through frm_ActivateTheProgram.
                Dim frmPayment As New frm_Payment(-1)
                frmPayment.ShowDialog()
                If frmPayment.V_ActvationType <> -1 Then
                    ActvateMass(frmPayment.V_ActvationType)
                End If
                If nReminderDays = -1000 Then
                    Me.btn_Login.Enabled = False
                    Me.cmdUsersName.Enabled = False
                    Me.btn_CheckIn.Enabled = False
                    Me.btn_CheckOut.Enabled = False
                    Me.txtPassword.Enabled = False
                End If
            End If
        ElseIf nReminderDays < -10 Then
        Else
        End If
        If nReminderDays <= 0 And nReminderDays >= -4 Then
            Dim strr As String = SharedFunction.ChangeMessages("DepositMust") & " " & nReminderDays
            Dim frmtmp As New frm_Msg(strr, False, 0)
            frmtmp.ShowDialog()
        End If
    End Sub

#Region "Account Managemnet"
    ''' <summary>
    ''' Sounds play only for message modes 1 and 2, from the Sound folder under mypath; a missing or
    ''' unplayable file is ignored.
    ''' </summary>
    Private Sub PlayAudioMethod(ByVal fileName As String)
        If DisplayMessagesMethod = 1 Or DisplayMessagesMethod = 2 Then
            Try
                My.Computer.Audio.Play(mypath.FullName & "\Sound\" & fileName)
            Catch ex As Exception

            End Try
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Keys pressed on the cancel button build a hidden command. Matched case-insensitively, one
    ''' sequence opens the activation dialog and another opens the database connection dialog;
    ''' typing the company note stops here.
    ''' </summary>
    Private Sub btnCancel_KeyDown(sender As Object, e As KeyEventArgs) Handles btn_CancelLog.KeyDown
        If e.KeyCode = Keys.Back Then
            keyDownStrting = ""
            KeyDownTransfer = ""
        Else
            ' KeyCode is .NET's KeyValue; Mono's KeyValue keeps the Shift, Ctrl and Alt bits, which overflow Convert.ToChar.
            keyDownStrting += Convert.ToChar(e.KeyCode)
            KeyDownTransfer += Convert.ToChar(e.KeyCode)
        End If

        If keyDownStrting.Trim.ToUpper = Branchs.DownloadFromServer Or keyDownStrting.Trim.ToUpper = Branchs.DownloadFromServer2 Then
            'Download'
            lblActiveCode.Visible = True
            Using frm As New frm_ActivateTheProgram
                frm.sTextOfMessage = SharedFunction.ChangeMessages("PlzContactTech")
                frm.ShowDialog()
            End Using
        ElseIf keyDownStrting.Trim.ToUpper = Branchs.SetDatabaseConnection Or keyDownStrting.Trim.ToUpper = Branchs.SetDatabaseConnection2 Then
            Using frm As New frm_SetDatabaseConnection(False)
                frm.ShowDialog()
            End Using
        ElseIf keyDownStrting.Trim.ToLower = CompNote.ToLower.Trim Then
            Exit Sub
        ElseIf KeyDownTransfer.Trim.ToUpper = Branchs.KeyDownTransfer Then
        End If
    End Sub
    Private Sub Button2_Click_1(sender As Object, e As EventArgs)
        Dim frmm = New frmSelectCarInformation
        frmm.ShowDialog()
    End Sub
    ''' <summary>
    ''' Check-out needs no password: the user is looked up by ID alone, then only the status is
    ''' checked.
    ''' </summary>
    Private Sub btnCheckOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_CheckOut.Click
        If allowtoUseThisProgram = True Then
            dtUserInformation = New DataTable
            dtUserInformation = User.GetUserInformations_ByID(cmdUsersName.SelectedValue, LocalBranchNo, CompID).Tables(0)
            My.Settings.UserId = cmdUsersName.SelectedValue
            If dtUserInformation.Rows.Count < 1 Then
                Console.Beep()
                Console.Beep()
                Console.Beep()
                PlayAudioMethod("IncorrectUserNameOrPassword.wav")
                If DisplayMessagesMethod = 0 Or DisplayMessagesMethod = 2 Then
                    ShowMessage("WrongPassword")
                End If
                Exit Sub
            End If
            If dtUserInformation.Rows(0)("User_Status") = UserStatus.Inactive Then
                Console.Beep()
                Console.Beep()
                Console.Beep()
                PlayAudioMethod("ClosedAccount.wav")
                If DisplayMessagesMethod = 0 Or DisplayMessagesMethod = 2 Then
                    ShowMessage("UserAccountClosed")
                End If
                Exit Sub
            End If
            RecordingUserCheckInOut(dtUserInformation, enTypeChecked.checkOut)
        End If
    End Sub
    ''' <summary>
    ''' Closing is refused while any other form is open or a backup is running, so a hidden login
    ''' stays alive behind the sales windows.
    ''' </summary>
    Private Sub frmLogin_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If Application.OpenForms.Count > 1 Then
            e.Cancel = True
        End If
        If BackWorkCopy.IsBusy = True Then e.Cancel = True
    End Sub
    ''' <summary>
    ''' Each tick writes the time as zero-padded HH:mm:ss. It shows one more character of Title,
    ''' restarting from none after the full text; a 10-character title cycles through 0 to 10
    ''' characters. Exactly at 03:00:00 it starts UpdateMass.exe and kills every process with this
    ''' program's name, this one included.
    ''' </summary>
    Private Sub TimerDateTime_Tick(sender As Object, e As EventArgs) Handles TimerDateTime.Tick

        Try

            If Date.Now.Hour.ToString().Length > 1 Then
                Me.lblTime.Text = Date.Now.Hour
            Else
                Me.lblTime.Text = "0" & Date.Now.Hour
            End If

            If Date.Now.Minute.ToString().Length > 1 Then
                Me.lblTime.Text = Me.lblTime.Text & ":" & Date.Now.Minute
            Else
                Me.lblTime.Text = Me.lblTime.Text & ":0" & Date.Now.Minute
            End If

            If Date.Now.Second.ToString().Length > 1 Then
                Me.lblTime.Text = Me.lblTime.Text & ":" & Date.Now.Second
            Else
                Me.lblTime.Text = Me.lblTime.Text & ":0" & Date.Now.Second
            End If
            Me.lblDate.Text = Date.Now.Date

            If i >= Title.Length Then
                i = 0
            Else
                i += 1
            End If

            Me.Text = Title.Substring(0, i)

            If Date.Now.Hour = 3 And Date.Now.Minute = 0 And Date.Now.Second = 0 Then
                ' Restart App
                Process.Start(Directory.GetCurrentDirectory + "\UpdateMass.exe")

                Dim Processes() As Process = Process.GetProcessesByName("QuaneTec")

                For p As Integer = 0 To Processes.Count - 1

                    Processes(p).Kill()

                Next
            End If
        Catch ex As Exception
            Me.Text = Title
            'while using login screen
            ErrorCs.Log_Error(ex.Message, "timerer Tick", ex, 0)
        End Try

    End Sub
    ''' <summary>
    ''' The password typed in frm_Password goes straight into the box, and login is attempted at
    ''' once; exceptions from that attempt are ignored.
    ''' </summary>
    Private Sub txtPassword_Click(sender As Object, e As EventArgs) Handles txtPassword.Click
        Using frm As New frm_Password(EnableTxt)
            frm.ShowDialog()
            Dim enteredPassword As String = frm.returnVlue
            txtPassword.Text = enteredPassword
            Try
                btnLogin_Click(sender, e)
            Catch
            End Try
        End Using
    End Sub
    ''' <summary>
    ''' The licence check and payment settings run only when the SQL connection works.
    ''' </summary>
    Private Sub frmLogin_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        If TestConniction.TestSqlConn() = True Then
            BluePaySetting()
            CheckDate()
        End If
    End Sub
    ''' <summary>
    ''' Shown again when the main window or the sales screen closes, the login lists the users and
    ''' reads the settings as they are now (a user made on the user card meanwhile), as its Load does.
    ''' </summary>
    Private Sub frmLogin_VisibleChanged(sender As Object, e As EventArgs) Handles MyBase.VisibleChanged
        ' Nothing is reloaded while the window is hidden, or before Load has bound the user list.
        If Not Visible OrElse cmdUsersName.DataSource Is Nothing Then Exit Sub
        If Tos = "1" Then
            cmdUsersName.DataSource = User.GetAll_CasherInformations(LocalBranchNo, CompID).Tables(0)
        Else
            cmdUsersName.DataSource = User.GetAll_UserInformations(LocalBranchNo, CompID).Tables(0)
        End If
        ' The settings too, as a settings screen meanwhile saved them (order screens, kitchen printers).
        arrsetting = Get_ProgramSettings()
        ReadSettingsOfProgram()
    End Sub
    ''' <summary>The settings that the login and the windows it opens keep, as the point's settings are now.</summary>
    Private Function ReadSettingsOfProgram() As Boolean
        ' Returns whether the point's settings could be read; Load enables login only when this is
        ' True.
        Return User.FillSettingsOfProgram(DeleteHoldPassword, LetterInTheHold, PricesOfItemPreTax, TypeOfSystemIsRestaurant, ValueOfTaxInGeneral,
            DeliveryValue, MaxPerOfDiscountInGeneral, sOpenCashPassword, DisplayCustomerScreen, DisplayCustomerScreenPositionX, DisplayCustomerScreenPositionY,
            CashPriterName, OpenCashType, AllowOpenCash, EnableCustomerDisplayCOM1, DisplayMessagesMethod, EffectivenessCheckVersion, bckShowMsg, bckPass, bckPath,
            GSShowPurch, DiscountOnCombo, PassDiscountOnCombo, ChangeSalePrice, PassChangeSalePrice, ComboDiscountRate, ReplaceP1P2, ShowPrice2ItemCard, HideCurrQtyAndDiff, PrintHoldBuissnes,
            ChangeItemQty, ValidDate, CalDelValWithSalesReport, CalDelCostWithSalesReport, ComName, SalePriceType, DeliveryTaxPer, FlavoreTaxPer, DeliveryCostTaxPer,
            ShowOrderSecreen, OrderXPosition, OrderYPosition, DirectPrintToA4, A4PrinterName, ShowScaleItems, ReturnNoDays, ReturnFromInvoice, NoOfInvoiceCopys,
            ShowSearchFromBarcode, ActiveOfferPrice, NoOfItemsPerLine, ActiveSalesPoints, CurancyPointCount, PointValue, ShownGroupInSalesInvoice, ActivePointFromItems, ActivePointFromTolals,
            CheckSysDate, StartTime, EndTime, ShowQtyBtns, AutoBackup, ToTimeDate, ActiveBarcode, PrintHoldBuissnes, PrintInClose, PerformaPrintingType, SplitCustomerOrder, CloseInvoiceTableOrOrder, ActivePrinters, ActiveScreens, SaveSalePrice, TakeAwayBtn, DeliveryBtn, PrintTowCopys, TagPrinterName, ReturnInvoiceByCasheir, PrintInvoiceValue, PrintShortReportInCloseCash, PrintShilfTagType, ActiveEnter, bckAccPath, OrderInformationResolution, PointTransferingServer, AskNoOfVistors, PrintShortFirstReportInCloseCash, FormatDecimals)
    End Function
    ''' <summary>
    ''' A response text of exactly {"success":true} counts as success. The transfer date is then set
    ''' from the last row's trans_date with kind 3, and the hidden button text gets " F " in front.
    ''' A failed or exception-raising post leaves Response Nothing, so the older
    ''' TransInvoiceToServer path runs instead and the text gets " S ".
    ''' </summary>
    Public Sub PostData(ByRef dt As DataTable, _ConstrServer As String)
        Dim post As New APIProject.ClsPosting
        Dim Response As Object = Nothing
        Dim t As Thread
        Try
            Response = post.POSTData("http://www.pos-cloud.example:1989/api/Pos/TransferToServer", dt)
        Catch ex As Exception
        End Try
        If Response = "{""success"":true}" Then
            TransferMessage = 1
            Dim rs As Boolean = POSBuissnes.PointOfSales.UpdatePoints_SearchItems(1, dt.Rows(dt.Rows.Count - 1)("trans_date"), CompID, LocalBranchNo, 3)
            ' The label change is marshalled to the UI thread with Invoke from a new thread,
            ' because PostData is called from the background worker.
            t = New Thread(Sub() btn_CloseHidden.Invoke(Sub() btn_CloseHidden.Text = " F " & btn_CloseHidden.Text))
            t.Start()
        Else
            TransferMessage = POSBuissnes.Rest.TransInvoiceToServer(CompNote, BranchNote1, _ConstrServer, CompID, LocalBranchNo)
            btn_CloseHidden.BackColor = Color.Green
            t = New Thread(Sub() btn_CloseHidden.Invoke(Sub() btn_CloseHidden.Text = " S " & btn_CloseHidden.Text))
            t.Start()
        End If
    End Sub
    ''' <summary>
    ''' Runs only with a server connection string, on the transferring point, and when exactly one
    ''' process of this program runs. It posts batches from TransInvoiceToServerByAPI until a fetch
    ''' returns no rows, turning the button orange while rows remain and blue at the end. If the
    ''' first fetch is already empty, it uses TransInvoiceToServer and stamps today with kind 3. Gap
    ''' invoices are sent last, and any error turns the button red.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim flage As Boolean = False
        Try
            If _conStrServer <> "" Then
                btn_CloseHidden.BackColor = Color.Orange
                Dim ftpTxtNumber As String = ""
                Dim strfile As String = Directory.GetCurrentDirectory() & "\pos.txt"
                Dim Typpos As String = My.Computer.FileSystem.ReadAllText(strfile)
                Dim ps() As Process = Process.GetProcessesByName("QuaneTec")
                ' PointTransferingServer is compared with the whole text of pos.txt.
                If PointTransferingServer = Typpos And ps.Count = 1 Then
                    Dim DT As DataTable = Rest.TransInvoiceToServerByAPI(_conStrServer)
                    If DT.Rows.Count > 0 Then
                        Do
                            PostData(DT, _conStrServer)
                            DT = Rest.TransInvoiceToServerByAPI(_conStrServer)
                            If DT.Rows.Count = 0 Then
                                Dim t As New Thread(Sub() btn_CloseHidden.Invoke(Sub() btn_CloseHidden.BackColor = Color.Blue))
                                t.Start()
                                Exit Do
                            Else
                                Dim t As New Thread(Sub() btn_CloseHidden.Invoke(Sub() btn_CloseHidden.BackColor = Color.Orange))
                                t.Start()
                            End If
                        Loop
                    Else
                        Dim res2 As Integer = Rest.TransInvoiceToServer(CompNote, BranchNote1, _conStrServer, CompID, LocalBranchNo)
                        btn_CloseHidden.Invoke(Sub() btn_CloseHidden.BackColor = Color.Blue)
                        Dim rs As Boolean = POSBuissnes.PointOfSales.UpdatePoints_SearchItems(1, Date.Now.ToString, CompID, LocalBranchNo, 3)
                        btn_Login.Enabled = True
                    End If
                    TransLosingInv()
                End If
            Else
                btn_CloseHidden.BackColor = Color.Red
            End If
        Catch ex As Exception
            btn_CloseHidden.BackColor = Color.Red
        End Try
    End Sub
    Private Sub SaveCostumerInfo()
        Dim dt As New DataTable
        dt = Rest.GetCustomerInfo()
    End Sub
    ''' <summary>
    ''' Lowers the number in Version.txt by one so that UpdateMass sees a version different from the
    ''' server's and downloads the updater. 112 becomes 111; an empty file counts as 10 and becomes
    ''' 9.
    ''' </summary>
    Private Sub btn_CloseHidden_Click(sender As Object, e As EventArgs) Handles btn_CloseHidden.Click
        Dim versionFile As String = Directory.GetCurrentDirectory + "\" & "Version.txt"
        If File.Exists(versionFile) Then
            Dim sr As StreamReader
            sr = My.Computer.FileSystem.OpenTextFileReader(Directory.GetCurrentDirectory() & "\Version.txt")
            Clientversion = sr.ReadLine
            sr.Close()
            If IsNothing(Clientversion) Then Clientversion = 10
            If File.Exists(versionFile) Then
                File.Delete(versionFile)
            End If
            File.Create(versionFile).Dispose()
            Dim versionWriter As New StreamWriter(versionFile, True)
            versionWriter.Write(CStr(Val(Clientversion) - 1))
            versionWriter.Close()
            UpdateMass()
        End If
    End Sub
    ''' <summary>
    ''' After six keys, the collected text is used to look up the chosen user's password and fill
    ''' the box; the seventh key shows the hidden button.
    ''' </summary>
    Private Sub btn_Login_KeyDown(sender As Object, e As KeyEventArgs) Handles btn_Login.KeyDown
        If e.KeyCode = Keys.Back Then
            keyDownStrting = ""
        Else
            keyDownStrting += Convert.ToChar(e.KeyCode)
        End If
        If keyDownStrting.Length = 6 Then
            Dim PASS As String = ""
            PASS = User.SelectUserPassword(cmdUsersName.SelectedValue, CompID, LocalBranchNo, keyDownStrting.Trim.ToUpper)
            txtPassword.Text = PASS
        End If
        If keyDownStrting.Length = 7 Then
            btn_CloseHidden.Visible = True

        End If
    End Sub
    ''' <summary>
    ''' Starts the on-screen keyboard only when none is running, first releasing a handle whose
    ''' process has exited.
    ''' </summary>
    Private Sub btn_KeyBoard_Click(sender As Object, e As EventArgs) Handles btn_KeyBoard1.Click
        If oskProcess Is Nothing OrElse oskProcess.HasExited Then
            If oskProcess IsNot Nothing AndAlso oskProcess.HasExited Then
                oskProcess.Close()
            End If
            oskProcess = Process.Start("osk")
        End If
    End Sub
    ''' <summary>
    ''' With a credit/debit setup row, its account ID and the company's English name become global;
    ''' without one, both are cleared.
    ''' </summary>
    Private Sub BluePaySetting()
        Dim dtt As DataTable = POSBuissnes.programsettings.GetSetUpScreen_CreditDebit_BluePay(0, 4)
        If dtt.Rows.Count <> 0 Then
            BluePay_AccountId = dtt.Rows(0)("accountID")
            Dim ds As DataSet = POSBuissnes.Company.GetAll_CompanyInformations()
            Comp_Name = ds.Tables(0).Rows(0)("Comp_EName")
        Else
            BluePay_AccountId = Nothing
            Comp_Name = Nothing
        End If
    End Sub

    ''' <summary>
    ''' A text ending in the two characters backslash and n (not a line break) is cut back and
    ''' submitted. "1234\n" logs in with "1234"; the text must be longer than two characters, so
    ''' "\n" alone does nothing.
    ''' </summary>
    Private Sub txtPassword_TextChanged(sender As Object, e As EventArgs) Handles txtPassword.TextChanged
        Try
            If txtPassword.Text.Length > 2 Then
                If txtPassword.Text.Substring(txtPassword.Text.Length - 2, 2) = "\n" Then
                    txtPassword.Text = txtPassword.Text.Substring(0, txtPassword.Text.Length - 2)
                    btnLogin_Click(sender, e)
                End If
            End If
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Acts on the field oskProcess: kills the keyboard, ignoring a process that already ended,
    ''' then releases and forgets the handle.
    ''' </summary>
    Private Sub UnVisibleKeyBoard(oskProcess As Process)
        If Me.oskProcess IsNot Nothing Then
            Try
                Me.oskProcess.Kill()
            Catch ex As Exception

            End Try
            Me.oskProcess.Close()
            Me.oskProcess = Nothing
        End If
    End Sub
    Private Sub VisibleKeyboard()
        If oskProcess Is Nothing OrElse oskProcess.HasExited Then
            If oskProcess IsNot Nothing AndAlso oskProcess.HasExited Then
                oskProcess.Close()
            End If
            oskProcess = Process.Start("osk")
        End If
    End Sub
    ''' <summary>
    ''' Drops the user table, the check-in object and the typed key sequence after a login attempt.
    ''' </summary>
    Private Sub ClearVariables()
        oDailyWork = Nothing
        dtUserInformation = Nothing
        CoutOfRegister = Nothing
        con = Nothing
        con1 = Nothing
        keyDownStrting = Nothing
    End Sub
    ''' <summary>
    ''' Typing the download sequence on this button starts DownloadFromServer.
    ''' </summary>
    Private Sub btn_TransToCloud_KeyDown(sender As Object, e As KeyEventArgs) Handles btn_TransToCloud.KeyDown
        If e.KeyCode = Keys.Back Then
            keyDownStrting = ""
        Else
            keyDownStrting += Convert.ToChar(e.KeyCode)
        End If
        If keyDownStrting.Trim.ToUpper = Branchs.DownloadFromServer Then
            DownloadFromServer()
        End If

    End Sub
    ''' <summary>
    ''' A TCP connect to the decrypted host and port from fields 0 and 1 tests the network first. It
    ''' then lists the branch's FTP folder (company note, then branch note) and downloads each file
    ''' into the backup folder. A local file with the same name is renamed first with the time in
    ''' front. Progress steps sleep on the UI thread.
    ''' </summary>
    Private Sub DownloadFromServer()
        Dim frmMsg As frm_Msg = Nothing
        Dim MyInfo As String = Rest.MyInfo()
        Dim Arrsingetting() As String = MyInfo.Split(";")
        Dim dtbranch As New DataTable
        Try
            Dim TcpC = New TcpClient
            TcpC.Connect(SharedFunction.Decrypt(Arrsingetting(0)), SharedFunction.Decrypt(Arrsingetting(1)))
        Catch ex As Exception
            ShowMessage("CheckNetCo.")
            Exit Sub
        End Try
        dtbranch = Branchs.GetBranchsInformations_ByID(LocalBranchNo, CompID)

        If dtbranch.Rows.Count <> 0 AndAlso dtbranch.Rows(0)("CompNote") <> "" AndAlso dtbranch.Rows(0)("BranchNote") <> "" Then
            lbl_BackupData.Visible = True
            lbl_BackupData.Refresh()
            PrgWorker.Visible = True
            For i = 1 To 25
                PrgWorker.Value = i
                Threading.Thread.Sleep(50)
                lbl_BackupData.Text = "%" & i
                lbl_BackupData.Refresh()
            Next
            Dim Date_Now As String = dtbranch.Rows(0)("CompNote")

            Dim brancheNOTE_Now As String = ""

            brancheNOTE_Now = dtbranch.Rows(0)("BranchNote")

            url = SharedFunction.Decrypt(Arrsingetting(4)) + "databases/" + Date_Now & "/" + brancheNOTE_Now & "/"

            Dim credentials As NetworkCredential = New NetworkCredential(SharedFunction.Decrypt(Arrsingetting(2)), SharedFunction.Decrypt(Arrsingetting(3)))
            Dim line As String = ""
            For i = 26 To 50
                PrgWorker.Value = i
                Threading.Thread.Sleep(50)
                lbl_BackupData.Text = "%" & i
                lbl_BackupData.Refresh()
            Next
            lbl_BackupData.Refresh()
            Try
                Dim fileTxt As String = ""
                Dim ftpRequest As FtpWebRequest = DirectCast(FtpWebRequest.Create(url), FtpWebRequest)
                ftpRequest.Method = WebRequestMethods.Ftp.ListDirectory
                ftpRequest.Credentials = credentials
                Using response As FtpWebResponse = DirectCast(ftpRequest.GetResponse(), FtpWebResponse)
                    Using respStream As Stream = response.GetResponseStream()
                        Using reader As StreamReader = New StreamReader(respStream)

                            While Not reader.EndOfStream
                                ServicePointManager.Expect100Continue = False
                                line = reader.ReadLine()
                                Dim prefxPath As String = ""
                                ' The backup folder is the part of bckPath before the database
                                ' name; when bckPath lacks that name, the download stops with
                                ' ChooseBackup.
                                Dim c As Int16 = bckPath.ToLower.IndexOf(My.Settings.dbName.ToLower)
                                If c = -1 Then
                                    frmMsg = New frm_Msg(SharedFunction.ChangeMessages("ChooseBackup"), False, 0)
                                    PrgWorker.Visible = False
                                    lbl_BackupData.Text = (SharedFunction.ChangeMessages("DownloadNotComp"))
                                    lbl_BackupData.Refresh()
                                    Exit Sub
                                End If
                                prefxPath = bckPath.Substring(0, c)
                                If line.IndexOf(My.Settings.dbName) <> -1 Then
                                    Dim fileArr As String() = System.IO.Directory.GetFiles(prefxPath)
                                    For Each strings As String In fileArr
                                        If Path.GetFileName(strings) = line Then
                                            ' The prefix is hour, minute and second without
                                            ' padding, so at 9:05:07 a file becomes "957" followed
                                            ' by its name.
                                            My.Computer.FileSystem.RenameFile(prefxPath + "\" + line, "" & Date.Now.Hour & Date.Now.Minute & Date.Now.Second & line)
                                        End If
                                    Next
                                End If

                                For i = 51 To 80
                                    PrgWorker.Value = i
                                    Threading.Thread.Sleep(50)
                                    lbl_BackupData.Text = "%" & i
                                    lbl_BackupData.Refresh()
                                Next

                                ServicePointManager.Expect100Continue = False
                                My.Computer.Network.DownloadFile(url + line, prefxPath & "\" & line, SharedFunction.Decrypt(Arrsingetting(2)), SharedFunction.Decrypt(Arrsingetting(3)))

                            End While
                        End Using
                    End Using
                End Using
            Catch ex As Exception
                PrgWorker.Visible = False
                lbl_BackupData.Text = ""
                ShowMessage("DownloadNotComp")
                Exit Sub
            End Try
            For i = 81 To 100
                PrgWorker.Value = i
                Threading.Thread.Sleep(100)
                lbl_BackupData.Text = "%" & i
                lbl_BackupData.Refresh()
            Next
            lbl_BackupData.Text = SharedFunction.ChangeMessages("Downloadingcompleted")
            lbl_BackupData.Refresh()
            PrgWorker.Visible = False
        Else
            ShowMessage("FillCompBranchInfo")
            If frmMsg IsNot Nothing Then frmMsg.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' The order is: start the invoice transfer, read the company and branch notes, test the
    ''' internet, load the point's dates, fetch the server record, apply the offline rules, then
    ''' check the version. CheckBlack and GetBackup run last, unless an offline rule exits first.
    ''' </summary>
    Private Sub UpdateMass()
        TranferData()
        Dim Done As String = Directory.GetCurrentDirectory() + "\Done.txt"
        Dim CurrentVersion As String = ""
        Dim pathUpdate As String
        Dim dtBranch As DataTable = Branchs.GetAll_BranchsInformations(CompID)

        If dtBranch.Rows.Count <> 0 AndAlso dtBranch.Rows(0)("CompNote") <> "" AndAlso dtBranch.Rows(0)("BranchNote") <> "" Then
            CompNote = dtBranch.Rows(0)("CompNote")
            BranchNote1 = dtBranch.Rows(0)("BranchNote")
        End If
        hasIntenetConnection = Rest.CheckForInternetConnectionOnLogin()
        'GET POINT INFO WITH ID'
        GetPointInfo()
        Dim MyInfo As String = ""
        Dim Arrsinget() As String = Nothing
        If hasIntenetConnection = True Then
            If IsServerAvailable() = True Then
                MyInfo = Rest.MyInfo()
                Arrsinget = MyInfo.Split(";")
                _conStrServer = TestConniction.TestConnictionServer()
            End If
        End If
        Dim isback As Boolean = True
        Dim tcpc As New TcpClient
        If Not hasIntenetConnection Then
            btn_CloseHidden.BackColor = Color.Red
            ' With no internet on the 20th of any month, login is disabled until the machine is
            ' connected.
            If Date.Today.Day = 20 Then
                ShowMessage("CONNECTNETANDPRESS")
                allowtoUseThisProgram = False
                btn_Login.Enabled = False
                Me.txtPassword.Enabled = False
                Exit Sub
            End If
        Else
            btn_CloseHidden.BackColor = Color.Blue
        End If
        ' Offline on a non-zero transferring setup, CheckTransferData(LastInv) decides: 1 passes,
        ' 0 only warns, and anything else disables login. The transferring point itself is also
        ' locked when LastInv is 32 or more days away.
        If Not hasIntenetConnection And Not PointTransferingServer = 0 Then
            btn_CloseHidden.BackColor = Color.Red
            Dim iback As Short = Rest.CheckTransferData(LastInv)
            If iback = 1 Then
            ElseIf iback = 0 Then
                ShowMessage("PlzConnectNet")
            Else
                ShowMessage("CONNECTNETANDPRESS")
                allowtoUseThisProgram = False
                btn_Login.Enabled = False
                Exit Sub
            End If
            If Not hasIntenetConnection And CurrPos = PointTransferingServer Then
                If Math.Abs(DateDiff(DateInterval.Day, Date.Now, LastInv)) >= 32 Then
                    allowtoUseThisProgram = False
                    btn_Login.Enabled = False
                    Exit Sub
                End If
            End If
        Else
            ' In every other case, point 1 with a last backup 30 or more days away is warned, and
            ' login is also disabled unless PointTransferingServer is 0.
            If Math.Abs(DateDiff(DateInterval.Day, Date.Now, LastBackup)) >= 30 And CurrPos = 1 Then
                ShowMessage("PlzConnectNet")
                If PointTransferingServer = 0 Then

                Else
                    allowtoUseThisProgram = False
                    btn_Login.Enabled = False
                End If
            End If
        End If

        pathUpdate = Directory.GetCurrentDirectory + "\" & "Version.txt"
        ' First run: Version.txt is created holding "111".
        If File.Exists(pathUpdate) = False Then
            File.Create(pathUpdate).Dispose()
            My.Computer.FileSystem.WriteAllText(Directory.GetCurrentDirectory() & "\Version.txt", "111", True)
            Clientversion = "111"
        Else
            Dim sr As StreamReader
            sr = My.Computer.FileSystem.OpenTextFileReader(Directory.GetCurrentDirectory() & "\Version.txt")
            Clientversion = sr.ReadLine
            sr.Close()
        End If
        lblVersion.Text = Clientversion

        If hasIntenetConnection = True And MyInfo <> "" And IsServerAvailable() = True Then
            Dim crd As New WebClient
            Dim User11 As String = SharedFunction.Decrypt(Arrsinget(2))
            Dim Pass As String = SharedFunction.Decrypt(Arrsinget(3))
            crd.Credentials = New NetworkCredential(SharedFunction.Decrypt(Arrsinget(2)), SharedFunction.Decrypt(Arrsinget(3)))
            pathUpdate = Directory.GetCurrentDirectory + "\" & "UpdateMass.exe"
            Try
                CurrentVersion = crd.DownloadString(SharedFunction.Decrypt(Arrsinget(4)) + "update.txt")
                ' Any difference from the server's update.txt, higher or lower, triggers an
                ' update. Every file in the root listing whose name contains UpdateMass is
                ' downloaded, the updater is started, and every process of this program is killed.
                If Not Val(CurrentVersion) = Val(Clientversion) Then
                    ShowMessage("masswillclose")

                    url = SharedFunction.Decrypt(Arrsinget(4))

                    Dim credentials As NetworkCredential = New NetworkCredential(SharedFunction.Decrypt(Arrsinget(2)), SharedFunction.Decrypt(Arrsinget(3)))
                    Dim line As String = ""
                    Dim ftpRequest As FtpWebRequest = DirectCast(FtpWebRequest.Create(url), FtpWebRequest)
                    ftpRequest.Method = WebRequestMethods.Ftp.ListDirectory
                    ftpRequest.Credentials = credentials
                    Dim currentDir As String = Directory.GetCurrentDirectory()
                    Try
                        If File.Exists(currentDir & "\UpdateMass.exe") Then
                            File.Delete(Directory.GetCurrentDirectory + "\" & "UpdateMass.exe")
                        End If
                        Using response As FtpWebResponse = DirectCast(ftpRequest.GetResponse(), FtpWebResponse)
                            Using respStream As Stream = response.GetResponseStream()
                                Using reader As StreamReader = New StreamReader(respStream)
                                    While Not reader.EndOfStream
                                        ServicePointManager.Expect100Continue = False
                                        line = reader.ReadLine()
                                        If line.Contains("UpdateMass") Then
                                            ServicePointManager.Expect100Continue = False
                                            My.Computer.Network.DownloadFile(url + line, currentDir & "\" & line, SharedFunction.Decrypt(Arrsinget(2)), SharedFunction.Decrypt(Arrsinget(3)))
                                        End If
                                    End While
                                End Using
                            End Using
                        End Using
                    Catch ex As Exception
                    End Try
                    Try
                        Process.Start(Directory.GetCurrentDirectory + "\UpdateMass.exe")

                        Dim k As Process() = Process.GetProcessesByName("QuaneTec")
                        For p As Integer = 0 To k.Count - 1

                            k(p).Kill()
                        Next
                    Catch ex As Exception
                        ShowMessage("PleaseCopyfile")
                    End Try
                Else
                    ' With the same version, a Done.txt left in the folder makes
                    ' frm_TryConnnction(True) show once, and the file is then deleted.
                    If File.Exists(Done) Then
                        Try
                            SplashScreen.TopMost = False
                        Catch ex As Exception

                        End Try
                        Dim frm As New frm_TryConnnction(True)
                        frm.StartPosition = FormStartPosition.CenterScreen
                        Me.Visible = False
                        frm.ShowDialog()
                        File.Delete(Directory.GetCurrentDirectory() + "\Done.txt")
                    End If
                End If
            Catch ex As Exception
                btn_CloseHidden.BackColor = Color.Red
                ShowMessage("ServerConnectionUpdate")
            End Try
        End If

        CheckBlack()
        GetBackup()
    End Sub
    ''' <summary>
    ''' BlackSettingServer comes from the server's customer record (DBNull counts as False) and is
    ''' saved to My.Settings. Offline on point 1, BlackSetting becomes 0 and DeleteAllBlack runs
    ''' from setting 241, or from 1000 when that is null. A licence of -5 or below, or a False
    ''' server flag on point 1, sets 0 and 1000. Otherwise settings 240 and 241 apply, and any error
    ''' falls back to 0 and 1000.
    ''' </summary>
    Private Sub CheckBlack()
        Try
            Dim hasIntenet = oShared.HasInternetConnection()
            If _conStrServer <> "" Then
                Dim dt As DataTable = New DataTable()
                Dim dtbranch = Branchs.GetAll_BranchsInformations(CompID)

                dt = SalesReportMaker.DT_CustInfo_Server(_conStrServer, dtbranch.Rows(0)("CompNote"), dtbranch.Rows(0)("BranchNote"))

                BlackSettingServer = If(IsDBNull(dt.Rows(0)("BlackSettingServer")), False, dt.Rows(0)("BlackSettingServer"))
                My.Settings.BlackSettingServer = If(IsDBNull(dt.Rows(0)("BlackSettingServer")), False, dt.Rows(0)("BlackSettingServer"))
                My.Settings.Save()
            End If
            If Not hasIntenet And Type = 1 Then
                ShowMessage("NoInternetNoBackup")
                BlackSetting = 0
                BlackStart = If(IsDBNull(arrsetting(241)), 1000, arrsetting(241))
                Dim res As Boolean = True
                res = Hold_Table.DeleteAllBlack(BlackStart, CompID, LocalBranchNo)
                BlackStart = 1000
            ElseIf nReminderDays <= -5 Or (hasIntenet And BlackSettingServer = False And Type = 1) Then
                BlackSetting = 0
                BlackStart = 1000
            Else
                BlackSetting = arrsetting(240)
                BlackStart = If(IsDBNull(arrsetting(241)), 1000, arrsetting(241))
            End If
        Catch ex As Exception
            BlackSetting = 0
            BlackStart = 1000
        End Try
    End Sub
    Private Sub cmbdatabase_FormatInfoChanged(sender As Object, e As EventArgs) Handles cmbdatabase.FormatInfoChanged

    End Sub
    ''' <summary>
    ''' Only the transferring point starts BackgroundWorker1. Once the transfer key sequence is
    ''' typed it starts even while busy; RunWorkerAsync then throws and the catch turns the button
    ''' red. Without the sequence, it starts only when idle and PointTransferingServer is not 0.
    ''' </summary>
    Private Sub TranferData()
        Try
            Dim sr As StreamReader
            sr = My.Computer.FileSystem.OpenTextFileReader(Directory.GetCurrentDirectory() & "\Pos.txt")
            Dim PointNum As Integer = sr.ReadLine()
            If PointTransferingServer = PointNum Then
                If KeyDownTransfer.ToUpper = Branchs.KeyDownTransfer Then

                    If BackgroundWorker1.IsBusy Then
                        BackgroundWorker1.WorkerSupportsCancellation = True
                    End If
                    BackgroundWorker1.RunWorkerAsync()
                Else
                    If BackgroundWorker1.IsBusy <> True And PointTransferingServer <> 0 Then
                        BackgroundWorker1.RunWorkerAsync()
                    End If
                End If
            End If
        Catch ex As Exception
            btn_CloseHidden.BackColor = Color.Red
        End Try
    End Sub
    ''' <summary>
    ''' After the transfer, the button turns red when the server record is empty and blue otherwise.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Dim MyInfo As String = Rest.MyInfo()
        Dim Arrsingetting() As String = MyInfo.Split(";")
        If MyInfo = "" Then
            btn_CloseHidden.BackColor = Color.Red
            Exit Sub
        End If
        btn_CloseHidden.BackColor = Color.Blue
    End Sub
    ''' <summary>
    ''' Each row of the gap list except the last is fetched with Rest.GetInv and, when it has rows,
    ''' posted to the API. Errors are swallowed.
    ''' </summary>
    Private Sub TransLosingInv()
        Dim clspost As New APIProject.ClsPosting()
        Dim dtComp As DataTable = Branchs.GetAll_BranchsInformations(CompID)
        Try
            Dim dtmissing As DataTable = SalesReportMaker.Get_InvoiceNotTransToServer(dtComp.Rows(0)("CompNote"))
            If dtmissing.Rows.Count <> 0 Then
                btn_CloseHidden.BackColor = Color.Black
                Dim dtTransInv As DataTable
                For r As Integer = 0 To dtmissing.Rows.Count - 2
                    Dim dt As New DataTable
                    dtTransInv = Rest.GetInv(dtmissing.Rows(r)("RowGaps"))
                    If dtTransInv.Rows.Count > 0 Then
                        clspost.POSTData("http://www.pos-cloud.example:1989/api/Pos/TransferToServer", dtTransInv)
                        btn_CloseHidden.Invoke(Sub() btn_CloseHidden.Text = "Missing reco")
                    End If
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the folder part of BackUpPath, so a path ending in "\pos.Bak" becomes its folder
    ''' with a trailing backslash. Among that folder's files containing the database name, the 10
    ''' characters after the name are read as a dd-MM-yyyy date. A file is deleted when it is more
    ''' than 20 days older than the current suffix, or from the same day, unless its remainder
    ''' equals the current suffix exactly.
    ''' </summary>
    Private Sub DeleteOldBackUp(BackUpPath As String, DbBackupCurrent As String, SettingsdbName As String)
        Dim strDbBackupCurrent As String = DbBackupCurrent
        Dim fileSuffix As String = ""
        Dim str As String
        Dim strdb As String() = BackUpPath.Split("\")
        BackUpPath = "\"
        Try
            For i = 0 To strdb.Length - 2
                BackUpPath = IIf(i = 0, strdb(i) & "\", BackUpPath & strdb(i) & "\")
            Next
            DbBackupCurrent = DbBackupCurrent.Substring(0, 10)
            Dim DTDate As DateTime = Convert.ToDateTime(DbBackupCurrent)
            Dim FormateDate As String = "dd-MM-yyyy"
            DbBackupCurrent = DTDate.ToString(FormateDate)
            For Each files As String In System.IO.Directory.GetFiles(BackUpPath)
                If Not files.IndexOf(SettingsdbName) = -1 Then
                    str = files.Replace(BackUpPath, "")
                    str = str.Replace(SettingsdbName, "")

                    fileSuffix = str
                    str = str.Substring(0, 10)

                    DTDate = Convert.ToDateTime(str)
                    str = DTDate.ToString(FormateDate)

                    Dim DaysDiff As Long = DateDiff("d", str, DbBackupCurrent)
                    If DaysDiff > 20 Or DaysDiff = 0 Then
                        If (Not strDbBackupCurrent = fileSuffix) Then
                            File.Delete(files)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            If File.Exists(Directory.GetCurrentDirectory & "\LogFile.txt") Then
                Dim SW = New StreamWriter(Directory.GetCurrentDirectory & "\LogFile.txt")
                SW.Write(ex.Message + "    This error created on " + CStr(Date.Now) + "  ")
                SW.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Runs only when the user has the GetBackup permission and AutoBackup is on. On a server
    ''' database, SQL BACKUP files go into a freshly emptied Storage folder, older copies are
    ''' pruned, and the folder is zipped to a .rar beside bckPath and uploaded. On an attached-file
    ''' database, the copy from BackupMDF_File is moved into Storage, zipped and uploaded. Any
    ''' exception ends the work silently.
    ''' </summary>
    Private Sub BackWorkCopy_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackWorkCopy.DoWork
        Try
            Dim destFileAcc As String = ""
            Dim destFile As String = ""
            Dim destMdfFile = ""

            lbl_BackupData.Invoke(Sub()
                                      PrgWorker.Visible = True
                                      For i = 1 To 10
                                          PrgWorker.Value = i
                                          PrgWorker.Refresh()
                                      Next

                                  End Sub)


            lbl_BackupData.Invoke(Sub()
                                      lbl_BackupData.Visible = True
                                      lbl_BackupData.Text = "5 %"
                                      lbl_BackupData.Refresh()
                                  End Sub)


            Dim _dstUserPermissionInfo As DataSet = User.GetUserPermissionInformations_ByID(UserID, CompID, LocalBranchNo)
            ' The permission value's text is converted to Boolean, so "True" continues and "False"
            ' ends the backup.
            If _dstUserPermissionInfo.Tables(0).Rows(0)("GetBackup").ToString Then
                If Not AutoBackup Then
                    lbl_BackupData.Invoke(Sub()
                                              PrgWorker.Visible = False
                                              lbl_BackupData.Visible = False
                                          End Sub)
                    Exit Sub
                End If
                If bckPath = "" Then
                    ShowMessage("NoFilePath")
                    Exit Sub
                End If

                If Not SharedFunction.ConnectionString.Contains("AttachDbFilename=") Then
                    ' The last four characters (".Bak") are cut from bckPath and the suffix
                    ' "dd-MM-yyyy-h-m-s.Bak" is added, with unpadded time parts: "...\pos.Bak" at
                    ' 9:05:07 gives "...\pos" followed by the date and "-9-5-7.Bak".
                    Dim des As Integer = bckPath.Length - 4
                    destFile = bckPath.Substring(0, des)
                    Dim backupSuffix = (Date.Now.ToString("dd-MM-yyyy") & "-" & Date.Now.Hour & "-" & Date.Now.Minute & "-" & Date.Now.Second & ".Bak")
                    destFile += backupSuffix
                    Dim strMDf = ""
                    ' Replacing the file name leaves the folder unchanged, so Storage is a
                    ' subfolder of bckPath's folder; it is emptied so the archive holds only this
                    ' run's files.
                    Dim Path2 As String = ((System.IO.Path.GetDirectoryName(bckPath.Replace(My.Settings.dbName + ".Bak", "mass.txt"))) + "\" + "Storage")
                    If Not My.Computer.FileSystem.DirectoryExists(Path2) Then
                        My.Computer.FileSystem.CreateDirectory(Path2)
                    Else
                        Dim files1() As String = IO.Directory.GetFiles(Path2)
                        For Each strFile As String In files1
                            IO.File.Delete(strFile)
                        Next
                    End If
                    destMdfFile = Path2 & "\" + My.Settings.dbName + backupSuffix

                    lbl_BackupData.Invoke(Sub()
                                              lbl_BackupData.Visible = True
                                              lbl_BackupData.Text = "20 %"
                                              lbl_BackupData.Refresh()
                                          End Sub)
                    PrgWorker.Invoke(Sub()
                                         PrgWorker.Visible = True
                                         For i = 10 To 20
                                             PrgWorker.Value = i
                                             PrgWorker.Refresh()
                                         Next
                                     End Sub)

                    ' The SQL Server BACKUP DATABASE statement writes the database to the .Bak
                    ' file inside Storage.
                    DoBackupDataBase.ExcuteBackupDataBase("backup database [" + My.Settings.dbName + "] to disk=N'" + destMdfFile + "'")


                    lbl_BackupData.Invoke(Sub()
                                              lbl_BackupData.Visible = True
                                              lbl_BackupData.Text = "25 %"
                                              lbl_BackupData.Refresh()
                                          End Sub)
                    DeleteOldBackUp(bckPath, backupSuffix, My.Settings.dbName)

                    '************Acc Backup *************'
                    If Not bckAccPath = "" Then
                        Dim des2 As Integer = bckAccPath.Length - 4
                        destFileAcc = bckAccPath.Substring(0, des2)
                        Dim accBackupSuffix = (Date.Now.ToString("dd-MM-yyyy") & "-" & Date.Now.Hour & "-" & Date.Now.Minute & "-" & Date.Now.Second & ".Bak")
                        destFileAcc += accBackupSuffix
                        destMdfFile = Path2 & "\" + My.Settings.dbaccname + backupSuffix

                        DoBackupDataBase.ExcuteBackupDataBaseAcc("backup database [" + My.Settings.dbaccname + "] to disk=N'" + destMdfFile + "'")

                        DeleteOldBackUp(bckAccPath, accBackupSuffix, My.Settings.dbaccname)
                    End If
                    '*************************************'
                    '*************Back UP MDF**************'
                    PrgWorker.Invoke(Sub()
                                         PrgWorker.Visible = True
                                         For i = 70 To 80
                                             PrgWorker.Value = i
                                             PrgWorker.Refresh()
                                             lbl_BackupData.Visible = True
                                             lbl_BackupData.Text = i & "%"
                                             lbl_BackupData.Refresh()
                                         Next
                                     End Sub)

                    Dim strsplittBuck() As String = destFile.Split("\")
                    Dim strsplittBuckAcc() As String = destFileAcc.Split("\")

                    Dim bckUP_MDF_Path As String = ""
                    bckUP_MDF_Path = System.IO.Path.GetDirectoryName(bckPath) & "\" & My.Settings.dbName & Date.Now.ToString("dd-MM-yyyy") & "-" & Date.Now.Hour & "-" & Date.Now.Minute & "-" & Date.Now.Second & ".rar"
                    ' The archive holds the whole Storage folder, so with an accounting path set
                    ' it contains both .Bak files, and the second archive below holds the same
                    ' set.
                    ZipFile.CreateFromDirectory(Path.GetDirectoryName(destMdfFile), bckUP_MDF_Path)
                    If Not HasZeroLength(bckUP_MDF_Path) Then
                        TransDataToServer(bckUP_MDF_Path, strsplittBuck(strsplittBuck.Length - 1), My.Settings.dbName, "")
                    End If
                    If Not bckAccPath = "" Then
                        bckUP_MDF_Path = System.IO.Path.GetDirectoryName(bckAccPath) & "\" & My.Settings.dbaccname & Date.Now.ToString("dd-MM-yyyy") & "-" & Date.Now.Hour & "-" & Date.Now.Minute & "-" & Date.Now.Second & ".rar"
                        ZipFile.CreateFromDirectory(Path.GetDirectoryName(destMdfFile), bckUP_MDF_Path)
                        If Not HasZeroLength(bckUP_MDF_Path) Then
                            TransDataToServer(bckUP_MDF_Path, strsplittBuckAcc(strsplittBuckAcc.Length - 1), My.Settings.dbaccname, My.Settings.dbaccname)
                        End If
                    End If
                Else
                    ' Needs the copy that BackupMDF_File made; MoveFile shows the standard dialogs
                    ' and throws if the user cancels.
                    If File.Exists(newMDF_Path) Then
                        Dim str = (Date.Now.ToString("dd-MM-yyyy") & "-" & Date.Now.Hour & "-" & Date.Now.Minute & "-" & Date.Now.Second & ".mdf")
                        Dim bckUP_MDF_Path As String = ""
                        Dim Path2 As String = ((System.IO.Path.GetDirectoryName(bckPath.Replace(My.Settings.dbName + ".mdf", "mass.txt"))) + "\" + "Storage")
                        If Not My.Computer.FileSystem.DirectoryExists(Path2) Then
                            My.Computer.FileSystem.CreateDirectory(Path2)
                        Else
                            Dim files1() As String = IO.Directory.GetFiles(Path2)
                            For Each strFile As String In files1
                                IO.File.Delete(strFile)
                            Next
                        End If
                        destMdfFile = Path2 & "\" + My.Settings.dbName + str
                        DeleteOldBackUp(bckPath, str, My.Settings.dbName)
                        My.Computer.FileSystem.MoveFile(newMDF_Path, destMdfFile, FileIO.UIOption.AllDialogs, FileIO.UICancelOption.ThrowException)
                        bckUP_MDF_Path = System.IO.Path.GetDirectoryName(bckPath) & "\" & My.Settings.dbName & Date.Now.ToString("dd-MM-yyyy") & "-" & Date.Now.Hour & "-" & Date.Now.Minute & "-" & Date.Now.Second & ".rar"
                        ZipFile.CreateFromDirectory(Path.GetDirectoryName(destMdfFile), bckUP_MDF_Path)
                        If Not HasZeroLength(bckUP_MDF_Path) Then
                            If File.Exists(bckUP_MDF_Path) Then
                                TransDataToServer(bckUP_MDF_Path, Path.GetFileName(bckUP_MDF_Path).Replace(".rar", ".Bak"), My.Settings.dbName, "")
                                PrgWorker.Invoke(Sub()
                                                     PrgWorker.Visible = True
                                                     For i = 81 To 100
                                                         PrgWorker.Value = i
                                                         lbl_BackupData.Text = "100  % Backup completed"
                                                         lbl_BackupData.ForeColor = Color.Green
                                                         PrgWorker.Visible = False
                                                     Next
                                                     PrgWorker.Refresh()
                                                 End Sub)
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ActvateMass(ByVal ActvationType)
        If ActvationType <> -1 Then
            Dim errs As String = ""
            Dim frm As New frm_ActivateTheProgram
            frm.ActvateMass(ActvationType)
        End If
    End Sub
    ''' <summary>
    ''' The window is disposed after a backup only when ProcessBackUp is True.
    ''' </summary>
    Private Sub BackWorkCopy_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackWorkCopy.RunWorkerCompleted
        PrgWorker.Visible = False
        If ProcessBackUp = True Then
            MyBase.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Exit is ignored while a backup runs, so the upload is not cut off.
    ''' </summary>
    Private Sub btn_exit_Click(sender As Object, e As EventArgs) Handles btn_Exit1.Click
        If BackWorkCopy.IsBusy = False Then
            MyBase.Dispose()
        End If
    End Sub
    Private Sub btn_TransToCloud_Click(sender As Object, e As EventArgs) Handles btn_TransToCloud.Click
        GetBackup()
    End Sub
    ''' <summary>
    ''' The dispose key closes the login at once; other keys build KeyDownTransfer, which also
    ''' starts a download on the download sequence.
    ''' </summary>
    Private Sub btn_CloseHidden_KeyDown(sender As Object, e As KeyEventArgs) Handles btn_CloseHidden.KeyDown
        If e.KeyCode = Keys.Back Then
            keyDownStrting = ""
            KeyDownTransfer = ""
        ElseIf Convert.ToChar(e.KeyCode) = Branchs.DisposeLogin Then
            MyBase.Dispose()
        Else
            KeyDownTransfer += Convert.ToChar(e.KeyCode)
        End If

        If KeyDownTransfer.Trim.ToUpper = Branchs.DownloadFromServer Then
            'Download'
            DownloadFromServer()
        End If
    End Sub

    ''' <summary>
    ''' Opens a training page with the system's default handler; failures are ignored.
    ''' </summary>
    Private Sub btn_Tranning_Click(sender As Object, e As EventArgs) Handles btn_TranningMass.Click
        Try
            Dim MyUrl As String = "https://www.youtube.com/watch?v=TR9iMoAuZxw"
            Process.Start(MyUrl)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' On a demo connection, choosing a user fills in that user's password; otherwise the box is
    ''' cleared.
    ''' </summary>
    Private Sub cmdUsersName_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmdUsersName.SelectionChangeCommitted
        Try
            If TestConniction.DemoConniction() Then
                txtPassword.Text = User.GetCasherInformations_ByID(cmdUsersName.SelectedValue, LocalBranchNo, CompID)
            Else
                txtPassword.Clear()
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub lbl_Linces_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lbl_Linces.LinkClicked
        Dim frm As New Frm_license
        frm.ShowDialog()
    End Sub

    Private Sub TimerRunJobAutoDelete_Tick(sender As Object, e As EventArgs) Handles TimerRunJobAutoDelete.Tick
    End Sub

    ''' <summary>
    ''' When a server address is set and the public IP differs from the branch's stored one, the new
    ''' IP is saved encrypted locally. It is also sent to the server when the branch is connected,
    ''' and FillCompBranchInfo is shown if that fails.
    ''' </summary>
    Private Sub UpdateBranchAddress(ByVal IPAdressServer As String, ByVal IPAdressBranch As String, ByVal DbNameServer As String, IsConnected As Boolean, BranchNo As Integer, PWDServer As String)
        If IPAdressServer <> "" Then
            Dim ss As String = ""
            ss = PointOfSales.GetPublicIPAddress()
            If IPAdressBranch <> ss Then
                Dim rs As Boolean = True
                rs = Branchs.UpdateLocalBranchIP(POSDataAccess.SharedModule.Encrypt(ss), CompID, BranchNo)
                If rs = True And IsConnected = True Then
                    Dim rs1 As Boolean = Branchs.UpdateBranchsIP(IPAdressServer, DbNameServer, ss, CompID, BranchNo, PWDServer)
                    If rs1 = False Then
                        ShowMessage("FillCompBranchInfo")
                    End If
                End If
            End If
        Else
            CurrentAddress = ""
        End If
    End Sub

    ''' <summary>
    ''' Sets the thread culture to en-US and writes day-first dates and 12-hour times into the
    ''' current user's regional settings in the registry.
    ''' </summary>
    Public Sub ChangeWindowsFormatDateTime()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US", False)
        Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sShortDate", "dd/MM/yyyy")
        Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sLongDate", "dd/MM/yyyy")
        Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sShorttime", "hh:mm tt")
        Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sLongtime", "hh:mm:ss tt")
        Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "s1159", "AM")
        Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "s2359", "PM")
    End Sub

    Private Sub StartSetUp()
        Ofrm_language.ShowDialog()


    End Sub
    ''' <summary>
    ''' The point number from pos.txt selects the point's row. A null LastInv becomes one month ago
    ''' and a null LastBackUp today; a missing row leaves both unchanged.
    ''' </summary>
    Private Sub GetPointInfo()
        Dim CurrentPoint As Int16
        Dim srs As StreamReader
        Dim ossm As String
        srs = New StreamReader(Directory.GetCurrentDirectory() + "\pos.txt")
        ossm = srs.ReadLine()
        CurrentPoint = ossm
        srs.Close()

        Try
            Dim dtpoint As DataTable = POSBuissnes.PointOfSales.SelectPoints_InformationsInformations_ByID(CurrentPoint, CompID, LocalBranchNo)

            If IsDBNull(dtpoint.Rows(0)("LastInv")) Then
                LastInv = DateAdd(DateInterval.Month, -1, Date.Now)
            Else
                LastInv = dtpoint.Rows(0)("LastInv")
            End If
            If IsDBNull(dtpoint.Rows(0)("LastBackUp")) Then
                LastBackup = Date.Now.Date
            Else
                LastBackup = dtpoint.Rows(0)("LastBackUp")
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The primary screen's size centres the form, then the cursor's screen offset moves it there.
    ''' With a 1920×1080 primary screen, an 800×600 form and the cursor on a screen starting at X
    ''' 1920, X is 560+1920=2480.
    ''' </summary>
    Private Sub SetPositionLoginScreen()
        Dim screenWidth = 0
        Dim screenHeight = 0

        Dim form_position_X As Integer = 0
        Dim form_position_Y As Integer = 0
        StartPosition = FormStartPosition.Manual
        Dim cps As Screen = Screen.FromPoint(Cursor.Position)
        screenWidth = Screen.PrimaryScreen.Bounds.Width
        screenHeight = Screen.PrimaryScreen.Bounds.Height
        form_position_X = ((screenWidth - Width) / 2) + cps.Bounds.X
        form_position_Y = ((screenHeight - Height) / 2) + cps.Bounds.Y
        Location = (New Point(form_position_X, form_position_Y))

    End Sub
    ''' <summary>
    ''' Sets the text that the timer scrolls into the caption.
    ''' </summary>
    Private Sub SetTitleForm()
        Title = "Contact: +1(555)010-0100 support@pos-contact.example support number: +15550100200 www.pos-support.example"
        Me.Text = Title
    End Sub
    ''' <summary>
    ''' In order, Load runs the optional setup wizard, reads the point, company and branch, loads
    ''' the settings and users, and enables login. It reads the activation code, then on the server
    ''' computer logs in directly, and finally checks the computer name and runs UpdateMass when the
    ''' head office answers. Without a SQL connection it checks the licence and opens
    ''' frm_TryConnnction instead.
    ''' </summary>
    Private Sub frmLogin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SetTitleForm()
        SetPositionLoginScreen()
        ' Setup mass.txt holding "1" shows the language and setup wizard before anything else
        ' loads.
        If ReadFileSetupMass() = True Then
            Me.Hide()
            Ofrm_language.Select()
            Ofrm_language.ShowDialog()
            ' Mono leaves this window disabled when the wizard's nested dialogs end.
            Me.Enabled = True
        End If
        Dim fileName As String
        fileName = Path.Combine(Directory.GetCurrentDirectory(), "pos.txt")
        CurrPos = My.Computer.FileSystem.ReadAllText(fileName)
        Try
            SharedFunction.ChangeLanguage(Me)
        Catch ex As Exception
            Dim frm As New frm_Msg("Logical mistake...", False, 0)
            frm.ShowDialog()
            frm.Dispose()
            Exit Sub
        End Try
        ' On the server computer, the login shrinks to a 60×50 box near the screen corner.
        If Tos = "1" Then
            Me.Location = New System.Drawing.Point(875, 670)
            Me.Size = New System.Drawing.Size(60, 50)
        End If
        If TestConniction.TestSqlConn() = True Then
            Try
                Dim dtcomp As New DataTable
                dtcomp = Get_CompanyInfo()
                If dtcomp.Rows.Count = 0 Then
                    ' With no company row, company 1 is assumed.
                    CompID = 1
                    Dim fr As New frm_Msg(SharedFunction.ChangeMessages("PlzEnterCompanyInfo"), False, 0)
                Else
                    CompID = dtcomp.Rows(0)("Comp_ID")
                End If
                POSBuissnes.PrintCrystalReport.r_CompID = CompID
                POSBuissnes.User._CompID = CompID
                Dim dtbranch As DataTable = Get_BranchInfo()
                ' A single branch is taken as is. Otherwise the row marked LocalBranch=1 is used,
                ' and the first row supplies the server's address and password for
                ' UpdateBranchAddress; with no local row, Load stops.
                If dtbranch.Rows.Count = 1 Then
                    LocalBranchNo = dtbranch.Rows(0)("BranchNo")

                    DbNameServer = dtbranch.Rows(0)("DBName")
                    POSBuissnes.User._CompID = CompID
                    POSBuissnes.User._BranchID = LocalBranchNo
                    POSBuissnes.PrintCrystalReport.r_BranchID = LocalBranchNo
                    POSBuissnes.PrintCrystalReport.r_CompID = CompID
                Else
                    Dim ss As DataRow() = dtbranch.[Select]("LocalBranch=" & 1)
                    DbNameServer = dtbranch.Rows(0)("DBName")
                    If ss.Length > 0 Then
                        LocalBranchNo = ss(0)("BranchNo")
                        DbNameServer = ss(0)("DBName")
                        POSBuissnes.PrintCrystalReport.r_BranchID = LocalBranchNo
                        POSBuissnes.PrintCrystalReport.r_CompID = CompID
                        POSBuissnes.User._CompID = CompID
                        POSBuissnes.User._BranchID = LocalBranchNo

                        If IsServerAvailable() = True Then
                            UpdateBranchAddress(SharedFunction.Decrypt(dtbranch.Rows(0)("IPAdress")), SharedFunction.Decrypt(ss(0)("IPAdress")), DbNameServer, ss(0)("IsConnected"), LocalBranchNo, SharedFunction.Decrypt(dtbranch.Rows(0)("Pass")))

                        End If
                    Else
                        ShowMessage("NoLocalBranch")
                        Exit Sub
                    End If
                End If
                ' The settings of this computer (its point's branch), which the label printing options read.
                POSDataAccess.GlobalData.LoadAllData(CompID, GetComputerName())
                arrsetting = Get_ProgramSettings()
                ' Setting 151 False makes users selectable only from the list and the password box
                ' read-only, so passwords are entered through frm_Password.
                If arrsetting(151) = False Then
                    cmdUsersName.DropDownStyle = ComboBoxStyle.DropDownList
                    txtPassword.ReadOnly = True
                    EnableTxt = True
                End If
                BlackSetting = arrsetting(240)
            Catch ex As Exception
                Exit Sub
            End Try
            Try
                ' Passwords are brought to encrypted form before any user can log in.
                EncryptPwd()
                If ReadSettingsOfProgram() Then

                    If Tos = "1" Then
                        cmdUsersName.DataSource = User.GetAll_CasherInformations(LocalBranchNo, CompID).Tables(0)
                    Else
                        cmdUsersName.DataSource = User.GetAll_UserInformations(LocalBranchNo, CompID).Tables(0)
                    End If
                    cmdUsersName.DisplayMember = "User_Login_Name"
                    cmdUsersName.ValueMember = "Users_ID"
                    allowtoUseThisProgram = True
                    bCompUnderTaxStatuse = Company.bCompUnderTaxStatuse()
                    ' On the server computer or a demo connection, the first user's password is
                    ' filled in.
                    If Tos = "1" Then
                        txtPassword.Text = User.GetCasherInformations_ByID(cmdUsersName.SelectedValue, LocalBranchNo, CompID)
                    End If
                    If TestConniction.DemoConniction Then
                        txtPassword.Text = User.GetCasherInformations_ByID(cmdUsersName.SelectedValue, LocalBranchNo, CompID)
                    End If
                    If EnableCustomerDisplayCOM1 Then
                        Try
                            If PrintCrystalReport.SetTextForCustomerDisplayCOM("     Welcome To     ", "      Mass POS      ") = False Then
                                Dim frm As New frm_Msg("Cannotconnecttotheboard", False, 0)
                                frm.ShowDialog()
                            End If
                        Catch ex As Exception
                        End Try
                    End If
                Else
                    ShowMessage("Inaccessibletotheprogramhewasnotauthorizedtoenterbythisdevicetothedatabase")
                End If
                Try
                    Dim fspichur As New FileStream(mypath.FullName + "\Images\LoginLogo.png", FileMode.Open, FileAccess.Read)
                    Me.pbLoginLogo.BackgroundImage = Image.FromStream(fspichur)
                    fspichur.Close()
                Catch ex As Exception
                End Try
            Catch ex As Exception
            End Try
            Try
                Dim p As New POSBuissnes.Security
                Dim dtpos As DataTable = POSBuissnes.Security.GetProgramInformation()
                If dtpos.Rows.Count > 0 Then
                    ' The first digit of the activation code times its third digit, followed by
                    ' the code's first three characters: a code starting "234" gives 2×4=8, and so
                    ' "8234".
                    My.Settings.FirstActiveCode = (Val(dtpos.Rows(0)("ActivationCode").ToString.Substring(0, 1)) * Val(dtpos.Rows(0)("ActivationCode").ToString.Substring(2, 1)) & dtpos.Rows(0)("ActivationCode").ToString.Substring(0, 3)).ToString
                    lblActiveCode.Text = dtpos.Rows(0)("ActivationCode").ToString
                End If
            Catch ex As Exception
                Exit Sub
            End Try
        Else
            SharedFunction.ChangeLanguage(Me)
            CheckDate()
            Dim frmMa As frm_TryConnnction
            If Not CSModule.ConStr = "" Then
                Try : SplashScreen.TopMost = False : Catch : End Try
                frmMa = New frm_TryConnnction(False)
                frmMa.StartPosition = FormStartPosition.CenterScreen
                Me.Visible = False
                frmMa.ShowDialog()
            Else
                frmMa = New frm_TryConnnction(False)
                frmMa.StartPosition = FormStartPosition.CenterScreen
                Me.Visible = False
                frmMa.ShowDialog()
            End If
        End If

        ' ShowPrice2ItemCard is forced off after the settings have been read.
        ShowPrice2ItemCard = False
        If Tos = "1" Then
            loginto()
            Me.Hide()
            Me.Visible = False
            Me.TopMost = False
        End If

        ' The point checks and the update run only when a user is listed.
        If cmdUsersName.Text <> "" Then
            Dim sr As StreamReader
            sr = New StreamReader(Directory.GetCurrentDirectory() & "\Pos.txt")
            Type = sr.ReadLine
            Dim dtPoint As DataTable = PointOfSales.SelectPoints_InformationsInformations_ByID(Type, CompID, LocalBranchNo)
            If dtPoint.Rows.Count > 0 Then
                ' The computer's name must match the point's ComputerName, except on a demo
                ' connection.
                If GetComputerName() <> dtPoint.Rows(0)("ComputerName") And TestConniction.DemoConniction = False Then
                    ShowMessage("PlzEnterComputerNm")
                Else
                    If Not arrsetting(224) = 0 Then
                        ' The dates are compared as dd/MM/yyyy text, not as dates.
                        If Date.Now.ToString("dd/MM/yyyy") > arrsetting(237) Then
                            programsettings.SaveSetting("1", Date.Now.ToString("dd/MM/yyyy"), 238, DBNull.Value, CompID, LocalBranchNo)
                            arrsetting(224) = Type
                        End If
                    End If
                End If
            Else
                ShowMessage("PlzEnterNewPoint")
            End If
            ' The update and transfer run only when the head office answers a ping.
            If IsServerAvailable() = True Then
                UpdateMass()
            End If
            HintPassword()
            lbl_ExcelFile.Text = ""
        End If
        Try
            fs = New FileStream(Directory.GetCurrentDirectory() & "\Images\login.png", FileMode.Open, FileAccess.Read)
            Me.btn_Login.BackgroundImage = Image.FromStream(fs)
            Me.btn_Login.BackgroundImageLayout = ImageLayout.Zoom
            Me.btn_Login.FlatStyle = System.Windows.Forms.FlatStyle.Flat
            Me.btn_Login.ImageAlign = ContentAlignment.TopLeft
            fs.Close()
        Catch ex As Exception
        End Try
        ChangeLang("En")
    End Sub
    Private Function Get_ProgramSettings() As String()
        Return POSBuissnes.programsettings.GetAllSettings(1, CompID, LocalBranchNo)
    End Function
    Private Function Get_BranchInfo() As DataTable
        Return POSBuissnes.Branchs.GetAll_BranchsInformations(CompID)
    End Function
    Private Function Get_CompanyInfo() As DataTable
        Return POSBuissnes.Company.GetAll_Companies()
    End Function
    Private Function Get_IPAddressServer(ByVal FileUrl As String) As String
        Dim ConStrDecrypt As String = SharedFunction.Decrypt(FileUrl)
        Dim ip As String = ""
        Dim dbName As String = ""
        Dim conStuctArr As String() = ConStrDecrypt.Split(";")
        For Each Str As String In conStuctArr
            Debug.Print(Str)
            If Str.StartsWith("Source=") Then
                ip = Str.Substring(3)
            ElseIf Str.StartsWith("db=") Then
                dbName = Str.Substring(3)
            End If
        Next
        Return ip
    End Function
    ''' <summary>
    ''' True only when a ping to the head-office address succeeds within 3 seconds; any exception
    ''' counts as unavailable.
    ''' </summary>
    Private Function IsServerAvailable() As Boolean
        Try
            Dim ipAddress As String = POSDataAccess.BranchsData.HeadOffice
            Dim pingSender As New Ping()
            Dim reply As PingReply = pingSender.Send(ipAddress, 3000) ' Timeout is in milliseconds (3 seconds in this example)
            Return If(reply.Status = IPStatus.Success, True, False)
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' The first line is converted to Boolean on return, so "0" gives False and "1" gives True.
    ''' </summary>
    Private Function ReadFileSetupMass() As Boolean
        Dim sr As StreamReader
        sr = New StreamReader(Directory.GetCurrentDirectory() & "\Setup mass.txt")
        Dim setupLine As String = sr.ReadLine()
        sr.Close()
        Return setupLine
    End Function
    ''' <summary>
    ''' When the connection string contains the decrypted marker, a user whose stored password is
    ''' "1" has it filled in and the hint shown; any error leaves the hint as it is.
    ''' </summary>
    Private Sub HintPassword()
        Try
            If SharedFunction.ConnectionString.Contains(SharedFunction.Decrypt("b@ph#؟طوط0callor")) Then
                Dim dtus As New DataSet
                dtus = User.SelectUserPwd_WhenDemo(cmdUsersName.SelectedValue, CompID, LocalBranchNo)
                If dtus.Tables(0).Rows(0)("User_Pw") = "1" Then
                    lbl_hintPwd.Visible = True
                    txtPassword.Text = dtus.Tables(0).Rows(0)("User_Pw")
                Else
                    lbl_hintPwd.Visible = False
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' For an attached-file database, the .mdf named in the connection string's second part is
    ''' copied beside itself, with day, minute and second unpadded. "pos.mdf" on day 5 at 9:07:03
    ''' gives "pos573.mdf". dbName and newMDF_Path are then set for BackWorkCopy_DoWork.
    ''' </summary>
    Private Sub BackupMDF_File(BackPath As String)
        Try
            If SharedFunction.ConnectionString.Contains("AttachDbFilename=") Then
                Dim arr() As String = SharedFunction.ConnectionString.Split(";")
                Dim strMDF_File = ""
                Dim str1 As String = arr(1).Replace("AttachDbFilename=", "")
                strMDF_File = Path.GetFileName(str1).Replace(".mdf", "") & System.DateTime.Now.Day & System.DateTime.Now.Minute & System.DateTime.Now.Second & ".mdf"
                File.Copy(str1, Path.GetDirectoryName(str1) & "\" & strMDF_File)
                My.Settings.dbName = Path.GetFileName(str1).Replace(".mdf", "")
                newMDF_Path = Path.GetDirectoryName(str1) & "\" & strMDF_File
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
