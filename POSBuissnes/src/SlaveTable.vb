Imports POSDataAccess
''' <summary>
''' Business layer for the held tables' rows, as the maintenance button resets them. Every member
''' hands its arguments to SlaveTableDataAccess.
''' </summary>
Public Class SlaveTable
    Public Shared Function SelectAllSlaveTable() As DataTable
        Return SlaveTableDataAccess.SelectAllSlaveTable()
    End Function
    Public Shared Function UpdateStatus(ByVal Hold_Number As Object) As Integer
        Return SlaveTableDataAccess.UpdateStatus(Hold_Number)
    End Function
End Class
