Imports System.Data.SqlClient

Public Class IncomingVoucher_MasterData

    Public Shared Function AddIncomingVoucher_Master(ByVal IncomVouchMSrl As Integer, ByVal StoreNo As Integer, ByVal UserNo As Integer, ByVal IncomVouchDate As Date, ByVal Notes As String) As Object

        ' Uses the same per-call connection and stored-procedure pattern as the detail class.
        Dim Conn As New SqlClient.SqlConnection(ConStr)
        Dim sqlCommand As New SqlClient.SqlCommand
        sqlCommand.Connection = Conn
        sqlCommand.CommandType = CommandType.StoredProcedure
        sqlCommand.CommandText = "SP_AddNew_IncomingVoucher_Master"
        sqlCommand.Parameters.AddWithValue("@IncomVouchMSrl", IncomVouchMSrl)
        sqlCommand.Parameters.AddWithValue("@StoreNo", StoreNo)
        sqlCommand.Parameters.AddWithValue("@UserNo", UserNo)
        sqlCommand.Parameters.AddWithValue("@IncomVouchDate", IncomVouchDate)
        sqlCommand.Parameters.AddWithValue("@@Notes", Notes)

        Try
            Conn.Open()
            sqlCommand.ExecuteNonQuery()
        Catch ex As Exception
            ' Rethrows after the Finally block closes the connection; on success the result is
            ' Nothing.
            Throw
        Finally
            If Conn.State = ConnectionState.Open Then Conn.Close()
        End Try
        Return Nothing
    End Function

    Public Shared Function UpdateIncomingVoucher_Master(ByVal IncomVouchMID As Integer, ByVal StoreNo As Integer, ByVal UserNo As Integer, ByVal IncomVouchDate As Date, ByVal Notes As String) As Object

        Dim Conn As New SqlClient.SqlConnection(ConStr)
        Dim sqlCommand As New SqlClient.SqlCommand
        sqlCommand.Connection = Conn
        sqlCommand.CommandType = CommandType.StoredProcedure
        sqlCommand.CommandText = "SP_Update_IncomingVoucher_Master"
        ' The update is keyed by the master id, not by the serial passed when adding.
        sqlCommand.Parameters.AddWithValue("@IncomVouchMID", IncomVouchMID)
        sqlCommand.Parameters.AddWithValue("@StoreNo", StoreNo)
        sqlCommand.Parameters.AddWithValue("@UserNo", UserNo)
        sqlCommand.Parameters.AddWithValue("@IncomVouchDate", IncomVouchDate)
        ' Notes is sent under the same parameter name as in the add, so both procedures must
        ' declare that name.
        sqlCommand.Parameters.AddWithValue("@@Notes", Notes)
        Try
            Conn.Open()
            sqlCommand.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            If Conn.State = ConnectionState.Open Then Conn.Close()
        End Try
        Return Nothing
    End Function

    Public Shared Function DeleteIncomingVoucher_Master(ByVal IncomVouchMID As Integer) As Object

        Dim Conn As New SqlClient.SqlConnection(ConStr)
        Dim sqlCommand As New SqlClient.SqlCommand
        sqlCommand.Connection = Conn
        sqlCommand.CommandType = CommandType.StoredProcedure
        sqlCommand.CommandText = "SP_Delete_IncomingVoucher_Master"
        sqlCommand.Parameters.AddWithValue("@IncomVouchMID", IncomVouchMID)
        ' The Catch block is empty, so any error is dropped. The caller gets Nothing whether or
        ' not the delete ran.
        Try
            Conn.Open()
            sqlCommand.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            ' The connection is closed here even when the error was dropped above.
            If Conn.State = ConnectionState.Open Then Conn.Close()
        End Try
        Return Nothing
    End Function

    Public Shared Function GetLastSrl() As DataSet

        Dim sqlDA As New SqlDataAdapter
        Dim Conn As New SqlClient.SqlConnection(ConStr)
        Dim SqlDs As New DataSet
        Dim Cmd As New SqlClient.SqlCommand
        Cmd.Connection = Conn
        Cmd.CommandType = CommandType.StoredProcedure
        Cmd.CommandText = "SP_Select_IncomVouch_M_Information"
        sqlDA.SelectCommand = Cmd
        ' Fill opens the closed connection itself and closes it afterwards, so no Open or Close is
        ' needed. Each result set of the procedure becomes a table in the DataSet, named Table,
        ' Table1 and so on.
        sqlDA.Fill(SqlDs)

        ' Callers read the tables by position or by those default names.
        Return SqlDs
    End Function

End Class
