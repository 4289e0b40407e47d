''' <summary>
''' When first shown, plays a WAV file from the Sound folder one level above the current directory,
''' silently ignoring any failure such as a missing file.
''' </summary>
Public NotInheritable Class SplashScreen
    Private Sub SplashScreen_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub SplashScreen_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            Dim directory As New System.IO.DirectoryInfo(
           System.IO.Path.Combine(
            Environment.CurrentDirectory,
            ".."))

            My.Computer.Audio.Play(directory.FullName & "\Sound\WlecomeToMassPOS.wav")

        Catch ex As Exception
        End Try

    End Sub
End Class
