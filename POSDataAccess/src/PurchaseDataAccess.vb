' Reads purchase numbering data from SQL Server for one company and branch. Each function creates
' its own connection from ConStr and a parameterized command, runs one query, and closes the
' connection before returning. Any exception is caught and discarded, so a failed query returns 0
' instead of raising an error.
Imports System.Data.SqlClient
Imports sqlH
Imports POSBuissnes
Partial Public Class PurchaseDataAccess
    Private Shared tra As SqlTransaction
    Private Shared oSqlConnection As SqlConnection
    Private Shared oSqlCommand As SqlCommand
    Private Shared oSqlDataAdapter As SqlDataAdapter

    Public Shared Function GetMaxPurchaseNo(ByVal CompID, ByVal BranchID) As Integer
        Dim MaxPurchaseNo As Integer

        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = con
        ' ISNULL turns MAX over no matching rows into 0, so a company and branch with no purchases
        ' returns 0 rather than DBNull.
        cmd.CommandText = "SELECT ISNULL(MAX(Purchase_No), 0)   AS MaxPurchaseNo FROM  MasterPurchase " & vbCrLf + "where Company_No = @CompID and Branch_No = @BranchID "
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        cmd.Connection = con
        Try
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
            con.Open()
            MaxPurchaseNo = cmd.ExecuteScalar()
        Catch ex As Exception
        Finally
            con.Close()
        End Try
        cmd.Dispose()
        Return MaxPurchaseNo
    End Function


    Public Shared Function GetMaxSecPurchaseNo(ByVal Company_No, ByVal Branch_No) As Integer
        Dim MaxPurchaseNo As Integer

        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = con
        ' This is the same lookup against SecMasterPurchase, using the ODBC escape IFNULL instead
        ' of ISNULL. This table's company column is CompID, not Company_No.
        cmd.CommandText = "SELECT { fn IFNULL(MAX(Purchase_No), 0) } AS MaxPurchaseNo FROM  SecMasterPurchase " & vbCrLf + "where CompID = @Company_No and Branch_No = @Branch_No "
        cmd.Parameters.AddWithValue("@Company_No", Company_No)
        cmd.Parameters.AddWithValue("@Branch_No", Branch_No)
        cmd.Connection = con
        Try
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
            con.Open()
            MaxPurchaseNo = cmd.ExecuteScalar()
        Catch ex As Exception
        Finally
            con.Close()
        End Try
        cmd.Dispose()
        Return MaxPurchaseNo
    End Function
    Public Shared Function CheckForUpdate(ByVal PurchaseNo, ByVal CompID, ByVal Branch_No) As Integer
        Dim count As Integer
        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim da As New SqlDataAdapter
        cmd.Connection = con
        ' COUNT always yields exactly one row, so Rows(0) exists when the query succeeds. The
        ' result is 0 when the purchase number is absent for that company and branch, and 1 or
        ' more when it exists.
        cmd.CommandText = "SELECT  ISNULL(Count(Purchase_No),0) FROM MasterPurchase " & vbCrLf + "WHERE Purchase_No =@Purchase_No and Company_No=@CompID and Branch_No =@Branch_No "
        cmd.Parameters.AddWithValue("@Purchase_No", PurchaseNo)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@Branch_No", Branch_No)

        Dim dt As New DataTable
        Try
            da.SelectCommand = cmd
            ' Fill opens the closed connection itself and closes it again afterwards, so no
            ' explicit Open is needed.
            da.Fill(dt)
            count = dt.Rows(0).Item(0)
        Catch ex As Exception
        Finally
            cmd.Dispose()
            con.Dispose()
            da.Dispose()
            dt.Dispose()
        End Try
        Return count
    End Function

End Class
