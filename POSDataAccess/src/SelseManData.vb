Imports POSDataAccess.SharedModule
Imports System.Data.SqlClient

''' <summary>
''' The salesmen (table SelseMan: SelseManNO, SelseManName, Commission) whose numbers the
''' invoices carry as waterID.
''' </summary>
Public Class SelseManData
    ''' <summary>
    ''' Every salesman, or only SelseManNO when it is not 0. Columns: number, name, name (the
    ''' English column of the screens' tree), commission.
    ''' </summary>
    Public Shared Function getAllSelseMan(ByVal SelseManNO As Integer) As DataTable
        Dim dt As New DataTable
        Using cn As New SqlConnection(ConStr)
            Dim cmd As New SqlCommand("SELECT SelseManNO, SelseManName, SelseManName AS SelseManEName, Commission FROM SelseMan WHERE (@SelseManNO = 0 OR SelseManNO = @SelseManNO) ORDER BY SelseManNO", cn)
            cmd.Parameters.AddWithValue("@SelseManNO", SelseManNO)
            Dim da As New SqlDataAdapter(cmd)
            da.Fill(dt)
        End Using
        Return dt
    End Function

    Public Shared Function getMaxSelseMan() As Integer
        Using cn As New SqlConnection(ConStr)
            Dim cmd As New SqlCommand("SELECT ISNULL(MAX(SelseManNO), 0) FROM SelseMan", cn)
            cn.Open()
            Return CInt(cmd.ExecuteScalar())
        End Using
    End Function

    ''' <summary>
    ''' Runs one statement with the salesman's values and returns the rows it changed (0 on error).
    ''' </summary>
    Private Shared Function Execute(ByVal sql As String, ByVal SelseManNO As Integer, ByVal SelseManName As String, ByVal Commission As Double) As Integer
        Using cn As New SqlConnection(ConStr)
            Dim cmd As New SqlCommand(sql, cn)
            cmd.Parameters.AddWithValue("@SelseManNO", SelseManNO)
            cmd.Parameters.AddWithValue("@SelseManName", If(SelseManName, ""))
            cmd.Parameters.AddWithValue("@Commission", Commission)
            Try
                cn.Open()
                Return cmd.ExecuteNonQuery()
            Catch ex As Exception
                Return 0
            End Try
        End Using
    End Function

    Public Shared Function InsertSelseMan(ByVal SelseManNO As Integer, ByVal SelseManName As String, ByVal Commission As Double) As Integer
        Return Execute("INSERT INTO SelseMan (SelseManNO, SelseManName, Commission) VALUES (@SelseManNO, @SelseManName, @Commission)", SelseManNO, SelseManName, Commission)
    End Function

    Public Shared Function UpdateSelseMan(ByVal SelseManNO As Integer, ByVal SelseManName As String, ByVal Commission As Double) As Integer
        Return Execute("UPDATE SelseMan SET SelseManName = @SelseManName, Commission = @Commission WHERE SelseManNO = @SelseManNO", SelseManNO, SelseManName, Commission)
    End Function

    Public Shared Function DeleteSelseMan(ByVal SelseManNO As Integer) As Integer
        Return Execute("DELETE FROM SelseMan WHERE SelseManNO = @SelseManNO", SelseManNO, "", 0)
    End Function
End Class
