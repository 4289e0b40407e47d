''' <summary>
''' Startup splash form that reads a setup flag from a text file when it loads, then counts timer
''' ticks. On the twentieth tick it opens either the language-setting dialog or the login dialog
''' modally, and closes itself once that dialog returns.
''' </summary>
Public Class Frm_StartupScreen
    Dim Ofrm_language As New Frm_LanguageSetting
    Dim Ofrm_Logine As New frm_Login
    Dim SetupValue As String
    Dim Interval As Integer = 0

    Private Sub Frm_StartupScreen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Only the first line of the file is read. The path is built from the current working
        ' directory, not from the executable's folder.
        Dim MyFile As New System.IO.StreamReader(System.IO.Directory.GetCurrentDirectory & "\Setup mass.txt")
        SetupValue = MyFile.ReadLine
        MyFile.Close()

        Try
        Catch ex As Exception

        End Try
        TimerLogin.Start()
    End Sub

    Private Sub TimerLogin_Tick(sender As Object, e As EventArgs) Handles TimerLogin.Tick
        Interval += 1
        ' The timer is stopped before the modal dialog opens, so ticks that arrive while the
        ' dialog is up can't open it again.
        If Interval = 20 Then
            TimerLogin.Stop()
            ' A first line of 1 selects the language dialog; any other value goes to login.
            If SetupValue = 1 Then
                Ofrm_language.ShowDialog()
            Else
                Ofrm_Logine.ShowDialog()
            End If
            Me.Close()
        End If
    End Sub
End Class
