Public Class DriversData
    ''' <summary>
    ''' Fill opens and closes the connection itself, so no Open call is needed. The drivers come
    ''' back in the first table of the set.
    ''' </summary>
    Public Shared Function GetDrivers() As DataSet
        Dim conn As New SqlClient.SqlConnection(ConStr(False))
        Dim cmd As New SqlClient.SqlCommand
        Dim _DS As New DataSet
        Dim _DA As New SqlClient.SqlDataAdapter
        With cmd
            .Connection = conn
            .CommandType = CommandType.StoredProcedure
            .CommandText = "SP_Drivers"
            .Parameters.AddWithValue("@Type", "GetDrivers")
        End With
        _DA.SelectCommand = cmd
        _DA.Fill(_DS)
        Return _DS
    End Function

End Class
