' Builds reports for the invoices screen: a salesman report from MasterInvoice joined to SelseMan,
' and an item balance report from a stored procedure. Each function creates its own connection and
' command. It fills a DataTable through a SqlDataAdapter, which opens and closes the connection
' itself. Filters are added to the SQL text only when the caller passes a value other than -1, and
' the matching parameter is added at the same time.
Partial Public Class SalesReportMaker_CustomerCarsDataAcces
#Region "InvoicesScreen"
    ''' <summary>
    ''' Each payment type has an explicit number, so the values stay the same if members are
    ''' reordered or new ones are added.
    ''' </summary>
    Enum PaymentsTypes
        Cash = 1
        Change = 2
        Visa = 3
        Master = 4
        Cheque = 5
        Gift = 6
        Credit = 7
        MoreThanOneWay = 8
        Tax_Free = 9
    End Enum

    Public Shared Function dtAllMasterInvoicesSalesManReport(ByVal StartDate As Object, ByVal EndDate As Object,
                                                         ByVal StarTime As Object, ByVal EndTime As Object, ByVal Order_Type As Object, ByVal WaterID As Object, ByVal SortType As Object) As DataTable


        Dim con As New SqlClient.SqlConnection(ConStr)
        Dim com As New SqlClient.SqlCommand
        Dim adp As New SqlClient.SqlDataAdapter
        com.Connection = con
        ' The inner join keeps only invoices whose waterID matches a SelseManNO, so invoices with
        ' no matching salesman row are left out. Both time bounds are inclusive.
        Dim sql As String = "SELECT MasterInvoice.Paid_Value, SelseMan.SelseManName, SelseMan.Commission, MasterInvoice.Invoice_No, MasterInvoice.Sell_Date, MasterInvoice.waterID FROM  SelseMan SelseMan INNER JOIN MasterInvoice MasterInvoice ON SelseMan.SelseManNO = MasterInvoice.waterID WHERE     (MasterInvoice.Sell_Time >= @Start_Sell_Time) AND (MasterInvoice.Sell_Time <= @End_Sell_Time) "
        ' A time of just ":" counts as no time given, and the start falls back to 00:00 on
        ' StartDate. Otherwise the date and time are joined with a space: for example, StarTime
        ' "08:30" gives StartDate at 08:30, parsed by Convert.ToDateTime with the current culture.
        If StarTime.ToString.Trim <> ":" Then
            com.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StarTime))
        Else
            com.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " 00:00"))
        End If
        ' When EndTime is ":", the end bound becomes 23:59:59 on EndDate, so the whole last day is
        ' covered.
        If EndTime.ToString.Trim <> ":" Then
            com.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            com.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " 23:59:59"))
        End If

        ' A value of -1 means no filter for WaterID or Order_Type. Any other value adds an AND
        ' clause and its parameter.
        If WaterID <> -1 Then
            sql &= " AND (MasterInvoice.WaterID = @WaterID)"
            com.Parameters.AddWithValue("@WaterID", WaterID)
        End If
        If Order_Type <> -1 Then
            sql &= " AND (MasterInvoice.Order_Type_No= @Order_Type)"
            com.Parameters.AddWithValue("@Order_Type", Order_Type)
        End If

        ' Ordering by waterID keeps each salesman's invoices together in the result.
        com.CommandText = sql & "ORDER BY MasterInvoice.waterID"
        com.CommandTimeout = 360
        Dim dt As New DataTable
        Try
            adp.SelectCommand = com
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

    Public Shared Function GetTestReport() As DataTable
        Dim con As New SqlClient.SqlConnection(ConStr)
        Dim com As New SqlClient.SqlCommand
        Dim adp As New SqlClient.SqlDataAdapter
        com.Connection = con
        com.CommandType = CommandType.StoredProcedure
        com.CommandText = "SP_GetItemBalance"
        ' A timeout of 0 lets the stored procedure run with no time limit.
        com.CommandTimeout = 0
        Dim dt As New DataTable
        Try
            adp.SelectCommand = com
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


#End Region

End Class
