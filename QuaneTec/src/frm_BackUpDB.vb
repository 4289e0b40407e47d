' Lists the SQL Server instances known to the local default and SQL Express instances, lists the
' databases of the chosen server, and writes a full backup of the chosen database to a file the
' user picks. Loading fills the server list. Choosing a server opens the shared connection that
' the backup command later runs on.
Imports System.Data.SqlClient
Partial Public Class frm_BackUpDB
    Dim con As SqlConnection
    Dim con1 As SqlConnection
    Dim cmd As SqlCommand
    Dim dread As SqlDataReader
    Dim datepare As Date

    Public Sub New()
        MyBase.New()
        ChangeLayoutLanguage()
        InitializeComponent()
    End Sub

    Private Sub frmBackUpDB_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ChangeToolStripLanguage(ToolStrip1)
        ' Each probe has its own Try so that a missing instance is skipped and the other is still
        ' tried; names from both are added.
        Try
            server(".")
        Catch ex As SqlException
        End Try
        Try
            server(".\sqlexpress")
        Catch ex As SqlException
        End Try
        If bSysIsAutoRepair Then
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(Me.Location.X, 0)
        End If
        ChangeLanguage(Me)
    End Sub

    Sub server(ByVal str As String)
        Using srvCon As New SqlConnection("Data Source=" & str & ";Database=Master;integrated security=SSPI;")
            srvCon.Open()
            cmd = New SqlCommand("select *  from sysservers  where srvproduct='SQL Server'", srvCon)
            dread = cmd.ExecuteReader
            Do While dread.Read
                cmbserver.Items.Add(dread.Item(2))
            Loop

            dread.Close()
        End Using
        ' When this changes the index, SelectedIndexChanged fires and connection fills the
        ' database list at once.
        cmbserver.SelectedIndex = 0
    End Sub

    Sub connection()
        ' The old connection is released before being replaced, because query always runs on the
        ' newest one.
        If con IsNot Nothing Then con.Dispose()
        con = New SqlConnection("Data Source=" & Trim(cmbserver.Text) & ";Database=Master;integrated security=SSPI;")
        con.Open()
        cmbdatabase.Items.Clear()
        cmd = New SqlCommand("select * from sysdatabases", con)
        dread = cmd.ExecuteReader
        Do While dread.Read
            cmbdatabase.Items.Add(dread.Item(0))
        Loop

        dread.Close()
        cmbdatabase.SelectedIndex = 0
    End Sub

    Sub query(ByVal que As String)
        ' Any error from the command is shown to the user, so a failed backup is not taken
        ' for a finished one.
        Try
            cmd = New SqlCommand(que, con)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Dim frm As New frm_Msg(ex.Message, False, 0)
            frm.ShowDialog()
        End Try

    End Sub

    Private Sub cmbserver_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbserver.SelectedIndexChanged
        connection()
    End Sub

    Sub blank(ByVal str As String)
        If cmbserver.Text = "" Or cmbdatabase.Text = "" Then
            Dim frm As New frm_Msg(ChangeMessages("ServerNameandDatabaseBlankField"), False, 0)
            frm.ShowDialog()
        Else
            If str = "backup" Then
                Dim backupPath As String
                datepare = Date.Today()
                ' The date is turned into text and its slashes become underscores, so a date shown
                ' as 1/2/3 gives the file name suffix 1_2_3.
                SaveFileDialog1.FileName = cmbdatabase.Text & Replace(datepare, "/", "_")
                If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                    backupPath = SaveFileDialog1.FileName
                    ' Doubling ] and ' keeps the name inside its brackets and the path inside its
                    ' quotes, so a path containing it's is sent as it''s.
                    query("backup database [" & cmbdatabase.Text.Replace("]", "]]") & "] to disk='" & backupPath.Replace("'", "''") & "'")
                End If
            End If
        End If

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles lbl_Done.Click
        blank("backup")
    End Sub

End Class
