' Logs users clocking in and out in the UserInOut table and looks up the first clock-in and last
' clock-out for a business day. AddUserInOut writes one event, with InOrOut carrying the
' direction; the readers treat 1 as in and 2 as out. The four readers share one query shape that
' joins Users and filters by business date and by Users.EndShift. Each returns a DataSet whose
' single table has at most one row. GetUserIn and GetUserOut narrow to one user, while
' GetFirstUserIn and GetLastUserOut span every user on that shift.
Imports POSBuissnes
Public Class UserInOutData
    ''' <summary>
    ''' The parameters are untyped, so AddWithValue infers each SQL type from the runtime value
    ''' passed in. A failure is passed on to the caller.
    ''' </summary>
    Public Shared Function AddUserInOut(UserId, TodayDate, ActionDate, ActionTime, InOrOut)
        Dim ID As Integer
        Dim objConnection As New SqlClient.SqlConnection(ConStr)
        Dim objCommand As New SqlClient.SqlCommand

        objCommand.Connection = objConnection
        objCommand.CommandType = CommandType.Text
        objCommand.CommandText = "INSERT INTO UserInOut (UserId, TodayDate, ActionDate, ActionTime, InOrOut) VALUES (@UserId, @TodayDate, @ActionDate, @ActionTime, @InOrOut)"

        objCommand.Parameters.AddWithValue("@UserId", UserId)
        objCommand.Parameters.AddWithValue("@TodayDate", TodayDate)
        objCommand.Parameters.AddWithValue("@ActionDate", ActionDate)
        objCommand.Parameters.AddWithValue("@ActionTime", ActionTime)
        objCommand.Parameters.AddWithValue("@InOrOut", InOrOut)
        ' ReturnValue is bound by name, and ID starts at 0 until it is overwritten with the
        ' parameter's value after execution.
        objCommand.Parameters.AddWithValue("ReturnValue", ID)
        objCommand.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue

        Try
            objConnection.Open()
            objCommand.ExecuteNonQuery()
            ID = objCommand.Parameters("ReturnValue").Value
            Return ID
        Catch ex As Exception
            Throw
        Finally
            If objConnection.State = ConnectionState.Open Then
                objConnection.Close()
            End If
        End Try
    End Function
    Public Shared Function GetUserIn(ByVal UserID As Integer, ByVal TodayDate As Date, ByVal UserShift As Integer) As DataSet
        Dim objConnection As New SqlClient.SqlConnection(ConStr)
        Dim objCommand As New SqlClient.SqlCommand
        Dim objDataSet As New DataSet
        Dim objDataAdapter As New SqlClient.SqlDataAdapter

        objCommand.Connection = objConnection

        ' TOP (1) with ascending order picks the earliest clock-in. ActionTime comes back as text
        ' in style 120, which is zero-padded and year-first. Sorting that text therefore gives the
        ' same order as sorting the raw time: a 09:05 entry sorts before 13:40 on the same day
        ' either way. Only events of users whose EndShift equals UserShift count, so a user on
        ' another shift gets an empty table even after clocking in.
        objCommand.CommandText = "SELECT TOP (1) UserInOut.UserId, UserInOut.TodayDate, UserInOut.ActionDate, CONVERT(Varchar(50), UserInOut.ActionTime, 120) AS ActionTime, UserInOut.InOrOut, Users.EndShift FROM UserInOut INNER JOIN Users ON UserInOut.UserId = Users.Users_ID Where UserInOut.UserId = @UserID AND TodayDate = @TodayDate AND (InOrOut = 1) AND (Users.EndShift = @UserShift) ORDER BY ActionTime "
        objCommand.Parameters.AddWithValue("@UserID", UserID)
        ' The date goes over as a date value (its midnight, as AddUserInOut stores it), so the
        ' session's date format plays no part.
        objCommand.Parameters.AddWithValue("@TodayDate", TodayDate.Date)
        objCommand.Parameters.AddWithValue("@UserShift", UserShift)
        objDataAdapter.SelectCommand = objCommand
        ' Fill opens and closes the connection itself. When nothing matches, the DataSet still
        ' holds one empty table, so callers check Tables(0).Rows.Count before reading a row.
        objDataAdapter.Fill(objDataSet)
        Return objDataSet
    End Function
    Public Shared Function GetUserOut(ByVal UserID As Integer, ByVal TodayDate As Date, ByVal UserShift As Integer) As DataSet
        Dim objConnection As New SqlClient.SqlConnection(ConStr)
        Dim objCommand As New SqlClient.SqlCommand
        Dim objDataSet As New DataSet
        Dim objDataAdapter As New SqlClient.SqlDataAdapter

        objCommand.Connection = objConnection

        ' Same query as GetUserIn but with InOrOut = 2 and descending order, so the single row is
        ' that user's latest clock-out on that day.
        objCommand.CommandText = "SELECT TOP (1) UserInOut.UserId, UserInOut.TodayDate, UserInOut.ActionDate, CONVERT(Varchar(50), UserInOut.ActionTime, 120) AS ActionTime, UserInOut.InOrOut, Users.EndShift FROM UserInOut INNER JOIN Users ON UserInOut.UserId = Users.Users_ID Where UserInOut.UserId = @UserID AND TodayDate = @TodayDate AND (InOrOut = 2) AND (Users.EndShift = @UserShift) ORDER BY ActionTime DESC "
        objCommand.Parameters.AddWithValue("@UserID", UserID)
        objCommand.Parameters.AddWithValue("@TodayDate", TodayDate.Date)
        objCommand.Parameters.AddWithValue("@UserShift", UserShift)

        objDataAdapter.SelectCommand = objCommand
        objDataAdapter.Fill(objDataSet)
        Return objDataSet
    End Function
    Public Shared Function GetFirstUserIn(ByVal TodayDate As Date, ByVal UserShift As Integer) As DataSet
        Dim objConnection As New SqlClient.SqlConnection(ConStr)
        Dim objCommand As New SqlClient.SqlCommand
        Dim objDataSet As New DataSet
        Dim objDataAdapter As New SqlClient.SqlDataAdapter

        objCommand.Connection = objConnection

        ' Without the user filter, this returns the earliest clock-in by anyone on the shift for
        ' that day, which gives when the shift first started.
        objCommand.CommandText = "SELECT TOP (1) UserInOut.UserId, UserInOut.TodayDate, UserInOut.ActionDate, CONVERT(Varchar(50), UserInOut.ActionTime, 120) AS ActionTime, UserInOut.InOrOut, Users.EndShift FROM UserInOut INNER JOIN Users ON UserInOut.UserId = Users.Users_ID Where TodayDate = @TodayDate AND (InOrOut = 1) AND (Users.EndShift = @UserShift) ORDER BY ActionTime "
        objCommand.Parameters.AddWithValue("@TodayDate", TodayDate.Date)
        objCommand.Parameters.AddWithValue("@UserShift", UserShift)
        objDataAdapter.SelectCommand = objCommand
        objDataAdapter.Fill(objDataSet)
        Return objDataSet
    End Function
    Public Shared Function GetLastUserOut(ByVal TodayDate As Date, ByVal UserShift As Integer) As DataSet
        Dim objConnection As New SqlClient.SqlConnection(ConStr)
        Dim objCommand As New SqlClient.SqlCommand
        Dim objDataSet As New DataSet
        Dim objDataAdapter As New SqlClient.SqlDataAdapter

        objCommand.Connection = objConnection

        ' The counterpart of GetFirstUserIn: the latest clock-out by any user on the shift for
        ' that day, or an empty table if nobody has clocked out.
        objCommand.CommandText = "SELECT TOP (1) UserInOut.UserId, UserInOut.TodayDate, UserInOut.ActionDate, CONVERT(Varchar(50), UserInOut.ActionTime, 120) AS ActionTime, UserInOut.InOrOut, Users.EndShift FROM UserInOut INNER JOIN Users ON UserInOut.UserId = Users.Users_ID Where TodayDate = @TodayDate AND (InOrOut = 2) AND (Users.EndShift = @UserShift) ORDER BY ActionTime DESC "
        objCommand.Parameters.AddWithValue("@TodayDate", TodayDate.Date)
        objCommand.Parameters.AddWithValue("@UserShift", UserShift)

        objDataAdapter.SelectCommand = objCommand
        objDataAdapter.Fill(objDataSet)
        Return objDataSet
    End Function
End Class
