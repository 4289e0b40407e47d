' Wraps supplier and supplier visit-day database access in shared functions. Each function opens
' its own SqlConnection from ConStr and runs one stored procedure or parameterised SQL statement.
' The connection is closed either explicitly in Finally or by SqlDataAdapter.Fill. Add, update,
' delete, list and lookup-by-id go through stored procedures, while the name search, last-serial
' lookup and visit-day and account queries use inline SQL. No state is shared between calls beyond
' ConStr. Error handling differs by function: some rethrow, some return Nothing or False, and
' AddSupplier returns 1.
Imports System.Data.SqlClient

Public Class SupplierData

    ''' <summary>
    ''' Inserts one supplier through SP_AddNew_Supplier and returns the procedure's integer RETURN
    ''' value, which is read from the ReturnValue parameter after execution. Parameters are matched
    ''' to the procedure by name, so the order in which they are added does not matter. Any
    ''' exception is swallowed and the result becomes 1.
    ''' </summary>
    Public Shared Function AddSupplier(ByVal SupID As Integer, ByVal SupName As String, ByVal SupAddress As String, _
                                       ByVal SupPhone1 As String, ByVal SupPhone2 As String, ByVal SupFax As String, _
                                       ByVal SupEmail As String, ByVal Notes As String, ByVal ContactName As String, _
                                       ByVal ContactSSN As String, ByVal ContactMobile As String, ByVal ContactEmail As String, ByVal DebtRoof As Double, ByVal UnderTax As Boolean, ByVal TaxNumber As String, ByVal ShowUnbiddenValue As Integer, ByVal DebtCount As Integer, ByVal Acc As String, ByVal CompID As Integer, ByVal BranchID As Integer) As Integer
        Dim r As Integer
        Dim cn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = cn
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_AddNew_Supplier"
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        cmd.Parameters.AddWithValue("@SupID", SupID)
        cmd.Parameters.AddWithValue("@SupName", SupName)
        cmd.Parameters.AddWithValue("@SupAddress", SupAddress)
        cmd.Parameters.AddWithValue("@SupPhone1", SupPhone1)
        cmd.Parameters.AddWithValue("@SupPhone2", SupPhone2)
        cmd.Parameters.AddWithValue("@SupFax", SupFax)
        cmd.Parameters.AddWithValue("@SupEmail", SupEmail)
        cmd.Parameters.AddWithValue("@Notes", Notes)
        cmd.Parameters.AddWithValue("@ContactName", ContactName)
        cmd.Parameters.AddWithValue("@ContactSSN", ContactSSN)
        cmd.Parameters.AddWithValue("@ContactMobile", ContactMobile)
        cmd.Parameters.AddWithValue("@ContactEmail", ContactEmail)
        ' The Acc argument is sent as @AccSupId. UpdateSupplier passes no such parameter, so this
        ' value is supplied only when a supplier is added.
        cmd.Parameters.AddWithValue("@AccSupId", Acc)
        cmd.Parameters.AddWithValue("@Sup_UnderTax", UnderTax)
        cmd.Parameters.AddWithValue("@Sup_TaxNumber", TaxNumber)
        cmd.Parameters.AddWithValue("@DebtRoof", DebtRoof)
        cmd.Parameters.AddWithValue("@DebtCount", DebtCount)
        ' Only -1 maps to 1, and every other value, including 1 itself, maps to 0. In VB,
        ' CInt(True) is -1, so a caller passing a converted True stores 1 and a converted False
        ' (0) stores 0.
        If ShowUnbiddenValue = -1 Then
            cmd.Parameters.AddWithValue("@ShowUnbiddenValue", 1)

        Else

            cmd.Parameters.AddWithValue("@ShowUnbiddenValue", 0)
        End If
        ' The value r (0 at this point) only creates the parameter. Because its Direction is
        ' ReturnValue, SqlClient overwrites it with the procedure's RETURN status once
        ' ExecuteNonQuery completes.
        cmd.Parameters.AddWithValue("ReturnValue", r)
        cmd.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue

        Try


            cn.Open()
            cmd.ExecuteNonQuery()
            ' Assigning the Object value straight to an Integer compiles only with Option Strict
            ' off and converts implicitly.
            r = cmd.Parameters("ReturnValue").Value
            Return r

        Catch ex As Exception
            r = 1
            Return r
        Finally
            If cn.State = ConnectionState.Open Then cn.Close()

        End Try
    End Function

    ''' <summary>
    ''' Any exception is passed on to the caller. The call returns Nothing whether or not a row changed.
    ''' </summary>
    Public Shared Function UpdateSupplier( _
           ByVal SupID As Integer, ByVal SupName As String, ByVal SupAddress As String, _
           ByVal SupPhone1 As String, ByVal SupPhone2 As String, ByVal SupFax As String, _
           ByVal SupEmail As String, ByVal Notes As String, ByVal ContactName As String, _
          ByVal ContactSSN As String, ByVal ContactMobile As String, ByVal ContactEmail As String, ByVal DebtRoof As Double, ByVal UnderTax As Boolean, ByVal TaxNumber As String, ByVal ShowUnbiddenValue As Integer, ByVal DebtCount As Integer, ByVal CompID As Integer, ByVal BranchID As Integer)

        Dim cn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = cn
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_Update_Supplier"
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        cmd.Parameters.AddWithValue("@SupID", SupID)
        cmd.Parameters.AddWithValue("@SupName", SupName)
        cmd.Parameters.AddWithValue("@SupAddress", SupAddress)
        cmd.Parameters.AddWithValue("@SupPhone1", SupPhone1)
        cmd.Parameters.AddWithValue("@SupPhone2", SupPhone2)
        cmd.Parameters.AddWithValue("@SupFax", SupFax)
        cmd.Parameters.AddWithValue("@SupEmail", SupEmail)
        cmd.Parameters.AddWithValue("@Notes", Notes)
        cmd.Parameters.AddWithValue("@ContactName", ContactName)
        cmd.Parameters.AddWithValue("@ContactSSN", ContactSSN)
        cmd.Parameters.AddWithValue("@ContactMobile", ContactMobile)
        cmd.Parameters.AddWithValue("@ContactEmail", ContactEmail)
        ' The same column set as AddSupplier is sent, except @AccSupId.
        cmd.Parameters.AddWithValue("@Sup_UnderTax", UnderTax)
        cmd.Parameters.AddWithValue("@Sup_TaxNumber", TaxNumber)
        cmd.Parameters.AddWithValue("@DebtRoof", DebtRoof)
        cmd.Parameters.AddWithValue("@DebtCount", DebtCount)
        If ShowUnbiddenValue = -1 Then
            cmd.Parameters.AddWithValue("@ShowUnbiddenValue", 1)

        Else

            cmd.Parameters.AddWithValue("@ShowUnbiddenValue", 0)
        End If
        Try

            cn.Open()
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            ' A bare Throw rethrows with the original stack trace, and the Finally block still
            ' closes the connection before the exception leaves.
            Throw
        Finally
            If cn.State = ConnectionState.Open Then cn.Close()

        End Try

    End Function

    ''' <summary>
    ''' Any exception is passed on to the caller. The call returns Nothing whether or not a row was deleted.
    ''' </summary>
    Public Shared Function DeleteSupplier( _
           ByVal SupID As Integer, ByVal CompID As Integer, ByVal BranchNo As Integer)

        Dim cn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = cn
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_Delete_Supplier"
        cmd.Parameters.AddWithValue("@CompID", CompID)
        ' This procedure takes @BranchNo, whereas the add and update procedures take @BranchID.
        ' Each name must match the parameter declared by its own stored procedure.
        cmd.Parameters.AddWithValue("@BranchNo", BranchNo)
        cmd.Parameters.AddWithValue("@SupID", SupID)
        Try

            cn.Open()
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            Throw
        Finally
            If cn.State = ConnectionState.Open Then cn.Close()

        End Try

    End Function

    ''' <summary>
    ''' Passes company, branch and an optional supplier type to SP_SelectAll_SupplierInformations
    ''' and returns every table the procedure produces in one DataSet.
    ''' </summary>
    Public Shared Function SelectAll_SupplierInformations(ByVal SupType As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet
        Dim cn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand()
        Dim Ds As New DataSet()
        Dim MyDataAdapter As New SqlDataAdapter()
        cmd.Connection = cn
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_SelectAll_SupplierInformations"
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        cmd.Parameters.Add("@SupType", SqlDbType.Int)

        ' In VB, Nothing compares equal to "", so both Nothing and an empty string send NULL.
        ' Otherwise the string is converted and made non-negative, so "-1" and "1" both send 1. A
        ' non-numeric string throws InvalidCastException here, before the Try.
        If SupType <> "" Then
            cmd.Parameters("@SupType").Value = Math.Abs(CInt(SupType))
        Else
            cmd.Parameters("@SupType").Value = DBNull.Value
        End If

        Try
            MyDataAdapter.SelectCommand = cmd
            ' Fill opens and closes the connection itself. On failure the exception reaches the
            ' caller.
            MyDataAdapter.Fill(Ds)
        Catch ex As Exception
            Throw
        End Try
        Return Ds

    End Function

    ''' <summary>
    ''' There is no Try here, so any connection or SQL error from Fill goes straight to the caller.
    ''' The DataSet holds whatever tables the procedure returns, and they are empty when no supplier
    ''' matches.
    ''' </summary>
    Public Shared Function SelectSupplierInformations_ById(ByVal SupID As Integer, ByVal CompID As Integer, ByVal BranchNo As Integer) As DataSet
        Dim cn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand()
        Dim Ds As New DataSet()
        Dim MyDataAdapter As New SqlDataAdapter()

        cmd.Connection = cn
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_Select_SupplierInformations_ByID"

        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchNo", BranchNo)
        cmd.Parameters.AddWithValue("@SupID", SupID)

        MyDataAdapter.SelectCommand = cmd
        MyDataAdapter.Fill(Ds)
        Return Ds

    End Function

    ''' <summary>
    ''' The WHERE clause filters only on the name, so this search spans every company and branch.
    ''' </summary>
    Public Shared Function SelectSupplierInformations_BySupNm(ByVal SupNm As String) As DataSet
        Dim cn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand()
        Dim Ds As New DataSet()
        Dim MyDataAdapter As New SqlDataAdapter()

        cmd.Connection = cn
        cmd.CommandType = CommandType.Text
        cmd.CommandText = "SELECT     Sup_ID, Sup_Name, Sup_Address, Sup_Phone1, Sup_Phone2, Sup_Fax, Sup_Email, Notes, Contact_Name, Contact_SSN, Contact_Mobile, Contact_Email, Sup_UnderTax, Sup_TaxNumber, DebtRoof, ShowUnbiddenValue, DebtCount FROM Suppliers WHERE Sup_Name like '%' + @SupNm + '%'"
        ' Trim removes outer spaces, so "  ab " matches any name containing "ab". An empty or
        ' all-space input becomes '%%' and matches every non-NULL name. Any % or _ in the input
        ' keeps its LIKE meaning.
        cmd.Parameters.AddWithValue("@SupNm", Trim(SupNm))
        Try
            MyDataAdapter.SelectCommand = cmd
            MyDataAdapter.Fill(Ds)
            cmd.Dispose()
            cn.Dispose()
            MyDataAdapter.Dispose()
            Return Ds
        Catch ex As Exception
            ' On any failure the caller receives Nothing rather than an exception, so the result
            ' must be checked before use.
            Return Nothing
        Finally

        End Try
    End Function

    ''' <summary>
    ''' Returns the highest Sup_ID among suppliers of one kind in a company and branch. True selects
    ''' ShowUnbiddenValue = 1 and False selects 0, the same 1/0 values that AddSupplier stores.
    ''' </summary>
    Public Shared Function SelectLastSrl_Supplier(ByVal IsExternalSupplier As Boolean, ByVal CompID As Integer, ByVal BranchNo As Integer) As Integer

        Dim ReturnValue As Integer
        Dim cn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand

        cmd.Connection = cn
        cmd.CommandType = CommandType.Text

        If IsExternalSupplier = False Then
            cmd.CommandText = "Select @SupID = Max(Sup_ID)From Suppliers WHERE ShowUnbiddenValue = 0 and CompID = @CompID and BranchID =@BranchNo   "
        Else
            cmd.CommandText = "Select @SupID = Max(Sup_ID)From Suppliers WHERE ShowUnbiddenValue = 1 and CompID = @CompID and BranchID =@BranchNo   "
        End If

        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchNo", BranchNo)
        ' The starting value 0 only creates the parameter. With Direction Output, the SELECT
        ' assigns @SupID, and the result is read from this parameter rather than from the value
        ' ExecuteScalar returns.
        cmd.Parameters.AddWithValue("@SupID", ReturnValue)
        cmd.Parameters("@SupID").Direction = ParameterDirection.Output


        Try
            cn.Open()
            cmd.ExecuteScalar()
            ' MAX returns NULL when no supplier matches, and the function then returns 0. Any
            ' other error reaches the caller.
            If IsDBNull(cmd.Parameters("@SupID").Value) Then Return 0
            ReturnValue = cmd.Parameters("@SupID").Value
            Return ReturnValue
        Catch ex As Exception
            Throw
        Finally
            If cn.State = ConnectionState.Open Then cn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Uses the default Text command type and filters only on Sup_ID, not on company or branch.
    ''' Errors from Fill are not caught, and a supplier with no visit-day row yields an empty table.
    ''' </summary>
    Public Shared Function GetSupplierVistDays_ByID(ByVal supID As Integer) As DataTable

        Dim cn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand()
        Dim Dt As New DataTable
        Dim MyDataAdapter As New SqlDataAdapter()
        cmd.Connection = cn
        cmd.CommandText = "SELECT     Sup_ID, Saturday, Sunday, Monday, Tuesday, Wednesday, Thursday, Friday, AllDays FROM  VisitDay Where(Sup_ID=@SupID)"

        cmd.Parameters.AddWithValue("@SupID", supID)
        MyDataAdapter.SelectCommand = cmd
        MyDataAdapter.Fill(Dt)

        Return Dt
    End Function
    Public Shared Function bInsertVistDaysOfSupplier(ByVal Sup_ID, ByVal bSaturday, ByVal bSunday, ByVal bMonday, ByVal bThursday, ByVal bTuesday, ByVal bWednesday, ByVal bFriday, ByVal bAllDays) As Boolean

        Dim cn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand()

        cmd.Connection = cn

        cmd.CommandText = "INSERT INTO VisitDay   (Sup_ID, Saturday, Sunday, Monday, Tuesday, Wednesday, Thursday, Friday, AllDays) " & _
        " VALUES     (@Sup_ID,@Saturday,@bSunday,@Monday,@Tuesday,@Wednesday,@Thursday,@Friday,@AllDays) "

        cmd.Parameters.AddWithValue("@Sup_ID", Sup_ID)
        cmd.Parameters.AddWithValue("@Saturday", bSaturday)
        cmd.Parameters.AddWithValue("@bSunday", bSunday)
        cmd.Parameters.AddWithValue("@Monday", bMonday)
        cmd.Parameters.AddWithValue("@Thursday", bThursday)
        cmd.Parameters.AddWithValue("@Tuesday", bTuesday)
        cmd.Parameters.AddWithValue("@Wednesday", bWednesday)
        cmd.Parameters.AddWithValue("@AllDays", bAllDays)
        cmd.Parameters.AddWithValue("@Friday", bFriday)
        Try
            cn.Open()
            ' ExecuteScalar only runs the INSERT, and its return value is ignored. True means no
            ' exception occurred; False covers any exception, and the exception details are
            ' discarded.
            cmd.ExecuteScalar()
            Return True
        Catch ex As Exception
            Return False

        Finally
            If cn.State = ConnectionState.Open Then cn.Close()
        End Try

    End Function

    ''' <summary>
    ''' Matches the row on Sup_ID, CompID and BranchID together. It returns True whenever the
    ''' statement runs without error, even if no row matched and nothing changed.
    ''' </summary>
    Public Shared Function bUpdateVistDaysOfSupplier(ByVal Sup_ID, ByVal bSaturday, ByVal bSunday, ByVal bMonday, ByVal bThursday, ByVal bTuesday, ByVal bWednesday, ByVal bFriday, ByVal bAllDays, ByVal CompID, ByVal BranchID) As Boolean

        Dim cn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand()

        cmd.Connection = cn

        cmd.CommandText = " UPDATE    VisitDay SET " & _
                          " Saturday = @Saturday, Sunday = @bSunday, Monday = @Monday, Tuesday = @Tuesday, Wednesday = @Wednesday, Thursday = @Thursday, Friday = @Friday, " & _
                          "  AllDays = @AllDays WHERE     (Sup_ID = @Sup_ID) and CompID =@CompID and BranchID =@BranchID"

        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        cmd.Parameters.AddWithValue("@Sup_ID", Sup_ID)
        cmd.Parameters.AddWithValue("@Saturday", bSaturday)
        cmd.Parameters.AddWithValue("@bSunday", bSunday)
        cmd.Parameters.AddWithValue("@Monday", bMonday)
        cmd.Parameters.AddWithValue("@Thursday", bThursday)
        cmd.Parameters.AddWithValue("@Tuesday", bTuesday)
        cmd.Parameters.AddWithValue("@Wednesday", bWednesday)
        cmd.Parameters.AddWithValue("@AllDays", bAllDays)
        cmd.Parameters.AddWithValue("@Friday", bFriday)
        Try
            cn.Open()
            ' As in the insert, only success or failure is reported; the count of affected rows is
            ' not read.
            cmd.ExecuteScalar()
            Return True
        Catch ex As Exception
            Return False

        Finally
            If cn.State = ConnectionState.Open Then cn.Close()
        End Try

    End Function

    ''' <summary>
    ''' Returns the same columns as the name search plus Acc, for one Sup_ID in any company or
    ''' branch. The table is empty when no row matches, and the result is Nothing on any failure.
    ''' </summary>
    Public Shared Function SelectSupplierInformations_ByIDAcc(ByVal id As Integer) As DataTable
        Dim cn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand()

        Dim Dt As New DataTable
        Dim MyDataAdapter As New SqlDataAdapter()
        cmd.Connection = cn
        cmd.CommandType = CommandType.Text
        cmd.CommandText = "SELECT     Sup_ID, Sup_Name, Sup_Address, Sup_Phone1, Sup_Phone2, Sup_Fax, Sup_Email, Notes, Contact_Name, Contact_SSN, Contact_Mobile, Contact_Email, " & _
          "            Sup_UnderTax, Sup_TaxNumber, DebtRoof, ShowUnbiddenValue , DebtCount , Acc  FROM         Suppliers  WHERE     (Sup_ID = @Id)"

        cmd.Parameters.AddWithValue("@Id", id)
        Try
            MyDataAdapter.SelectCommand = cmd
            MyDataAdapter.Fill(Dt)
            cmd.Dispose()
            cn.Dispose()
            MyDataAdapter.Dispose()
            Return Dt
        Catch ex As Exception
            Return Nothing
        Finally
        End Try
    End Function
End Class
