' Wraps the stored procedures that add, update, delete and read active groups in SQL Server. Each
' method builds its own SqlConnection from ConStr and a stored-procedure SqlCommand, so calls
' share no state and need no set order. Writes open and close the connection around
' ExecuteNonQuery. Reads fill a new DataSet through a SqlDataAdapter, and
' SelectLastSrl_ActiveGroup reads an output parameter. Callers face different error styles:
' AddActiveGroup turns any failure into 1, update, delete and the DataSet reads pass exceptions
' on, and SelectLastSrl_ActiveGroup swallows them.
Imports System.Data.SqlClient


Public Class ActiveGroupData
#Region " Methods <<Insert, Update, Delete,and Select >>  of ActiveGroup"

    ''' <summary>
    ''' Returns the stored procedure's RETURN value. Any exception, including a failure to open the
    ''' connection, yields 1 instead.
    ''' </summary>
    Public Shared Function AddActiveGroup(ByVal ActvGrpID As Integer, ByVal ActvGrpAName As String, ByVal ActvGrpEName As String) As Integer
        Dim SqlConn As SqlConnection = New SqlConnection(ConStr)
        Dim SqlCmd As SqlCommand = New SqlCommand
        SqlCmd.Connection = SqlConn
        SqlCmd.CommandType = CommandType.StoredProcedure
        SqlCmd.CommandText = "SP_AddNew_ActiveGroup"
        SqlCmd.Parameters.AddWithValue("@ActiveGroupID", ActvGrpID)
        SqlCmd.Parameters.AddWithValue("@ActiveGroupAName", ActvGrpAName)
        SqlCmd.Parameters.AddWithValue("@ActiveGroupEName", ActvGrpEName)
        Dim ReturnValue As Integer
        ' The initial value of this parameter is never used. Setting its direction to ReturnValue
        ' makes ADO.NET fill it with the procedure's RETURN code after execution.
        SqlCmd.Parameters.AddWithValue("ReturnValue", ReturnValue)
        SqlCmd.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            SqlConn.Open()
            SqlCmd.ExecuteNonQuery()
            ' The value is read only after ExecuteNonQuery, because return and output parameters
            ' are filled when the command completes.
            ReturnValue = SqlCmd.Parameters("ReturnValue").Value
            Return ReturnValue
        Catch ex As Exception
            ReturnValue = 1
            Return ReturnValue
        Finally
            ' Closing in Finally releases the connection on success and on failure alike, and the
            ' State check skips Close when Open itself failed.
            If SqlConn.State = ConnectionState.Open Then SqlConn.Close()
        End Try
    End Function
    '
    Public Shared Function UpdateActiveGroup(ByVal ActvGrpID As Integer, ByVal ActvGrpAName As String, ByVal ActvGrpEName As String)
        ' Any exception reaches the caller; otherwise 1 is returned, so the result does not show
        ' whether a row changed.
        Dim SqlConn As SqlConnection = New SqlConnection(ConStr)
        Dim SqlCmd As SqlCommand = New SqlCommand
        SqlCmd.Connection = SqlConn
        SqlCmd.CommandType = CommandType.StoredProcedure
        SqlCmd.CommandText = "SP_Update_ActiveGroup"
        SqlCmd.Parameters.AddWithValue("@ActiveGroupID", ActvGrpID)
        SqlCmd.Parameters.AddWithValue("@ActiveGroupAName", ActvGrpAName)
        SqlCmd.Parameters.AddWithValue("@ActiveGroupEName", ActvGrpEName)
        Try
            SqlConn.Open()
            SqlCmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            If SqlConn.State = ConnectionState.Open Then SqlConn.Close()
        End Try
        Return 1
    End Function
    ''' <summary>
    ''' As with the update, any exception reaches the caller and the result on success is always 1.
    ''' </summary>
    Public Shared Function DeleteActiveGroup(ByVal ActvGrpID As Integer)
        Dim SqlConn As SqlConnection = New SqlConnection(ConStr)
        Dim SqlCmd As SqlCommand = New SqlCommand
        SqlCmd.Connection = SqlConn
        SqlCmd.CommandType = CommandType.StoredProcedure
        SqlCmd.CommandText = "SP_Delete_ActiveGroup"
        SqlCmd.Parameters.AddWithValue("@ActiveGroupID", ActvGrpID)
        Try
            SqlConn.Open()
            SqlCmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            If SqlConn.State = ConnectionState.Open Then SqlConn.Close()
        End Try
        Return 1
    End Function

    '
    Public Shared Function SelectAll_ActiveGroupInformations() As DataSet
        ' Fill opens and closes the connection itself, so no Open or Close is needed. Errors here
        ' reach the caller, unlike in AddActiveGroup.
        Dim SqlConn As SqlConnection = New SqlConnection(ConStr)
        Dim SqlCmd As SqlCommand = New SqlCommand
        Dim Ds As DataSet = New DataSet
        Dim Da As SqlDataAdapter = New SqlDataAdapter
        SqlCmd.Connection = SqlConn
        SqlCmd.CommandType = CommandType.StoredProcedure
        SqlCmd.CommandText = "SP_SelectAll_ActiveGroupsInformations"
        Da.SelectCommand = SqlCmd
        Da.Fill(Ds)
        Return Ds
    End Function
    Public Shared Function SelectActiveGroupInformations_ByID(ByVal ActvGrpID As Integer) As DataSet
        Dim SqlConn As SqlConnection = New SqlConnection(ConStr)
        Dim SqlCmd As SqlCommand = New SqlCommand
        Dim Ds As DataSet = New DataSet
        Dim Da As SqlDataAdapter = New SqlDataAdapter
        SqlCmd.Connection = SqlConn
        SqlCmd.CommandType = CommandType.StoredProcedure
        SqlCmd.CommandText = "SP_Select_ActiveGroupsInformations_ByID"
        SqlCmd.Parameters.AddWithValue("@ActiveGroupID", ActvGrpID)
        Da.SelectCommand = SqlCmd
        Da.Fill(Ds)
        Return Ds
    End Function

    Public Shared Function SelectLastSrl_ActiveGroup() As Integer
        Dim SqlConn As SqlConnection = New SqlConnection(ConStr)
        Dim SqlCmd As SqlCommand = New SqlCommand
        SqlCmd.Connection = SqlConn
        SqlCmd.CommandType = CommandType.StoredProcedure
        SqlCmd.CommandText = "SP_GetLastSrl_ActiveGroup"
        Dim MainGroupSrl As Integer
        ' MainGroupSrl is still 0 here. Only the Output direction matters, because the value is
        ' overwritten from the parameter after execution.
        SqlCmd.Parameters.AddWithValue("@ActiveGroupID", MainGroupSrl)
        SqlCmd.Parameters("@ActiveGroupID").Direction = ParameterDirection.Output
        Try
            SqlConn.Open()
            SqlCmd.ExecuteScalar()
            MainGroupSrl = SqlCmd.Parameters("@ActiveGroupID").Value
            Return MainGroupSrl
        Catch ex As Exception
        Finally
            If SqlConn.State = ConnectionState.Open Then SqlConn.Close()
        End Try
    End Function

#End Region

End Class
