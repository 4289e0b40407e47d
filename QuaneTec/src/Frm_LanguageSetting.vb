' Lets the user choose an interface language from a combo box and stores the choice as a one-based
' number in LoginLanguage.txt in the current directory. Loading the form reads that file to
' preselect the combo box and reads the first line of Setup mass.txt into SetupValue. On Next, the
' new number is written and applied to the thread's UI culture. The application then restarts if
' the stored value differed; otherwise a modal frm_TypeBusns dialog opens. Paths that leave the
' form on purpose set CancelClosing to skip the exit confirmation, and Setup mass.txt is reset to
' "0" by the setup button and when the form closes.
Imports System.ComponentModel
Imports POSBuissnes
Public Class Frm_LanguageSetting
    ''' <summary>
    ''' While False, the Closing handler asks the user to confirm before the form closes.
    ''' </summary>
    Private CancelClosing As Boolean = False
    Dim Obj_TypeBusns As frm_TypeBusns
    Dim SetupValue As String
    Dim Ofrm_Logine As frm_Login

    ''' <summary>
    ''' Nothing happens unless LoginLanguage.txt already exists. The old value is read before the
    ''' file is deleted so it can be compared with the new choice further down.
    ''' </summary>
    Private Sub btn_Next_Click(sender As Object, e As EventArgs) Handles btn_Next.Click
        Dim getCurrentDirectory1 As String = System.IO.Directory.GetCurrentDirectory() + "\LoginLanguage.txt"

        If IO.File.Exists(getCurrentDirectory1) Then
            Dim readText As System.IO.StreamReader = My.Computer.FileSystem.OpenTextFileReader(getCurrentDirectory1)
            Dim LangID As String = readText.ReadLine()
            readText.Close()
            IO.File.Delete(getCurrentDirectory1)

            Dim fs As IO.StreamWriter
            ' Appending to the file that was just deleted leaves only the new number in it, e.g.
            ' "3" for the third combo entry.
            fs = New IO.StreamWriter(getCurrentDirectory1, True)
            fs.Write(cmb_lang.SelectedIndex + 1)
            fs.Close()
            User.ChangLangAllUser(cmb_lang.SelectedIndex + 1, CompID, LocalBranchNo)
            Dim path As String = System.IO.Directory.GetCurrentDirectory() + "\LoginLanguage.txt"

            If System.IO.File.Exists(path) Then
                Dim txtLang As String = ""
                ' Re-reads the value just written. "1" selects the "en" culture and "2" the
                ' culture with identifier 1; any other value leaves the culture unchanged but is
                ' still stored in InterfaceLanguage.
                Dim objReader3 As New System.IO.StreamReader(System.IO.Directory.GetCurrentDirectory() + "\LoginLanguage.txt")
                txtLang = objReader3.ReadLine()
                If txtLang = "2" Then
                    System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo(1)
                ElseIf txtLang = "1" Then
                    System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("en")
                End If
                InterfaceLanguage = txtLang
                objReader3.Close()
            Else
                System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo(1)
                InterfaceLanguage = InterfaceArabic
            End If
            Me.Hide()
            ' Set before the restart or the dialog so the Closing handler does not ask for
            ' confirmation.
            CancelClosing = True
            ' A different value restarts the process, which then starts with the newly written
            ' file; an unchanged choice goes straight on to the next dialog.
            If LangID <> cmb_lang.SelectedIndex + 1 Then
                Application.Restart()
                Application.Exit()
            Else
                Obj_TypeBusns = New frm_TypeBusns(Me)
                Me.Hide()
                Obj_TypeBusns.ShowDialog()
            End If
        End If

    End Sub

    Private Sub Frm_Language_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim setupReader As System.IO.StreamReader
        ' Both files are opened without an existence check, so a missing Setup mass.txt or
        ' LoginLanguage.txt throws during load.
        setupReader = New System.IO.StreamReader(System.IO.Directory.GetCurrentDirectory() + "\Setup mass.txt")
        SetupValue = setupReader.ReadLine()
        setupReader.Close()
        SharedFunction.ChangeLanguage(Me)
        Dim languageLine As String = ""
        Dim reader2 As New System.IO.StreamReader(System.IO.Directory.GetCurrentDirectory() + "\LoginLanguage.txt")
        languageLine = reader2.ReadLine()
        reader2.Close()
        ' Turns the stored one-based value into a zero-based index, e.g. "2" selects the second
        ' item. Val returns 0 for non-numeric text, which gives -1 and clears the selection.
        cmb_lang.SelectedIndex = Val(languageLine) - 1
        Me.Text = ChangeMessages("SettingCaption")
        btn_SetUp.Visible = False
        btn_cancelSetting.Visible = False
    End Sub
    ''' <summary>
    ''' Passes the localized "available" and "suspend" texts to User.ChangeCust_Status. The Boolean
    ''' result is kept only in a local variable.
    ''' </summary>
    Private Sub TranslateCustStatus()
        Dim resultCust As Boolean
        Dim availableValue As String = ChangeMessages("available")
        Dim suspensValue As String = ChangeMessages("suspend")
        resultCust = User.ChangeCust_Status(availableValue, suspensValue, CompID, LocalBranchNo)
    End Sub
    Private Sub cancelSetting_Click(sender As Object, e As EventArgs) Handles btn_cancelSetting.Click
        Dim answer As MsgBoxResult
        answer = MessageBox.Show(ChangeMessages("AreYouSureYouWantToExitSetUp"), ChangeMessages("MassPosSetup"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        If answer = vbYes Then
            Me.Dispose()
            CancelClosing = True
        End If
        ' Cancel Setting frm
    End Sub

    ''' <summary>
    ''' "No" sets e.Cancel to keep the form open. "Yes" disposes the form and sets the flag so the
    ''' prompt is not shown again.
    ''' </summary>
    Private Sub Frm_LanguageSetting_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing

        If CancelClosing = False Then
            Dim answer As MsgBoxResult
            answer = MessageBox.Show(ChangeMessages("AreYouSureYouWantToExitSetUp"), ChangeMessages("MassPosSetup"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            If answer = vbYes Then
                Me.Dispose()
                CancelClosing = True
            Else
                e.Cancel = True
            End If
        End If

    End Sub

    Private Sub btn_SetUp_Click(sender As Object, e As EventArgs) Handles btn_SetUp.Click
        Dim getCurrentDirectory1 As String = System.IO.Directory.GetCurrentDirectory() + "\Setup mass.txt"
        If IO.File.Exists(getCurrentDirectory1) Then
            IO.File.Delete(getCurrentDirectory1)
        End If
        ' The file is recreated empty before "0" is appended, so it ends up holding exactly "0".
        IO.File.Create(getCurrentDirectory1).Dispose()
        My.Computer.FileSystem.WriteAllText(System.IO.Directory.GetCurrentDirectory() + "\Setup mass.txt", "0", True)

        CancelClosing = True
        Application.Restart()
    End Sub


    ''' <summary>
    ''' Runs on every close and resets the setup flag to "0", but only when Setup mass.txt exists
    ''' and the close was not cancelled.
    ''' </summary>
    Private Sub Frm_LanguageSetting_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim getCurrentDirectory1 As String = System.IO.Directory.GetCurrentDirectory() + "\Setup mass.txt"
        If Not e.Cancel AndAlso IO.File.Exists(getCurrentDirectory1) Then
            IO.File.Delete(getCurrentDirectory1)
            IO.File.Create(getCurrentDirectory1).Dispose()
            My.Computer.FileSystem.WriteAllText(System.IO.Directory.GetCurrentDirectory() + "\Setup mass.txt", "0", True)
        End If
    End Sub
End Class
