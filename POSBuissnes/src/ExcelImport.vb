' Shared pass-throughs to the imported ExcelDataAccess module; none declares a return type, so
' each returns Object.
Imports POSDataAccess.ExcelDataAccess

Public Class ExcelImport

    Public Shared Function ExcelToSql(ByVal FilesName As String)
        Return ExcelToSqlData(FilesName)
    End Function
    Public Shared Function GetTopFromTempTable()
        Return GetDataTempTable()
    End Function
    Public Shared Function GetTopFromTabels(ByVal TableName As String)
        Return GetDataTabels(TableName)
    End Function
End Class
