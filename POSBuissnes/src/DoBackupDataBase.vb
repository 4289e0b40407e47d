' Thin entry points that forward a string to the two data-layer backup routines and return their
' Integer results unchanged.
Imports POSDataAccess.BackupDataBase
Public Class DoBackupDataBase
    Public Shared Function ExcuteBackupDataBase(ByVal PrvStr As String) As Integer

        Return POSDataAccess.BackupDataBase.BackupDataBase(PrvStr)


    End Function

    Public Shared Function ExcuteBackupDataBaseAcc(ByVal PrvStr As String) As Integer

        Return POSDataAccess.BackupDataBase.BackupDataBaseAcc(PrvStr)


    End Function

   

End Class
