' Wraps SQL Server reads and writes for stores, user groups and product categories behind shared
' functions that each build a new SqlConnection from ConStr and a SqlCommand. The command either
' calls a stored procedure or runs inline parameterized SQL, and the function returns a scalar, a
' DataSet or a DataTable. No connection is kept between calls. Write and scalar methods open the
' connection themselves and close it in Finally, while most read methods let SqlDataAdapter.Fill
' open and close it. Many branch filters treat -1 as every branch, and the only shared state is
' the IsScale flag consumed by SelectAll_CategoriesInformationsByID.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic

Public Class StoreData

    ''' <summary>
    ''' One-shot switch that SelectAll_CategoriesInformationsByID reads and clears. Set it to True
    ''' just before that call to get the scale-product query for one call only. Because it is
    ''' Shared, a value set by any caller in the process affects the next call from anywhere.
    ''' </summary>
    Public Shared IsScale As Boolean = False

    ''' <summary>
    ''' Numeric codes compared against the users.User_Group_no column. Within this class only
    ''' CompanyAdministrators is checked, in CheckUserSupperAdmin.
    ''' </summary>
    Public Enum UsersType
        BranchAdmin = 1
        Cashiers = 2
        Users = 5
        CompanyAdministrators = 6
    End Enum


    ''' <summary>
    ''' Inserts a store through SP_AddNew_Store and returns the procedure's RETURN value. If
    ''' anything throws, from opening the connection to reading the result, it returns 1. A caller
    ''' therefore sees 1 both when the procedure returns 1 and when the call fails.
    ''' </summary>
    Public Shared Function AddStore(ByVal StoreID As Integer, ByVal StoreAName As String, ByVal StoreEName As String, ByVal StoreAddress As String, ByVal StorePhone1 As String, ByVal StorePhone2 As String, ByVal Notes As String, ByVal SalesStore As Boolean,
    ByVal PurchasesStore As Boolean, ByVal CostAccount As String, ByVal BranchNo As String, ByVal CompID As Integer) As Integer

        Dim Result As Integer
        Dim ConnectionString As String
        ConnectionString = ConStr
        Dim Conn As New SqlConnection(ConnectionString)
        Dim cmd As New SqlCommand()
        cmd.Connection = Conn
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_AddNew_Store"

        cmd.Parameters.AddWithValue("@StoreID", StoreID)
        cmd.Parameters.AddWithValue("@StoreAName", StoreAName)
        cmd.Parameters.AddWithValue("@StoreEName", StoreEName)
        cmd.Parameters.AddWithValue("@StoreAddress", StoreAddress)
        cmd.Parameters.AddWithValue("@StorePhone1", StorePhone1)
        cmd.Parameters.AddWithValue("@StorePhone2", StorePhone2)
        cmd.Parameters.AddWithValue("@StoreNotes", Notes)
        cmd.Parameters.AddWithValue("@SalesStore", SalesStore)
        cmd.Parameters.AddWithValue("@PurchasesStore", PurchasesStore)
        cmd.Parameters.AddWithValue("@BranchNo", BranchNo)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        ' VB string comparison treats Nothing as equal to "", so both an empty and a Nothing cost
        ' account are sent as DBNull and stored as NULL rather than as an empty string.
        If CostAccount = "" Then
            cmd.Parameters.AddWithValue("@CostAccount", System.DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@CostAccount", CostAccount)
        End If

        ' The initial value only lets AddWithValue infer an int parameter type. With Direction set
        ' to ReturnValue, SqlClient fills it from the procedure's RETURN statement after
        ' execution, and the missing @ prefix does not matter for return values.
        cmd.Parameters.AddWithValue("ReturnValue", Result)
        cmd.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            Conn.Open()
            cmd.ExecuteNonQuery()
            Result = CInt(cmd.Parameters("ReturnValue").Value)
            Return Result
        Catch ex As Exception
            Result = 1
            Return Result
        Finally
            ' Open may itself have thrown, so the connection is closed only when it actually
            ' reached the Open state.
            If (Conn.State = ConnectionState.Open) Then
                Conn.Close()
            End If
        End Try

    End Function




    ''' <summary>
    ''' Updates a store through SP_Update_Store with the same CostAccount NULL mapping as AddStore.
    ''' Here CompID and BranchNo are strings and come in the opposite order to AddStore's signature,
    ''' so positional callers must match this order. The function has no return type and assigns no
    ''' result, so it returns Nothing whether the update succeeds or an exception is caught.
    ''' </summary>
    Public Shared Function UpdateStore(ByVal StoreID As Integer, ByVal StoreAName As String, ByVal StoreEName As String, ByVal StoreAddress As String, ByVal StorePhone1 As String, ByVal StorePhone2 As String, ByVal Notes As String, ByVal SalesStore As Boolean,
                    ByVal PurchasesStore As Boolean, ByVal CostAccount As String, ByVal CompID As String, ByVal BranchNo As String)

        Dim Result As Object
        Dim ConnectionString As String
        ConnectionString = ConStr
        Dim Conn As New SqlConnection(ConnectionString)
        Dim cmd As New SqlCommand()
        cmd.Connection = Conn
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_Update_Store"

        cmd.Parameters.AddWithValue("@StoreID", StoreID)
        cmd.Parameters.AddWithValue("@StoreAName", StoreAName)
        cmd.Parameters.AddWithValue("@StoreEName", StoreEName)
        cmd.Parameters.AddWithValue("@StoreAddress", StoreAddress)
        cmd.Parameters.AddWithValue("@StorePhone1", StorePhone1)
        cmd.Parameters.AddWithValue("@StorePhone2", StorePhone2)
        cmd.Parameters.AddWithValue("@StoreNotes", Notes)
        cmd.Parameters.AddWithValue("@SalesStore", SalesStore)
        cmd.Parameters.AddWithValue("@PurchasesStore", PurchasesStore)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchNo", BranchNo)

        If CostAccount = "" Then
            cmd.Parameters.AddWithValue("@CostAccount", System.DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@CostAccount", CostAccount)
        End If
        Try
            Conn.Open()
            cmd.ExecuteNonQuery()


        Catch ex As Exception

        Finally
            If (Conn.State = ConnectionState.Open) Then
                Conn.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Deletes a store through SP_Delete_Store, scoped by company and branch. It does not consult
    ''' CheckStoreChild, and it returns Nothing on success and on a caught exception alike.
    ''' </summary>
    Public Shared Function DeleteStore(ByVal StoreID As Integer, ByVal CompID As Integer, ByVal BranchNo As Integer)
        Dim Result As Object
        Dim ConnectionString As String
        ConnectionString = ConStr
        Dim Conn As New SqlConnection(ConnectionString)
        Dim cmd As New SqlCommand()
        cmd.Connection = Conn
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_Delete_Store"
        cmd.Parameters.AddWithValue("@StoreID", StoreID)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchNo", BranchNo)
        Try
            Conn.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception

        Finally
            If (Conn.State = ConnectionState.Open) Then
                Conn.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns every result set of SP_SelectAll_StoreInformations for the company and branch, one
    ''' DataTable per result set.
    ''' </summary>
    Public Shared Function GetAll_StoreInformations(ByVal CompID As Integer, ByVal BranchID As Integer, ByVal User_ID As Integer) As DataSet
        Dim ConnectionString As String
        ConnectionString = ConStr
        Dim Conn As New SqlConnection(ConnectionString)
        Dim cmd As New SqlCommand
        Dim ds As New DataSet

        Dim da As New SqlDataAdapter
        cmd.Connection = Conn
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_SelectAll_StoreInformations"
        Try

            cmd.Parameters.AddWithValue("@CompID", CompID)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            da.SelectCommand = cmd
            ' The connection is still closed here, so Fill opens it, runs the procedure and closes
            ' it again.
            da.Fill(ds)
            Conn.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception

        Finally
            If (Conn.State = ConnectionState.Open) Then
                Conn.Close()
            End If
        End Try
        ' If an exception was caught, the DataSet is returned as it stood, possibly empty or
        ' partly filled.
        Return ds
    End Function


    ''' <summary>
    ''' Returns True only when the user's group number equals CompanyAdministrators (6). For
    ''' example, a User_Group_no of 6 gives True and 5 gives False. Fill opens and closes the
    ''' connection itself.
    ''' </summary>
    Public Shared Function CheckUserSupperAdmin(ByVal BranchID As Integer, ByVal CompID As Integer, ByVal User_ID As Integer) As Boolean

        Try
            Dim ConnectionString As String
            ConnectionString = ConStr
            Dim Conn As New SqlConnection(ConnectionString)
            Dim cmd As New SqlCommand
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter
            cmd.Connection = Conn
            cmd.CommandType = CommandType.Text
            cmd.CommandText = "select User_Group_no from users where CompID = @CompID  and BranchID= @BranchID   and [Users_ID]  = @User_ID  "
            cmd.Parameters.AddWithValue("@User_ID", User_ID)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            cmd.Parameters.AddWithValue("@CompID", CompID)
            da.SelectCommand = cmd
            da.Fill(dt)
            If Not IsNothing(dt) Then
                ' When no user matches the three keys, control falls through to End Function and
                ' the Boolean default False is returned.
                If dt.Rows.Count > 0 Then
                    ' Only the first row is examined if several users match. IIf evaluates both
                    ' branches, which is harmless here because both are constants.
                    Return IIf(dt.Rows(0)(0) = UsersType.CompanyAdministrators, True, False)
                End If
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the result sets of SP_Select_StoreInformations_ByID for one store. There is no Try
    ''' block, so connection and SQL errors propagate to the caller, unlike most methods in this
    ''' class.
    ''' </summary>
    Public Shared Function SelectStoreInformations_ByID(ByVal StoreID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet
        Dim ConnectionString As String
        ConnectionString = ConStr
        Dim Conn As New SqlConnection(ConnectionString)
        Dim cmd As New SqlCommand
        Dim ds As New DataSet
        Dim da As New SqlDataAdapter
        cmd.Connection = Conn
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_Select_StoreInformations_ByID"
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        cmd.Parameters.AddWithValue("@StoreID", StoreID)
        da.SelectCommand = cmd
        da.Fill(ds)
        Return ds
    End Function

    Public Shared Function SelectLastSrl_Store(ByVal CompID, ByVal BranchID) As Integer
        Dim ConnectionString As String
        ConnectionString = ConStr
        Dim Conn As New SqlConnection(ConnectionString)
        Dim cmd As New SqlCommand()
        Dim LastDeclandNo As Integer
        cmd.Connection = Conn
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_GetLastSrl_Store"
        ' LastDeclandNo is still 0 here; it only gives the output parameter an int type before the
        ' procedure overwrites it.
        cmd.Parameters.AddWithValue("@StoreID", LastDeclandNo)
        cmd.Parameters("@StoreID").Direction = ParameterDirection.Output
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        Try
            Conn.Open()
            cmd.ExecuteScalar()
            ' Output parameter values are available only after the command finishes, so this read
            ' must follow the execute call.
            LastDeclandNo = CInt(cmd.Parameters("@StoreID").Value)
            Return LastDeclandNo
        Catch ex As Exception

        Finally
            If (Conn.State = ConnectionState.Open) Then
                Conn.Close()
            End If
        End Try

    End Function
    Public Shared Function CheckStoreChild(ByVal StoreID As Integer) As Integer
        Dim ConnectionString As String
        ConnectionString = ConStr
        Dim Conn As New SqlConnection(ConnectionString)
        Dim cmd As New SqlCommand()
        Dim Result As Integer
        cmd.Connection = Conn
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_CheckStoreChild"
        cmd.Parameters.AddWithValue("@StoreNo", StoreID)
        cmd.Parameters.AddWithValue("ReturnValue", Result)
        cmd.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            Conn.Open()
            cmd.ExecuteNonQuery()
            Result = CInt(cmd.Parameters("ReturnValue").Value)
            Return Result
        Catch ex As Exception

        Finally
            If (Conn.State = ConnectionState.Open) Then
                Conn.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Returns the listed columns of every store except the given one, with no company or branch
    ''' filter. CommandType stays at its default, Text, and Fill manages the connection.
    ''' </summary>
    Public Shared Function SelectAllStoreWithOutSelected(ByVal StoreID As Integer) As DataTable
        Dim ConnectionString As String
        ConnectionString = ConStr
        Dim Conn As New SqlConnection(ConnectionString)
        Dim cmd As New SqlCommand
        Dim dt As New DataTable
        Dim adpPrv As New SqlDataAdapter
        cmd.Connection = Conn
        cmd.CommandText = "SELECT     Store_ID, Store_AName, Store_EName, Store_Address, Store_Phone1, Store_Phone2, Store_Notes,CostAccount " &
                           "   FROM Stores  WHERE     (Store_ID <> @Store_ID)"
        cmd.Parameters.AddWithValue("@Store_ID", StoreID)
        adpPrv.SelectCommand = cmd
        adpPrv.Fill(dt)
        Return dt


    End Function

    Public Shared Function SelectAllStoreFromBranch(ByVal StoreID As Integer, ByVal BranchNo As Integer, ByVal LocalBranchNo As Integer) As DataTable
        Dim ConnectionString As String
        ConnectionString = ConStr
        Dim Conn As New SqlConnection(ConnectionString)
        Dim cmd As New SqlCommand
        Dim dt As New DataTable
        Dim adpPrv As New SqlDataAdapter
        cmd.Connection = Conn
        cmd.CommandText = "SELECT     Store_ID, Store_AName, Store_EName " &
                           "   FROM Stores  WHERE BranchNo = @BranchNo  AND (Store_ID <> @Store_ID or  BranchNo <> @LocalBranchNo  )  "
        cmd.Parameters.AddWithValue("@Store_ID", StoreID)
        cmd.Parameters.AddWithValue("@BranchNo", BranchNo)
        cmd.Parameters.AddWithValue("@LocalBranchNo", LocalBranchNo)
        adpPrv.SelectCommand = cmd
        adpPrv.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Lists stores of one branch with their sales and purchase flags, or of every branch when
    ''' BranchNo is -1. No company filter is applied.
    ''' </summary>
    Public Shared Function SelectAllBranchStore(ByVal BranchNo As Integer) As DataTable
        Dim ConnectionString As String
        ConnectionString = ConStr
        Dim Conn As New SqlConnection(ConnectionString)
        Dim cmd As New SqlCommand
        Dim dt As New DataTable
        Dim adpPrv As New SqlDataAdapter
        cmd.Connection = Conn
        cmd.CommandText = "SELECT     Store_ID, Store_AName, Store_EName,SalesStore,PurchasesStore " &
                           "   FROM Stores  WHERE    BranchNo = @BranchNo or @BranchNo =-1 "
        cmd.Parameters.AddWithValue("@BranchNo", BranchNo)
        adpPrv.SelectCommand = cmd
        adpPrv.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Sub-categories of one company, limited to a branch or to all branches when BranchID is -1,
    ''' ordered by Cat_No and then Sub_Cat_ADesc. The parameters are untyped, so their SQL types
    ''' come from the runtime values.
    ''' </summary>
    Public Shared Function SelectAll_CategoriesInformations(ByVal CompID, ByVal BranchID) As DataSet

        Dim ConnectionString As String
        ConnectionString = ConStr
        Dim Conn As New SqlConnection(ConnectionString)
        Dim cmd As New SqlCommand
        Dim ds As New DataSet
        Dim da As New SqlDataAdapter
        cmd.Connection = Conn
        cmd.CommandType = CommandType.Text
        cmd.CommandText = "SELECT * FROM SubCategories  where CompID = @CompID and (BranchID = @BranchID or @BranchID =-1) ORDER BY Cat_No ASC, Sub_Cat_ADesc ASC"
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        da.SelectCommand = cmd
        da.Fill(ds)
        Return ds

    End Function

    ''' <summary>
    ''' Main categories of one company, with the same -1 branch rule, ordered by Cat_ID and then
    ''' Cat_ADesc.
    ''' </summary>
    Public Shared Function SelectAll_MainCategoriesInformations(ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet

        Dim ConnectionString As String
        ConnectionString = ConStr
        Dim Conn As New SqlConnection(ConnectionString)
        Dim cmd As New SqlCommand
        Dim ds As New DataSet
        Dim da As New SqlDataAdapter
        cmd.Connection = Conn
        cmd.CommandType = CommandType.Text
        cmd.CommandText = "SELECT * FROM MainCategories where  CompID=@CompID and (BranchID=@BranchID or @BranchID=-1 )ORDER BY Cat_ID ASC, Cat_ADesc ASC"
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        da.SelectCommand = cmd
        da.Fill(ds)
        Return ds

    End Function


    ''' <summary>
    ''' By default returns the sub-categories under main category M_No, filtered by company and
    ''' branch with -1 meaning all branches.
    ''' </summary>
    Public Shared Function SelectAll_CategoriesInformationsByID(ByVal M_No As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet

        Dim ConnectionString As String
        ConnectionString = ConStr
        Dim Conn As New SqlConnection(ConnectionString)
        Dim cmd As New SqlCommand
        Dim ds As New DataSet
        Dim da As New SqlDataAdapter
        cmd.Connection = Conn
        cmd.CommandType = CommandType.Text

        cmd.CommandText = "SELECT * FROM SubCategories where  Cat_No=@Cat_No  and CompID=@CompID and (BranchID = @BranchID or @BranchID=-1 ) ORDER BY Cat_No ASC, Sub_Cat_ADesc ASC"


        ' In scale mode the query keeps only sub-categories that have at least one product with
        ' IsScale = 1. DISTINCT collapses the repeated rows produced when several such products
        ' share a sub-category. The company and branch filters then apply to the products, not the
        ' sub-category rows.
        If IsScale = True Then
            cmd.CommandText = "SELECT DISTINCT  Sub.* FROM SubCategories Sub INNER JOIN Products Pro on Sub.Sub_Cat_ID = Pro.P_SubCat_No WHERE  Sub.Cat_No=@Cat_No  And Pro.IsScale = 1 and Pro.CompID=@CompID and (Pro.BranchID = @BranchID or @BranchID=-1)ORDER BY Sub.Cat_No ASC, Sub.Sub_Cat_ADesc ASC "
            ' The flag is cleared before the query runs, so even if Fill throws, the next call
            ' uses the default query unless the caller sets IsScale again.
            IsScale = False
        End If

        ' Both query variants use the same three parameter names, so the parameters can be added
        ' after the text is chosen.
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        cmd.Parameters.AddWithValue("@Cat_No", M_No)
        da.SelectCommand = cmd
        da.Fill(ds)
        Return ds

    End Function

    ''' <summary>
    ''' Stores not flagged as sales stores for a company and branch, with -1 meaning all branches.
    ''' Under SQL comparison rules, rows whose salesstore is NULL also fail salesstore &lt;&gt; 1
    ''' and are left out.
    ''' </summary>
    Public Shared Function SelectStorePur(ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet

        Dim ConnectionString As String
        ConnectionString = ConStr
        Dim Conn As New SqlConnection(ConnectionString)
        Dim cmd As New SqlCommand
        Dim ds As New DataSet
        Dim da As New SqlDataAdapter
        cmd.Connection = Conn
        cmd.CommandType = CommandType.Text
        cmd.CommandText = "select * from stores where salesstore <> 1  and (BranchNo = @BranchID or @BranchID=-1) and CompID = @CompID"

        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        da.SelectCommand = cmd
        da.Fill(ds)
        Return ds

    End Function
    ''' <summary>
    ''' Sales stores of a company and branch, with -1 meaning all branches. Although named ds, the
    ''' result is a single DataTable.
    ''' </summary>
    Public Shared Function GetAll_StoreInformationsBySalesStore(ByVal StoreID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Dim ConnectionString As String
        ConnectionString = ConStr
        Dim Conn As New SqlConnection(ConnectionString)
        Dim cmd As New SqlCommand
        Dim ds As New DataTable
        Dim da As New SqlDataAdapter
        cmd.Connection = Conn
        cmd.CommandType = CommandType.Text
        Dim Condtion As String = ""
        ' A positive StoreID narrows the result to one store. For example, 7 appends "And Store_ID
        ' = 7" after the CompID condition, while 0 or a negative value leaves all sales stores.
        If StoreID > 0 Then
            Condtion = " And Store_ID = " & StoreID
        End If
        cmd.CommandText = "SELECT * FROM stores where salesstore = 1 and (BranchNo = @BranchID or @BranchID=-1 )and CompID = @CompID " & Condtion
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        da.SelectCommand = cmd
        da.Fill(ds)
        Return ds
    End Function

    ''' <summary>
    ''' Returns every store whose Store_ID differs from StoreID, across all companies and branches.
    ''' The Finally block is empty, so exceptions reach the caller.
    ''' </summary>
    Public Shared Function GetStoresByID(ByVal StoreID As Integer) As DataSet
        Dim ds As New DataSet
        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Try
            Dim da As New SqlDataAdapter()
            cmd.Connection = con
            cmd.CommandText = "SELECT * FROM stores where Store_ID <> " & StoreID & ""
            cmd.Parameters.AddWithValue("@StoreID", StoreID)
            da.SelectCommand = cmd
            da.Fill(ds)
        Finally
        End Try
        Return ds
    End Function
    ''' <summary>
    ''' Picks a purchase store. If any store anywhere is flagged PurchasesStore = 1, one such store
    ''' is returned regardless of branch or company; otherwise it returns a store from the given
    ''' branch and company. TOP 1 has no ORDER BY, so SQL Server does not guarantee which qualifying
    ''' row is chosen.
    ''' </summary>
    Public Shared Function SelectPurchaseStore(ByVal BranchNo As Integer, CompID As Integer) As Integer
        Dim ConnectionString As String
        ConnectionString = ConStr
        Dim Conn As New SqlConnection(ConnectionString)
        Dim cmd As New SqlCommand
        Dim da As New SqlDataAdapter
        Dim DT As New DataTable
        Try
            cmd.Connection = Conn

            cmd.CommandText = "IF EXISTS (SELECT TOP 1 Store_ID FROM Stores WHERE PurchasesStore = 1 AND Store_ID IS NOT NULL) SELECT TOP 1 Store_ID FROM Stores WHERE PurchasesStore = 1 AND Store_ID IS NOT NULL ELSE SELECT TOP 1 Store_ID FROM Stores WHERE BranchNo = @BranchNo AND CompID = @CompID"
            cmd.Parameters.AddWithValue("@BranchNo", BranchNo)
            cmd.Parameters.AddWithValue("@CompID", CompID)
            da.SelectCommand = cmd
            If Conn.State = ConnectionState.Closed Then

                Conn.Open()
            End If
            cmd.ExecuteScalar()
            ' Fill uses the connection that is already open and leaves it open, which is why
            ' Finally closes it unconditionally.
            da.Fill(DT)
            If DT.Rows.Count > 0 Then
                ' Store_ID can be NULL only through the ELSE branch of the query; Convert.ToInt32
                ' then throws on DBNull, the exception is caught and -1 is returned. -1 is also
                ' returned when no store exists at all.
                Return Convert.ToInt32(DT.Rows(0)("Store_ID"))
            Else
                Return -1
            End If
        Catch ex As Exception
            Return -1
        Finally
            Conn.Close()
        End Try
    End Function


End Class
