' Records and queries users' attendance in the DailyWork table. A check-in inserts a row, a
' check-out fills Check_Out on the rows whose Check_In falls on today's or yesterday's server
' date, and the counting methods report which of those steps has already happened. Days are
' compared by formatting both sides with CONVERT style 111 (yyyy/mm/dd), so times of day are
' ignored. Each shared method opens its own connection and swallows exceptions, returning False or
' -1 instead.
Imports System.Data.SqlClient
Public Class DailyWorkDataAcces
    Private oSqlConnection As New SqlConnection(ConStr())
    Private oSqlCommand As SqlCommand

    Private oSqlDataAdapter As SqlDataAdapter

    ''' <summary>
    ''' Inserts a row with no Check_Out; nothing here prevents a second row for the same user and
    ''' day, and CheckingIfTheUserHasCheck_In reports that count.
    ''' </summary>
    Public Shared Function Check_In(ByVal User_ID, ByVal User_Name, ByVal Check_InTime) As Boolean
        Dim cn As New SqlClient.SqlConnection(ConStr())
        Dim cmd As New SqlClient.SqlCommand
        ' Stays False whenever any step throws, since the Catch below is empty.
        Dim bool As Boolean = False
        cmd.Connection = cn
        Try


            cmd.CommandText = "INSERT INTO DailyWork (User_ID, User_Name, Check_In) VALUES (@User_ID,@User_Name,@Check_In)"
            cmd.Parameters.AddWithValue("@User_ID", User_ID)
            cmd.Parameters.AddWithValue("@User_Name", User_Name)
            cmd.Parameters.AddWithValue("@Check_In", Check_InTime)
            cn.Open()
            cmd.ExecuteNonQuery()
            bool = True

        Catch
        Finally
            ' Runs after both success and the empty Catch; Close does no harm when Open never
            ' succeeded.
            cn.Close()
        End Try
        Return bool
    End Function
    Public Shared Function CheckingIfTheUserHasCheck_In(ByVal User_ID) As Integer
        Dim cn As New SqlClient.SqlConnection(ConStr())
        Dim cmd As New SqlClient.SqlCommand
        ' -1 remains when the query fails, so callers can tell an error from a count of 0, since a
        ' successful COUNT(*) is never negative.
        Dim NumberOrg As Short = -1
        Try
            ' Counts the user's rows whose Check_In date equals the server's current date, so a
            ' check-in at 08:00 matches until midnight server time.
            cmd.CommandText = " Select COUNT(*) AS Count FROM DailyWork WHERE     (CONVERT(VARCHAR(10), Check_In, 111) = CONVERT(VARCHAR(10), GETDATE(), 111)) AND (User_ID = @User_ID)"
            cmd.Parameters.AddWithValue("@User_ID", User_ID)

            cmd.Connection = cn
            cn.Open()
            NumberOrg = cmd.ExecuteScalar
        Catch
        Finally
            cn.Close()
        End Try
        Return NumberOrg
    End Function
    Public Shared Function Check_Out(ByVal User_ID, ByVal Check_OutTime) As Boolean
        Dim cn As New SqlClient.SqlConnection(ConStr())
        Dim cmd As New SqlClient.SqlCommand
        Dim bool As Boolean = False
        cmd.Connection = cn
        Try

        
        ' Sets the same Check_Out on every row the user checked in today, and returns True even
        ' when no row matched, because the row count is not checked.
        cmd.CommandText = " UPDATE   DailyWork SET Check_Out = @Check_Out WHERE (CONVERT(VARCHAR(10), Check_In, 111) = CONVERT(VARCHAR(10), GETDATE(), 111)) AND (User_ID = @User_ID)"
        cmd.Parameters.AddWithValue("@User_ID", User_ID)
        cmd.Parameters.AddWithValue("@Check_Out", Check_OutTime)
        cn.Open()
        cmd.ExecuteNonQuery()
        bool = True
        Catch
        Finally
            cn.Close()
        End Try
        Return bool
    End Function
    Public Shared Function CheckingIfTheUserHasCheck_Out(ByVal User_ID) As Integer
        Dim cn As New SqlClient.SqlConnection(ConStr())
        Dim cmd As New SqlClient.SqlCommand
        ' Counts rows where both Check_In and Check_Out fall on today, so a shift checked in
        ' yesterday and out today is not counted here.
        cmd.CommandText = " Select COUNT(*) AS Count FROM DailyWork WHERE     (CONVERT(VARCHAR(10), Check_Out, 111) = CONVERT(VARCHAR(10), GETDATE(), 111)) AND (User_ID = @User_ID) AND (CONVERT(VARCHAR(10), Check_In, 111) = CONVERT(VARCHAR(10), GETDATE(), 111))"
        cmd.Parameters.AddWithValue("@User_ID", User_ID)

        cmd.Connection = cn
        Dim NumberOrg As Short = -1
        Try
            cn.Open()
            NumberOrg = cmd.ExecuteScalar
        Catch

        Finally
            cn.Close()
        End Try
        Return NumberOrg
    End Function
    Public Shared Function GetDailyWorkInformation(ByVal User_ID, ByVal startdate, ByVal enddate) As DataTable
        Dim cn As New SqlClient.SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand
        ' Style 105 makes WDate the check-in day as dd-mm-yyyy text.
        Dim SQLtext As String = "SELECT     User_Name,  CONVERT(varchar, Check_In, 105) AS WDate, Check_In AS Check_In,  Check_Out AS Check_Out,Breack_In, Break_Out FROM DailyWork WHERE (Check_In >= @Check_In) AND (Check_In  <= @Check_Out)"
        ' Convert.ToDateTime parses string arguments with the current culture; a value it cannot
        ' parse throws, and this method has no Catch.
        cmd.Parameters.AddWithValue("@Check_In", Convert.ToDateTime(startdate))
        ' The upper bound is one day past enddate and is inclusive, so the whole end day is
        ' covered. With start and end on the same day, rows from that midnight through the next
        ' midnight match.
        cmd.Parameters.AddWithValue("@Check_Out", Convert.ToDateTime(enddate).AddDays(1))
        ' -1 means all users; any other ID appends the user filter, and its parameter is added
        ' only in that case.
        If User_ID <> -1 Then
            SQLtext = SQLtext & "  AND (User_ID = @User_ID)"
            cmd.Parameters.AddWithValue("@User_ID", User_ID)
        End If
        cmd.CommandText = SQLtext
        cmd.Connection = cn
        Dim da As New SqlClient.SqlDataAdapter
        Dim dt As New DataTable
        da.SelectCommand = cmd
        da.Fill(dt)
        Return dt
    End Function
    Public Shared Function CheckingIfTheUserHasCheckIn_InYesterday(ByVal User_ID) As Integer
        Dim cn As New SqlClient.SqlConnection(ConStr())
        Dim cmd As New SqlClient.SqlCommand
        Dim NumberOrg As Short = -1
        Try
            ' Finds yesterday's rows that still lack Check_Out; GETDATE() - 1 subtracts one day
            ' from the server datetime before formatting.
            cmd.CommandText = " SELECT COUNT(*) AS Count FROM DailyWork WHERE (Check_Out IS NULL) AND (CONVERT(VARCHAR(10), Check_In, 111) = CONVERT(VARCHAR(10), GETDATE() - 1, 111)) AND (User_ID = @User_ID) "
            cmd.Parameters.AddWithValue("@User_ID", User_ID)
            cmd.Connection = cn
            cn.Open()
            NumberOrg = cmd.ExecuteScalar
        Catch
        Finally
            cn.Close()
        End Try
        Return NumberOrg
    End Function
    Public Shared Function Check_Out_InYesterday(ByVal User_ID, ByVal Check_OutTime) As Boolean
        Dim cn As New SqlClient.SqlConnection(ConStr())
        Dim cmd As New SqlClient.SqlCommand
        Dim bool As Boolean = False
        cmd.Connection = cn
        Try
            ' Unlike the count above, this update has no Check_Out IS NULL test, so it also
            ' overwrites a Check_Out already recorded for yesterday.
            cmd.CommandText = " UPDATE DailyWork SET Check_Out = @Check_Out WHERE (CONVERT(VARCHAR(10), Check_In, 111) = CONVERT(VARCHAR(10), GETDATE()-1, 111)) AND (User_ID = @User_ID)"
            cmd.Parameters.AddWithValue("@User_ID", User_ID)
            cmd.Parameters.AddWithValue("@Check_Out", Check_OutTime)
            cn.Open()
            cmd.ExecuteNonQuery()
            bool = True
        Catch
        Finally
            cn.Close()
        End Try
        Return bool
    End Function
    Public Shared Function UpdateValuesColumn(ByVal userName, ByVal columnName, ByVal newValue, ByVal oldValue) As Boolean
        Dim cn As New SqlClient.SqlConnection(ConStr())
        Dim cmd As New SqlClient.SqlCommand
        Dim bool As Boolean = False
        cmd.Connection = cn
        Try
            ' Bracket quoting, with any ']' doubled, keeps columnName a single identifier, since a
            ' column name cannot be passed as a parameter.
            Dim safeColumn As String = "[" & Replace(CStr(columnName), "]", "]]") & "]"
            ' Style 120 renders yyyy-mm-dd hh:mi:ss in 19 characters, so rows match oldValue to
            ' the second and ignore milliseconds. Rows are picked by User_Name, not User_ID, and
            ' True is returned even if none matched.
            cmd.CommandText = "UPDATE DailyWork SET " & safeColumn & " = @newValue " & "WHERE (User_Name = @userName) " & "AND CONVERT(VARCHAR(19)," & safeColumn & ",120) =CONVERT(VARCHAR(19),@oldValue,120)"
            cmd.Parameters.AddWithValue("@userName", userName)
            cmd.Parameters.AddWithValue("@newValue", newValue)
            cmd.Parameters.AddWithValue("@oldValue", oldValue)
            cn.Open()
            cmd.ExecuteNonQuery()
            bool = True
        Catch ex As Exception
        Finally
            cn.Close()
        End Try
        Return bool
    End Function
End Class
