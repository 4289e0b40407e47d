' Reads and writes customer instalment plans: one master row per plan, plus slave rows for the
' plan's individual instalments. Most methods call the SP_Premium stored procedure, and the @Type
' parameter picks the branch; two methods run inline SQL instead. Every method builds its own
' SqlConnection from ConStr, so calls share no connection or transaction, and each write commits
' by itself. Writers open the connection and close it in a Finally block. Readers hand the command
' to a SqlDataAdapter, which opens and closes the connection itself during Fill.
Imports POSBuissnes
Imports System.Data.SqlClient
Imports POSDataAccess.SharedModule
Public Class PremiumsData


    ''' <summary>
    ''' Creates a plan master row through the InsertMaster branch. The result is the first column of
    ''' the first row the procedure returns, converted to Integer when it is assigned to i. There is
    ''' no declared return type, so callers receive it as Object.
    ''' </summary>
    Public Shared Function _MasterInsert(ByVal CustomerID As Integer, ByVal PremiumDate As Date, ByVal FirstPaid As Double, ByVal PaidValue As Double, ByVal PremiumCounts As Double, ByVal PremiumValue As Double, ByVal VoucherNo As String)
        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = con
        Dim i As Integer = -1
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_Premium"
        cmd.Parameters.AddWithValue("@Type", "InsertMaster")
        cmd.Parameters.AddWithValue("@CustomerID", CustomerID)
        cmd.Parameters.AddWithValue("@PremiumDate", PremiumDate)
        cmd.Parameters.AddWithValue("@FirstPaid", FirstPaid)
        cmd.Parameters.AddWithValue("@PaidValue", PaidValue)
        cmd.Parameters.AddWithValue("@PremiumCounts", PremiumCounts)
        cmd.Parameters.AddWithValue("@PremiumValue", PremiumValue)
        cmd.Parameters.AddWithValue("@VoucherNo", VoucherNo)


        Try
            con.Open()
            i = cmd.ExecuteScalar()
            Return i
        Catch ex As Exception
            ' Rethrows the original exception with its stack trace; the Finally block still runs
            ' first and closes the connection.
            Throw
        Finally
            ' If Open itself threw, the state is not Open and nothing needs closing.
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns the affected-row count from ExecuteNonQuery; an exception from the call reaches the caller.
    ''' </summary>
    Public Shared Function _MasterUpdate(ByVal ID As Integer, ByVal CustomerID As Integer, ByVal PremiumDate As Date, ByVal FirstPaid As Double, ByVal PaidValue As Double, ByVal PremiumCounts As Double, ByVal PremiumValue As Double, ByVal VoucherNo As String)
        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = con
        Dim i As Integer = -1
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_Premium"
        ' UpdateMaster uses @ID to choose the row; the other values are the same ones
        ' _MasterInsert sends.
        cmd.Parameters.AddWithValue("@Type", "UpdateMaster")
        cmd.Parameters.AddWithValue("@ID", ID)
        cmd.Parameters.AddWithValue("@CustomerID", CustomerID)
        cmd.Parameters.AddWithValue("@PremiumDate", PremiumDate)
        cmd.Parameters.AddWithValue("@FirstPaid", FirstPaid)
        cmd.Parameters.AddWithValue("@PaidValue", PaidValue)
        cmd.Parameters.AddWithValue("@PremiumCounts", PremiumCounts)
        cmd.Parameters.AddWithValue("@PremiumValue", PremiumValue)
        cmd.Parameters.AddWithValue("@VoucherNo", VoucherNo)


        Try
            con.Open()
            i = cmd.ExecuteNonQuery()
            Return i
        Catch ex As Exception
            Throw
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Adds one instalment to plan MasterID. Returns the procedure's first scalar value; any
    ''' exception reaches the caller.
    ''' </summary>
    Public Shared Function _SlaveInsert(ByVal MasterID As Integer, ByVal PremiumDate As Date, ByVal PremiumValue As Double, ByVal Payback As Double)
        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim i As Integer = -1
        cmd.Connection = con
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_Premium"
        cmd.Parameters.AddWithValue("@Type", "InsertSlave")
        cmd.Parameters.AddWithValue("@MasterID", MasterID)
        cmd.Parameters.AddWithValue("@SlavePremiumDate", PremiumDate)
        cmd.Parameters.AddWithValue("@SlavePremiumValue", PremiumValue)
        ' Payback is sent as a Double here but as a Boolean from _SlaveUpdate, so the procedure
        ' gets whatever SQL type AddWithValue infers from each.
        cmd.Parameters.AddWithValue("@Payback", Payback)

        Try
            con.Open()
            i = cmd.ExecuteScalar()
            Return i
        Catch ex As Exception
            Throw
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
    End Function

    Public Shared Function _SlaveUpdate(ByVal ID As Integer, ByVal MasterID As Integer, ByVal PremiumDate As Date, ByVal PremiumValue As Double, ByVal Payback As Boolean)
        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim i As Integer = -1
        cmd.Connection = con
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_Premium"
        cmd.Parameters.AddWithValue("@Type", "UpdateSlave")
        cmd.Parameters.AddWithValue("@SlaveID", ID)
        cmd.Parameters.AddWithValue("@MasterID", MasterID)
        cmd.Parameters.AddWithValue("@SlavePremiumDate", PremiumDate)
        cmd.Parameters.AddWithValue("@SlavePremiumValue", PremiumValue)
        cmd.Parameters.AddWithValue("@Payback", Payback)

        Try
            con.Open()
            i = cmd.ExecuteNonQuery()
            Return i
        Catch ex As Exception
            Throw
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Runs inline SQL rather than the procedure. The WHERE clause filters only on MasterID and a
    ''' zero PremiumValue, so one call can remove several instalment rows; the return value is how
    ''' many were deleted.
    ''' </summary>
    Public Shared Function _SlaveDelete(ByVal ID As Integer, ByVal MasterID As Integer)
        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim i As Integer = -1
        cmd.Connection = con
        cmd.CommandType = CommandType.Text
        cmd.CommandText = "delete from Tbl_SlavePremium where  MasterID=@MasterID and PremiumValue=0"
        cmd.Parameters.AddWithValue("@SlaveID", ID)
        cmd.Parameters.AddWithValue("@MasterID", MasterID)

        Try
            con.Open()
            i = cmd.ExecuteNonQuery()
            Return i
        Catch ex As Exception
            Throw
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Lists plans whose instalments have Payback = 0 and fall within FromDate..ToDate, for one
    ''' customer or for all. The WHERE clause repeats the date test on instalment columns, so a plan
    ''' with no instalment in range produces no row. Grouping by SP.PremiumDate gives one row per
    ''' plan per instalment date, and PremiumValue2 sums that date's values; for example, two
    ''' instalments of 50 on one date give a single row with 100.
    ''' </summary>
    Public Shared Function _GetMasterPremiums(ByVal CustID, ByVal FromDate, ByVal ToDate) As DataTable
        Try
            Dim con As New SqlConnection(ConStr)
            Dim cmd As New SqlCommand
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter
            cmd.Connection = con
            ' A missing customer becomes -1, and the query's "@CustomerID = -1" test then matches
            ' every customer.
            If (CustID = Nothing) Then
                CustID = -1
            End If
            cmd.CommandType = CommandType.Text
            cmd.CommandText = "  select Pre.ID ,Cust.Cust_Name ,Cust.Cust_Phone,convert (varchar(50), SP.PremiumDate ,103) as PremiumDate ,Pre.FirstPaid, Pre.PremiumCounts AS PremiumCounts ,Pre.VoucherNo , Pre.PaidValue, Pre.PremiumValue,Pre.CustomerID AS CustID  , ISNULL (SUM ( SP.PremiumValue),0) AS PremiumValue2 FROM  Tbl_Premiums Pre INNER JOIN Customers Cust ON Pre.CustomerID = Cust.Cust_ID left JOIN Tbl_SlavePremium SP ON SP .MasterID = Pre.ID and SP.Payback = 0 and convert(date,SP.PremiumDate ,103) BETWEEN   @FromDate and @ToDate WHERE (CustomerID = @CustomerID OR @CustomerID =-1 ) AND convert(date,SP.PremiumDate ,103) BETWEEN   @FromDate and @ToDate GROUP BY SP.MasterID  ,Pre.ID ,Cust.Cust_Name ,Cust.Cust_Phone, SP.PremiumDate ,Pre.FirstPaid,Pre.PremiumCounts ,Pre.VoucherNo , Pre.PaidValue, Pre.PremiumValue,Pre.CustomerID  ORDER BY Cust.Cust_Name "

            cmd.Parameters.AddWithValue("@CustomerID", CustID)
            ' Both dates are sent as month-first text, and SQL Server converts them for the
            ' BETWEEN test, so how they are read depends on the session's date format setting.
            cmd.Parameters.AddWithValue("@FromDate", CDate(FromDate).ToString("MM/dd/yyyy"))
            cmd.Parameters.AddWithValue("@ToDate", CDate(ToDate).ToString("MM/dd/yyyy"))

            da.SelectCommand = cmd
            da.Fill(dt)
            Return dt
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Same query as _GetMasterPremiums, except that it joins instalments with Payback = 1. CustID
    ''' and both dates go over unchanged, so the caller must pass -1 itself to mean all customers.
    ''' No CommandType is set, so the default Text applies.
    ''' </summary>
    Public Shared Function _GetPremiumsNotPayBak(ByVal CustID, ByVal FromDate, ByVal ToDate) As DataTable
        Try
            Dim con As New SqlConnection(ConStr)
            Dim cmd As New SqlCommand
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter
            cmd.Connection = con

            cmd.CommandText = "  select Pre.ID ,Cust.Cust_Name ,Cust.Cust_Phone,convert (varchar(50), SP.PremiumDate ,103) as PremiumDate ,Pre.FirstPaid, Pre.PremiumCounts AS PremiumCounts ,Pre.VoucherNo , Pre.PaidValue, Pre.PremiumValue,Pre.CustomerID AS CustID  , ISNULL (SUM ( SP.PremiumValue),0) AS PremiumValue2 FROM  Tbl_Premiums Pre INNER JOIN Customers Cust ON Pre.CustomerID = Cust.Cust_ID left JOIN Tbl_SlavePremium SP ON SP .MasterID = Pre.ID and SP.Payback = 1 and convert(date,SP.PremiumDate ,103) BETWEEN   @FromDate and @ToDate WHERE (CustomerID = @CustomerID OR @CustomerID =-1 ) AND convert(date,SP.PremiumDate ,103) BETWEEN   @FromDate and @ToDate GROUP BY SP.MasterID  ,Pre.ID ,Cust.Cust_Name ,Cust.Cust_Phone, SP.PremiumDate ,Pre.FirstPaid,Pre.PremiumCounts ,Pre.VoucherNo , Pre.PaidValue, Pre.PremiumValue,Pre.CustomerID  ORDER BY Cust.Cust_Name "

            cmd.Parameters.AddWithValue("@CustomerID", CustID)
            cmd.Parameters.AddWithValue("@FromDate", FromDate)
            cmd.Parameters.AddWithValue("@ToDate", ToDate)

            da.SelectCommand = cmd
            da.Fill(dt)
            Return dt
        Catch ex As Exception
            Throw
        End Try
    End Function

    Public Shared Function _GetSlavePremiums(ByVal MasterID) As DataTable
        Try
            Dim con As New SqlConnection(ConStr)
            Dim cmd As New SqlCommand
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "SP_Premium"
            cmd.Parameters.AddWithValue("@Type", "GetSlavePremiums")
            cmd.Parameters.AddWithValue("@ID", MasterID)

            da.SelectCommand = cmd
            da.Fill(dt)
            Return dt
        Catch ex As Exception
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Returns whatever table the GetTotalValue branch yields for the given customer.
    ''' </summary>
    Public Shared Function _GetTotalValue(ByVal CustomerNo) As DataTable
        Try
            Dim con As New SqlConnection(ConStr)
            Dim cmd As New SqlCommand
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "SP_Premium"
            cmd.Parameters.AddWithValue("@Type", "GetTotalValue")
            cmd.Parameters.AddWithValue("@CustomerID", CustomerNo)

            da.SelectCommand = cmd
            da.Fill(dt)
            Return dt
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' The arguments come in the order start, end, customer, but the parameters are added customer
    ''' first; stored procedure parameters bind by name, so the order does not matter.
    ''' </summary>
    Public Shared Function _GetPremiumForRptBydateAndCust(ByVal StartDate, ByVal EndDate, ByVal CustomerNo) As DataTable
        Try
            Dim con As New SqlConnection(ConStr)
            Dim cmd As New SqlCommand
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "SP_Premium"
            cmd.Parameters.AddWithValue("@Type", "GetPremiumForRptBydateAndCust")
            cmd.Parameters.AddWithValue("@CustomerID", CustomerNo)
            cmd.Parameters.AddWithValue("@FromDate", StartDate)
            cmd.Parameters.AddWithValue("@ToDate", EndDate)

            da.SelectCommand = cmd
            da.Fill(dt)
            Return dt
        Catch ex As Exception

        End Try
    End Function

End Class
