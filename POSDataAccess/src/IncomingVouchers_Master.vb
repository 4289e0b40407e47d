Imports System.Data.SqlClient

''' <summary>
''' Each method opens its own connection from ConStr, runs one stored procedure and closes the
''' connection in Finally, so calls share no connection or command state.
''' </summary>
Public Class IncomingVouchers_Master
    ''' <summary>
    ''' Declared without a return type, so it returns Object and always returns Nothing. A failure
    ''' reaches the caller only as the exception rethrown below.
    ''' </summary>
    Public Shared Function IncomingVouchers_Master_Insert(ByVal IncomVouch_M_ID As Integer, ByVal IncomVouch_M_Srl As Integer, ByVal Store_No As Integer, ByVal User_No As Integer, ByVal IncomVouch_Date As Date, ByVal Notes As String, ByVal IncomVouch_InDate As Date, ByVal RequestDate As Date, ByVal CusvenNo As Integer, ByVal IncomVouch_Cusven As Integer)
        Dim Conn As New SqlConnection(ConStr)
        Dim sqlCmd As New SqlCommand
        sqlCmd.Connection = Conn
        sqlCmd.CommandType = CommandType.StoredProcedure

        sqlCmd.CommandText = "sp_IncomingVouchers_Master_Insert"
        ' AddWithValue infers each SQL type from the VB value, so Integer binds as int, Date as a
        ' date-time and Notes as nvarchar. Names must match the procedure's declared parameters.
        sqlCmd.Parameters.AddWithValue("@IncomVouch_M_ID", IncomVouch_M_ID)
        sqlCmd.Parameters.AddWithValue("@IncomVouch_M_Srl", IncomVouch_M_Srl)
        sqlCmd.Parameters.AddWithValue("@Store_No", Store_No)
        sqlCmd.Parameters.AddWithValue("@Notes", Notes)
        sqlCmd.Parameters.AddWithValue("@IncomVouch_InDate", IncomVouch_InDate)
        sqlCmd.Parameters.AddWithValue("@RequestDate", RequestDate)
        sqlCmd.Parameters.AddWithValue("@CusvenNo", CusvenNo)
        sqlCmd.Parameters.AddWithValue("@IncomVouch_Cusven", IncomVouch_Cusven)

        Try
            Conn.Open()
            sqlCmd.ExecuteNonQuery()
        Catch ex As Exception
            ' A bare Throw rethrows the original exception with its stack intact. Finally still
            ' closes the connection first.
            Throw
        Finally
            ' The State check avoids closing a connection that Open failed to open.
            If Conn.State = ConnectionState.Open Then Conn.Close()
        End Try
        Return Nothing
    End Function
    ''' <summary>
    ''' Binds the same eight values under the same names as the insert and likewise returns Nothing.
    ''' </summary>
    Public Shared Function IncomingVouchers_Master_Update(ByVal IncomVouch_M_ID As Integer, ByVal IncomVouch_M_Srl As Integer, ByVal Store_No As Integer, ByVal User_No As Integer, ByVal IncomVouch_Date As Date, ByVal Notes As String, ByVal IncomVouch_InDate As Date, ByVal RequestDate As Date, ByVal CusvenNo As Integer, ByVal IncomVouch_Cusven As Integer)
        Dim Conn As New SqlConnection(ConStr)
        Dim sqlCmd As New SqlCommand
        sqlCmd.Connection = Conn
        sqlCmd.CommandType = CommandType.StoredProcedure


        sqlCmd.CommandText = "sp_IncomingVouchers_Master_Update"
        sqlCmd.Parameters.AddWithValue("@IncomVouch_M_ID", IncomVouch_M_ID)
        sqlCmd.Parameters.AddWithValue("@IncomVouch_M_Srl", IncomVouch_M_Srl)
        sqlCmd.Parameters.AddWithValue("@Store_No", Store_No)
        sqlCmd.Parameters.AddWithValue("@Notes", Notes)
        sqlCmd.Parameters.AddWithValue("@IncomVouch_InDate", IncomVouch_InDate)
        sqlCmd.Parameters.AddWithValue("@RequestDate", RequestDate)
        sqlCmd.Parameters.AddWithValue("@CusvenNo", CusvenNo)
        sqlCmd.Parameters.AddWithValue("@IncomVouch_Cusven", IncomVouch_Cusven)

        Try
            Conn.Open()
            sqlCmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            If Conn.State = ConnectionState.Open Then Conn.Close()
        End Try
        Return Nothing
    End Function
    Public Shared Function IncomingVouchers_Master_Search(ByVal IncomVouch_M_ID As Integer) As DataTable
        Dim Conn As New SqlConnection(ConStr)
        Dim sqlCmd As New SqlCommand
        Dim Dt As New DataTable

        ' The filter and sort travel as SQL text fragments, not typed parameters. For example, ID
        ' 15 gives " where IncomVouch_M_ID = 15".
        Dim Mywhere As String = " where IncomVouch_M_ID = " & IncomVouch_M_ID

        Dim Myorder As String = " order by IncomVouch_M_ID"

        sqlCmd.Connection = Conn
        sqlCmd.CommandType = CommandType.StoredProcedure

        sqlCmd.CommandText = "sp_IncomingVouchers_Master_Search"

        sqlCmd.Parameters.AddWithValue("@MyWhere", Mywhere)
        sqlCmd.Parameters.AddWithValue("@MyOrder", Myorder)

        Try
            Conn.Open()
            ' Load consumes the whole reader while the connection is still open, so the close in
            ' Finally comes after the rows are read. When no row matches, Dt comes back empty, not
            ' Nothing.
            Dt.Load(sqlCmd.ExecuteReader())
        Catch ex As Exception
            Throw
        Finally
            If Conn.State = ConnectionState.Open Then Conn.Close()
        End Try
        Return Dt
    End Function
    Public Shared Function IncomingVouchers_Master_Delete(ByVal IncomVouch_M_ID As Integer) As Object
        Dim Conn As New SqlConnection(ConStr)
        Dim sqlCmd As New SqlCommand

        ' The key is concatenated into text as in the search. For example, ID 7 gives " where
        ' IncomVouch_M_ID=7", with no space before the number.
        Dim MyWhere As String = " where IncomVouch_M_ID=" & IncomVouch_M_ID

        sqlCmd.Connection = Conn
        sqlCmd.CommandType = CommandType.StoredProcedure
        sqlCmd.CommandText = "sp_IncomingVouchers_Master_Delete"
        sqlCmd.Parameters.AddWithValue("@Mywhere", MyWhere)

        Try
            Conn.Open()
            sqlCmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            If Conn.State = ConnectionState.Open Then Conn.Close()
        End Try
        ' Always Nothing, so a successful delete and one that matched no rows look the same to the
        ' caller.
        Return Nothing

    End Function

End Class
