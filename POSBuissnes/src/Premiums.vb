' Reads and writes instalment plans and their instalment rows in SQL Server. Every insert and
' update, and several reads, go through the one stored procedure SP_Premium, whose @Type argument
' picks the action; the other reads and _SlaveDelete send inline SQL instead. Instalment rows
' point at their plan through MasterID and carry a Payback flag, and the date-range queries split
' on that flag: 0 in three of them and 1 in _GetPremiumsNotPayBak. No state is shared between
' calls, because each method builds its own connection and command, so the methods can be called
' in any order.
Imports System.Data.SqlClient

''' <summary>
''' Shared data-access helpers for instalment plans (Tbl_Premiums) and their instalments
''' (Tbl_SlavePremium). Each call opens its own connection. On any exception the method returns
''' Nothing instead of throwing, so callers must check for Nothing; _MasterInsert and _SlaveInsert
''' pass the exception on instead.
''' </summary>
Public Class Premiums

    Public Shared Function _MasterInsert(CustomerID As Integer, PremiumDate As Date, FirstPaid As Double, PaidValue As Double, PremiumCounts As Double, PremiumValue As Double, VoucherNo As String)


        ' Open is the first statement inside Try, so if it fails the connection is never Open and
        ' the Finally check skips Close.
        Dim conn As SqlConnection = New SqlConnection(CSModule.ConStr)
        Dim command As SqlCommand = New SqlCommand()
        command.Connection = conn
        Dim val As Integer = -1
        command.CommandType = CommandType.StoredProcedure
        command.CommandText = "SP_Premium"

        ' @Type is the value SP_Premium uses to pick which action to run; the remaining parameters
        ' are the ones that action reads.
        command.Parameters.AddWithValue("@Type", "InsertMaster")
        command.Parameters.AddWithValue("@CustomerID", CustomerID)
        command.Parameters.AddWithValue("@PremiumDate", PremiumDate)
        command.Parameters.AddWithValue("@FirstPaid", FirstPaid)
        command.Parameters.AddWithValue("@PaidValue", PaidValue)
        command.Parameters.AddWithValue("@PremiumCounts", PremiumCounts)
        command.Parameters.AddWithValue("@PremiumValue", PremiumValue)
        command.Parameters.AddWithValue("@VoucherNo", VoucherNo)

        Try
            conn.Open()
            ' Returns the first column of the first row that SP_Premium yields for InsertMaster.
            ' If no row comes back, CInt(Nothing) gives 0; a DBNull value throws to the caller.
            val = CInt(command.ExecuteScalar())

            Return val

        Catch ex As Exception
            Throw
        Finally
            If conn.State = ConnectionState.Open Then conn.Close()
        End Try

    End Function
    Public Shared Function _MasterUpdate(ID As Integer, CustomerID As Integer, PremiumDate As Date, FirstPaid As Double, PaidValue As Double, PremiumCounts As Double, PremiumValue As Double, VoucherNo As String)

        Dim conn As SqlConnection = New SqlConnection(CSModule.ConStr)
        Dim command As SqlCommand = New SqlCommand()
        command.Connection = conn
        Dim val As Integer = -1
        command.CommandType = CommandType.StoredProcedure
        command.CommandText = "SP_Premium"
        command.Parameters.AddWithValue("@Type", "UpdateMaster")
        command.Parameters.AddWithValue("@ID", ID)
        command.Parameters.AddWithValue("@CustomerID", CustomerID)
        command.Parameters.AddWithValue("@PremiumDate", PremiumDate)
        command.Parameters.AddWithValue("@FirstPaid", FirstPaid)
        command.Parameters.AddWithValue("@PaidValue", PaidValue)
        command.Parameters.AddWithValue("@PremiumCounts", PremiumCounts)
        command.Parameters.AddWithValue("@PremiumValue", PremiumValue)
        command.Parameters.AddWithValue("@VoucherNo", VoucherNo)

        Try
            conn.Open()
            val = command.ExecuteNonQuery()

            Return val

        Catch ex As Exception

        Finally
            If conn.State = ConnectionState.Open Then conn.Close()
        End Try

    End Function

    Public Shared Function _SlaveInsert(MasterID As Integer, PremiumDate As Date, PremiumValue As Double, Payback As Double)

        Dim conn As SqlConnection = New SqlConnection(CSModule.ConStr)
        Dim command As SqlCommand = New SqlCommand()
        Dim val As Integer = -1
        command.Connection = conn
        command.CommandType = CommandType.StoredProcedure
        command.CommandText = "SP_Premium"
        command.Parameters.AddWithValue("@Type", "InsertSlave")
        command.Parameters.AddWithValue("@MasterID", MasterID)
        command.Parameters.AddWithValue("@SlavePremiumDate", PremiumDate)
        command.Parameters.AddWithValue("@SlavePremiumValue", PremiumValue)
        command.Parameters.AddWithValue("@Payback", Payback)
        Try
            conn.Open()
            val = CInt(command.ExecuteScalar())

            Return val

        Catch ex As Exception
            Throw
        Finally
            If conn.State = ConnectionState.Open Then conn.Close()
        End Try

    End Function
    Public Shared Function _SlaveUpdate(ID As Integer, MasterID As Integer, PremiumDate As Date, PremiumValue As Double, Payback As Double)

        Dim conn As SqlConnection = New SqlConnection(CSModule.ConStr)
        Dim command As SqlCommand = New SqlCommand()
        Dim val As Integer = -1
        command.Connection = conn
        command.CommandType = CommandType.StoredProcedure
        command.CommandText = "SP_Premium"
        command.Parameters.AddWithValue("@Type", "UpdateSlave")
        command.Parameters.AddWithValue("@SlaveID", ID)
        command.Parameters.AddWithValue("@MasterID", MasterID)
        command.Parameters.AddWithValue("@SlavePremiumDate", PremiumDate)
        command.Parameters.AddWithValue("@SlavePremiumValue", PremiumValue)
        command.Parameters.AddWithValue("@Payback", Payback)
        Try
            conn.Open()
            val = command.ExecuteNonQuery()

            Return val

        Catch ex As Exception

        Finally
            If conn.State = ConnectionState.Open Then conn.Close()
        End Try

    End Function
    Public Shared Function _SlaveDelete(ID As Integer, MasterID As Integer)

        Dim conn As SqlConnection = New SqlConnection(CSModule.ConStr)
        Dim command As SqlCommand = New SqlCommand()
        Dim val As Integer = -1
        command.Connection = conn
        command.CommandType = CommandType.Text
        command.CommandText = "delete from Tbl_SlavePremium where  MasterID=@MasterID and PremiumValue=0"
        command.Parameters.AddWithValue("@SlaveID", ID)
        command.Parameters.AddWithValue("@MasterID", MasterID)
        Try
            conn.Open()
            val = command.ExecuteNonQuery()

            Return val

        Catch ex As Exception

        Finally
            If conn.State = ConnectionState.Open Then conn.Close()
        End Try

    End Function
    ''' <summary>
    ''' Lists plans with their unpaid (Payback = 0) instalments inside the date range. The arguments
    ''' are untyped, so the comparisons and conversions are late-bound. With late binding a numeric
    ''' CustID of 0 also equals Nothing, so both Nothing and 0 become -1, which the WHERE clause
    ''' treats as all customers.
    ''' </summary>
    Public Shared Function _GetMasterPremiums(CustID, FromDate, ToDate) As DataTable

        Try
            Dim conn As SqlConnection = New SqlConnection(CSModule.ConStr)
            Dim command As SqlCommand = New SqlCommand()
            Dim table As DataTable = New DataTable()
            Dim adapter As SqlDataAdapter = New SqlDataAdapter()
            command.Connection = conn

            If CustID = Nothing Then CustID = -1
            command.CommandType = CommandType.Text
            ' The WHERE clause repeats the date test on SP columns, and a plan with no matching
            ' instalment has NULL there and fails BETWEEN, so such plans drop out despite the LEFT
            ' JOIN. Grouping includes SP.PremiumDate, so a plan yields one row per instalment
            ' date, with PremiumValue2 summing that date's values. Example: instalments of 50 and
            ' 30 on one date and 20 on another give two rows, 80 and 20.
            command.CommandText = "" +
                                "  select Pre.ID ,Cust.Cust_Name ,Cust.Cust_Phone, cast(SP.PremiumDate as date)  as PremiumDate ,Pre.FirstPaid, " +
                                "Pre.PremiumCounts AS PremiumCounts ,Pre.VoucherNo , Pre.PaidValue, Pre.PremiumValue,Pre.CustomerID AS CustID  , " +
                                "ISNULL (SUM ( SP.PremiumValue),0) AS PremiumValue2 FROM  Tbl_Premiums Pre INNER JOIN Customers Cust ON Pre.CustomerID = Cust.Cust_ID " +
                                "left JOIN Tbl_SlavePremium SP ON SP .MasterID = Pre.ID and SP.Payback = 0 and convert(date,SP.PremiumDate ,103) BETWEEN   @FromDate and @ToDate " +
                                "WHERE (CustomerID = @CustomerID OR @CustomerID =-1 ) AND convert(date,SP.PremiumDate ,103) BETWEEN   @FromDate and @ToDate" +
                                " GROUP BY SP.MasterID  ,Pre.ID ,Cust.Cust_Name ,Cust.Cust_Phone, SP.PremiumDate ,Pre.FirstPaid,Pre.PremiumCounts ,Pre.VoucherNo , Pre.PaidValue, Pre.PremiumValue,Pre.CustomerID  ORDER BY Cust.Cust_Name "

            command.Parameters.AddWithValue("@CustomerID", CustID)
            ' The dates travel as strings that SQL Server must convert under its own date format
            ' setting. CDate parses a string argument with the current culture. In a custom format
            ' string, '/' stands for the current culture's date separator.
            command.Parameters.AddWithValue("@FromDate", CDate(FromDate).ToString("MM/dd/yyyy"))
            command.Parameters.AddWithValue("@ToDate", CDate(ToDate).ToString("MM/dd/yyyy"))
            adapter.SelectCommand = command
            adapter.Fill(table)
            adapter.Dispose()

            Return table

        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Uses the same joins, filters and -1 rule as _GetMasterPremiums, but selects only plan ID,
    ''' customer name and CustID. DISTINCT merges the per-date rows that the grouping produces, so
    ''' each plan with at least one unpaid instalment in range appears once.
    ''' </summary>
    Public Shared Function GetCustomorPremums(CustID, FromDate, ToDate) As DataTable

        Try
            Dim conn As SqlConnection = New SqlConnection(CSModule.ConStr)
            Dim command As SqlCommand = New SqlCommand()
            Dim table As DataTable = New DataTable()
            Dim adapter As SqlDataAdapter = New SqlDataAdapter()
            command.Connection = conn

            If CustID = Nothing Then CustID = -1
            command.CommandType = CommandType.Text
            command.CommandText = "" +
                                " select DISTINCT Pre.ID ,Cust.Cust_Name,  Pre.CustomerID AS CustID FROM  Tbl_Premiums Pre INNER JOIN Customers Cust ON Pre.CustomerID = Cust.Cust_ID " +
                                "left JOIN Tbl_SlavePremium SP ON SP .MasterID = Pre.ID and SP.Payback = 0 and convert(date,SP.PremiumDate ,103) BETWEEN   @FromDate and @ToDate " +
                                "WHERE (CustomerID = @CustomerID OR @CustomerID =-1 ) AND convert(date,SP.PremiumDate ,103) BETWEEN   @FromDate and @ToDate" +
                                " GROUP BY SP.MasterID  ,Pre.ID ,Cust.Cust_Name ,Cust.Cust_Phone, SP.PremiumDate ,Pre.FirstPaid,Pre.PremiumCounts ,Pre.VoucherNo , Pre.PaidValue, Pre.PremiumValue,Pre.CustomerID  ORDER BY Cust.Cust_Name "

            command.Parameters.AddWithValue("@CustomerID", CustID)
            command.Parameters.AddWithValue("@FromDate", CDate(FromDate).ToString("MM/dd/yyyy"))
            command.Parameters.AddWithValue("@ToDate", CDate(ToDate).ToString("MM/dd/yyyy"))
            adapter.SelectCommand = command
            adapter.Fill(table)
            adapter.Dispose()

            Return table

        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Same query shape as _GetMasterPremiums, but it joins instalments with Payback = 1.
    ''' PremiumDate comes back as dd/mm/yyyy text (style 103). CommandType is left at its Text
    ''' default. CustID is not mapped to -1, so the caller must pass -1 to get all customers. The
    ''' dates are bound as whatever values the caller supplies.
    ''' </summary>
    Public Shared Function _GetPremiumsNotPayBak(CustID, FromDate, ToDate) As DataTable

        Try
            Dim conn As SqlConnection = New SqlConnection(CSModule.ConStr)
            Dim command As SqlCommand = New SqlCommand()
            Dim table As DataTable = New DataTable()
            Dim adapter As SqlDataAdapter = New SqlDataAdapter()
            command.Connection = conn


            command.CommandText = "" +
                                "  select Pre.ID ,Cust.Cust_Name ,Cust.Cust_Phone,convert (varchar(50), SP.PremiumDate ,103) as PremiumDate ,Pre.FirstPaid, " +
                                "Pre.PremiumCounts AS PremiumCounts ,Pre.VoucherNo , Pre.PaidValue, Pre.PremiumValue,Pre.CustomerID AS CustID  , " +
                                "ISNULL (SUM ( SP.PremiumValue),0) AS PremiumValue2 FROM  Tbl_Premiums Pre INNER JOIN Customers Cust ON Pre.CustomerID = Cust.Cust_ID " +
                                "left JOIN Tbl_SlavePremium SP ON SP .MasterID = Pre.ID and SP.Payback = 1 and convert(date,SP.PremiumDate ,103) BETWEEN   @FromDate and @ToDate " +
                                "WHERE (CustomerID = @CustomerID OR @CustomerID =-1 ) AND convert(date,SP.PremiumDate ,103) BETWEEN   @FromDate and @ToDate" +
                                " GROUP BY SP.MasterID  ,Pre.ID ,Cust.Cust_Name ,Cust.Cust_Phone, SP.PremiumDate ,Pre.FirstPaid,Pre.PremiumCounts ,Pre.VoucherNo , Pre.PaidValue, Pre.PremiumValue,Pre.CustomerID  ORDER BY Cust.Cust_Name "

            command.Parameters.AddWithValue("@CustomerID", CustID)
            command.Parameters.AddWithValue("@FromDate", FromDate)
            command.Parameters.AddWithValue("@ToDate", ToDate)
            adapter.SelectCommand = command
            adapter.Fill(table)
            adapter.Dispose()

            Return table

        Catch ex As Exception

        End Try

    End Function

    Public Shared Function _GetSlavePremiums(MasterID) As DataTable

        Try
            Dim conn As SqlConnection = New SqlConnection(CSModule.ConStr)
            Dim command As SqlCommand = New SqlCommand()
            Dim table As DataTable = New DataTable()
            Dim adapter As SqlDataAdapter = New SqlDataAdapter()
            command.Connection = conn

            command.CommandType = CommandType.StoredProcedure
            command.CommandText = "SP_Premium"
            command.Parameters.AddWithValue("@Type", "GetSlavePremiums")
            command.Parameters.AddWithValue("@ID", MasterID)
            adapter.SelectCommand = command
            adapter.Fill(table)
            adapter.Dispose()

            Return table

        Catch ex As Exception

        End Try

    End Function
    Public Shared Function _GetTotalValue(CustomerNo) As DataTable

        Try
            Dim conn As SqlConnection = New SqlConnection(CSModule.ConStr)
            Dim command As SqlCommand = New SqlCommand()
            Dim table As DataTable = New DataTable()
            Dim adapter As SqlDataAdapter = New SqlDataAdapter()
            command.Connection = conn

            command.CommandType = CommandType.StoredProcedure
            command.CommandText = "SP_Premium"
            command.Parameters.AddWithValue("@Type", "GetTotalValue")
            command.Parameters.AddWithValue("@CustomerID", CustomerNo)
            adapter.SelectCommand = command
            adapter.Fill(table)
            adapter.Dispose()

            Return table

        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' The argument order is start date, end date, then customer, unlike the other range readers.
    ''' The dates are handed to the procedure unformatted, so their SQL type follows the runtime
    ''' type of the values passed in.
    ''' </summary>
    Public Shared Function _GetPremiumForRptBydateAndCust(StartDate, EndDate, CustomerNo) As DataTable

        Try
            Dim conn As SqlConnection = New SqlConnection(CSModule.ConStr)
            Dim command As SqlCommand = New SqlCommand()
            Dim table As DataTable = New DataTable()
            Dim adapter As SqlDataAdapter = New SqlDataAdapter()
            command.Connection = conn

            command.CommandType = CommandType.StoredProcedure
            command.CommandText = "SP_Premium"
            command.Parameters.AddWithValue("@Type", "GetPremiumForRptBydateAndCust")
            command.Parameters.AddWithValue("@CustomerID", CustomerNo)
            command.Parameters.AddWithValue("@FromDate", StartDate)
            command.Parameters.AddWithValue("@ToDate", EndDate)
            adapter.SelectCommand = command
            adapter.Fill(table)
            adapter.Dispose()

            Return table

        Catch ex As Exception

        End Try

    End Function

    Public Shared Function _GetMasterPremiumsMainCustumers(CustID, FromDate, ToDate) As DataTable

        Try
            Dim conn As SqlConnection = New SqlConnection(CSModule.ConStr)
            Dim command As SqlCommand = New SqlCommand()
            Dim table As DataTable = New DataTable()
            Dim adapter As SqlDataAdapter = New SqlDataAdapter()
            command.Connection = conn

            If CustID = Nothing Then CustID = -1
            command.CommandType = CommandType.Text
            command.CommandText = "" +
                                "  select Pre.ID ,Cust.Cust_Name ,Cust.Cust_Phone,cast( SP.PremiumDate as date) as PremiumDate ,Pre.FirstPaid, " +
                                "Pre.PremiumCounts AS PremiumCounts ,Pre.VoucherNo , Pre.PaidValue, Pre.PremiumValue,Pre.CustomerID AS CustID  , " +
                                "ISNULL (SUM ( SP.PremiumValue),0) AS PremiumValue2 FROM  Tbl_Premiums Pre INNER JOIN Customers Cust ON Pre.CustomerID = Cust.Cust_ID " +
            "left JOIN Tbl_SlavePremium SP ON SP .MasterID = Pre.ID and SP.Payback = 0 and convert(date,SP.PremiumDate ,103) BETWEEN   @FromDate and @ToDate " +
            "WHERE (Cust.Cust_Grp_No = @CustomerID OR @CustomerID =-1 ) AND convert(date,SP.PremiumDate ,103) BETWEEN   @FromDate and @ToDate" +
                                " GROUP BY SP.MasterID  ,Pre.ID ,Cust.Cust_Name ,Cust.Cust_Phone, SP.PremiumDate ,Pre.FirstPaid,Pre.PremiumCounts ,Pre.VoucherNo , Pre.PaidValue, Pre.PremiumValue,Pre.CustomerID  ORDER BY Cust.Cust_Name "

            command.Parameters.AddWithValue("@CustomerID", CustID)
            command.Parameters.AddWithValue("@FromDate", CDate(FromDate).ToString("MM/dd/yyyy"))
            command.Parameters.AddWithValue("@ToDate", CDate(ToDate).ToString("MM/dd/yyyy"))
            adapter.SelectCommand = command
            adapter.Fill(table)
            adapter.Dispose()

            Return table

        Catch ex As Exception

        End Try

    End Function


    ''' <summary>
    ''' Runs a three-statement batch. It copies every plan with a nonzero FirstPaid whose customer
    ''' has no Receipt_Vouchers row at all into table t1, selects t1 and then drops it. Fill loads
    ''' that single SELECT result. If a table t1 already exists, SELECT INTO fails, the Catch
    ''' swallows it and Nothing is returned.
    ''' </summary>
    Public Shared Function GetVouchersWithoutPremum() As DataTable

        Try
            Dim conn As SqlConnection = New SqlConnection(CSModule.ConStr)
            Dim command As SqlCommand = New SqlCommand()
            Dim table As DataTable = New DataTable()
            Dim adapter As SqlDataAdapter = New SqlDataAdapter()
            command.Connection = conn

            command.CommandType = CommandType.Text
            command.CommandText = "" +
                                "  select *         into t1" +
                                "        from Tbl_Premiums tb1" +
                                "        where FirstPaid<>0" +
                                "        and not exists(select * from " +
                                "        Receipt_Vouchers r2" +
                                "       where r2.Receipt_From=tb1.CustomerID" +
                                "       )" +
                                "      select * from t1" +
                                "  drop table t1 "

            adapter.SelectCommand = command
            adapter.Fill(table)
            adapter.Dispose()

            Return table

        Catch ex As Exception

        End Try

    End Function

End Class
Public Class Price
    Public Shared Function EditPrice(price, cat, subcut, Type) As Integer

    End Function


End Class
