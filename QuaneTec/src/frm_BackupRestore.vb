' Backs up or restores the configured SQL Server database by building T-SQL and passing it to
' POSBuissnes.DoBackupDataBase.ExcuteBackupDataBase, which returns an integer kept in RetVal.
' After a command is issued, Timer1 moves a progress bar in steps of 5, by time rather than by the
' command's progress. At 100 it reports success if RetVal is 1, otherwise failure. Database and
' server names come from settings through labels that Form1_Load fills.
Imports System.Data.SqlClient

Public Class frm_BackupRestore
    ''' <summary>
    ''' Result of the last backup or restore command; Timer1_Tick treats only 1 as success.
    ''' </summary>
    Dim RetVal As Integer = 0
    Sub New()
        SharedFunction.ChangeLayoutLanguage()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        lblServerName.Text = My.Settings.srvName
        lblDataBaseName.Text = My.Settings.dbName
        SharedFunction.ChangeLanguage(Me)
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Starting from 0, twenty ticks of 5 reach 100.
        If ProgressBar1.Value = 100 Then
            Timer1.Enabled = False
            ProgressBar1.Visible = False

            If RetVal = 1 Then
                Dim frm As New frm_Msg(SharedFunction.ChangeMessages("Operationhassuccessfully"), False, frm_Msg.msgTypes.Information)
                frm.ShowDialog()

                Me.Close()
            Else
                Dim frmMsg As New frm_Msg(SharedFunction.ChangeMessages("Theprocesshasnotbeencompleted"), False, frm_Msg.msgTypes.Information)
                frmMsg.ShowDialog()
            End If
        Else
            ProgressBar1.Value = ProgressBar1.Value + 5
        End If
    End Sub
    Public Sub blank(ByVal str As String)
        ' Each escaped form matches where it is placed: doubled brackets inside a [ ] identifier,
        ' doubled quotes inside a ' ' string literal.
        Dim dbNameInBrackets As String = lblDataBaseName.Text.Replace("]", "]]")
        Dim dbNameInQuotes As String = lblDataBaseName.Text.Replace("'", "''")
        If str = "backup" Then

            If bckPath = "" Then
                Dim frm As New frm_Msg(SharedFunction.ChangeMessages("Youdontspecifythefilepath"), False, frm_Msg.msgTypes.Information)
                frm.ShowDialog()
            Else
                Timer1.Enabled = True
                ProgressBar1.Visible = True

                ' Drops the last four characters, usually the extension, and appends a timestamp,
                ' so "db.bak" saved at 14:07:09 becomes "db" plus dd-MM-yyyy plus "-14-7-9.Bak".
                ' Time parts are not zero-padded.
                Dim index As Integer = bckPath.Length - 4
                Dim backupFile As String = bckPath.Substring(0, index)
                backupFile = backupFile & Date.Now.ToString("dd-MM-yyyy") & "-" & Date.Now.Hour & "-" & Date.Now.Minute & "-" & Date.Now.Second & ".Bak"

                RetVal = POSBuissnes.DoBackupDataBase.ExcuteBackupDataBase("backup database [" + dbNameInBrackets + "] to disk=N'" & backupFile.Replace("'", "''") & "'")
            End If

        ElseIf str = "restore" Then
            If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Timer1.Enabled = True
                ProgressBar1.Visible = True
                ' First kills every other session on the database, found by lowest spid and
                ' excluding its own, one at a time. RESTORE with REPLACE then overwrites the
                ' database from the chosen file, reporting every 10 percent.
                RetVal = POSBuissnes.DoBackupDataBase.ExcuteBackupDataBase("declare @sql as varchar(20), @spid as int select @spid = min(spid) " & _
                                                            " from master..sysprocesses " & _
                                                             " where dbid = db_id(" & "'" & dbNameInQuotes & "'" & ") and spid != @@spid" & _
                                                              " while (@spid is not null)" & _
                                                               "begin set @sql = 'kill ' + cast(@spid as varchar)" & _
                                                                "exec (@sql) select @spid = min(spid) from master..sysprocesses" & _
                                                                " where dbid = db_id(" & "'" & dbNameInQuotes & "'" & ") and spid != @@spid end " & _
                                                                " RESTORE DATABASE [" + dbNameInBrackets + "] FROM disk=N'" & OpenFileDialog1.FileName.Replace("'", "''") & "' WITH  FILE = 1,  NOUNLOAD,  REPLACE,  STATS = 10")

            End If
        End If

    End Sub

    Private Sub cmbbackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_backup.Click
        blank("backup")
    End Sub

    Private Sub cmdrestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_restore.Click
        blank("restore")
    End Sub

    ''' <summary>
    ''' Unlike the parameterless constructor, this one skips ChangeLayoutLanguage and only sets
    ''' whether restore is offered.
    ''' </summary>
    Public Sub New(ByVal ShowRestoreBtn As Boolean)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        btn_restore.Visible = ShowRestoreBtn

    End Sub

End Class
