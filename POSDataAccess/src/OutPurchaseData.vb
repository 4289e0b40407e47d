' Saves and reads the extra costs attached to a purchase, such as shipping, insurance, customs,
' workers, tax and storage. All of this goes through the single stored procedure SP_OutExpenses,
' whose @Type argument picks the action: Insert, Update or Select. Each method builds its own
' connection from ConStr. Insert and Update open it, rethrow any error and close it in Finally,
' while _Select leaves opening and closing to the data adapter.
Imports POSBuissnes
Public Class OutPurchaseData


    ''' <summary>
    ''' The cost values are untyped, so AddWithValue infers each SQL type from the runtime value
    ''' passed in. The result is the first column of the first row the procedure returns, converted
    ''' to Integer; if no row comes back, ExecuteScalar gives Nothing and InID stays 0.
    ''' </summary>
    Shared Function Insert(ByVal PurchaseNo,
                         ByVal Shipping,
                         ByVal Insurance,
                         ByVal Customsfees,
                         ByVal Clearance,
                         ByVal Transportation,
                         ByVal Workers,
                         ByVal Tax,
                         ByVal Storage) As Integer
        Dim InID As Integer
        Dim cnn As New SqlClient.SqlConnection(ConStr)
        Dim CMD As New SqlClient.SqlCommand
        CMD.Connection = cnn
        CMD.CommandType = CommandType.StoredProcedure
        CMD.CommandText = "SP_OutExpenses"
        ' The procedure receives this mode string; Update and _Select send "Update" and "Select"
        ' to the same procedure.
        CMD.Parameters.AddWithValue("@Type", "Insert")
        CMD.Parameters.AddWithValue("@PurchaseNo", PurchaseNo)
        CMD.Parameters.AddWithValue("@Shipping", Shipping)
        CMD.Parameters.AddWithValue("@Insurance", Insurance)
        CMD.Parameters.AddWithValue("@Customsfees", Customsfees)
        CMD.Parameters.AddWithValue("@Clearance", Clearance)
        CMD.Parameters.AddWithValue("@Transportation", Transportation)
        CMD.Parameters.AddWithValue("@Workers", Workers)
        CMD.Parameters.AddWithValue("@Tax", Tax)
        CMD.Parameters.AddWithValue("@Storage", Storage)

        Try
            cnn.Open()
            ' Any database error is passed on to the caller, so a failed insert is not mistaken for
            ' a saved one.
            InID = CMD.ExecuteScalar
        Catch ex As Exception
            Throw
        Finally
            If cnn.State = ConnectionState.Open Then cnn.Close()
        End Try
        Return InID
    End Function
    Shared Function Update(ByVal ID,
                           ByVal PurchaseNo,
                           ByVal Shipping,
                           ByVal Insurance,
                           ByVal Customsfees,
                           ByVal Clearance,
                           ByVal Transportation,
                           ByVal Workers,
                           ByVal Tax,
                           ByVal Storage) As Integer
        Dim InID As Integer
        Dim cnn As New SqlClient.SqlConnection(ConStr)
        Dim CMD As New SqlClient.SqlCommand
        CMD.Connection = cnn
        CMD.CommandType = CommandType.StoredProcedure
        CMD.CommandText = "SP_OutExpenses"
        CMD.Parameters.AddWithValue("@Type", "Update")
        CMD.Parameters.AddWithValue("@ID", ID)
        CMD.Parameters.AddWithValue("@PurchaseNo", PurchaseNo)
        CMD.Parameters.AddWithValue("@Shipping", Shipping)
        CMD.Parameters.AddWithValue("@Insurance", Insurance)
        CMD.Parameters.AddWithValue("@Customsfees", Customsfees)
        CMD.Parameters.AddWithValue("@Clearance", Clearance)
        CMD.Parameters.AddWithValue("@Transportation", Transportation)
        CMD.Parameters.AddWithValue("@Workers", Workers)
        CMD.Parameters.AddWithValue("@Tax", Tax)
        CMD.Parameters.AddWithValue("@Storage", Storage)

        Try
            cnn.Open()
            ' ExecuteNonQuery returns the number of affected rows, not an ID. As in Insert, errors
            ' are passed on to the caller.
            InID = CMD.ExecuteNonQuery
        Catch ex As Exception
            Throw
        Finally
            If cnn.State = ConnectionState.Open Then cnn.Close()
        End Try
        Return InID
    End Function
    ''' <summary>
    ''' Returns the expense rows for the purchase number. The Catch is empty and no Return follows
    ''' it, so any error yields Nothing instead of a table, and callers must check for Nothing
    ''' before reading rows.
    ''' </summary>
    Shared Function _Select(ByVal PurchaseNo) As DataTable
        Try
            Dim cnn As New SqlClient.SqlConnection(ConStr)
            Dim CMD As New SqlClient.SqlCommand
            Dim da As New SqlClient.SqlDataAdapter
            CMD.Connection = cnn
            CMD.CommandType = CommandType.StoredProcedure
            CMD.CommandText = "SP_OutExpenses"
            CMD.Parameters.AddWithValue("@Type", "Select")
            CMD.Parameters.AddWithValue("@PurchaseNo", PurchaseNo)
            Dim dt As New DataTable
            da.SelectCommand = CMD
            ' Fill opens the closed connection on its own and closes it again once the rows are
            ' read.
            da.Fill(dt)
            Return dt
        Catch ex As Exception

        End Try

    End Function
End Class
