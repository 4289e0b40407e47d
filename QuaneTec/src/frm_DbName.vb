' Collects a database name and turns it into a working store setup: a SQL Server database is
' created through POSBuissnes.Branchs, a setup script is run against it, an encrypted connection
' string is written to Cs.txt, and demo activation and point-of-sale rows are recorded before the
' supermarket settings form opens. The Next button and the Enter key both lead into
' CreateDataBaseInServer, which disables the name box and Back button while it works and
' re-enables them when it returns. A separate LocalDB path (MyCs with RenameMDF_File) copies a
' mass.mdf template and shares the copied path through MassMdfPath. Closing the form appends a
' marker to Setup mass.txt.
Imports System.Data.OleDb
Imports System.IO
Imports System.IO.IsolatedStorage
Imports System.Security.Cryptography
Imports System.Text
Imports System.Net
Imports System.Net.Http
Imports System.Data.Sql
Imports System.Management
Imports System.Data.SqlClient

Public Class frm_DbName

    ''' <summary>
    ''' Holds the status code of the latest branch or point-of-sale call; each call overwrites it.
    ''' </summary>
    Dim Result As Integer = 0
    ''' <summary>
    ''' Set by RenameMDF_File to the copied .mdf path, or emptied on any failure, and then read by
    ''' MyCs to build the LocalDB connection string.
    ''' </summary>
    Dim MassMdfPath As String = ""
    Dim SqlInstanceName As String
    ''' <summary>
    ''' The form that the Back button shows again.
    ''' </summary>
    Dim _BackFrm As Form
    Dim obj_FrmSuperMarket As Frm_SuperMarketSettings
    ''' <summary>
    ''' Used by Encrypt: the 8 bytes match the TripleDES block size, and the key text is hashed with
    ''' MD5 to get a 16-byte TripleDES key.
    ''' </summary>
    Private cryptIV() As Byte = {&HF0, 3, &H2D, &H1D, 0, &H4C, &HAD, &H3B}
    Private cryptKey As String = "<crypt-key>"
    ''' <summary>
    ''' Keeps the calling form so that Back can return to it.
    ''' </summary>
    Public Sub New(ByVal BackFrm As Form)

        ' This call is required by the designer.
        InitializeComponent()
        _BackFrm = BackFrm

    End Sub
    ''' <summary>
    ''' Clears and then re-adds branch 0 as the main branch, passing the trimmed database name in
    ''' both database-name arguments.
    ''' </summary>
    Private Sub saveBranchINFO()

        Result = POSBuissnes.Branchs.DeleteBranchs(0, 1)
        Result = POSBuissnes.Branchs.AddBranchs(0, "الفرع الرئيسي", "main branch", 1, 2, 1, 1, 1, Me.txt_DBName.Text.Trim, Me.txt_DBName.Text.Trim, "", "", "", 1)

    End Sub

    ''' <summary>
    ''' Lists network SQL Server instances into a throwaway ComboBox and returns its first item; if
    ''' there are no rows, Items(0) throws, so the catch shows a warning and returns an empty
    ''' string.
    ''' </summary>
    Private Function GetServerList() As String

        Try
            Dim servers As String = String.Empty
            Dim finalServer As String

            Dim mySqlDataSrcEnumra As SqlDataSourceEnumerator = SqlDataSourceEnumerator.Instance
            Dim fixed As New ComboBox()

            Dim servers_table As DataTable = mySqlDataSrcEnumra.GetDataSources()

            For Each row As DataRow In servers_table.Rows
                servers = String.Empty
                servers = row.Item("ServerName")
                If row.Item("InstanceName").ToString.Length > 0 Then
                    finalServer = row.Item("InstanceName")
                End If

                fixed.Items.Add(finalServer)
            Next

            Return fixed.Items(0)

        Catch ex As Exception
            MessageBox.Show("Cannot connect to the Server", "SMALLER", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Creates the database by name. CreateDB returning 1 means success, -1 means the name is taken
    ''' and any other value means failure; only on success do the script, connection file,
    ''' activation row and settings form follow.
    ''' </summary>
    Private Function CreateDataBaseInServer() As Boolean
        Try

            If txt_DBName.Text = "" Then
                Dim msg As New frm_Msg(ChangeMessages("DBNotCreatedSucsefully"), False, 0)

                msg.ShowDialog()
                txt_DBName.Focus()

            Else
                Dim DbCreateval = 0
                ' Spaces are removed only from the database name sent to the server: " My Shop "
                ' becomes "MyShop", while the settings keep "My Shop".
                Dim DbName = txt_DBName.Text.Trim.Replace(" ", "")
                My.Settings.dbName = txt_DBName.Text.Trim
                My.Settings.DbNameAfterCreatedNewDatabase = txt_DBName.Text.Trim
                txt_DBName.Enabled = False
                btn_Back7.Enabled = False

                ' The server and password arguments come from Decrypt; the same pair is passed
                ' again to the script run and to CreateCSFile.
                DbCreateval = POSBuissnes.Branchs.CreateDB(Decrypt(""), Decrypt("8izbG+73LXgqofN4RnFi/g=="), DbName)
                If DbCreateval = 1 Then
                    Dim ExecuteScriptVal As Boolean = True

                    Dim DeviceUserName As String = Dns.GetHostName()
                    ' Runs the setup script found in the current working directory against the new
                    ' database.
                    ExecuteScriptVal = POSBuissnes.Branchs.ExecuteQuery(Decrypt(""), Decrypt("8izbG+73LXgqofN4RnFi/g=="), DbName, Directory.GetCurrentDirectory() + "\Script Resturant.sql")

                    If ExecuteScriptVal = True Then

                        ' Cs.txt is written before TestSqlConn is checked; if that test fails,
                        ' nothing further happens here.
                        CreateCSFile(Decrypt(""), Decrypt("8izbG+73LXgqofN4RnFi/g=="), DbName)
                        If POSBuissnes.TestConniction.TestSqlConn = True Then

                            Dim Activation As String = ""
                            ' A business type of 1 gives the supermarket demo activation; any
                            ' other value is forced to 2 and gets the restaurant demo.
                            If SetUpVariable.V_TypeBusns = 1 Then
                                Activation = "superdemo"
                            Else
                                SetUpVariable.V_TypeBusns = 2
                                Activation = "restdemo"
                            End If
                            Dim PublicIP = POSBuissnes.PointOfSales.Get_PublicIPAddress

                            ' The public IP is passed through EncrptMyCs before it is stored with
                            ' the activation row.
                            Dim insertData As Boolean = POSBuissnes.Branchs.InsertData(Activation, DbName, DeviceUserName, POSBuissnes.CSModule.EncrptMyCs(PublicIP))
                            Try
                                Try

                                    ' The inner catch swallows point-of-sale failures, so the
                                    ' settings form still opens.
                                    Result = POSBuissnes.PointOfSales.DeletePoints_Informations(1, 1)
                                    Result = POSBuissnes.PointOfSales.AddPoints_Informations(1, "Pos1", "Pos1",
                                                                    1, DeviceUserName, Decrypt(""), DbName,
                                                                        "", "", "", "", 1)
                                Catch ex As Exception
                                End Try

                                Debug.Print("In db Name " & My.Settings.dbName)
                                ' ShowDialog blocks until the settings form closes; only then does
                                ' control reach the re-enabling lines below.
                                Dim f As New Frm_SuperMarketSettings(Me)
                                Me.Hide()
                                f.BringToFront()
                                f.Select()
                                f.ShowDialog()
                            Catch ex As Exception
                            End Try
                        End If
                    Else
                        Dim f As New frm_Msg(ChangeMessages("DBNotCreatedSucsefully"), False, 0)
                        f.ShowDialog()
                        txt_DBName.Focus()

                    End If

                ElseIf DbCreateval = -1 Then

                    txt_DBName.Enabled = True
                    btn_Back7.Enabled = True

                    Dim f As New frm_Msg(ChangeMessages("ThisnameAlreadyUsed"), False, 0)
                    f.ShowDialog()
                    txt_DBName.Focus()
                Else

                    Dim f As New frm_Msg(ChangeMessages("DBNotCreatedSucsefully"), False, 0)
                    f.ShowDialog()
                    txt_DBName.Focus()
                End If

            End If
            ' Reached on every branch, including an empty name, so the controls disabled here and
            ' by the Next handler become usable again.
            txt_DBName.Enabled = True
            btn_Back7.Enabled = True
            btn_Next.Enabled = True
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Returns a single space for empty input or on any error; otherwise it returns the UTF-8 bytes
    ''' encrypted with TripleDES and encoded as Base64.
    ''' </summary>
    Private Function Encrypt(ByVal myText As String) As String

        Dim uEncode As New UTF8Encoding()
        Dim bytesToBeEncrypted() As Byte
        Dim dcProvider As New TripleDESCryptoServiceProvider()
        Dim provider2 As New MD5CryptoServiceProvider
        Try

            If (myText.Length = 0) Then
                Return " "
            End If
            bytesToBeEncrypted = uEncode.GetBytes(myText)
            dcProvider.Key = provider2.ComputeHash(uEncode.GetBytes(cryptKey))
            dcProvider.IV = cryptIV
            myText = Convert.ToBase64String(dcProvider.CreateEncryptor.TransformFinalBlock(bytesToBeEncrypted, 0, bytesToBeEncrypted.Length))
            Encrypt = myText
            dcProvider.Clear()
            provider2.Clear()
            dcProvider = Nothing
            provider2 = Nothing
        Catch ex As Exception
            Encrypt = " "
        Finally
        End Try
    End Function

    ''' <summary>
    ''' The delete-or-create step leaves no prior content, so although WriteAllText appends, the
    ''' file ends up holding only this one encrypted SQL-authentication string with user sa and a
    ''' 45-second timeout.
    ''' </summary>
    Private Sub CreateCSFile(ByVal ServerName As String, ByVal ServerPWD As String, ByVal DBName As String)

        Try

            Dim fileName As String = Directory.GetCurrentDirectory() & "\Cs.txt"
            If Not File.Exists(fileName) Then
                File.Create(fileName).Dispose()
            Else
                File.Delete(fileName)
            End If

            Dim myCs = "Data Source=" & ServerName & ";User Id=" + "sa" + ";Password=" & ServerPWD & ";Connect Timeout=45;Initial Catalog=" & DBName & ";"
            My.Computer.FileSystem.WriteAllText(Directory.GetCurrentDirectory() & "\Cs.txt", POSBuissnes.CSModule.EncrptMyCs(myCs), True) 'here we are writing the text to file

        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Copies the template .mdf and writes an encrypted LocalDB connection string that attaches the
    ''' copy; returns False if the copy step fails.
    ''' </summary>
    Private Function MyCs() As Boolean
        SqlInstanceName = "SQLEXPRESS"
        If SqlInstanceName <> "" Then
            Dim isReady As Boolean = True
            If RenameMDF_File() Then
                Dim fileName As String = Directory.GetCurrentDirectory() & "\Cs.txt"
                If Not File.Exists(fileName) Then
                    File.Create(fileName).Dispose()
                Else
                    File.Delete(fileName)
                End If

                Dim CsText = "Server=(LocalDB)\MSSQLLocalDB;Integrated Security=true;AttachDbFileName=" & MassMdfPath
                My.Computer.FileSystem.WriteAllText(Directory.GetCurrentDirectory() & "\Cs.txt", POSBuissnes.CSModule.EncrptMyCs(CsText), True)
            Else
                Return False
            End If
        Else
            Dim Msg As New frm_Msg("Sql server dose not installed correctly in your device", False, 0)

            Return False
        End If

        Return True
    End Function

    Private Function RenameMDF_File() As Boolean
        Dim CanContinue As Boolean = True
        Try

            ' Uses the parent of the working directory: for C:\App\bin, LastIndexOf("\") is 6, Mid
            ' keeps "C:\App", and the path becomes C:\App\mass.mdf.
            MassMdfPath = Mid(Directory.GetCurrentDirectory, 1, Directory.GetCurrentDirectory.LastIndexOf("\")) + "\mass.mdf"
            If File.Exists(MassMdfPath) Then
                Dim fi As FileInfo = New FileInfo(MassMdfPath)
                Dim source As String = fi.DirectoryName

                ' For the name Shop1, the target is C:\App\Shop1.mdf; if that file already exists,
                ' the name box is cleared, a duplicate message is shown and False is returned.
                If Not File.Exists(MassMdfPath.Replace("mass.mdf", txt_DBName.Text.Trim + ".mdf")) Then

                    File.Copy(MassMdfPath, MassMdfPath.Replace("mass.mdf", txt_DBName.Text.Trim + ".mdf"))
                    MassMdfPath = MassMdfPath.Replace("mass.mdf", txt_DBName.Text.Trim + ".mdf")

                Else
                    CanContinue = False
                    Dim Msg As New frm_Msg(ChangeMessages("DulicateDBName"), False, 0)
                    txt_DBName.Text = ""
                    txt_DBName.Focus()
                    Msg.ShowDialog()
                    MassMdfPath = ""
                End If
            Else
                MassMdfPath = ""
                CanContinue = False

            End If
        Catch ex As Exception
            MassMdfPath = ""
            CanContinue = False
        End Try

        Return CanContinue
    End Function

    ''' <summary>
    ''' Shows the host name as the server label and hides the wait label until Next is pressed.
    ''' </summary>
    Private Sub frm_DbName_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ChangeLanguage(Me)
        Me.Text = ChangeMessages("SettingCaption")
        Dim deviceUserName As String = Dns.GetHostName

        lblServerName.Text = deviceUserName
        txt_DBName.SelectAll()
        txt_DBName.Focus()
        lbl_wait.Text = ChangeMessages("wait")
        lbl_wait.Visible = False
        TopMost = False
    End Sub
    ''' <summary>
    ''' Passes the localized "available" and "suspend" labels to the customer status update.
    ''' </summary>
    Private Sub TranslateCustStatus()
        Dim Result As Boolean
        Dim Available As String = ChangeMessages("available")
        Dim Suspend As String = ChangeMessages("suspend")
        Result = POSBuissnes.User.ChangeCust_Status(Available, Suspend, CompID, LocalBranchNo)

    End Sub
    Private Sub btn_Back7_Click(sender As Object, e As EventArgs) Handles btn_Back7.Click
        Try
            Me.Hide()
            _BackFrm.Show()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The wait label and the disabled Next button are refreshed before the database work starts,
    ''' because that work blocks the UI thread and would otherwise delay painting; a blank trimmed
    ''' name just restores both.
    ''' </summary>
    Private Sub btn_Next_Click_1(sender As Object, e As EventArgs) Handles btn_Next.Click
        lbl_wait.Invoke(Sub()
                            lbl_wait.Visible = True
                            lbl_wait.Refresh()
                            btn_Next.Enabled = False
                        End Sub)
        lbl_wait.Refresh()
        If txt_DBName.Text.Trim <> "" Then
            CreateDataBaseInServer()
        Else
            lbl_wait.Visible = False
            btn_Next.Enabled = True
        End If
    End Sub

    Private Sub txt_DBName_GotFocus(sender As Object, e As EventArgs) Handles txt_DBName.GotFocus
        ChangeLang("En")
    End Sub

    Private Sub frm_DbName_Click(sender As Object, e As EventArgs) Handles Me.Click

    End Sub

    Private Sub txt_DBName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_DBName.KeyPress

    End Sub

    ''' <summary>
    ''' Enter acts the same as pressing Next.
    ''' </summary>
    Private Sub txt_DBName_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_DBName.KeyDown
        If e.KeyCode = Keys.Enter Then
            btn_Next_Click_1(sender, e)
            lbl_wait.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Makes a blocking GET, because .Result waits on the task. The IP is taken from two characters
    ''' after the first colon up to the character before the first closing brace. Failures come back
    ''' as message strings rather than exceptions.
    ''' </summary>
    Public Function GetPublicIpAddress() As String
        Using client As New HttpClient()
            Try
                Dim response As HttpResponseMessage = client.GetAsync("https://httpbin.org/ip").Result
                If response.IsSuccessStatusCode Then
                    Dim json As String = response.Content.ReadAsStringAsync().Result
                    Dim startIndex As Integer = json.IndexOf(":") + 2
                    Dim endIndex As Integer = json.IndexOf("}") - 1
                    Return json.Substring(startIndex, endIndex - startIndex + 1)
                Else
                    Return "Error retrieving public IP address"
                End If
            Catch ex As Exception
                Return "Error: " & ex.Message
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Appends "0" on every close; because append is true, repeated closings add more characters
    ''' rather than replacing the content.
    ''' </summary>
    Private Sub frm_DbName_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        My.Computer.FileSystem.WriteAllText(Directory.GetCurrentDirectory() & "\Setup mass.txt", "0", True)
    End Sub

End Class
