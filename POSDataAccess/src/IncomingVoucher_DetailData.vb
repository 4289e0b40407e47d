Imports System.Data.SqlClient

Public Class IncomingVoucher_DetailData

    Public Shared Function AddIncomingVoucher_Detail(ByVal IncomVouchMNo As Integer, ByVal ProductNo As Integer, ByVal ProductQnty As Double, ByVal ProductPrice As Double, ByVal ProductTotalPrice As Double, ByVal ProductExpireDate As Date) As Object

        ' Each call builds its own connection from ConStr and command, so nothing is shared
        ' between calls or kept open after one.
        Dim Conn As New SqlClient.SqlConnection(ConStr)
        Dim sqlCommand As New SqlClient.SqlCommand
        sqlCommand.Connection = Conn
        sqlCommand.CommandType = CommandType.StoredProcedure
        sqlCommand.CommandText = "SP_AddNew_IncomingVoucher_Detail"
        ' AddWithValue infers the SQL types from the arguments: the Doubles are sent as float and
        ' the Date as datetime.
        sqlCommand.Parameters.AddWithValue("@IncomVouchMNo", IncomVouchMNo)
        sqlCommand.Parameters.AddWithValue("@ProductNo", ProductNo)
        sqlCommand.Parameters.AddWithValue("@ProductQnty", ProductQnty)
        sqlCommand.Parameters.AddWithValue("@ProductPrice", ProductPrice)
        sqlCommand.Parameters.AddWithValue("@ProductTotalPrice", ProductTotalPrice)
        sqlCommand.Parameters.AddWithValue("@ProductExpireDate", ProductExpireDate)

        Try
            Conn.Open()
            sqlCommand.ExecuteNonQuery()
        Catch ex As Exception
            ' The bare Throw passes the original exception on with its stack. The Finally block
            ' still closes the connection as it leaves.
            Throw
        Finally
            If Conn.State = ConnectionState.Open Then Conn.Close()
        End Try
        ' Returns Nothing on success, so failure shows only as an exception.
        Return Nothing
    End Function

    Public Shared Function UpdateIncomingVoucher_Detail(ByVal IncomVouchDID As Integer, ByVal IncomVouchMNo As Integer, ByVal ProductNo As Integer, ByVal ProductQnty As Double, ByVal ProductPrice As Double, ByVal ProductTotalPrice As Double, ByVal ProductExpireDate As Date) As Object

        Dim Conn As New SqlClient.SqlConnection(ConStr)
        Dim sqlCommand As New SqlClient.SqlCommand
        sqlCommand.Connection = Conn
        sqlCommand.CommandType = CommandType.StoredProcedure
        sqlCommand.CommandText = "SP_Update_IncomingVoucher_Detail"
        ' The detail id picks the row; the other values are sent as for the add.
        sqlCommand.Parameters.AddWithValue("@IncomVouchDID", IncomVouchDID)
        sqlCommand.Parameters.AddWithValue("@IncomVouchMNo", IncomVouchMNo)
        sqlCommand.Parameters.AddWithValue("@ProductNo", ProductNo)
        sqlCommand.Parameters.AddWithValue("@ProductQnty", ProductQnty)
        sqlCommand.Parameters.AddWithValue("@ProductPrice", ProductPrice)
        sqlCommand.Parameters.AddWithValue("@ProductTotalPrice", ProductTotalPrice)
        sqlCommand.Parameters.AddWithValue("@ProductExpireDate", ProductExpireDate)
        Try
            Conn.Open()
            sqlCommand.ExecuteNonQuery()
        Catch ex As Exception
            ' Same rethrow as the add: the caller sees the failure, and the connection is closed
            ' first.
            Throw
        Finally
            If Conn.State = ConnectionState.Open Then Conn.Close()
        End Try
        Return Nothing
    End Function

    Public Shared Function DeleteIncomingVoucher_Detail(ByVal IncomVouchDID As Integer) As Object

        Dim Conn As New SqlClient.SqlConnection(ConStr)
        Dim sqlCommand As New SqlClient.SqlCommand
        sqlCommand.Connection = Conn
        sqlCommand.CommandType = CommandType.StoredProcedure
        sqlCommand.CommandText = "SP_Delete_IncomingVoucher_Detail"
        ' Only the detail id is sent; what is removed is decided inside the procedure.
        sqlCommand.Parameters.AddWithValue("@IncomVouchDID", IncomVouchDID)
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


End Class
