' Records and reads the opening cash amount per POS terminal and date in the BeginCash table.
' Saving inserts a row, and modifying overwrites CashValue for the same POSNo and OnDate. The
' readers either fetch that exact pair or look across a date range, where -1 as PosNo means every
' terminal. The branch variant takes its own connection string instead of ConStr, so it can query
' another database.
Imports System.Data.SqlClient
Public Class BeginValueData
    ''' <summary>
    ''' Any exception is swallowed and the function then ends without a Return, so a failed save
    ''' yields Nothing. On success it returns whatever the ReturnValue parameter holds after the
    ''' insert.
    ''' </summary>
    Public Shared Function SaveBeginValue(ByVal OnDate As DateTime, ByVal CashValue As Double, ByVal POSNo As Integer)
        Dim con As New SqlConnection(ConStr)
        Dim com As New SqlCommand
        com.Connection = con
        com.CommandType = CommandType.Text
        com.CommandText = "INSERT INTO BeginCash (POSNo, OnDate, CashValue) VALUES (@POSNo, @OnDate, @CashValue)"

        com.Parameters.AddWithValue("@POSNo", POSNo)
        com.Parameters.AddWithValue("@OnDate", OnDate)
        com.Parameters.AddWithValue("@CashValue", CashValue)

        Dim id As Integer
        com.Parameters.AddWithValue("ReturnValue", id)
        com.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            con.Open()
            com.ExecuteNonQuery()
            id = com.Parameters("ReturnValue").Value
            Return id
        Catch ex As Exception
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Matches on both POSNo and OnDate, so only the row saved for that terminal and date value
    ''' changes. If none matches, nothing is updated and no error is raised; exceptions are
    ''' rethrown.
    ''' </summary>
    Public Shared Function ModifyBeginValue(ByVal OnDate As DateTime, ByVal CashValue As Double, ByVal POSNo As Integer)
        Dim con As New SqlConnection(ConStr)
        Dim com As New SqlCommand
        com.Connection = con
        com.CommandType = CommandType.Text
        com.CommandText = "UPDATE BeginCash SET CashValue = @CashValue WHERE POSNo = @POSNo AND OnDate = @OnDate"

        com.Parameters.AddWithValue("@POSNo", POSNo)
        com.Parameters.AddWithValue("@OnDate", OnDate)
        com.Parameters.AddWithValue("@CashValue", CashValue)

        Try
            con.Open()
            com.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Both keys are compared by equality, so zero rows come back when no opening cash was saved
    ''' for that terminal and date.
    ''' </summary>
    Public Shared Function GetBeginValue(ByVal OnDate As DateTime, ByVal POSNo As Integer) As DataTable
        Dim con As New SqlConnection(ConStr)
        Dim com As New SqlCommand
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter

        com.Connection = con
        com.CommandType = CommandType.Text
        com.CommandText = "SELECT * FROM BeginCash WHERE POSNo = @POSNo AND OnDate = @OnDate"

        com.Parameters.AddWithValue("@POSNo", POSNo)
        com.Parameters.AddWithValue("@OnDate", OnDate)

        da.SelectCommand = com
        da.Fill(dt)
        Return dt
    End Function

    ''' <summary>
    ''' Picks the latest single CashValue in the range rather than a total, despite the SumCashValue
    ''' alias. With 100 on the first day and 150 on the third, it returns 150. An empty range gives
    ''' an empty table.
    ''' </summary>
    Public Shared Function GetBeginValueFromDateToDate(ByVal FromDate As DateTime, ByVal ToDate As DateTime, ByVal PosNo As Integer) As DataTable
        Dim con As New SqlConnection(ConStr)
        Dim com As New SqlCommand
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter

        com.Connection = con
        com.CommandType = CommandType.Text
        com.CommandText = "SELECT TOP (1)CashValue AS SumCashValue  FROM BeginCash WHERE POSNo = ISNULL(@POSNo,POSNo) AND OnDate BETWEEN @FromDate AND @ToDate ORDER BY OnDate DESC"
        ' A PosNo of -1 sends NULL, and ISNULL(@POSNo, POSNo) then compares each row's POSNo with
        ' itself, so rows of every terminal qualify.
        If PosNo <> -1 Then
            com.Parameters.AddWithValue("@POSNo", PosNo)
        Else
            com.Parameters.AddWithValue("@POSNo", DBNull.Value)
        End If
        com.Parameters.AddWithValue("@ToDate", ToDate)
        com.Parameters.AddWithValue("@FromDate", FromDate)

        da.SelectCommand = com
        da.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Totals CashValue over the range, counting NULL values as 0, so 100 and 150 give 250. When no
    ''' row matches, SUM still returns one row whose value is DBNull.
    ''' </summary>
    Public Shared Function GetBeginValueFromDateToDatebranchs(ByVal CS As String, ByVal FromDate As DateTime, ByVal ToDate As DateTime, ByVal PosNo As Integer) As DataTable
        Dim con As New SqlConnection(CS)
        Dim com As New SqlCommand
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter

        com.Connection = con
        com.CommandType = CommandType.Text
        com.CommandText = "SELECT SUM(ISNULL(CashValue,0)) AS SumCashValue FROM BeginCash WHERE POSNo = ISNULL(@POSNo,POSNo) AND OnDate BETWEEN @FromDate AND @ToDate"
        If PosNo <> -1 Then
            com.Parameters.AddWithValue("@POSNo", PosNo)
        Else
            com.Parameters.AddWithValue("@POSNo", DBNull.Value)
        End If
        com.Parameters.AddWithValue("@ToDate", ToDate)
        com.Parameters.AddWithValue("@FromDate", FromDate)

        da.SelectCommand = com
        da.Fill(dt)
        Return dt
    End Function
End Class
