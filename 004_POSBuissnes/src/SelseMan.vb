Imports POSDataAccess
Imports System.Data.SqlClient

''' <summary>
''' A sales representative (table SelseMan: number, name, commission). Set SelseManNO before
''' getAllSelseMan to read one representative, leave it 0 to read them all.
''' </summary>
Public Class SelseMan
    Public Property SelseManNO As Integer = 0
    Public Property SelseManName As String = ""
    Public Property Commission As Double = 0

    ''' <summary>
    ''' Columns: 0 the number, 1 the name shown in Arabic, 2 the name shown in other languages (the
    ''' table holds one name), then the commission.
    ''' </summary>
    Public Function getAllSelseMan() As DataTable
        Dim sql As String = "SELECT SelseManNO, SelseManName, SelseManName AS SelseManEName, Commission FROM SelseMan"
        If SelseManNO > 0 Then sql &= " WHERE SelseManNO = @SelseManNO"
        Return Query(sql & " ORDER BY SelseManNO")
    End Function

    Public Function getMaxSelseMan() As Integer
        Dim dt As DataTable = Query("SELECT ISNULL(MAX(SelseManNO), 0) FROM SelseMan")
        Return CInt(dt.Rows(0)(0))
    End Function

    Public Function InsertSelseMan() As Integer
        Return Execute("INSERT INTO SelseMan (SelseManNO, SelseManName, Commission) VALUES (@SelseManNO, @SelseManName, @Commission)")
    End Function

    Public Function UpdateSelseMan() As Integer
        Return Execute("UPDATE SelseMan SET SelseManName = @SelseManName, Commission = @Commission WHERE SelseManNO = @SelseManNO")
    End Function

    Public Function DeleteSelseMan() As Integer
        Return Execute("DELETE FROM SelseMan WHERE SelseManNO = @SelseManNO")
    End Function

    Private Function Command(ByVal sql As String, ByVal cn As SqlConnection) As SqlCommand
        Dim cmd As New SqlCommand(sql, cn)
        cmd.Parameters.AddWithValue("@SelseManNO", SelseManNO)
        cmd.Parameters.AddWithValue("@SelseManName", If(SelseManName, ""))
        cmd.Parameters.AddWithValue("@Commission", Commission)
        Return cmd
    End Function

    Private Function Query(ByVal sql As String) As DataTable
        Dim dt As New DataTable
        Using cn As New SqlConnection(ConStr)
            Dim da As New SqlDataAdapter(Command(sql, cn))
            da.Fill(dt)
        End Using
        Return dt
    End Function

    ''' <summary>
    ''' Returns the number of rows written.
    ''' </summary>
    Private Function Execute(ByVal sql As String) As Integer
        Using cn As New SqlConnection(ConStr)
            cn.Open()
            Return Command(sql, cn).ExecuteNonQuery()
        End Using
    End Function
End Class
