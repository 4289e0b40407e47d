Imports POSDataAccess.SharedModule
Imports System.Data.SqlClient



Public Class DA_SMS

#Region "ADD,Update,Delete SubGroup"
    ''' <summary>
    ''' Adds a customer text-message settings row. SendTime is stored as the string given, with no
    ''' time parsing here.
    ''' </summary>
    Public Shared Function AddSMS(ByVal SendMsgToCust As Boolean, ByVal KeyNo As Integer, ByVal MsgText As String, ByVal LinkUrl As String, ByVal SendTime As String, ByVal SubCat As Integer) As Integer
        ' Each call builds its own connection from the shared ConStr, so no connection state is
        ' kept between calls.
        Dim cn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = cn
        ' The parameters are sent as bound values, not spliced into the SQL text, and AddWithValue
        ' picks each SQL type from the .NET value, so SendTime goes as a string.
        cmd.CommandText = "Insert Into Tbl_SMS(SendMsgToCust, KeyNo, MsgText, LinkUrl, SendTime, SubCat)   Values(@SendMsgToCust, @KeyNo, @MsgText, @LinkUrl, @SendTime, @SubCat )"
        cmd.Parameters.AddWithValue("@SendMsgToCust", SendMsgToCust)
        cmd.Parameters.AddWithValue("@KeyNo", KeyNo)
        cmd.Parameters.AddWithValue("@MsgText", MsgText)
        cmd.Parameters.AddWithValue("@LinkUrl", LinkUrl)
        cmd.Parameters.AddWithValue("@SendTime", SendTime)
        cmd.Parameters.AddWithValue("@SubCat", SubCat)

        Try
            ' Closing a connection that was never opened does nothing, so Open always starts from
            ' a closed state.
            cn.Close()
            cn.Open()
            cmd.ExecuteNonQuery()
            ' The result code is 0 for success and 1 for any exception, such as a failed open or a
            ' rejected insert; the exception itself is dropped, so callers see only the 1.
            Return 0
        Catch ex As Exception
            Return 1
        Finally
            ' The Finally block also runs after either Return, so the connection is closed whether
            ' the insert succeeded or failed.
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Takes the same arguments and uses the same 0 or 1 result code as AddSMS; KeyNo is only
    ''' written as a value and never picks out a row.
    ''' </summary>
    Public Shared Function UpdateSMS(ByVal SendMsgToCust As Boolean, ByVal KeyNo As Integer, ByVal MsgText As String, ByVal LinkUrl As String, ByVal SendTime As String, ByVal SubCat As Integer) As Integer
        Dim cn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = cn
        ' With no WHERE clause this rewrites every row of Tbl_SMS.
        cmd.CommandText = "Update Tbl_SMS SET  SendMsgToCust=@SendMsgToCust, KeyNo =@KeyNo , MsgText =@MsgText, LinkUrl =@LinkUrl, SendTime =@SendTime, SubCat =@SubCat  "
        cmd.Parameters.AddWithValue("@SendMsgToCust", SendMsgToCust)
        cmd.Parameters.AddWithValue("@KeyNo", KeyNo)
        cmd.Parameters.AddWithValue("@MsgText", MsgText)
        cmd.Parameters.AddWithValue("@LinkUrl", LinkUrl)
        cmd.Parameters.AddWithValue("@SendTime", SendTime)
        cmd.Parameters.AddWithValue("@SubCat", SubCat)

        Try
            cn.Close()
            cn.Open()
            cmd.ExecuteNonQuery()
            ' The affected-row count from ExecuteNonQuery is ignored, so an empty Tbl_SMS still
            ' returns 0.
            Return 0
        Catch ex As Exception
            Return 1
        Finally
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try

    End Function

#End Region 'ADD,Update,Delete SubGroup
    ''' <summary>
    ''' Returns all settings rows. A failed query raises its exception to the caller rather than
    ''' returning an empty table.
    ''' </summary>
    Public Shared Function GetData() As DataTable

        Dim cn As New SqlConnection(ConStr)
       
        Dim cmd As New SqlCommand
       
        Dim da As New SqlDataAdapter
       
        Dim dt As New DataTable

        Try
            cmd.Connection = cn
            cmd.CommandText = "SELECT * FROM  Tbl_SMS  "
            da.SelectCommand = cmd
            ' Fill manages the connection, so the Finally normally finds it already closed.
            da.Fill(dt)
            ' These Dispose calls run only when Fill succeeds.
            cmd.Dispose()
            da.Dispose()
        Catch ex As Exception
            ' A bare Throw rethrows the same exception with its original stack trace.
            Throw
        Finally
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try

        ' With SELECT *, the columns of the table follow the definition of Tbl_SMS, and an empty
        ' table still comes back with its columns.
        Return dt

    End Function


End Class
