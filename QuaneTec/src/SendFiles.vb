Imports System.IO
Imports Microsoft.VisualBasic
Imports System.Management
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports ValroNex.ValroNex
Imports POSDataAccess.CallTrans
Imports POSBuissnes.BillFunc
Imports POSBuissnes.DBFunctions
Imports APIProject.apiFunSetup
Public Class SendFiles

    Public Shared Sub CopyToOtherPC()
        Try
            Dim sourceFile, TargetFile As String
            Dim ComputerID = "2008"
            Dim UserID = "ABBA2"
            sourceFile = ("\\192.168.1.41\d\SharedBackup")
            TargetFile = "D:\MassPOS\backupacc\AccMASS201802-07-2018-15-21-4104-07-2018-14-0-28.Bak"
            ' File.Exists returns False when the local backup file is missing or access is denied, so
            ' those cases reach "cannot copy" rather than the error handler.
            If File.Exists(TargetFile) Then
                ' With overwrite False, an existing target file makes Copy throw, and its message
                ' is shown.
                File.Copy(TargetFile, Path.Combine(sourceFile, Path.GetFileName(TargetFile)), False)
                MsgBox("File Uploaded Successfully")

                MsgBox("File Copied")
            Else
                MsgBox("cannot copy")
            End If
        Catch ex As Exception : MessageBox.Show(ex.Message)
        End Try


    End Sub


End Class
