''' <summary>
''' Wraps the customer-group stored procedures and one inline query. Each method opens its own
''' SqlConnection from ConStr(), runs a single command and takes company and branch IDs. The add
''' call and the child check report the procedure's RETURN value and turn any exception into 1,
''' while update, delete and the serial lookup rethrow. Reads come back as DataSets filled by a
''' SqlDataAdapter, except the customer lookup, which returns a DataTable. No state is shared
''' between calls, so they can be made in any order.
''' </summary>
Public Class CustomerGroupData
    Public Shared Function AddCustomerGroup(ByVal cgID As Integer, ByVal cgName As String,
                                            ByVal cgStatus As Integer, ByVal cgDiascount As Double, ByVal CustGrpNameEng As String, ByVal IsSyriaCust As Boolean, ByVal BranchID As Integer, ByVal CompID As Integer) As Integer


        Dim retrunVal As Integer
        Dim cn As New SqlClient.SqlConnection(ConStr())
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = cn
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_AddNew_CustomerGroup"

        ' Parameters bind by name, so their order need not follow the procedure's declaration, but
        ' each name must match it exactly.
        cmd.Parameters.AddWithValue("@CustGroupID", cgID)
        cmd.Parameters.AddWithValue("@CustGroupName", cgName)
        cmd.Parameters.AddWithValue("@CustGroupNameEng", CustGrpNameEng)
        cmd.Parameters.AddWithValue("@CustGroupStatus", cgStatus)
        cmd.Parameters.AddWithValue("@CustGroupDiscount", cgDiascount)
        cmd.Parameters.AddWithValue("@IsSyriaCust", IsSyriaCust)

        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        cmd.Parameters.AddWithValue("@CompID", CompID)

        ' The 0 passed here is not used as input; once Direction is set to ReturnValue, the
        ' parameter receives the integer the procedure RETURNs.
        cmd.Parameters.AddWithValue("ReturnValue", retrunVal)
        cmd.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            cn.Open()
            cmd.ExecuteNonQuery()
            ' The return value is filled only when the call completes, so this read must follow
            ' ExecuteNonQuery; the Object is converted to Integer implicitly.
            retrunVal = cmd.Parameters("ReturnValue").Value
            Return retrunVal
        Catch ex As Exception
            ' Any exception, including a failed Open, is swallowed here and reported to the caller
            ' as 1.
            retrunVal = 1
            Return retrunVal
        Finally
            ' Runs on both the return path and the exception path, and Close is skipped when Open
            ' itself failed.
            If cn.State = ConnectionState.Open Then cn.Close()
        End Try
    End Function
    ''' <summary>
    ''' There is no declared return type, so this returns Nothing. Exceptions are passed on to
    ''' the caller.
    ''' </summary>
    Public Shared Function UpdateCustomerGroup(ByVal cgID As Integer, ByVal cgName As String,
                                            ByVal cgStatus As Integer, ByVal cgDiascount As Double, ByVal CustGrpNameEng As String, ByVal IsSyriaCust As Boolean, ByVal BranchID As Integer, ByVal CompID As Integer)
        Dim cn As New SqlClient.SqlConnection(ConStr())
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = cn
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_Update_CustomerGroup"

        cmd.Parameters.AddWithValue("@CustGroupID", cgID)
        cmd.Parameters.AddWithValue("@CustGroupName", cgName)
        cmd.Parameters.AddWithValue("@CustGroupNameEng", CustGrpNameEng)
        cmd.Parameters.AddWithValue("@CustGroupStatus", cgStatus)
        cmd.Parameters.AddWithValue("@CustGroupDiscount", cgDiascount)
        cmd.Parameters.AddWithValue("@IsSyriaCust", IsSyriaCust)

        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        Try
            cn.Open()
            ' The affected-row count is discarded, so an ID that matches no row completes without
            ' any signal.
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            Throw
        Finally
            If cn.State = ConnectionState.Open Then cn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Argument order here is company before branch, unlike UpdateCustomerGroup, which takes branch
    ''' first. Positional callers must match it. Exceptions reach the caller.
    ''' </summary>
    Public Shared Function DeleteCustomerGroup(ByVal cgID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer)
        Dim cn As New SqlClient.SqlConnection(ConStr())
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = cn
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_Delete_CustomerGroup"
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        cmd.Parameters.AddWithValue("@CustGroupID", cgID)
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
    ''' Fill opens and closes the connection itself when it starts closed, so there is no explicit
    ''' Open. Unlike the add call, exceptions here reach the caller.
    ''' </summary>
    Public Shared Function SelectAll_CustomerGroupInformations(ByVal CompId As Integer, ByVal BranchID As Integer) As DataSet
        Dim cn As New SqlClient.SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand
        Dim ds As New DataSet
        Dim da As New SqlClient.SqlDataAdapter

        cmd.Connection = cn
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_SelectAll_CustomerGroupInformations"

        cmd.Parameters.AddWithValue("@CompId", CompId)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)

        da.SelectCommand = cmd
        ' Fill adds one DataTable per result set the procedure returns, named Table, Table1 and so
        ' on.
        da.Fill(ds)
        Return ds
    End Function
    ''' <summary>
    ''' Reads one group by ID within a company and branch; Fill opens and closes the connection
    ''' itself, and nothing here catches exceptions.
    ''' </summary>
    Public Shared Function SelectCustomerGroupInformations_ByID(ByVal CustGroupID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet
        Dim cn As New SqlClient.SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand
        Dim ds As New DataSet
        Dim da As New SqlClient.SqlDataAdapter

        cmd.Connection = cn
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_Select_CustomerGroup_ByID"

        cmd.Parameters.AddWithValue("@CustGroupID", CustGroupID)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)

        da.SelectCommand = cmd
        da.Fill(ds)
        Return ds
    End Function
    Public Shared Function SelectLastSrl_CustomerGroup(ByVal CompID As Integer, ByVal BranchID As Integer) As Integer
        Dim CustGroupID As Integer
        Dim cn As New SqlClient.SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = cn
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_GetLastSrl_CustomerGroup"
        ' CustGroupID is still 0 here; it only gives the parameter its Int type, because Direction
        ' becomes Output a few lines down.
        cmd.Parameters.AddWithValue("@CustGroupID", CustGroupID)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        cmd.Parameters("@CustGroupID").Direction = ParameterDirection.Output
        Try
            cn.Open()
            cmd.ExecuteScalar()
            ' Output parameters are populated once the command finishes, so this read must follow
            ' ExecuteScalar; a NULL output arrives as DBNull, its conversion to Integer throws,
            ' and the Catch rethrows it.
            CustGroupID = cmd.Parameters("@CustGroupID").Value
            Return CustGroupID
        Catch ex As Exception
            Throw
        Finally
            If cn.State = ConnectionState.Open Then cn.Close()
        End Try
    End Function
    Public Shared Function CheckCustomerGroupChild(ByVal CustGroupID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As Integer
        Dim retrunVal As Integer
        Dim cn As New SqlClient.SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = cn
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_CheckCustomerGroupChild"

        cmd.Parameters.AddWithValue("@CustGrpID", CustGroupID)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        cmd.Parameters.AddWithValue("ReturnValue", retrunVal)
        cmd.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue

        Try

            cn.Open()
            cmd.ExecuteNonQuery()
            retrunVal = cmd.Parameters("ReturnValue").Value
            Return retrunVal
        Catch ex As Exception
            retrunVal = 1
            Return retrunVal
        Finally
            If cn.State = ConnectionState.Open Then cn.Close()
        End Try
    End Function

    Public Shared Function SelectGroupInformations_ByCustID(ByVal CustID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Dim cn As New SqlClient.SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand
        Dim dt As New DataTable
        Dim da As New SqlClient.SqlDataAdapter
        cmd.Connection = cn
        ' CommandType stays at its default, Text, so this string runs as inline SQL with named
        ' parameters; the join matches group ID and company, and the WHERE clause tests customer
        ' ID and company.
        cmd.CommandText = "SELECT Cus.Cust_ID , Cus .Cust_Grp_No , Cus .Cust_Name ,GR.IsSyriaCust   from customers Cus inner join CustomersGroups GR on Cus .Cust_Grp_No =GR.Cust_Group_ID  and GR.CompID = Cus.CompID   Where Cus.Cust_ID = @CustID and  Cus.CompID=@CompID "
        cmd.Parameters.AddWithValue("@CustID", CustID)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        da.SelectCommand = cmd
        ' A customer with no match, or whose group row is missing for that company, yields an
        ' empty table because of the inner join.
        da.Fill(dt)
        ' Disposed explicitly because there is no Using block; Fill has already closed the
        ' connection it opened.
        da.Dispose()
        cmd.Dispose()
        cn.Dispose()
        Return dt
    End Function
End Class
