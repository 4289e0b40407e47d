Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports Microsoft.VisualBasic.Logging
Imports System.IO
Imports System.Net
Module AutoUpdateMaim
    Sub Main()
        Dim EXE As String
        Dim URL As String
        Dim Files() As String
        Dim StartArgs As String
        Dim UpdateArgs As String

        Dim webClient As New System.Net.WebClient

        Try

            Dim args() As String = Split(Command(), "|") ' Get Arguments from update request

            EXE = args(0) ' First argument is main .exe file
            URL = args(1) ' Second argument is the base URL
            Files = Split(args(2), "?") ' Third argument is the file array
            StartArgs = args(3) ' Forth argument is the start arguments
            UpdateArgs = args(4) ' Fifth argument is the update args

        Catch ex As Exception

            Exit Sub

        End Try

        Try

            For i = 0 To Files.Length - 1 ' Rename the files

                Try
                    File.Move(Application.StartupPath & "\" & Files(i), Application.StartupPath & "\" & Now.TimeOfDay.TotalMilliseconds & ".old")
                Catch ex As Exception

                End Try

                webClient.DownloadFile(URL & Files(i), Application.StartupPath & "\" & Files(i))

            Next

            Diagnostics.Process.Start(EXE, UpdateArgs & StartArgs) ' Run the program

            Dim current_file As String = Dir(Application.StartupPath & "\*.old") ' Delete old files we just changed

            While current_file <> ""

                Try
                    IO.File.Delete(Application.StartupPath & "\" & current_file)
                Catch ex As Exception

                End Try
                current_file = Dir()

            End While

        Catch ex As Exception

            MsgBox("There was a problem runing the Auto Update." & Chr(13) & "Please Contact [contact info]" & Chr(13) & ex.Message, MsgBoxStyle.Critical)

        End Try


    End Sub
End Module
