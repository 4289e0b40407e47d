' Wraps the check-book master stored procedures on the ConStr database: add, update and delete a
' master row, return DataSets of all rows or of one row by ID, and read the last stored serial.
' Every call builds its own SqlConnection and SqlCommand, so the class keeps no state between
' calls and needs no call order. The write and serial calls open and close the connection
' themselves and rethrow any failure after closing it. The select calls leave opening and closing
' to SqlDataAdapter.Fill.
Imports System.Data.SqlClient

Public Class CheckBookData
    ''' <summary>
    ''' Returns the stored procedure's RETURN value. If opening or executing throws, the exception
    ''' is passed on to the caller after the connection is closed.
    ''' </summary>
    Public Shared Function AddCheck_Master(ByVal CheckMasterID As Integer, ByVal BankNo As Integer, ByVal BankBranchNo As Integer,
                                           ByVal AccountNo As String, ByVal ReceiptDate As Date, ByVal FirstCheckNo As String, ByVal LastCheckNo As String)
        Dim Conn As New SqlConnection(ConStr)
        Dim Command As New SqlCommand

        Command.Connection = Conn
        Command.CommandType = CommandType.StoredProcedure
        ' Procedure names in this class are spelled with Ckeck. They must stay exactly as written
        ' to match the procedures they call.
        Command.CommandText = "SP_AddNew_Ckeck_Master"

        Command.Parameters.AddWithValue("@CheckMasterID", CheckMasterID)
        Command.Parameters.AddWithValue("@BankNo", BankNo)
        Command.Parameters.AddWithValue("@BankBranchNo", BankBranchNo)
        Command.Parameters.AddWithValue("@AccountNo", AccountNo)
        Command.Parameters.AddWithValue("@ReceiptDate", ReceiptDate)

        Command.Parameters.AddWithValue("@FirstCheckNo", FirstCheckNo)
        Command.Parameters.AddWithValue("@LastCheckNo", LastCheckNo)


        Dim Retval As Integer
        ' The return parameter is seeded with Retval, which is still 0, so AddWithValue types it
        ' as Int. Its value is read back by this same name after ExecuteNonQuery.
        Command.Parameters.AddWithValue("ReturnValue", Retval)
        Command.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            Conn.Open()
            Command.ExecuteNonQuery()
            Retval = Command.Parameters("ReturnValue").Value
            Return Retval

        Catch ex As Exception
            ' Throw with no argument keeps the original stack trace. The Finally block still
            ' closes the connection as the exception leaves.
            Throw

        Finally
            If Conn.State = ConnectionState.Open Then Conn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Takes the same arguments as AddCheck_Master and passes them to the update procedure. No
    ''' return parameter is registered and the function has no Return, so callers get Nothing and
    ''' learn of a failure only through the rethrown exception.
    ''' </summary>
    Public Shared Function UpdateCheck_Master(ByVal CheckMasterID As Integer, ByVal BankNo As Integer, ByVal BankBranchNo As Integer,
                                           ByVal AccountNo As String, ByVal ReceiptDate As Date, ByVal FirstCheckNo As String, ByVal LastCheckNo As String)
        Dim Conn As New SqlConnection(ConStr)
        Dim Command As New SqlCommand

        Command.Connection = Conn
        Command.CommandType = CommandType.StoredProcedure
        Command.CommandText = "SP_Update_Ckeck_Master"

        Command.Parameters.AddWithValue("@CheckMasterID", CheckMasterID)
        Command.Parameters.AddWithValue("@BankNo", BankNo)
        Command.Parameters.AddWithValue("@BankBranchNo", BankBranchNo)
        Command.Parameters.AddWithValue("@AccountNo", AccountNo)
        Command.Parameters.AddWithValue("@ReceiptDate", ReceiptDate)

        Command.Parameters.AddWithValue("@FirstCheckNo", FirstCheckNo)
        Command.Parameters.AddWithValue("@LastCheckNo", LastCheckNo)

        Try
            Conn.Open()
            Command.ExecuteNonQuery()

        Catch ex As Exception
            Throw

        Finally
            If Conn.State = ConnectionState.Open Then Conn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Deletes by ID only and, like the update, returns Nothing. ExecuteNonQuery does not throw
    ''' when no row matches, so a missing ID is silent unless the procedure itself raises an error.
    ''' </summary>
    Public Shared Function DeleteCheck_Master(ByVal CheckMasterID As Integer)
        Dim Conn As New SqlConnection(ConStr)
        Dim Command As New SqlCommand

        Command.Connection = Conn
        Command.CommandType = CommandType.StoredProcedure
        Command.CommandText = "SP_Delete_Ckeck_Master"

        Command.Parameters.AddWithValue("@CheckMasterID", CheckMasterID)
        Try
            Conn.Open()
            Command.ExecuteNonQuery()

        Catch ex As Exception
            Throw

        Finally
            If Conn.State = ConnectionState.Open Then Conn.Close()
        End Try
    End Function


    ''' <summary>
    ''' There is no Try block here. Fill opens the closed connection, runs the procedure and closes
    ''' it again, and any error goes straight to the caller. Each result set the procedure returns
    ''' becomes one table in the DataSet.
    ''' </summary>
    Public Shared Function SelectAll_Check_MasterInformations() As DataSet
        Dim PS_Conn As New SqlConnection(ConStr)
        Dim PS_Command As New SqlCommand
        Dim PS_DataSet As New DataSet
        Dim PS_DataAdapter As New SqlDataAdapter

        PS_Command.Connection = PS_Conn
        PS_Command.CommandType = CommandType.StoredProcedure
        PS_Command.CommandText = "SP_SelectAll_Ckeck_MasterInformations"
        PS_DataAdapter.SelectCommand = PS_Command
        PS_DataAdapter.Fill(PS_DataSet)


        Return PS_DataSet

    End Function

    ''' <summary>
    ''' Follows the same flow as SelectAll, with the ID as the only parameter. Callers read the row
    ''' from the first table of the returned DataSet.
    ''' </summary>
    Public Shared Function SelectCheck_MasterInformations_ByID(ByVal CheckMasterID As Integer) As DataSet
        Dim PS_Conn As New SqlConnection(ConStr)
        Dim PS_Command As New SqlCommand
        Dim PS_DataSet As New DataSet
        Dim PS_DataAdapter As New SqlDataAdapter

        PS_Command.Connection = PS_Conn
        PS_Command.CommandType = CommandType.StoredProcedure
        PS_Command.CommandText = "SP_Select_Ckeck_Master_ByID"

        PS_Command.Parameters.AddWithValue("@CheckMasterID", CheckMasterID)

        PS_DataAdapter.SelectCommand = PS_Command
        PS_DataAdapter.Fill(PS_DataSet)


        Return PS_DataSet

    End Function

    ''' <summary>
    ''' The last serial comes from the output parameter, not from the result of ExecuteScalar, which
    ''' is discarded. The function returns 0 when the output is null and passes other errors on.
    ''' </summary>
    Public Shared Function SelectLastSrl_Check_Master() As Integer
        Dim Conn As New SqlConnection(ConStr)
        Dim SCommand As New SqlCommand
        Dim Receipt_Voucher_Srl As Integer
        SCommand.Connection = Conn
        SCommand.CommandType = CommandType.StoredProcedure
        SCommand.CommandText = "SP_GetLastSrl_Ckeck_Master"
        ' Receipt_Voucher_Srl is still 0 at this point and only gives the output parameter its Int
        ' type. The procedure has to declare @CheckMasterID as OUTPUT for the value to come back.
        SCommand.Parameters.AddWithValue("@CheckMasterID", Receipt_Voucher_Srl)
        SCommand.Parameters("@CheckMasterID").Direction = ParameterDirection.Output
        Try
            Conn.Open()
            SCommand.ExecuteScalar()
            If IsDBNull(SCommand.Parameters("@CheckMasterID").Value) Then Return 0
            ' The Object value becomes an Integer by implicit conversion, which this assignment
            ' depends on.
            Receipt_Voucher_Srl = SCommand.Parameters("@CheckMasterID").Value
            Return Receipt_Voucher_Srl
        Catch ex As Exception
            Throw
        Finally
            If Conn.State = ConnectionState.Open Then Conn.Close()
        End Try
    End Function
End Class
