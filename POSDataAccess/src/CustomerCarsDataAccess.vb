' Reads and writes customer car records and their sales history for the point-of-sale data layer.
' Each shared method opens its own SqlConnection from ConStr and issues one command. Query methods
' fill a DataTable through a SqlDataAdapter, which opens and closes the connection itself. Write
' and scalar methods open the connection explicitly, then close and dispose it in Finally. No
' state is shared between calls except the connection string, so the methods may be called in any
' order. Failures are handled per method: some return ResultExecuteQuery.Failed, Nothing or 0,
' while the DataTable queries let errors reach the caller.
Imports POSBuissnes
Public Class CustomerCarsDataAccess
    ''' <summary>
    ''' Runs SP_SelectAll_CustomerCars_ByCustID with the customer ID; the table's columns are
    ''' whatever the procedure returns, and any error from Fill reaches the caller.
    ''' </summary>
    Public Shared Function SelectAll_CustomerCars_ByCustID(Cust_ID) As DataTable
        Dim cnn As New SqlClient.SqlConnection(ConStr)
        Dim CMD As New SqlClient.SqlCommand
        Dim dt As New DataTable
        Dim da As New SqlClient.SqlDataAdapter
        CMD.Connection = cnn
        CMD.CommandType = CommandType.StoredProcedure
        CMD.CommandText = "SP_SelectAll_CustomerCars_ByCustID"
        CMD.Parameters.AddWithValue("@Cust_ID", Cust_ID)
        da.SelectCommand = CMD
        ' Fill opens the closed connection on its own and closes it again when done, so no
        ' explicit Open is needed here or in the other DataTable queries.
        da.Fill(dt)
        Return dt
    End Function

    ''' <summary>
    ''' Returns the most recent sale of each subcategory for the car with the given number, together
    ''' with how much of that product's valid period is left. Rows are filtered by car number.
    ''' </summary>
    Public Shared Function SelectAll_CustomerCarsInfo_ByCustID(Cust_ID, Cust_CarNumber, Distance) As DataTable
    
        Dim cnn As New SqlClient.SqlConnection(ConStr)
        Dim CMD As New SqlClient.SqlCommand
        Dim dt As New DataTable
        Dim da As New SqlClient.SqlDataAdapter
        CMD.Connection = cnn
        CMD.CommandType = CommandType.Text
        ' The batch copies every invoice line for the car into the session temp table #TT. It then
        ' ranks rows within each CatName by Date1, Time1 and ID, all descending, and keeps rank 1,
        ' the latest line per category; two lines with the same date and time keep the higher ID.
        ' Remaining is validPeriod minus @Distance: a period of 5000 with Distance 3200 gives
        ' 1800, and a negative value means the distance exceeds the period. #TT is dropped in the
        ' same batch, so a later SELECT INTO #TT on that session does not fail on an existing
        ' table.
        CMD.CommandText = "  select s.inv_no as ID," _
                          & "Sub.Sub_Cat_ADesc as CatName," _
                          & "S.Ptoducts_Desc as ProductName , " _
                          & "P.validPeriod  as validPeriod  ," _
                          & "m.CarOdometer  as CarOdometer, " _
                          & "m.Sell_Date as Date1,m.sell_time as Time1,P.validPeriod as Remaining ,s.Qty as Qty " _
                          & " Into #TT from masterinvoice m inner join slaveinv S" _
                          & " on s.inv_no  = m.invoice_no " _
                          & " INNER JOIN Products P on P.P_Barcode = S.Item_Barcode " _
                          & " INNER JOIN SubCategories Sub ON Sub.Sub_Cat_ID =S.sub_Cat_ID " _
                          & " where m.Cust_CarNumber = @Cust_CarNumber " _
                          & " Select ID 'ID' , CatName 'catName', ProductName 'Productname' , validPeriod 'validPeriod', CarOdometer 'CarOdometer', Date1 'Date1', Time1 'Time1', validPeriod-@Distance 'Remaining' , Qty 'Qty' " _
                          & " from (select *, row_number() over (partition by CatName order by Date1 desc, Time1 desc, ID desc) as rn from #TT) x " _
                          & " where x.rn = 1 " _
                          & " drop table #TT "


        ' SqlClient binds these parameters by name, so their order here need not follow their
        ' order in the SQL text.
        CMD.Parameters.AddWithValue("@Distance", Distance)
        CMD.Parameters.AddWithValue("@Cust_CarNumber", Cust_CarNumber)
        da.SelectCommand = CMD
        da.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Returns the CustomerCars rows whose car number equals the argument, including the CarImage
    ''' bytes; an unknown number gives an empty table.
    ''' </summary>
    Public Shared Function CustomerCars_ByCarNumber(Cust_CarNumber) As DataTable

        Dim cnn As New SqlClient.SqlConnection(ConStr)
        Dim CMD As New SqlClient.SqlCommand
        Dim dt As New DataTable
        Dim da As New SqlClient.SqlDataAdapter
        CMD.Connection = cnn
        CMD.CommandType = CommandType.Text
        CMD.CommandText = "  SELECT     Cust_ID, Cust_CarNumber, CarOdometer, CarImage, " _
                          & "Note,CreateDate " _
                          & " FROM CustomerCars " _
                          & " WHERE  (Cust_CarNumber=@Cust_CarNumber) "
        CMD.Parameters.AddWithValue("@Cust_CarNumber", Cust_CarNumber)
        da.SelectCommand = CMD
        da.Fill(dt)
        Return dt
    End Function
    Public Shared Function Select_PID_Note(P_ID) As DataTable

        Dim cnn As New SqlClient.SqlConnection(ConStr)
        Dim CMD As New SqlClient.SqlCommand
        Dim dt As New DataTable
        Dim da As New SqlClient.SqlDataAdapter
        CMD.Connection = cnn
        CMD.CommandType = CommandType.Text
        ' ISNULL turns null notes and image paths into empty strings, so callers read strings
        ' rather than DBNull.
        CMD.CommandText = "SELECT isnull(P_Notes,'') as P_Notes,isnull( P_ImagePath,'') as P_ImagePath , isnull( DisplayScreenImage,'') as DisplayScreenImage from Products where P_ID=@P_ID"
        CMD.Parameters.AddWithValue("@P_ID", P_ID)
        da.SelectCommand = CMD
        da.Fill(dt)
        Return dt
    End Function
    Public Shared Function GetMaxCarLastVisit(Cust_CarNumber) As DataTable
        Dim cnn As New SqlClient.SqlConnection(ConStr)
        Dim CMD As New SqlClient.SqlCommand
        Dim dt As New DataTable
        Dim da As New SqlClient.SqlDataAdapter
        CMD.Connection = cnn
        CMD.CommandType = CommandType.Text
        ' MAX without GROUP BY always yields exactly one row; when the car has no invoices,
        ' LastVisit in that row is DBNull. Only Sell_Time is compared here, not the sale date.
        CMD.CommandText = "select max(Sell_Time) as LastVisit from MasterInvoice where Cust_CarNumber=@Cust_CarNumber"
        CMD.Parameters.AddWithValue("@Cust_CarNumber", Cust_CarNumber)
        da.SelectCommand = CMD
        da.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Looks up one car by customer ID and car number together through the stored procedure.
    ''' </summary>
    Public Shared Function Select_CustomerCar_ByID(Cust_ID, CarNumber) As DataTable
        Dim cnn As New SqlClient.SqlConnection(ConStr)
        Dim CMD As New SqlClient.SqlCommand
        Dim dt As New DataTable
        Dim da As New SqlClient.SqlDataAdapter
        CMD.Connection = cnn
        CMD.CommandType = CommandType.StoredProcedure
        CMD.CommandText = "SP_Select_CustomerCar_ByCustIDAndCust_CarNumber"
        CMD.Parameters.AddWithValue("@Cust_ID", Cust_ID)
        CMD.Parameters.AddWithValue("@Cust_CarNumber", CarNumber)
        da.SelectCommand = CMD
        da.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' No return type is declared, so the result is an Object: either the procedure's integer
    ''' RETURN value or ResultExecuteQuery.Failed on any exception.
    ''' </summary>
    Public Shared Function AddCar(Cust_ID, Cust_CarNumber, CarOdometer, CarImage, Note, NothingImage)
        Dim cnn As New SqlClient.SqlConnection(ConStr)
        Dim CMD As New SqlClient.SqlCommand
        Dim InID As Integer
        CMD.Connection = cnn
        CMD.CommandType = CommandType.StoredProcedure
        CMD.CommandText = "SP_AddNew_CustomerCars"
        CMD.Parameters.AddWithValue("@Cust_ID", Cust_ID)
        CMD.Parameters.AddWithValue("@Cust_CarNumber", Cust_CarNumber)
        CMD.Parameters.AddWithValue("@CarOdometer", CarOdometer)
        CMD.Parameters.AddWithValue("@CarImage", CarImage)
        CMD.Parameters.AddWithValue("@Note", Note)
        CMD.Parameters.AddWithValue("@NothingImage", NothingImage)
        ' The 0 in InID is only an initial value. With Direction set to ReturnValue, the parameter
        ' receives the procedure's RETURN status, and its name does not have to match any
        ' procedure argument.
        CMD.Parameters.AddWithValue("ReturnValue", InID)
        CMD.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            cnn.Open()
            CMD.ExecuteNonQuery()
            ' This is read after ExecuteNonQuery because return values are filled in only once the
            ' command completes.
            InID = CMD.Parameters("ReturnValue").Value
            Return InID
        Catch ex As Exception
            Return ResultExecuteQuery.Failed
        Finally
            ' Finally runs on both the success and the failure path, so the connection is closed
            ' and released either way.
            If cnn.State = ConnectionState.Open Then cnn.Close()
            CMD.Dispose()
            cnn.Dispose()
        End Try
    End Function
    Public Shared Function Update_CustomerCar(Cust_ID, Cust_CarNumber, CarOdometer, CarImage, Note, NothingImage, OldCust_CarNumber)
        Dim cnn As New SqlClient.SqlConnection(ConStr)
        Dim CMD As New SqlClient.SqlCommand
        Dim InID As Integer
        CMD.Connection = cnn
        CMD.CommandType = CommandType.StoredProcedure
        CMD.CommandText = "SP_Update_CustomerCars"
        CMD.Parameters.AddWithValue("@Cust_ID", Cust_ID)
        CMD.Parameters.AddWithValue("@Cust_CarNumber", Cust_CarNumber)
        CMD.Parameters.AddWithValue("@CarOdometer", CarOdometer)
        CMD.Parameters.AddWithValue("@CarImage", CarImage)
        CMD.Parameters.AddWithValue("@Note", Note)
        CMD.Parameters.AddWithValue("@NothingImage", NothingImage)
        CMD.Parameters.AddWithValue("@OldCust_CarNumber", OldCust_CarNumber)
        CMD.Parameters.AddWithValue("ReturnValue", InID)
        CMD.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            cnn.Open()
            CMD.ExecuteNonQuery()
            InID = CMD.Parameters("ReturnValue").Value
            Return InID
        Catch ex As Exception
            Return ResultExecuteQuery.Failed
        Finally
            If cnn.State = ConnectionState.Open Then cnn.Close()
            CMD.Dispose()
            cnn.Dispose()
        End Try
    End Function
    Public Shared Function GetCustomerID_ByCarNumber(Cust_CarNumber) As Integer
        Dim InID As Integer
        Dim cnn As New SqlClient.SqlConnection(ConStr)
        Dim CMD As New SqlClient.SqlCommand
        CMD.Connection = cnn
        CMD.CommandType = CommandType.StoredProcedure
        CMD.CommandText = "SP_CustomerID_ByCarNumber"
        CMD.Parameters.AddWithValue("@Cust_CarNumber", Cust_CarNumber)
        CMD.Parameters.AddWithValue("@Cust_ID", InID)
        CMD.Parameters("@Cust_ID").Direction = ParameterDirection.Output
        Try
            cnn.Open()
            CMD.ExecuteScalar()
            InID = CMD.Parameters("@Cust_ID").Value
            Return InID
        Catch ex As Exception

        Finally
            If cnn.State = ConnectionState.Open Then cnn.Close()
            CMD.Dispose()
            cnn.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' ExecuteScalar yields the first column of the first row, or Nothing when there is no row. A
    ''' DBNull value fails the cast to Byte(), and the Catch turns that into Nothing as well, so
    ''' callers see Nothing for a missing car, a null image or an error.
    ''' </summary>
    Public Shared Function CustomerCars_CustomerCarImage_ByCarNumber(Cust_CarNumber) As Byte()
        Dim cnn As New SqlClient.SqlConnection(ConStr)
        Dim CMD As New SqlClient.SqlCommand
        CMD.Connection = cnn
        CMD.CommandType = CommandType.StoredProcedure
        CMD.CommandText = "SP_CustomerCars_CustomerCarImage_ByCarNumber"
        CMD.Parameters.AddWithValue("@Cust_CarNumber", Cust_CarNumber)
        Try
            cnn.Open()
            Dim ImageByte() As Byte = CMD.ExecuteScalar
            Return ImageByte
        Catch ex As Exception
            Return Nothing
        Finally
            If cnn.State = ConnectionState.Open Then cnn.Close()
            CMD.Dispose()
            cnn.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' The scalar is converted to Double on return, so no row (Nothing) becomes 0. A DBNull or
    ''' failed call is caught and also returns 0, so a 0 result cannot be told apart from a stored
    ''' reading of zero.
    ''' </summary>
    Public Shared Function GetLast_MasterInvoice_CustCarOdometer(Cust_CarNumber) As Double
        Dim cnn As New SqlClient.SqlConnection(ConStr)
        Dim CMD As New SqlClient.SqlCommand
        CMD.Connection = cnn
        CMD.CommandType = CommandType.StoredProcedure
        CMD.CommandText = "SP_GetLast_MasterInvoice_CustCarOdometer"
        CMD.Parameters.AddWithValue("@Cust_CarNumber", Cust_CarNumber)
        Try
            cnn.Open()
            Return CMD.ExecuteScalar
        Catch ex As Exception
            Return 0
        Finally
            If cnn.State = ConnectionState.Open Then cnn.Close()
            CMD.Dispose()
            cnn.Dispose()
        End Try
    End Function
End Class
