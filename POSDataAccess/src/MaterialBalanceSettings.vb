' Maintains material balance setting records through four stored procedures, one each for insert,
' update, search and delete, with every call using its own connection built from ConStr. Insert
' and Update pass the same ten values, keyed by SettingNo. Search and Delete instead send SQL text
' fragments built from SettingNo. Insert, Update and Delete pass errors on to the caller, while
' Search swallows them and returns the table it holds. Each Finally block closes the connection
' only when it actually opened.
Imports System.Data.SqlClient
Public Class MaterialBalanceSettings

    ''' <summary>
    ''' Any exception is passed on to the caller, and no value is ever assigned. The call therefore
    ''' returns Nothing when the row is saved.
    ''' </summary>
    Public Shared Function MaterialBalanceSettings_Insert(ByVal SettingNo As Integer, ByVal SettingName As String, ByVal MainGroup As Integer, ByVal SubGroup As Integer, ByVal KeyPrfix As String, ByVal ExportType As Integer, ByVal FilePath As String, ByVal Waight As Double, ByVal Price As Double, ByVal PCharCount As String)
        Dim con As New SqlClient.SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = con
        cmd.CommandType = Data.CommandType.StoredProcedure
        cmd.CommandText = "sp_MaterialBalanceSettings_Insert"
        cmd.Parameters.AddWithValue("@SettingNo", SettingNo)
        cmd.Parameters.AddWithValue("@SettingName", SettingName)
        cmd.Parameters.AddWithValue("@MainGroup", MainGroup)
        cmd.Parameters.AddWithValue("@SubGroup", SubGroup)
        cmd.Parameters.AddWithValue("@KeyPrfix", KeyPrfix)
        cmd.Parameters.AddWithValue("@ExportType", ExportType)
        cmd.Parameters.AddWithValue("@FilePath", FilePath)
        cmd.Parameters.AddWithValue("@Waight", Waight)
        cmd.Parameters.AddWithValue("@Price", Price)
        cmd.Parameters.AddWithValue("@PCharCount", PCharCount)
        Try
            con.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            ' If Open threw, the state is not Open, so Close is skipped and the rethrown exception
            ' continues to the caller.
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Sends the same ten parameters as Insert, and errors are passed on the same way.
    ''' </summary>
    Public Shared Function MaterialBalanceSettings_Update(ByVal SettingNo As Integer, ByVal SettingName As String, ByVal MainGroup As Integer, ByVal SubGroup As Integer, ByVal KeyPrfix As String, ByVal ExportType As Integer, ByVal FilePath As String, ByVal Waight As Double, ByVal Price As Double, ByVal PCharCount As String)
        Dim con As New SqlClient.SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = con
        cmd.CommandType = Data.CommandType.StoredProcedure
        ' Only the procedure name differs from Insert, so a change to the parameter list must be
        ' made in both methods.
        cmd.CommandText = "sp_MaterialBalanceSettings_Update"
        cmd.Parameters.AddWithValue("@SettingNo", SettingNo)
        cmd.Parameters.AddWithValue("@SettingName", SettingName)
        cmd.Parameters.AddWithValue("@MainGroup", MainGroup)
        cmd.Parameters.AddWithValue("@SubGroup", SubGroup)
        cmd.Parameters.AddWithValue("@KeyPrfix", KeyPrfix)
        cmd.Parameters.AddWithValue("@ExportType", ExportType)
        cmd.Parameters.AddWithValue("@FilePath", FilePath)
        cmd.Parameters.AddWithValue("@Waight", Waight)
        cmd.Parameters.AddWithValue("@Price", Price)
        cmd.Parameters.AddWithValue("@PCharCount", PCharCount)
        Try
            con.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Returns a DataTable even on failure, because the empty Catch drops any exception and the
    ''' table comes back with whatever was loaded before the error, often nothing.
    ''' </summary>
    Public Shared Function MaterialBalanceSettings_Search(ByVal SettingNo As Integer) As DataTable
        Dim con As New SqlClient.SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand
        Dim dt As New DataTable
        ' SettingNo is an Integer, so the fragment holds only digits and a sign; for SettingNo 7,
        ' @MyWhere is " where SettingNo = 7" and @MyOrder is " order by SettingNo".
        Dim myWhere As String = " where SettingNo = " & SettingNo
        Dim myOrder As String = " order by SettingNo"
        cmd.Connection = con
        cmd.CommandType = Data.CommandType.StoredProcedure
        cmd.CommandText = "sp_MaterialBalanceSettings_Search"
        cmd.Parameters.AddWithValue("@MyWhere", myWhere)
        cmd.Parameters.AddWithValue("@MyOrder", myOrder)
        Try
            con.Open()
            ' Load copies the rows out of the reader before the Finally block closes the
            ' connection, so the returned table stays usable.
            dt.Load(cmd.ExecuteReader())
        Catch ex As Exception
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
        Return dt
    End Function
    ''' <summary>
    ''' No value is assigned, so like Insert this returns Nothing on success, and failures are
    ''' rethrown.
    ''' </summary>
    Public Shared Function MaterialBalanceSettings_Delete(ByVal SettingNo As Integer)
        Dim con As New SqlClient.SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand
        ' A tab, not a space, sits before the equals sign; for SettingNo 7 the fragment is " where
        ' SettingNo", then a tab, then "=7".
        Dim myWhere As String = " where SettingNo" & vbTab & "=" & SettingNo
        cmd.Connection = con
        cmd.CommandType = Data.CommandType.StoredProcedure
        cmd.CommandText = "sp_MaterialBalanceSettings_Delete"
        cmd.Parameters.AddWithValue("@Mywhere", myWhere)
        Try
            con.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
    End Function
End Class
