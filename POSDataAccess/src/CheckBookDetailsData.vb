' Adds and updates check-detail rows through two stored procedures, each call opening its own
' connection from ConStr and closing it in Finally. Both functions read the procedure's RETURN
' value through a parameter named ReturnValue. Both pass any exception on once the connection is
' closed.
Imports System.Data.SqlClient

Public Class CheckBookDetailsData
    ''' <summary>
    ''' Return sits after Finally here, unlike the other add methods. A failed call passes its
    ''' exception on to the caller.
    ''' </summary>
    Public Shared Function AddCheck_Details(ByVal CheckDetailsID As Integer, ByVal CheckMasterNo As Integer, ByVal CheckNo As String,
                                            ByVal ChekStatus As Integer, ByVal Notes As String)
        Dim Conn As New SqlConnection(ConStr)
        Dim Command As New SqlCommand

        Command.Connection = Conn
        Command.CommandType = CommandType.StoredProcedure
        Command.CommandText = "SP_AddNew_CheckDetails"

        Command.Parameters.AddWithValue("@CheckDetailsID", CheckDetailsID)
        Command.Parameters.AddWithValue("@CheckMasterNo", CheckMasterNo)
        Command.Parameters.AddWithValue("@CheckNo", CheckNo)

        Command.Parameters.AddWithValue("@ChekStatus", ChekStatus)

        Command.Parameters.AddWithValue("@Notes", Notes)

        Dim Retval As Integer
        ' The parameter is seeded with Retval, which is still 0, so it is typed Int. If execution
        ' throws, the exception leaves before the Return after Finally, so no value is returned.
        Command.Parameters.AddWithValue("ReturnValue", Retval)
        Command.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            Conn.Open()
            Command.ExecuteNonQuery()
            Retval = Command.Parameters("ReturnValue").Value

        Catch ex As Exception
            Throw
        Finally
            If Conn.State = ConnectionState.Open Then Conn.Close()
        End Try
        Return Retval
    End Function

    ''' <summary>
    ''' There is no CheckNo argument, so the update procedure receives only the ID, master number,
    ''' status and notes. The check number cannot be changed through this call.
    ''' </summary>
    Public Shared Function UpdateCheck_Details(ByVal CheckDetailsID As Integer, ByVal CheckMasterNo As Integer,
                                                ByVal ChekStatus As Integer, ByVal Notes As String)
        Dim Conn As New SqlConnection(ConStr)
        Dim Command As New SqlCommand

        Command.Connection = Conn
        Command.CommandType = CommandType.StoredProcedure
        Command.CommandText = "SP_Update_CheckDetails"

        Command.Parameters.AddWithValue("@CheckDetailsID", CheckDetailsID)
        Command.Parameters.AddWithValue("@CheckMasterNo", CheckMasterNo)
        Command.Parameters.AddWithValue("@ChekStatus", ChekStatus)
        Command.Parameters.AddWithValue("@Notes", Notes)

        Dim Retval As Integer
        Command.Parameters.AddWithValue("ReturnValue", Retval)
        Command.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            Conn.Open()
            Command.ExecuteNonQuery()
            ' Returns the procedure's RETURN value. Any exception is passed on to the
            ' caller.
            Retval = Command.Parameters("ReturnValue").Value
            Return Retval

        Catch ex As Exception
            Throw
        Finally
            If Conn.State = ConnectionState.Open Then Conn.Close()
        End Try
    End Function


End Class
