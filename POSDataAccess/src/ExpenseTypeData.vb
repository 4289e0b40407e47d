Imports System.Data
Imports System.Data.SqlClient


Public Class ExpenseTypeData
    ''' <summary>
    ''' Inserts one expense type row under a company and branch. The ID is supplied by the caller,
    ''' not generated here; SelectLastSrl_ExpenseType gives the current maximum to build on. Errors
    ''' are rethrown to the caller after the connection is closed.
    ''' </summary>
    Public Shared Function AddExpenseType(ByVal ExpType_ID As Integer, ByVal ExpTypeADesc As String, ByVal ExpTypeEDesc As String _
, ByVal ExpType_Activate As Boolean, ByVal CompID As Integer, ByVal BranchID As Integer)
        Dim Connection As SqlConnection
        Connection = New SqlConnection(ConStr)
        Dim Command As New SqlCommand
        Dim ReturnValue As Integer
        Command.Connection = Connection
        Command.CommandText = "INSERT INTO Expenses_Types ( ExpType_ID,ExpType_ADesc, ExpType_EDesc, ExpType_Activate,CompID,BranchID)" +
                              "VALUES     (@ExpType_ID,@ExpType_ADesc,@ExpType_EDesc,@ExpType_Activate,@CompID,@BranchID)"

        ' Parameters bind by name, so the order they are added in need not follow the column order
        ' in the INSERT text.
        Command.Parameters.AddWithValue("@CompID", CompID)
        Command.Parameters.AddWithValue("@BranchID", BranchID)
        Command.Parameters.AddWithValue("@ExpType_ID", ExpType_ID)
        Command.Parameters.AddWithValue("@ExpType_ADesc", ExpTypeADesc)
        Command.Parameters.AddWithValue("@ExpType_EDesc", ExpTypeEDesc)
        Command.Parameters.AddWithValue("@ExpType_Activate", ExpType_Activate)
        ' ReturnValue is still zero here and only seeds the parameter. The ReturnValue direction
        ' set on the next line makes the server write the batch's return status back into this
        ' parameter after execution.
        Command.Parameters.AddWithValue("ReturnValue", ReturnValue)
        Command.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            Connection.Open()
            Command.ExecuteNonQuery()
            ' Read only after ExecuteNonQuery has finished, because output and return values are
            ' filled in once the command completes.
            ReturnValue = Command.Parameters("ReturnValue").Value
            Return ReturnValue
        Catch ex As Exception
            ' Throw without an argument keeps the original stack trace. The Finally block still
            ' runs before the exception leaves the method.
            Throw
        Finally
            ' The state check covers the case where Open itself threw, so the connection never
            ' opened.
            If Connection.State = ConnectionState.Open Then
                Connection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' The WHERE clause matches the ID together with company and branch. The same ExpType_ID stored
    ''' under another branch is left untouched, and a call that matches no row is not treated as an
    ''' error.
    ''' </summary>
    Public Shared Function UpdateExpenseType(ByVal ExpType_ID As Integer, ByVal ExpTypeADesc As String, ByVal ExpTypeEDesc As String _
, ByVal ExpType_Activate As Boolean, ByVal CompID As Integer, ByVal BranchID As Integer)
        Dim Connection As SqlConnection
        Connection = New SqlConnection(ConStr)
        Dim Command As New SqlCommand
        Command.Connection = Connection
        Command.CommandText = " UPDATE    Expenses_Types  SET              ExpType_ADesc = @ExpType_ADesc, ExpType_EDesc = @ExpType_EDesc, " +
                              "ExpType_Activate = @ExpType_Activate  WHERE     (ExpType_ID = @ExpType_ID) and CompID =@CompID and BranchID = @BranchID "
        Command.Parameters.AddWithValue("@CompID", CompID)
        Command.Parameters.AddWithValue("@BranchID", BranchID)
        Command.Parameters.AddWithValue("@ExpType_ID", ExpType_ID)
        Command.Parameters.AddWithValue("@ExpType_ADesc", ExpTypeADesc)
        Command.Parameters.AddWithValue("@ExpType_EDesc", ExpTypeEDesc)
        Command.Parameters.AddWithValue("@ExpType_Activate", ExpType_Activate)
        Try
            Connection.Open()
            Command.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            If Connection.State = ConnectionState.Open Then
                Connection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' The delete logic lives in the stored procedure SP_Delete_ExpensesTypes. The three parameter
    ''' names here must match the procedure's declared parameter names.
    ''' </summary>
    Public Shared Function DeleteExpenseType(ByVal ExpTypeID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer)
        Dim Connection As SqlConnection
        Connection = New SqlConnection(ConStr)
        Dim Command As New SqlCommand
        Command.Connection = Connection
        Command.CommandType = CommandType.StoredProcedure

        Command.CommandText = "SP_Delete_ExpensesTypes"

        Command.Parameters.AddWithValue("@CompID", CompID)
        Command.Parameters.AddWithValue("@BranchID", BranchID)
        Command.Parameters.AddWithValue("@ExpTypeID", ExpTypeID)

        Try
            Connection.Open()
            Command.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            If Connection.State = ConnectionState.Open Then
                Connection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' CompID and BranchID are typed Object, so AddWithValue infers each SQL parameter type from
    ''' the runtime value passed in. The adapter opens and closes the connection itself because it
    ''' starts out closed.
    ''' </summary>
    Public Shared Function SelectAll_ExpenseTypeInformations(ByVal CompID As Object, ByVal BranchID As Object) As DataTable
        Dim Connection As New SqlConnection(ConStr)
        Dim Command As New SqlCommand
        Dim Table As New DataTable
        Dim Adapter As New SqlDataAdapter
        Command.Connection = Connection
        Command.CommandText = "SELECT     ExpType_ADesc, ExpType_EDesc, ExpType_Activate, ExpType_ID FROM Expenses_Types  
where  CompID =@CompID and BranchID =@BranchID "
        Command.Parameters.AddWithValue("@BranchID", BranchID)
        Command.Parameters.AddWithValue("@CompID", CompID)
        Adapter.SelectCommand = Command
        ' SqlDataAdapter.Fill opens a closed connection for the query and closes it again
        ' afterwards. An empty DataTable with the selected columns comes back when nothing
        ' matches.
        Adapter.Fill(Table)
        Return Table
    End Function
    ''' <summary>
    ''' Same query as SelectAll_ExpenseTypeInformations, but limited to rows whose ExpType_Activate
    ''' flag equals 1.
    ''' </summary>
    Public Shared Function SelectAllActive_ExpenseTypeInformations(ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Dim Connection As New SqlConnection(ConStr)
        Dim Command As New SqlCommand
        Dim Table As New DataTable
        Dim Adapter As New SqlDataAdapter
        Command.Connection = Connection
        Command.CommandText = "SELECT     ExpType_ADesc, ExpType_EDesc, ExpType_Activate, ExpType_ID FROM    
Expenses_Types WHERE ExpType_Activate = 1 and CompID = @CompID and BranchID =@BranchID "
        Command.Parameters.AddWithValue("@BranchID", BranchID)
        Command.Parameters.AddWithValue("@CompID", CompID)
        Adapter.SelectCommand = Command
        Adapter.Fill(Table)
        Return Table
    End Function
    ''' <summary>
    ''' Filters on ID, company and branch together. The returned table is empty when no row matches
    ''' that combination.
    ''' </summary>
    Public Shared Function SelectExpenseTypeInformations_ByID(ByVal ExpTypeID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Dim Connection As New SqlConnection(ConStr)
        Dim Command As New SqlCommand
        Dim Table As New DataTable
        Dim Adapter As New SqlDataAdapter
        Command.Connection = Connection
        Command.CommandText = "SELECT    ExpType_ID, ExpType_ADesc, ExpType_EDesc, ExpType_Activate FROM " +
                              "Expenses_Types WHERE     (ExpType_ID = @ExpType_ID) and CompID = @CompID and BranchID =@BranchID "
        Command.Parameters.AddWithValue("@CompID", CompID)
        Command.Parameters.AddWithValue("@BranchID", BranchID)
        Command.Parameters.AddWithValue("@ExpType_ID", ExpTypeID)
        Adapter.SelectCommand = Command
        Adapter.Fill(Table)
        Return Table
    End Function
    ''' <summary>
    ''' Returns the highest ExpType_ID for the company and branch, or 0 when none exist. For
    ''' example, IDs 1, 4 and 7 give 7. MAX over no rows yields NULL, which the IsDBNull check turns
    ''' into the untouched default of 0.
    ''' </summary>
    Public Shared Function SelectLastSrl_ExpenseType(ByVal CompID As Object, ByVal BranchID As Object) As Integer
        Dim Connection As New SqlConnection(ConStr)
        Dim Command As New SqlCommand
        Dim Value As Integer
        Command.Connection = Connection
        Command.CommandText = "Select @ExpTypeID = Max(ExpType_ID) From Expenses_Types where  CompID = @CompID and BranchID =@BranchID "
        ' Value is 0 here and only seeds the parameter. The answer arrives through the Output
        ' direction set below, because the SELECT assigns into @ExpTypeID instead of returning a
        ' result set.
        Command.Parameters.AddWithValue("@ExpTypeID", Value)
        Command.Parameters.AddWithValue("@CompID", CompID)
        Command.Parameters.AddWithValue("@BranchID", BranchID)
        Command.Parameters("@ExpTypeID").Direction = ParameterDirection.Output
        Try
            Connection.Open()
            ' The scalar result is discarded; only the output parameter written by the SELECT
            ' assignment is read.
            Command.ExecuteScalar()
            If Not IsDBNull(Command.Parameters("@ExpTypeID").Value) Then
                Value = Command.Parameters("@ExpTypeID").Value
            End If
            Return Value
        Catch ex As Exception
            Throw
        Finally
            If Connection.State = ConnectionState.Open Then
                Connection.Close()
            End If
        End Try
    End Function


    ''' <summary>
    ''' Asks the stored procedure SP_CheckExpensesChild about the expense ID and returns the
    ''' procedure's return value. Unlike the other methods in this class, exceptions are not
    ''' rethrown here.
    ''' </summary>
    Public Shared Function CheckExpenseChild(ByVal ExpenseID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As Integer
        Dim Connection As SqlConnection
        Connection = New SqlConnection(ConStr)
        Dim Command As New SqlCommand, ReturnValue As Integer
        Command.Connection = Connection
        Command.CommandType = CommandType.StoredProcedure

        Command.CommandText = "SP_CheckExpensesChild"
        Command.Parameters.AddWithValue("@ExpID", ExpenseID)
        Command.Parameters.AddWithValue("@CompID", CompID)
        Command.Parameters.AddWithValue("@BranchID", BranchID)

        Command.Parameters.AddWithValue("ReturnValue", ReturnValue)
        Command.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            Connection.Open()
            Command.ExecuteNonQuery()
            ReturnValue = Command.Parameters("ReturnValue").Value
            Return ReturnValue

        Catch ex As Exception
            ' Any exception, including a failed connection, is reported as the value 1 instead of
            ' being propagated.
            ReturnValue = 1
            Return ReturnValue
        Finally

            If Connection.State = ConnectionState.Open Then
                Connection.Close()
            End If
        End Try
    End Function
End Class
