Imports POSDataAccess
''' <summary>
''' Business layer for the transfers between stores. Hands its calls to TransDataAccess.
''' </summary>
Public Class Trans
    Public Shared Function SelectAllMaster() As DataTable
        Return TransDataAccess.SelectAllMaster()
    End Function
End Class
