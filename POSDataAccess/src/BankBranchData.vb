' Wraps the stored procedures that add, update, delete and read bank branches, including a lookup
' of branches by bank. Each method builds a fresh SqlConnection from ConStr and a stored-procedure
' command, so calls are independent and need no set order. The add, update and delete methods open
' and close the connection themselves. The readers let SqlDataAdapter.Fill do this and return a
' new DataSet. Only SelectLastSrl_BankBranch swallows errors; every other method lets exceptions
' reach the caller.
Imports System.Data.SqlClient

Public Class BankBranchData

#Region " Methods <<Insert, Update, Delete,and Select >>  of BankBranch"
    '
    Public Shared Function AddBankBranch(ByVal BankBranchID As Integer, ByVal BankNo As Integer, ByVal BankBranchAName As String, ByVal BankBranchEName As String, ByVal BankBranchAdress As String, ByVal BankBranchTel As String, ByVal BankBranchFax As String)
        ' Returns the procedure's RETURN value. Any exception, including a DBNull that cannot be
        ' cast, is passed on to the caller.
        Dim SqlConn As SqlConnection = New SqlConnection(ConStr)
        Dim SqlCmd As SqlCommand = New SqlCommand
        SqlCmd.Connection = SqlConn
        SqlCmd.CommandType = CommandType.StoredProcedure
        SqlCmd.CommandText = "SP_AddNew_BankBranch"
        SqlCmd.Parameters.AddWithValue("@BankBranchID", BankBranchID)
        SqlCmd.Parameters.AddWithValue("@BankNo", BankNo)
        SqlCmd.Parameters.AddWithValue("@BankBranchAName", BankBranchAName)
        SqlCmd.Parameters.AddWithValue("@BankBranchEName", BankBranchEName)
        SqlCmd.Parameters.AddWithValue("@BankBranchAdress", BankBranchAdress)
        SqlCmd.Parameters.AddWithValue("@BankBranchTel", BankBranchTel)
        SqlCmd.Parameters.AddWithValue("@BankBranchFax", BankBranchFax)
        Dim ReturnValue As Integer
        SqlCmd.Parameters.AddWithValue("ReturnValue", ReturnValue)
        ' The ReturnValue direction makes ADO.NET fill this parameter with the procedure's RETURN
        ' code once ExecuteNonQuery completes.
        SqlCmd.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            SqlConn.Open()
            SqlCmd.ExecuteNonQuery()
            ReturnValue = SqlCmd.Parameters("ReturnValue").Value
        Catch ex As Exception
            Throw
        Finally
            ' This runs on both paths, so the connection is closed even when the exception is
            ' rethrown.
            If SqlConn.State = ConnectionState.Open Then SqlConn.Close()
        End Try
        Return ReturnValue
    End Function
    '
    Public Shared Function UpdateBankBranch(ByVal BankBranchID As Integer, ByVal BankNo As Integer, ByVal BankBranchAName As String, ByVal BankBranchEName As String, ByVal BankBranchAdress As String, ByVal BankBranchTel As String, ByVal BankBranchFax As String)
        ' Has no Return, so the caller gets Nothing when the update runs. Exceptions are
        ' passed on to the caller.
        Dim SqlConn As SqlConnection = New SqlConnection(ConStr)
        Dim SqlCmd As SqlCommand = New SqlCommand
        SqlCmd.Connection = SqlConn
        SqlCmd.CommandType = CommandType.StoredProcedure
        SqlCmd.CommandText = "SP_Update_BankBranch"
        SqlCmd.Parameters.AddWithValue("@BankBranchID", BankBranchID)
        SqlCmd.Parameters.AddWithValue("@BankNo", BankNo)
        SqlCmd.Parameters.AddWithValue("@BankBranchAName", BankBranchAName)
        SqlCmd.Parameters.AddWithValue("@BankBranchEName", BankBranchEName)
        SqlCmd.Parameters.AddWithValue("@BankBranchAdress", BankBranchAdress)
        SqlCmd.Parameters.AddWithValue("@BankBranchTel", BankBranchTel)
        SqlCmd.Parameters.AddWithValue("@BankBranchFax", BankBranchFax)
        Try
            SqlConn.Open()
            SqlCmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            If SqlConn.State = ConnectionState.Open Then SqlConn.Close()
        End Try
    End Function

    Public Shared Function DeleteBankBranch(ByVal BankBranchID As Integer)
        ' Like the update, it returns Nothing and passes on any exception, including errors raised
        ' by the procedure.
        Dim SqlConn As SqlConnection = New SqlConnection(ConStr)
        Dim SqlCmd As SqlCommand = New SqlCommand
        SqlCmd.Connection = SqlConn
        SqlCmd.CommandType = CommandType.StoredProcedure
        SqlCmd.CommandText = "SP_Delete_BankBranch"
        SqlCmd.Parameters.AddWithValue("@BankBranchID", BankBranchID)
        Try
            SqlConn.Open()
            SqlCmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            If SqlConn.State = ConnectionState.Open Then SqlConn.Close()
        End Try
    End Function

    '
    Public Shared Function SelectAll_BankBranchInformations() As DataSet
        ' Fill opens the closed connection and reads every result set the procedure returns into
        ' tables named Table, Table1 and so on. It then closes the connection again, and any
        ' exception reaches the caller.
        Dim SqlConn As SqlConnection = New SqlConnection(ConStr)
        Dim SqlCmd As SqlCommand = New SqlCommand
        Dim Ds As DataSet = New DataSet
        Dim Da As SqlDataAdapter = New SqlDataAdapter
        SqlCmd.Connection = SqlConn
        SqlCmd.CommandType = CommandType.StoredProcedure
        SqlCmd.CommandText = "SP_SelectAll_BankBranchInformations"
        Da.SelectCommand = SqlCmd
        Da.Fill(Ds)
        Return Ds
    End Function
    '

    Public Shared Function SelectBankBranchInformations_ByID(ByVal BankBranchID As Integer) As DataSet
        ' Returns the branch for BankBranchID in a new DataSet, using the same Fill pattern as the
        ' select-all method.
        Dim SqlConn As SqlConnection = New SqlConnection(ConStr)
        Dim SqlCmd As SqlCommand = New SqlCommand
        Dim Ds As DataSet = New DataSet
        Dim Da As SqlDataAdapter = New SqlDataAdapter
        SqlCmd.Connection = SqlConn
        SqlCmd.CommandType = CommandType.StoredProcedure
        SqlCmd.CommandText = "SP_Select_BankBranchInformations_ByID"
        SqlCmd.Parameters.AddWithValue("@BankBranchID", BankBranchID)
        Da.SelectCommand = SqlCmd
        Da.Fill(Ds)
        Return Ds
    End Function

    Public Shared Function SelectLastSrl_BankBranch() As Integer
        Dim SqlConn As SqlConnection = New SqlConnection(ConStr)
        Dim SqlCmd As SqlCommand = New SqlCommand
        SqlCmd.Connection = SqlConn
        SqlCmd.CommandType = CommandType.StoredProcedure
        SqlCmd.CommandText = "SP_GetLastSrl_BankBranch"
        Dim SubGroupSrl As Integer
        ' The value of SubGroupSrl is sent only as a starting value. Because the direction is
        ' Output, the procedure's value replaces it after execution.
        SqlCmd.Parameters.AddWithValue("@BankBranchID", SubGroupSrl)
        SqlCmd.Parameters("@BankBranchID").Direction = ParameterDirection.Output
        Try
            SqlConn.Open()
            SqlCmd.ExecuteScalar()
            SubGroupSrl = SqlCmd.Parameters("@BankBranchID").Value
            Return SubGroupSrl
        Catch ex As Exception
        Finally
            If SqlConn.State = ConnectionState.Open Then SqlConn.Close()
        End Try
    End Function
    '
    Public Shared Function SelectBankBranch_ByBankID(ByVal BankID As Integer) As DataSet
        ' Filters by the owning bank through @BankID rather than by branch ID, and returns the
        ' procedure's rows in a new DataSet.
        Dim SqlConn As SqlConnection = New SqlConnection(ConStr)
        Dim SqlCmd As SqlCommand = New SqlCommand
        Dim Ds As DataSet = New DataSet
        Dim Da As SqlDataAdapter = New SqlDataAdapter
        SqlCmd.Connection = SqlConn
        SqlCmd.CommandType = CommandType.StoredProcedure
        SqlCmd.CommandText = "SP_Select_BankBranches_ByBankID"
        SqlCmd.Parameters.AddWithValue("@BankID", BankID)
        Da.SelectCommand = SqlCmd
        Da.Fill(Ds)
        Return Ds
    End Function


#End Region

End Class
