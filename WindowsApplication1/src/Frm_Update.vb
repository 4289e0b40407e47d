Imports System.Net
Imports System.Threading
Imports System.IO
Imports System.Net.Sockets
Public Class Frm_Update
    Dim SqlFile As String = ""
    Dim rootDrive As String = System.IO.Path.GetPathRoot(System.AppDomain.CurrentDomain.BaseDirectory)
    Dim PathDownload As String = System.IO.Path.Combine(rootDrive, "Update")
    Private Sub Frm_Update_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' The download folder is cleared on every start. If the delete fails, the first remaining
        ' subfolder is renamed with the date and time so that new files do not mix with old ones.
        DeleteDirectory(PathDownload)
        If My.Computer.FileSystem.DirectoryExists(PathDownload) = True Then
            Try
                For Each oDir In Directory.GetDirectories(PathDownload)
                    My.Computer.FileSystem.RenameDirectory(oDir, DateTime.Now.ToString("dd-MM-yyyy") & Date.Now.Hour & Date.Now.Minute & Date.Now.Second)
                    Exit For
                Next
            Catch ex As Exception

            End Try
        End If

        Try
            ' The form is placed from the primary screen size. On 1920x1080 that is (480, 77),
            ' since 1080/14 = 77.14 is converted to an integer.
            Me.Location = New Point(Screen.PrimaryScreen.Bounds.Width / 4, Screen.PrimaryScreen.Bounds.Height / 14)
            ' Killing running instances of the main program releases their hold on files that the
            ' update later overwrites. Failures are ignored.
            Dim oProcess() As Process = Process.GetProcessesByName("QuaneTec")
            For i As Integer = 0 To oProcess.Count - 1

                oProcess(i).Kill()

            Next
        Catch ex As Exception

        End Try

        ' The update starts only if the database answers. The timer then counts ticks before
        ' downloading, and otherwise the form just shows the failure text.
        If TestConnection() Then
            Prog_Trans.Visible = True
            Timer_Update.Start()
        Else
            lbl_Update.Visible = True
            lbl_Update.Text = "تعذر الوصول لقاعدة البيانات"
        End If

    End Sub
    Private Sub DownloadUpdateFromServer()
        Dim currentVersion As String = ""
        Dim lang As String
        ' The first line of LoginLanguage.txt chooses the message language: a value of 2 selects
        ' the non-English messages below, and any other value selects the English ones.
        Dim sr As New StreamReader(Directory.GetCurrentDirectory & "\LoginLanguage.txt")
        lang = sr.ReadLine()
        sr.Close()
        Dim Message As String = ""

        ' The returned text is split on semicolons and each field is decrypted before use: field 0
        ' is the host and field 1 the port for the TCP probe, fields 2 and 3 the credentials, and
        ' field 4 the server folder.
        Dim MyInfo As String = POSDataAccess.RestDataAcces.MyInfo()

        Dim Infos() As String = MyInfo.Split(";")
        Dim WebString As String = ""

        Try
            ' The TCP connect only probes that the server answers. A refused connect, like a
            ' failed download of update.txt, lands in the Catch, which shows the connection
            ' message and closes the form.
            Using client As New System.Net.Sockets.TcpClient
                client.Connect(Decrypt(Infos(0)), CInt(Decrypt(Infos(1))))
            End Using
            Dim WebRequestObject = New System.Net.WebClient()


            WebRequestObject.Credentials = New _
                System.Net.NetworkCredential(Decrypt(Infos(2)), Decrypt(Infos(3)))


            WebString = WebRequestObject.DownloadString(Decrypt(Infos(4)) + "/update.txt")
        Catch ex As Exception
            If lang = 2 Then
                Message = "تعذر الاتصال بالسيرفر"
            Else
                Message = "Connection Failed"

            End If
            MsgBox(Message)
            ControlBox = True
            Me.Close()
            Exit Sub
        End Try

        Dim versionReader As System.IO.StreamReader = My.Computer.FileSystem.OpenTextFileReader(Directory.GetCurrentDirectory & "\Version.txt")

        currentVersion = versionReader.ReadLine
        versionReader.Close()
        ' Val reads only the leading number of each text, so "1.5" and "1.50" count as equal. When
        ' they match, nothing is downloaded and the main executable is started again.
        If Val(currentVersion) = Val(WebString) Then
            Close()
            Process.Start(Directory.GetCurrentDirectory & "\QuaneTec.exe")

            Exit Sub
        Else

            lbl_Update.Visible = True
            lbl_Update.Refresh()
            Prog_Trans.Visible = True
            Dim i1 = 1
            Do
                Prog_Trans.Value = i1
                lbl_Update.ForeColor = Color.Red
                lbl_Update.Text = " Please wait. ...updating ... %" & i1
                lbl_Update.Refresh()
                Prog_Trans.Refresh()
                System.Threading.Thread.Sleep(10)
                i1 = i1 + 1
            Loop Until i1 > 5

            Dim versionWriter As System.IO.StreamWriter

            Dim runtimeUpTo As String = ""
            ' Hour, minute and second are not zero-padded, so 9:05:07 adds "-9-5-7" to the folder
            ' name, which keeps each backup folder separate.
            runtimeUpTo = "RuntimeUpTo" & DateTime.Now.ToString("dd-MM-yyyy") & "-" & Date.Now.Hour & "-" & Date.Now.Minute & "-" & Date.Now.Second

            If My.Computer.FileSystem.DirectoryExists(Directory.GetDirectoryRoot(Directory.GetCurrentDirectory) & "\MassPos") = False Then

                My.Computer.FileSystem.CreateDirectory(Directory.GetDirectoryRoot(Directory.GetCurrentDirectory) & "\MassPos")

            End If

            Dim BackupPath As String = Directory.GetDirectoryRoot(Directory.GetCurrentDirectory) & "\MassPos\" & runtimeUpTo
            'Backup rollback

            My.Computer.FileSystem.CopyDirectory(Directory.GetCurrentDirectory, BackupPath, FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.ThrowException)

            Dim i2 = 6
            Do
                Prog_Trans.Value = i2
                lbl_Update.ForeColor = Color.Red
                lbl_Update.Text = " Please wait updating ... %" & i2
                lbl_Update.Refresh()
                Prog_Trans.Refresh()
                System.Threading.Thread.Sleep(10)
                i2 = i2 + 1
            Loop Until i2 > 15

            Dim serverFolder As String = Decrypt(Infos(4))
            Dim serverCredential As New NetworkCredential(Decrypt(Infos(2)), Decrypt(Infos(3)))
            Dim FileName As String = ""

            Try

                ' The directory listing returns bare names. These are appended to serverFolder as
                ' they are, so field 4 must end with a separator for the download URLs to resolve.
                Dim listRequest As FtpWebRequest = FtpWebRequest.Create(serverFolder)
                listRequest.Method = WebRequestMethods.Ftp.ListDirectory
                listRequest.Credentials = serverCredential
                Try
                    Using listResponse As FtpWebResponse = listRequest.GetResponse()
                        Using listStream As Stream = listResponse.GetResponseStream
                            Using listReader As StreamReader = New StreamReader(listStream)

                                Do Until listReader.EndOfStream
                                    ServicePointManager.Expect100Continue = False
                                    Dim line As String = listReader.ReadLine()

                                    ' Blank lines, "." and "..", and names that carry path parts
                                    ' are skipped. This keeps a listed name from writing outside
                                    ' PathDownload.
                                    If Not IsPlainFileName(line) Then
                                        Continue Do
                                    End If

                                    ' The archive is saved as Debug.rar and extracted into
                                    ' PathDownload. FileName keeps the last .rar name seen, and
                                    ' later code uses it to find the extracted folder.
                                    If line.Contains(".rar") Then
                                        FileName = line

                                        ServicePointManager.Expect100Continue = False

                                        My.Computer.Network.DownloadFile(serverFolder + FileName, PathDownload + "\" + FileName, Decrypt(Infos(2)), Decrypt(Infos(3)))
                                        My.Computer.FileSystem.RenameFile(PathDownload + "\" + FileName, "Debug.rar")
                                        Unrar.UnRar(PathDownload + "\", PathDownload + "\Debug.rar")
                                        SqlFile = line
                                    ElseIf line.Contains(".sql") Then

                                        SqlFile = line

                                        ServicePointManager.Expect100Continue = False

                                        My.Computer.Network.DownloadFile(serverFolder + SqlFile, PathDownload + "\" + SqlFile, Decrypt(Infos(2)), Decrypt(Infos(3)))
                                    End If

                                Loop
                            End Using
                        End Using
                    End Using


                Catch ex As Exception

                    lbl_Update.Text = ""
                    If lang = 2 Then
                        Message = "لم تتم عملية التحديث"
                    Else
                        Message = "Update not completed"

                    End If
                    lbl_Update.ForeColor = Color.Red
                    lbl_Update.Visible = True
                    lbl_Update.Text = Message
                    ControlBox = True
                    Exit Sub

                End Try
                ' Process.Start inside updatedb returns without waiting for sqlcmd. The
                ' five-second pause that follows gives the script time to run before files are
                ' replaced.
                updatedb()
                Thread.Sleep(5000)
                If FileName.Contains(".rar") Then


                    ' The folder name is the text before the first dot, so "Release.v2.rar" maps
                    ' to PathDownload\Release. The archive must extract to a folder with that
                    ' name.
                    Dim dotIndex = FileName.IndexOf(".")

                    My.Computer.FileSystem.CopyDirectory(PathDownload + "\" + FileName.Substring(0, dotIndex), Directory.GetCurrentDirectory, FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.ThrowException)

                    Try
                        ' Each top-level file is copied again with overwrite set to True. If one
                        ' fails, the user is told to copy the files by hand and the form stays
                        ' open.
                        Dim SourceFilePath() As String = Directory.GetFiles(PathDownload + "\" + FileName.Substring(0, dotIndex))
                        For Each sourcefile As String In SourceFilePath
                            Dim fileName1 As String = Path.GetFileName(sourcefile)
                            Dim destinationFile As String = Path.Combine(Directory.GetCurrentDirectory(), fileName1)
                            File.Copy(sourcefile, destinationFile, True)
                        Next
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                        lbl_Update.Text = "Please copy the files from update Folder to runtime"
                        ControlBox = True
                        Exit Sub
                    End Try

                End If

                Thread.Sleep(5000)
                Dim i3 = 17
                Do
                    Prog_Trans.Value = i3
                    lbl_Update.ForeColor = Color.Black
                    lbl_Update.Text = " Updating Database  .... %" & i3
                    lbl_Update.Refresh()
                    i3 = i3 + 1
                Loop Until i3 > 59
                Thread.Sleep(5)
                Dim i4 = 36
                Do
                    Prog_Trans.Value = i4
                    lbl_Update.ForeColor = Color.Blue
                    lbl_Update.Text = " Coping new files  .... %" & i4

                    lbl_Update.Refresh()
                    i4 = i4 + 1
                Loop Until i4 > 60
                Thread.Sleep(500)
                Dim i5 = 61

                Do
                    Prog_Trans.Value = i5

                    lbl_Update.Text = "Updating Version >>>>%" & i5

                    lbl_Update.Refresh()
                    i5 = i5 + 1
                Loop Until i5 > 75
                Thread.Sleep(5000)

                Dim versionPath As String = Directory.GetCurrentDirectory & "\Version.txt"


                ' Version.txt is rebuilt to hold exactly the server text. On the next run, Val of
                ' both sides matches and the update is skipped.
                If File.Exists(versionPath) Then
                    File.Delete(versionPath)
                End If
                File.Create(versionPath).Dispose()
                versionWriter = New StreamWriter(versionPath, True)

                versionWriter.Write(WebString)
                versionWriter.Close()
                Dim i6 = 76

                Do
                    Prog_Trans.Value = i6
                    Thread.Sleep(50)
                    lbl_Update.Text = " Thank you ... %" & i6
                    lbl_Update.Refresh()
                    Thread.Sleep(100)
                    i6 = i6 + 1
                Loop Until i6 > 100
            Catch ex As Exception

                lbl_Update.Text = ""
                If lang = 2 Then
                    Message = "لم تتم عملية التحديث"
                Else
                    Message = "Update not completed"

                End If
                lbl_Update.ForeColor = Color.Red
                lbl_Update.Visible = True
                lbl_Update.Text = Message
                ControlBox = True
                Exit Sub

            End Try
        End If


        ' Done.txt is written only after a finished update. The matching-version path and every
        ' failure path leave the Sub before reaching this line.
        Dim donePath As String = Directory.GetCurrentDirectory & "\Done.txt"


        If File.Exists(donePath) Then
            File.Delete(donePath)
        End If
        File.Create(donePath).Dispose()
        Dim doneWriter As StreamWriter = New StreamWriter(donePath, True)
        doneWriter.Write("Done")
        doneWriter.Close()
        lbl_Update.ForeColor = Color.Green


        If lang = 2 Then
            Message = "عملية التحديث تمت بنجاح"
        Else
            Message = "Update completed successfully"

        End If
        lbl_Update.Text = Message
        lbl_Update.Refresh()
        Thread.Sleep(500)

        Close()

        Process.Start(Directory.GetCurrentDirectory & "\QuaneTec.exe")
    End Sub
    Private Sub Timer_Update_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer_Update.Tick
        ' The label doubles as a tick counter. The update starts only when the count equals 10
        ' exactly. The download runs on the UI thread, so no tick fires while it works, and
        ' afterwards the count moves past 10 and never matches again.
        lbl_Time.Text = Val(lbl_Time.Text) + 1
        If Val(lbl_Time.Text) = 10 Then

            DownloadUpdateFromServer()
        End If
    End Sub
    Private Function IsPlainFileName(ByVal name As String) As Boolean
        ' The name is rejected if it is empty, contains any invalid file-name character, is "." or
        ' "..", or differs from its own file-name part. For example, "a.rar" passes, while
        ' "sub/a.rar" and "" fail.
        Return Not String.IsNullOrEmpty(name) AndAlso
            name.IndexOfAny(System.IO.Path.GetInvalidFileNameChars()) < 0 AndAlso
            name <> "." AndAlso name <> ".." AndAlso
            String.Equals(System.IO.Path.GetFileName(name), name, StringComparison.Ordinal)
    End Function

    Private Sub DeleteDirectory(ByVal path As String)
        ' The delete is recursive and errors are swallowed. A locked file can leave the folder
        ' partly in place, which is why Load checks again for leftover subfolders.
        If System.IO.Directory.Exists(path) Then


            Try
                System.IO.Directory.Delete(path, True)
            Catch ex As Exception
            End Try
        End If

    End Sub

    Private Sub updatedb()
        If TestConnection() Then
            Try


                ' ConStr is read by position: element 0 must be "key=server" and element 5
                ' "key=database". A shorter string throws, and the empty Catch then skips the
                ' database step silently.
                Dim ArrCon() As String = ConStr.Split(";")
                Dim ArrCs() As String = ArrCon(0).Split("=")
                Dim svrName As String = ArrCs(1)

                Dim ArrDatabase() As String = ArrCon(5).Split("=")
                Dim dbName As String = ArrDatabase(1)


                SqlFile = PathDownload + "\updatedb.sql"
                Dim Path As String = PathDownload + "\SQlBat.bat"

                If File.Exists(Path) Then
                    File.Delete(Path)

                End If
                Dim batchWriter As StreamWriter = New StreamWriter(Path, True)
                ' sqlcmd runs with Windows authentication (-E). Double quotes are stripped from
                ' the server, database and script path so each value stays inside its own quoted
                ' argument.
                batchWriter.Write("echo off" & vbCrLf & "sqlcmd -E -S """ & svrName.Replace("""", "") & """ -d """ & dbName.Replace("""", "") & """ -i """ & SqlFile.Replace("""", "") & """" & vbCrLf)

                batchWriter.Close()
                Process.Start(Path)

            Catch ex As Exception

            End Try

        End If
    End Sub
    Private Sub CloseFolder()
        Dim runtimeFolder As String = Directory.GetCurrentDirectory()

        ' Shell.Application lists the open Explorer windows. Each window whose folder path equals
        ' the runtime folder exactly is closed.
        Dim objShell = CreateObject("shell.application")

        '////// Loop throughout all explorer windows
        For Each w As Object In objShell.Windows

            If w.document.folder.self.Path = runtimeFolder Then
                w.Quit()
            End If
        Next

    End Sub

End Class
