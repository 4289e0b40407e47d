''' <summary>
''' Returns every customer-group status row from SP_SelectAll_CustomerGroup_Status as a DataSet,
''' with no filter and no exception handling.
''' </summary>
Public Class CustomerGroupStatusData
    Public Shared Function SelectAll_CustomerGroupStatus() As DataSet
        Dim cn As New SqlClient.SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand
        Dim ds As New DataSet
        Dim da As New SqlClient.SqlDataAdapter

        cmd.Connection = cn
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_SelectAll_CustomerGroup_Status"

        da.SelectCommand = cmd
        da.Fill(ds)
        Return ds
    End Function
End Class
