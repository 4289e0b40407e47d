' Two shared helpers over the same ConStr connection string: one lists each table number found in
' SlaveTable, the other sets Hold_Status to 1 on one Hold_Table record and reports success as 0 or
' failure as 1.
Imports POSDataAccess.SharedModule
Imports System.Data.SqlClient

Public Class SlaveTableDataAccess

    Public Shared Function SelectAllSlaveTable() As DataTable

        Dim Connection As New SqlConnection(ConStr)
       
        Dim Command As New SqlCommand
       
        Dim DataAdapter As New SqlDataAdapter

        '1) Prepare SqlCommand
        Command.Connection = Connection
        ' GROUP BY with no aggregate returns each Table_No once, like DISTINCT. No ORDER BY is
        ' given, so the row order is not fixed.
        Command.CommandText = "Select Table_No from SlaveTable  group by Table_No"

        '2) Execute SqlCommand & select data from database and put them into DataTable
        DataAdapter.SelectCommand = Command
        Dim DataTable As New DataTable
        DataAdapter.Fill(DataTable)

        '3)release resources
        Command.Dispose()
        Connection.Dispose()
        DataAdapter.Dispose()

        Return DataTable

    End Function

    Public Shared Function UpdateStatus(ByVal Hold_Number) As Integer
        Dim cn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = cn
        cmd.CommandText = "Update Hold_Table set Hold_Status = 1 where Hold_Number = @Hold_Number "
        ' The parameter is declared VarChar explicitly, and CStr turns whatever is passed into
        ' text, so an Integer 12 is sent as '12'. A number that matches no row still returns 0.
        cmd.Parameters.Add("@Hold_Number", SqlDbType.VarChar).Value = CStr(Hold_Number)
        Try
            cn.Open()
            cmd.ExecuteNonQuery()
            Return 0
        Catch ex As Exception
            Return 1
        Finally
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try
    End Function

End Class
