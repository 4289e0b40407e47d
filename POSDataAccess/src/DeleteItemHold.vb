''' <summary>
''' Writes entries to the Log table of item changes, reads them back by date range, and sums the
''' quantities on one invoice. AddDeleteItemHold reports success or failure with a return code and
''' does not throw. The two read methods fill DataTables through a SqlDataAdapter, which opens and
''' closes its own connection. Each call creates its own connection, so the methods share no state.
''' </summary>
Public Class DeleteItemHold

    Public Shared Function AddDeleteItemHold(Hold, UserAction, Barcode, ADesc, DateAction, OldQty, NewQty) As Integer
        Dim con As New SqlClient.SqlConnection(ConStr)
        Dim com As New SqlClient.SqlCommand
        com.Connection = con
        ' The INSERT names no columns, so the seven values fill Log's columns by position. Their
        ' order here must match the table's column order.
        com.CommandText = "Insert Into Log values (@Hold,@UserAction,@Barcode,@ADesc,@DateAction ,@OldQty ,@NewQty) "
        com.Parameters.AddWithValue("@Hold", Hold)
        com.Parameters.AddWithValue("@UserAction", UserAction)
        com.Parameters.AddWithValue("@Barcode", Barcode)
        com.Parameters.AddWithValue("@ADesc", ADesc)
        com.Parameters.AddWithValue("@DateAction", DateAction)
        com.Parameters.AddWithValue("@OldQty", OldQty)
        com.Parameters.AddWithValue("@NewQty", NewQty)
        Try
            con.Open()
            com.ExecuteNonQuery()
            Return 0
        Catch ex As Exception
            ' Any failure, including a failed Open, is not rethrown but reported as 1. Success
            ' returns 0, so callers must check the result to learn whether the row was written.
            Return 1
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
    End Function


    Public Shared Function SelectAllLog(FromDate As Date, Todate As Date, UserAction As String) As DataTable
        Dim con As New SqlClient.SqlConnection(ConStr)
        Dim com As New SqlClient.SqlCommand
        Dim da As New SqlClient.SqlDataAdapter
        Dim dt As DataTable
        com.Connection = con

        com.CommandText = " SELECT Hold, UserAction, Barcode, ADesc, DateAction, OldQty, NewQty FROM Log WHERE DateAction >= @FromDate AND DateAction < @ToDate"
        ' The lower bound is midnight at the start of FromDate.
        com.Parameters.AddWithValue("@FromDate", FromDate.Date)
        ' The upper bound is midnight after Todate and is excluded, so all of Todate is included.
        com.Parameters.AddWithValue("@Todate", Todate.Date.AddDays(1))
        ' In VB, Nothing compares equal to String.Empty. So an empty or missing UserAction leaves
        ' this filter off, and every action in the date range is returned.
        If UserAction <> String.Empty Then
            com.CommandText &= " AND (UserAction = @UserAction) "
            com.Parameters.AddWithValue("@UserAction", UserAction)
        End If

        da.SelectCommand = com

        dt = New DataTable
        da.Fill(dt)
        com.Dispose()
        con.Dispose()
        da.Dispose()
        Return dt

    End Function

    Public Shared Function dtGetSlaveInvInformationItem(ByVal Invoice_No As Object) As DataTable
        Dim con As New SqlClient.SqlConnection(ConStr)
        Dim com As New SqlClient.SqlCommand
        Dim adp As New SqlClient.SqlDataAdapter
        com.Connection = con
        ' SUM over no rows gives NULL, and COALESCE turns it into 0. So an invoice with no
        ' SlaveInv lines still yields one row with sumQ = 0.
        Dim sql As String = "SELECT  COALESCE(SUM(Qty),0) As sumQ FROM SlaveInv  WHERE     (Inv_No = @Invoice_No)"
        com.Parameters.AddWithValue("@Invoice_No", Invoice_No)
        com.CommandText = sql
        ' Allows the query up to 360 seconds before the command times out.
        com.CommandTimeout = 360
        adp.SelectCommand = com
        Dim dt As New DataTable
        Try
            adp.Fill(dt)
            Return dt
        Catch ex As Exception
            Throw
        Finally
            com.Dispose()
            con.Dispose()
            adp.Dispose()
            dt.Dispose()
        End Try
    End Function

End Class
