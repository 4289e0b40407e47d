' Runs the bank stored procedures on SQL Server through shared functions. Each call builds its own
' SqlConnection from ConStr(False) and a StoredProcedure command, so the calls share no state and
' can run in any order. Add, update and delete open the connection themselves, rethrow any error
' and close the connection in Finally. The two selects hand the command to a SqlDataAdapter and
' return a filled DataSet. The last-serial lookup reads an output parameter and hides its errors.
Imports System.Data.SqlClient
Public Class BankData
    ''' <summary>
    ''' The value returned comes from the procedure's RETURN statement, not a selected row or output
    ''' column. If an exception occurs, it is passed on to the caller.
    ''' </summary>
    Public Shared Function AddBank(ByVal BankID As Integer, ByVal BankAName As String, ByVal BankEName As String) As Int32
        ' Starts at 0. It is passed to AddWithValue only so the return-value parameter is typed as
        ' an integer, and it is then overwritten with the procedure's result.
        Dim _BankID As Int32

        Dim conn As New SqlConnection(ConStr(False))
        Dim cmd As New SqlCommand()

        cmd.Connection = conn
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_AddNew_Bank"


        ' Parameter names must match the ones SP_AddNew_Bank declares, because a stored-procedure
        ' call binds parameters by name, not by position. The caller supplies the ID.
        cmd.Parameters.AddWithValue("@BankID", BankID)
        cmd.Parameters.AddWithValue("@BankAName", BankAName)
        cmd.Parameters.AddWithValue("@BankEName", BankEName)


        cmd.Parameters.AddWithValue("ReturnValue", _BankID)
        ' A ReturnValue-direction parameter receives the procedure's RETURN code after execution,
        ' so its name is not matched against any procedure parameter.
        cmd.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try

            conn.Open()
            cmd.ExecuteNonQuery()

            ' The parameter is read only after ExecuteNonQuery has finished, when the return value
            ' has been filled in. The value is an Object and is converted to Int32 implicitly.
            _BankID = cmd.Parameters("ReturnValue").Value

            Return _BankID

        Catch ex As Exception
            ' A bare Throw rethrows the same exception with its original stack trace. The Finally
            ' block still runs to close the connection.
            Throw

        Finally

            ' The state is checked because Open may have failed and left the connection closed. On
            ' success this runs after the return value has already been captured.
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If

        End Try

    End Function

    ''' <summary>
    ''' Declared without a return type and returns no value. Any exception is passed on to the caller,
    ''' so callers can tell whether the update failed.
    ''' </summary>
    Public Shared Function UpdateBank(ByVal BankID As Integer, ByVal BankAName As String, ByVal BankEName As String)

        Dim conn As New SqlConnection(ConStr(False))
        Dim cmd As New SqlCommand

        cmd.Connection = conn
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_Update_Bank"


        ' UpdateBank and DeleteBank send only their input parameters and read nothing back, so the
        ' caller is not told how many rows changed.
        cmd.Parameters.AddWithValue("@BankID", BankID)
        cmd.Parameters.AddWithValue("@BankAName", BankAName)
        cmd.Parameters.AddWithValue("@BankEName", BankEName)

        Try

            conn.Open()
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            Throw

        Finally

            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If

        End Try

    End Function

    ''' <summary>
    ''' Same pattern as UpdateBank: no return value, and exceptions reach the caller.
    ''' </summary>
    Public Shared Function DeleteBank(ByVal BankID As Integer)

        Dim conn As New SqlConnection(ConStr(False))
        Dim cmd As New SqlCommand

        cmd.Connection = conn
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_Delete_Bank"

        cmd.Parameters.AddWithValue("@BankID", BankID)

        Try

            conn.Open()
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            Throw

        Finally

            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If

        End Try

    End Function

    Public Shared Function SelectAll_BankInformations() As DataSet
        Dim conn As New SqlConnection(ConStr(False))
        Dim cmd As New SqlCommand
        Dim _DS As New DataSet
        Dim _DA As New SqlDataAdapter

        With cmd

            .Connection = conn
            .CommandType = CommandType.StoredProcedure
            .CommandText = "SP_SelectAll_BankInformations"

        End With

        ' No Open call is needed here, because Fill opens the closed connection itself and closes
        ' it again when done. Errors from Fill are not caught and reach the caller.
        _DA.SelectCommand = cmd
        ' Each result set from the procedure becomes one DataTable in the DataSet, named Table,
        ' Table1 and so on.
        _DA.Fill(_DS)

        Return _DS
    End Function

    Public Shared Function SelectBankInformations_ByID(ByVal BankID As Integer) As DataSet
        Dim conn As New SqlConnection(ConStr(False))
        Dim cmd As New SqlCommand
        Dim _DS As New DataSet
        Dim _DA As New SqlDataAdapter

        With cmd

            .Connection = conn
            .CommandType = CommandType.StoredProcedure
            .CommandText = "SP_Select_BankInformations_ByID"
            ' The ID is the only input; which rows come back depends entirely on
            ' SP_Select_BankInformations_ByID.
            .Parameters.AddWithValue("@BankID", BankID)


        End With

        _DA.SelectCommand = cmd
        _DA.Fill(_DS)

        Return _DS
    End Function

    Public Shared Function SelectLastSrl_Bank() As Integer
        Dim _BankID As Integer
        Dim conn As New SqlConnection(ConStr(False))
        Dim cmd As New SqlCommand

        cmd.Connection = conn
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_GetLastSrl_Bank"

        ' The local is 0 here. Its value only types the parameter as an integer before its
        ' direction is switched to Output.
        cmd.Parameters.AddWithValue("@BankID", _BankID)
        cmd.Parameters("@BankID").Direction = ParameterDirection.Output
        ' Any exception is caught and dropped with no Return, so execution reaches End Function
        ' and the caller gets 0, the Integer default. A 0 result can therefore mean either a real
        ' value or a failure.
        Try
            conn.Open()
            ' The scalar result is discarded. The answer comes from the output parameter, which is
            ' filled once execution completes.
            cmd.ExecuteScalar()

            ' If the procedure leaves @BankID as NULL, the DBNull value cannot convert to Integer,
            ' and that exception is swallowed by the Catch below.
            _BankID = cmd.Parameters("@BankID").Value

            Return _BankID
        Catch ex As Exception

        Finally
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
        End Try
    End Function
End Class
