' Wizard step where the user picks where the database backup file goes. Load puts a default path
' in a Backup folder beside the working directory's parent, and the browse button either replaces
' it or restores that default. Next checks that the path is not empty and saves the backup
' settings for the current company and branch. It then makes sure a mass.txt file exists in the
' chosen folder, hides this form and opens the company-info step as a dialog. Back hides this form
' and shows again the form given to the constructor.
Imports POSBuissnes
Imports System.IO

Public Class frm_BackupSettings

    Dim obj_frm_CompanyInfoSetting As frm_CompanyInfoSetting
    Dim DefultBackup As String
    Dim _BackForm As Form
    ''' <summary>
    ''' BackForm is the earlier step that the Back button shows again.
    ''' </summary>
    Public Sub New(BackForm As Form)

        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()

        _BackForm = BackForm
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub frm_BackupSettings_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Use Resources_ar.resx if your system set on Arabic
        SharedFunction.ChangeLanguage(Me)

        Me.Text = SharedFunction.ChangeMessages("SettingCaption")
        txt_transferserver.Text = 0
        Dim dt As DataTable = Branchs.GetBranchsInformations_ByID(0, CompID)

        ' Mid is 1-based, and LastIndexOf is 0-based, so the length keeps everything before the
        ' last backslash. Example: with C:\App\bin and dbName Pos, the index is 6, Mid gives
        ' C:\App, and the result is C:\App\Backup\Pos.bak.
        DefultBackup = Mid(Directory.GetCurrentDirectory(), 1, Directory.GetCurrentDirectory().LastIndexOf("\")) + "\Backup\" + My.Settings.dbName + ".bak"
        txtBackupPath.Text = DefultBackup
        btnOpenAccPath.Enabled = False
        txtBackupPathAcc.Text = ""
        btn_Next.Focus()
        txtBackupPathAcc.Enabled = False

    End Sub



    Private Sub btn_Next_Click(sender As Object, e As EventArgs) Handles btn_Next.Click


        If CheckValue() = True Then
            Dim backuppath As String = ""
            ' Only the chosen folder is kept, and the file name is always forced to dbName.bak.
            ' For example, D:\Bk\mine.bak is saved as D:\Bk\Pos.bak.
            backuppath = Path.GetDirectoryName(txtBackupPath.Text.Trim()) + "\" + My.Settings.dbName + ".bak"
            programsettings.SaveSetting(CInt(1).ToString, 1, CStr(99), DBNull.Value, CompID, LocalBranchNo)
            programsettings.SaveSetting((1), DBNull.Value, CStr(100), "", CompID, LocalBranchNo)

            programsettings.SaveSetting((1), backuppath, CStr(101), DBNull.Value, CompID, LocalBranchNo)
            programsettings.SaveSetting((1), 1, CStr(150), DBNull.Value, CompID, LocalBranchNo)

            programsettings.SaveSetting((1), txtBackupPathAcc.Text, CStr(221), DBNull.Value, CompID, LocalBranchNo)

            Dim strr As New StreamReader(Directory.GetCurrentDirectory() + "\" + "pos.txt")
            Dim date1 As String = strr.ReadLine()

            strr.Close()

            CreateMassFile()

            NextForm()
        Else
            If InterfaceLanguage = InterfaceArabic Then
                Dim objfom As New frm_Msg("الرجاء تحديد مسار النسخ الاحتياطي", False, 0)
                objfom.ShowDialog()
            Else
                Dim objfom As New frm_Msg("Please select a backup path", False, 0)
                objfom.ShowDialog()
            End If

        End If

    End Sub
    ''' <summary>
    ''' The file is created only when it is absent, and an existing file is left untouched. The
    ''' returned stream is disposed at once so that no handle stays open on it.
    ''' </summary>
    Private Sub CreateMassFile()

        Dim dirPath As String = Path.GetDirectoryName(txtBackupPath.Text.Trim())

        If (Not File.Exists(Path.Combine(dirPath, "mass.txt"))) Then
            File.Create(Path.Combine(dirPath, "mass.txt")).Dispose()
        End If

    End Sub

    Private Sub btnOpenPath_Click(sender As Object, e As EventArgs) Handles btnOpenPath.Click

        SaveFileDialog1.FileName = My.Settings.dbName
        ' Cancelling returns the path to the default instead of keeping whatever was typed before.
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            txtBackupPath.Text = DefultBackup
        Else
            txtBackupPath.Text = SaveFileDialog1.FileName
        End If

    End Sub

    Private Sub btnOpenAccPath_Click(sender As Object, e As EventArgs) Handles btnOpenAccPath.Click
        txtBackupPathAcc.Text = ""
    End Sub

    Private Function CheckValue() As Boolean
        Dim ret As Boolean = True
        ' Only an empty string fails this check.
        If txtBackupPath.Text = "" Then
            ret = False
        End If
        Return ret
    End Function

    ''' <summary>
    ''' ShowDialog blocks until the next step closes, and passing Me lets that step come back here.
    ''' </summary>
    Private Sub NextForm()
        Me.Hide()
        obj_frm_CompanyInfoSetting = New frm_CompanyInfoSetting(Me)
        obj_frm_CompanyInfoSetting.ShowDialog()
    End Sub

    Private Sub btn_Back7_Click(sender As Object, e As EventArgs) Handles btn_Back7.Click


        ' Hide rather than Close keeps this form and its entered path alive for a later return.
        Me.Hide()
        _BackForm.Show()

    End Sub
End Class
