' Reads, checks and writes point-card balances in the PointCard table, keyed by PointCardNo. Each
' call opens its own connection. Errors are printed to the debug output and swallowed. The
' function then ends without a Return, so callers get 0 or False. A caller would typically use
' IsCustomerhasPoints to choose between Insert_PointsForCustomer and Update_PointsForCustomer.
Imports System.Data.SqlClient
Imports POSDataAccess.SharedModule
Public Class SysPointsDataAccess

    ''' <summary>
    ''' A NULL total becomes 0 in SQL. An unknown card makes ExecuteScalar return Nothing, which
    ''' converts to 0 here.
    ''' </summary>
    Public Shared Function Get_PointsValue(ByVal PointCardNo As String) As Decimal
        Dim Conn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand()
        Dim SQL As String = ""

        Dim nValue As New Decimal()

        Try
            cmd.Connection = Conn
            SQL = "SELECT IsNull(TotalOfPoint,0) FROM PointCard WHERE PointCardNo = @PointCardNo"
            cmd.CommandText = SQL
            cmd.Parameters.AddWithValue("@PointCardNo", PointCardNo)
            Conn.Open()
            nValue = cmd.ExecuteScalar
            Return nValue
        Catch _Err As Exception
            Debug.Print(_Err.Message)
        Finally
            Conn.Close()
        End Try
    End Function

    ''' <summary>
    ''' True whenever the card row exists, even if its point total is zero. COUNT always yields one
    ''' row, so ExecuteScalar is never Nothing.
    ''' </summary>
    Public Shared Function IsCustomerhasPoints(ByVal PointCardNo As String) As Boolean
        Dim Conn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand()
        Dim SQL As String = ""

        Dim nCount As Integer = 0

        Try
            cmd.Connection = Conn
            SQL = "SELECT ISNull(COUNT(PointCardNo),0) FROM PointCard WHERE PointCardNo = @PointCardNo"
            cmd.CommandText = SQL
            cmd.Parameters.AddWithValue("@PointCardNo", PointCardNo)
            Conn.Open()
            nCount = cmd.ExecuteScalar
            If nCount <> 0 Then Return True
            Return False
        Catch _Err As Exception
            Debug.Print(_Err.Message)
        Finally
            Conn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Overwrites the stored total rather than adding to it, so the caller must pass the new full
    ''' balance. The affected-row count converts to Boolean: 0 rows, such as an unknown card, gives
    ''' False.
    ''' </summary>
    Public Shared Function Update_PointsForCustomer(ByVal pointCardNo As String, ByVal TotalOfPoints As Decimal) As Boolean
        Dim Conn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand()
        Dim SQL As String = ""
        Dim nRes As Boolean = False
        Try
            cmd.Connection = Conn
            SQL = "Update PointCard SET TotalOfPoint = @TotalOfPoints WHERE PointCardNo = @PointCardNo"
            cmd.CommandText = SQL
            cmd.Parameters.AddWithValue("@TotalOfPoints", TotalOfPoints)
            cmd.Parameters.AddWithValue("@PointCardNo", pointCardNo)
            Conn.Open()
            nRes = cmd.ExecuteNonQuery
            Return nRes
        Catch _Err As Exception
            Debug.Print(_Err.Message)
        Finally
            Conn.Close()
        End Try
    End Function


    ''' <summary>
    ''' Creates the card row with its starting total. A failed insert is only debug-printed and
    ''' yields False.
    ''' </summary>
    Public Shared Function Insert_PointsForCustomer(ByVal pointCardNo As String, ByVal TotalOfPoints As Decimal) As Boolean
        Dim Conn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand()
        Dim SQL As String = ""
        Dim nRes As Boolean = False
        Try
            cmd.Connection = Conn
            SQL = "INSERT INTO PointCard(PointCardNo,TotalOfPoint) VALUES(@PointCardNo,@TotalOfPoints) "
            cmd.CommandText = SQL
            cmd.Parameters.AddWithValue("@TotalOfPoints", TotalOfPoints)
            cmd.Parameters.AddWithValue("@PointCardNo", pointCardNo)
            Conn.Open()
            nRes = cmd.ExecuteNonQuery
            Return nRes
        Catch _Err As Exception
            Debug.Print(_Err.Message)
        Finally
            Conn.Close()
        End Try
    End Function

End Class
