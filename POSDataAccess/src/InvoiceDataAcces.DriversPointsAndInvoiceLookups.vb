' Reads and writes point-of-sale data in SQL Server: driver dispatch lists, held-table lines,
' loyalty point cards, and invoice headers and lines. The instance methods share the class's
' connection, command, adapter and DataSet fields. Each of the table-returning ones clears the
' DataSet and refills its first table, so a table returned earlier is the same object and is
' emptied by the next such call. Shared methods build their own connection from ConStr(False) and
' return a new DataTable or a scalar. Failure handling differs by method: some rethrow, some print
' and return an empty table, some show a message box, and the point-card writers return 0.
Imports POSBuissnesLayer

Imports System.Data.SqlClient
Partial Public Class InvoiceDataAcces

    ''' <summary>
    ''' With Status 0 it returns one row per dispatched order. With any other status it returns one
    ''' row per driver, holding that driver's order count and the minutes since the driver's most
    ''' recent dispatch.
    ''' </summary>
    Public Function Get_DispatchDriversByStatus(ByVal Status As Integer) As DataTable
        ' DataSet.Clear removes the rows but keeps the tables, so Fill below puts its rows back
        ' into the same Tables(0) object that earlier calls returned.
        If ds IsNot Nothing Then ds.Clear()

        Try

            oSqlCommand = New SqlCommand
            oSqlDataAdapter = New SqlDataAdapter

            oSqlCommand.Connection = oSqlConnection
            ' Status 0 lists the raw DriverDispatch rows ordered by OrderNo. No aggregation is
            ' done in this branch.
            If Status = 0 Then
                oSqlCommand.CommandText = "SELECT ID, OrderNo, D_Address, D_Date, " &
                    " D_Time   as D_Time,Status,DriverID,DriverName,D_OutTime,NetTotal , CustID , CustName ,D_PhoneNo FROM DriverDispatch WHERE  Status = @Status order by OrderNo "
            Else
                ' The inner query groups by driver and out time and turns each out time into
                ' minutes elapsed. The outer query sums the counts and keeps the smallest elapsed
                ' value. For example, at 13:00 a driver with 2 orders out at 12:00 and 1 out at
                ' 12:30 gives inner rows (2, 60) and (1, 30), which become OrderCount 3 and
                ' D_OutTime 30.
                oSqlCommand.CommandText = "select DriverID,DriverName,sum(OrderCount) as OrderCount ,min( D_OutTime )  as D_OutTime from ( " &
                    "SELECT DriverID,DriverName,Count(orderNo) as OrderCount ," & vbCrLf &
                    " DATEDIFF(MINUTE, D_OutTime,  getdate())  AS   D_OutTime  FROM DriverDispatch WHERE  Status = @Status group by DriverName,DriverID ,D_OutTime ) AS DD" & vbCrLf &
                    "group by DD.DriverName,DD.DriverID   "

            End If
            ' Both SQL texts use @Status, so one parameter serves whichever branch was chosen.
            oSqlCommand.Parameters.AddWithValue("@Status", Status)
            oSqlDataAdapter.SelectCommand = oSqlCommand
            ' Fill opens a closed connection itself and closes it again when done. Closing an open
            ' connection here therefore leaves the shared connection closed after the query.
            If oSqlConnection.State = ConnectionState.Open Then oSqlConnection.Close()
            oSqlDataAdapter.Fill(ds)

        Catch
            Throw

        End Try


        ' A failed query is passed on to the caller above, so a table is only returned after a
        ' successful fill.
        oSqlCommand.Dispose()
        oSqlDataAdapter.Dispose()
        Return ds.Tables(0)
    End Function
    ''' <summary>
    ''' Returns the DispatchAvailable drivers with the given status whose ID has no DriverDispatch
    ''' row with that same status, oldest Driverdate first.
    ''' </summary>
    Public Function Get_DriversByStatus(ByVal Status As Integer) As DataTable
        If ds IsNot Nothing Then ds.Clear()

        Try

            oSqlCommand = New SqlCommand
            oSqlDataAdapter = New SqlDataAdapter

            oSqlCommand.Connection = oSqlConnection

            ' The one @Status value is used twice: it filters the available drivers, and it picks
            ' which dispatch rows exclude a driver.
            oSqlCommand.CommandText = "SELECT ID ,DriverName FROM DispatchAvailable  WHERE Status=@Status and ID  not in (select DriverID    FROM DriverDispatch WHERE  Status = @Status  )  ORDER BY Driverdate "

            oSqlCommand.Parameters.AddWithValue("@Status ", Status)
            oSqlDataAdapter.SelectCommand = oSqlCommand
            If oSqlConnection.State = ConnectionState.Open Then oSqlConnection.Close()
            oSqlDataAdapter.Fill(ds)

        Catch
            Throw


        End Try


        oSqlCommand.Dispose()
        oSqlDataAdapter.Dispose()
        Return ds.Tables(0)
    End Function
    ''' <summary>
    ''' Lists the orders currently held by one driver. Status is fixed at 1 in the SQL, so only rows
    ''' with status 1 come back, ordered by OrderNo.
    ''' </summary>
    Public Function Get_DispatchOutDriversByDriverID(ByVal DriverID As Integer) As DataTable
        If ds IsNot Nothing Then ds.Clear()

        Try

            oSqlCommand = New SqlCommand
            oSqlDataAdapter = New SqlDataAdapter

            oSqlCommand.Connection = oSqlConnection

            oSqlCommand.CommandText = "SELECT DriverID , OrderNo ,D_Address , D_PhoneNo , NetTotal  FROM [dbo].[DriverDispatch] WHERE DriverID =@DriverID  and Status=1 order by OrderNo  "

            oSqlCommand.Parameters.AddWithValue("@DriverID ", DriverID)
            oSqlDataAdapter.SelectCommand = oSqlCommand
            If oSqlConnection.State = ConnectionState.Open Then oSqlConnection.Close()
            oSqlDataAdapter.Fill(ds)

        Catch
            Throw

        End Try


        oSqlCommand.Dispose()
        oSqlDataAdapter.Dispose()
        Return ds.Tables(0)
    End Function

    ''' <summary>
    ''' Summarises an invoice's lines for dispatch display. The summed quantity is returned in the
    ''' column named ID, and Price holds the tax-inclusive line total.
    ''' </summary>
    Public Function Get_DispatchItemsByOrderNo(ByVal OrderNo As Integer) As DataTable
        If ds IsNot Nothing Then ds.Clear()

        Try

            oSqlCommand = New SqlCommand
            oSqlDataAdapter = New SqlDataAdapter

            oSqlCommand.Connection = oSqlConnection

            ' Price is (Sell_Price * Tax_Per + Sell_Price) * SUM(qty), so Tax_Per acts as a
            ' fraction. For example, Sell_Price 10, Tax_Per 0.15 and lines of qty 1 and 2 give ID
            ' 3 and Price (1.5 + 10) * 3 = 34.5.
            oSqlCommand.CommandText = "SELECT sum(qty) as ID ,  Ptoducts_Desc  As ItemName,(( Sell_Price * Tax_Per ) + Sell_Price )  *  SUM( qty )  as Price  , Item_Barcode FROM SlaveInv WHERE  Inv_No = @OrderNo group by Ptoducts_Desc ,Sell_Price ,Tax_Per , Item_Barcode "

            oSqlCommand.Parameters.AddWithValue("@OrderNo", OrderNo)
            oSqlDataAdapter.SelectCommand = oSqlCommand
            If oSqlConnection.State = ConnectionState.Open Then oSqlConnection.Close()
            oSqlDataAdapter.Fill(ds)

        Catch
            Throw

        End Try


        oSqlCommand.Dispose()
        oSqlDataAdapter.Dispose()
        Return ds.Tables(0)
    End Function
    ''' <summary>
    ''' Loads the lines held under table number iTable_No for one company and branch. A plain
    ''' listing is returned, or a merged listing when bSysIsAutoRepair is set. Any failure yields an
    ''' empty table rather than an exception.
    ''' </summary>
    Public Function Get_SlaveTable(ByVal iTable_No As Integer, ByVal bSysIsAutoRepair As Boolean, CompID As Integer, BranchID As Integer) As DataTable
        If ds IsNot Nothing Then ds.Clear()
        Dim tr As SqlTransaction = Nothing
        Try
            If oSqlConnection.State <> ConnectionState.Open Then
                oSqlConnection.Open()
            End If
            ' The connection is opened explicitly here because a transaction can only be started
            ' on an open connection. The Finally block closes it again.
            tr = oSqlConnection.BeginTransaction()

            oSqlCommand = New SqlCommand
            oSqlDataAdapter = New SqlDataAdapter
            oSqlCommand.Connection = oSqlConnection
            ' A command that runs on a connection with a pending local transaction must be
            ' enlisted in that transaction, or SqlClient refuses to execute it.
            oSqlCommand.Transaction = tr
            ' The plain query keeps each SlaveTable row in IndexRow order. IsExclude comes from a
            ' Hold_Table subquery and falls back to 'false' when the hold has no row.
            If Not bSysIsAutoRepair Then
                oSqlCommand.CommandText = " SELECT SlaveTable.Sell_Price, SlaveTable.Item_ID, SlaveTable.Item_Barcode, SlaveTable.Unit_Price, " &
                    " SlaveTable.Qty, SlaveTable.Item_Cost, SlaveTable.Discount_Per, SlaveTable.Tax_Per, " &
                    " SlaveTable.serial, SlaveTable.Ptoducts_Desc, SlaveTable.Service_Per As Service_Per, SlaveTable.Sub_Cat_ID, " &
                    " SlaveTable.Price_Type, SlaveTable.Table_No, 0 NumberOfPrint, SlaveTable.OldHoldNumber, " &
                    " SlaveTable.QtyInHold, isnull(SlaveTable.isFamilyCombo, 0) As isFamilyCombo, " &
                    "  SlaveTable.CustomerName, SlaveTable.WithService, " &
                    " SlaveTable.waterID , SlaveTable.Cust_CarNumber, SlaveTable.OldCarOdometer, SlaveTable.CurrentCarOdometer, SlaveTable.CustomerID,isnull(EBT,0)as EBT,isnull(RequestID,0)as RequestID , ISNULL((SELECT IsExclude FROM   Hold_Table where Hold_Table.Hold_Number =@Table_No and Hold_Table.CompID= @CompID and Hold_Table.BranchID =@BranchID),'false') as IsExclude FROM SlaveTable " & vbCrLf &
                    "                                        INNER JOIN Products ON SlaveTable.Item_Barcode = Products.P_Barcode and SlaveTable.CompID =Products.CompID and SlaveTable.BranchID = Products.BranchID " &
                    " WHERE(SlaveTable.Table_No = @Table_No) and SlaveTable.CompID = @CompID and SlaveTable.BranchID = @BranchID  " &
                    " ORDER BY IndexRow "
            Else
                ' This query merges identical lines into one row by summing Qty and QtyInHold; two
                ' lines of the same item with qty 1 and 2 become one row with Qty 3. It renumbers
                ' IndexRow by Item_ID and takes the service rate from Products.P_Services. Its
                ' inner joins to Hold_Table and CustomerCars drop every line whose hold has no
                ' matching customer car.
                oSqlCommand.CommandText = "SELECT SlaveTable.Sell_Price, SlaveTable.Item_ID, SlaveTable.Item_Barcode, SlaveTable.Unit_Price, SUM(SlaveTable.Qty) AS Qty, " &
                                          "SlaveTable.Item_Cost, SlaveTable.Discount_Per, SlaveTable.Tax_Per,SlaveTable.serial, SlaveTable.Ptoducts_Desc, Products.P_Services AS Service_Per, " &
                                          "SlaveTable.Sub_Cat_ID, SlaveTable.Price_Type, SlaveTable.Table_No, 0 NumberOfPrint, SlaveTable.OldHoldNumber, SUM(SlaveTable.QtyInHold) AS QtyInHold,isnull(SlaveTable.isFamilyCombo,0) as isFamilyCombo, " &
                                          "ROW_NUMBER() OVER(ORDER BY Item_ID) IndexRow, SlaveTable.CustomerName, SlaveTable.WithService, SlaveTable.waterID ,SlaveTable.Cust_CarNumber,SlaveTable.OldCarOdometer,SlaveTable.CurrentCarOdometer ,SlaveTable.CustomerID ,  CustomerCars.Note as CarType , IsExclude" & vbCrLf &
                                          "                                        FROM SlaveTable " & vbCrLf &
                                          "                                        INNER JOIN  Products ON SlaveTable.Item_Barcode = Products.P_Barcode and SlaveTable.CompID =Products.CompID and SlaveTable.BranchID = Products.BranchID " & vbCrLf &
                                          "                                        INNER JOIN  Hold_Table ON SlaveTable.Table_No = Hold_Table.Hold_Number and SlaveTable.CompID =Hold_Table.CompID and SlaveTable.BranchID = Hold_Table.BranchID" & vbCrLf &
                                          "                                        INNER JOIN  CustomerCars ON Hold_Table.CustomerID = CustomerCars.Cust_ID AND Hold_Table.Cust_CarNumber = CustomerCars.Cust_CarNumber " &
                                          " WHERE (SlaveTable.Table_No = @Table_No) and SlaveTable.CompID = @CompID and SlaveTable.BranchID = @BranchID " &
                                          "GROUP BY Sell_Price,SlaveTable.Item_ID, SlaveTable.Item_Barcode, SlaveTable.Unit_Price, SlaveTable.Item_Cost, SlaveTable.Discount_Per, " &
                                          "SlaveTable.Tax_Per, SlaveTable.serial, SlaveTable.Ptoducts_Desc, Products.P_Services, SlaveTable.Sub_Cat_ID, SlaveTable.Price_Type, SlaveTable.Table_No, " &
                                          "SlaveTable.OldHoldNumber, isnull(SlaveTable.isFamilyCombo,0), SlaveTable.CustomerName, SlaveTable.WithService, SlaveTable.waterID,SlaveTable.Cust_CarNumber,SlaveTable.OldCarOdometer,SlaveTable.CurrentCarOdometer ,SlaveTable.CustomerID , CustomerCars.Note,IsExclude " &
                                          " ORDER BY IndexRow "
            End If
            oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
            oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
            oSqlCommand.Parameters.AddWithValue("@Table_No", iTable_No)
            oSqlDataAdapter.SelectCommand = oSqlCommand
            ' Fill leaves an already open connection open, so the connection stays inside the
            ' transaction until the Finally block.
            oSqlDataAdapter.Fill(ds)
            oSqlCommand.Dispose()
            oSqlDataAdapter.Dispose()
            tr.Commit()
        Catch ex As Exception
            ' On failure the error is only printed and the transaction is rolled back. The method
            ' then falls through and returns whatever ds holds, which is empty after the Clear
            ' above.
            Debug.Print(ex.Message)
            If tr IsNot Nothing Then
                Try
                    tr.Rollback()
                Catch ex1 As Exception
                    Debug.Print("Rollback failed: " & ex1.Message)
                End Try
            End If
        Finally
            If oSqlConnection.State = ConnectionState.Open Then oSqlConnection.Close()
        End Try
        ' This guards the case where ds has no table at all, for example when the first call fails
        ' before Fill creates one. An empty DataTable is returned instead.
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        Else
            Return New DataTable()
        End If
    End Function
    ''' <summary>
    ''' Returns every PointCard column for the given card number. The result is an empty table when
    ''' the card does not exist.
    ''' </summary>
    Public Shared Function GetPointCard(ByVal PointCardNo As String) As DataTable

        Dim oConnection As New SqlConnection(ConStr(False))
        Dim oCommand As New SqlCommand
        Dim oDataAdapter As SqlDataAdapter
        Dim dt As New DataTable

        Try
            oCommand = New SqlCommand
            oDataAdapter = New SqlDataAdapter
            oCommand.Connection = oConnection
            oCommand.CommandText = " SELECT * FROM PointCard WHERE PointCardNo = @PointCardNo "
            oCommand.Parameters.AddWithValue("@PointCardNo", PointCardNo)

            oDataAdapter.SelectCommand = oCommand

            ' Fill opens and closes the new connection itself. If anything throws, the error is
            ' printed and the function ends without a Return, so the caller gets Nothing.
            oDataAdapter.Fill(dt)
            Return dt
        Catch ex As Exception
            Debug.Print(ex.Message)
        Finally

            If oConnection.State = ConnectionState.Open Then
                oConnection.Close()
            End If

            oCommand.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Reads only the point count of a card. Errors are rethrown to the caller.
    ''' </summary>
    Public Shared Function GetCountPoint(ByVal PointCardNo As String) As DataTable

        Dim oConnection As New SqlConnection(ConStr(False))
        Dim oCommand As New SqlCommand
        Dim oDataAdapter As SqlDataAdapter
        Dim dt As New DataTable

        Try
            oCommand = New SqlCommand
            oDataAdapter = New SqlDataAdapter
            oCommand.Connection = oConnection
            ' ISNULL turns a NULL CountPoint into 0. A card number with no row gives an empty
            ' table, not a row with 0.
            oCommand.CommandText = " SELECT  isnull(CountPoint,0) as CountPoint FROM PointCard WHERE PointCardNo = @PointCardNo "
            oCommand.Parameters.AddWithValue("@PointCardNo", PointCardNo)

            oDataAdapter.SelectCommand = oCommand

            If oConnection.State = ConnectionState.Open Then
                oConnection.Close()
            End If
            oDataAdapter.Fill(dt)
        Catch ex As Exception
            Throw
        Finally

            oConnection.Close()


        End Try
        oCommand.Dispose()
        Return dt
    End Function
    ''' <summary>
    ''' Overwrites the stored point count of a card. The parameters are untyped, so AddWithValue
    ''' infers the SQL types from the runtime values passed in.
    ''' </summary>
    Public Shared Function UpdatePointCounter(CountPoint, PointCardNo) As Integer
        Dim oConnection As New SqlConnection(ConStr(False))
        Dim oCommand As New SqlCommand

        oCommand.Connection = oConnection
        oCommand.CommandType = CommandType.Text
        oCommand.CommandText = "UPDATE PointCard SET CountPoint =  @CountPoint  WHERE PointCardNo = @PointCardNo "
        oCommand.Connection = oConnection

        oCommand.Parameters.AddWithValue("@CountPoint", CountPoint)
        oCommand.Parameters.AddWithValue("@PointCardNo", PointCardNo)
        Try
            oConnection.Open()
            oCommand.ExecuteNonQuery()
            ' Returns 1 whenever the statement runs without error, including when no row has that
            ' card number, because the affected-row count is not checked. Any exception gives 0.
            Return 1
        Catch ex As Exception
            Return 0
        Finally
            If oConnection.State = ConnectionState.Open Then
                oConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Creates a card row with the given count and TotalOfPoint set to 0.0. It returns 1 when the
    ''' insert succeeds and 0 when it throws for any reason, such as a constraint rejecting the row.
    ''' </summary>
    Public Shared Function InsertPointCounter(CountPoint, PointCardNo) As Integer
        Dim oConnection As New SqlConnection(ConStr(False))
        Dim oCommand As New SqlCommand

        oCommand.Connection = oConnection
        oCommand.CommandType = CommandType.Text
        oCommand.CommandText = "INSERT INTO  PointCard  (PointCardNo ,TotalOfPoint,CountPoint  ) VALUES  (@PointCardNo , 0.0 , @CountPoint )"
        oCommand.Connection = oConnection

        oCommand.Parameters.AddWithValue("@CountPoint", CountPoint)
        oCommand.Parameters.AddWithValue("@PointCardNo", PointCardNo)
        Try
            oConnection.Open()
            oCommand.ExecuteNonQuery()
            Return 1
        Catch ex As Exception
            Return 0
        Finally
            If oConnection.State = ConnectionState.Open Then
                oConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Counts today's invoices for one company and branch through the shared connection. A DBNull
    ''' result is mapped to 1.
    ''' </summary>
    Public Function Get_OrderNumber(ByVal CompId As Integer, ByVal BranchID As Integer) As Integer
        oSqlCommand = New SqlCommand
        ' Sell_Date is compared with today's date at midnight, so only rows whose Sell_Date equals
        ' that exact value are counted.
        oSqlCommand.CommandText = "SELECT COUNT(Invoice_No) AS OrderNumber FROM   MasterInvoice " & vbCrLf &
                                  "                                WHERE (Sell_Date = @StartDate) and Company_No = @CompId and Branch_No = @BranchID "
        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.Parameters.AddWithValue("@CompId", CompId)
        oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
        oSqlCommand.Parameters.AddWithValue("@StartDate", Date.Now.Date)
        If oSqlConnection.State = ConnectionState.Open Then oSqlConnection.Close()
        Dim result As Integer
        Try
            oSqlConnection.Open()
            ' There is no Catch, so a query error propagates after the Finally block closes the
            ' connection. The command is then left undisposed.
            If IsDBNull(oSqlCommand.ExecuteScalar()) Then
                result = 1
            Else
                result = CInt(oSqlCommand.ExecuteScalar())
            End If
        Finally
            oSqlConnection.Close()
        End Try
        oSqlCommand.Dispose()
        Return result
    End Function
    ''' <summary>
    ''' Returns the header payment fields together with each line of one invoice, in IndexRow order.
    ''' An error is swallowed and gives an empty or partly filled table.
    ''' </summary>
    Public Shared Function Get_SlaveInvoice(ByVal InvoiceNo, point_No, CompID, BranchID) As DataTable
        Dim oConnection As New SqlConnection(ConStr(False))
        Dim oCommand As New SqlCommand
        Dim oDataAdapter As SqlDataAdapter
        Dim dt As New DataTable

        Try
            oCommand = New SqlCommand
            oDataAdapter = New SqlDataAdapter
            oCommand.Connection = oConnection
            ' The join matches lines to the header on invoice number, POS number, branch and
            ' company. Lines from another till or branch with the same invoice number are
            ' therefore not mixed in.
            oCommand.CommandText = " SELECT MasterInvoice.Invoice_No, MasterInvoice.Customer_No," & vbCrLf &
                "MasterInvoice.Paid_Value, MasterInvoice.Payment_Value, SlaveInv.Item_Barcode, SlaveInv.Unit_Price, SlaveInv.Qty, " & vbCrLf &
                "SlaveInv.Item_Cost, SlaveInv.Discount_Per, SlaveInv.Tax_Per, SlaveInv.serial, SlaveInv.Ptoducts_Desc," & vbCrLf &
                "SlaveInv.Service_Per, SlaveInv.Sub_Cat_ID, SlaveInv.Sell_Price, SlaveInv.IndexRow   FROM MasterInvoice " & vbCrLf &
                "INNER JOIN SlaveInv ON MasterInvoice.Invoice_No = SlaveInv.Inv_No  And MasterInvoice.point_No = SlaveInv.POSNo " & vbCrLf &
                "AND MasterInvoice.Branch_No = SlaveInv.BranchNo " & vbCrLf &
                "and MasterInvoice.Company_No =SlaveInv.CompID   WHERE (MasterInvoice.Invoice_No = @InvoiceNo) AND (point_No = @point_No) " & vbCrLf &
                "AND MasterInvoice.Company_No=@CompID AND MasterInvoice.Branch_No=@BranchID ORDER BY IndexRow "
            oCommand.Parameters.AddWithValue("@InvoiceNo", InvoiceNo)
            oCommand.Parameters.AddWithValue("@point_No", point_No)
            oCommand.Parameters.AddWithValue("@CompID", CompID)
            oCommand.Parameters.AddWithValue("@BranchID", BranchID)
            oDataAdapter.SelectCommand = oCommand

            If oConnection.State = ConnectionState.Open Then
                oConnection.Close()
            End If

            oDataAdapter.Fill(dt)
        Catch ex As Exception

        Finally
            oConnection.Close()

        End Try
        oCommand.Dispose()
        Return dt
    End Function
    ''' <summary>
    ''' Returns the cashier of an invoice. The filter is the invoice number alone, so equal numbers
    ''' from different points or branches each add a row.
    ''' </summary>
    Public Shared Function UserOfInvoice(ByVal InvoiceNo) As DataTable
        Dim oConnection As New SqlConnection(ConStr(False))
        Dim oCommand As New SqlCommand
        Dim oDataAdapter As SqlDataAdapter
        Dim dt As New DataTable

        Try
            oCommand = New SqlCommand
            oDataAdapter = New SqlDataAdapter
            oCommand.Connection = oConnection
            ' Errors are swallowed by the empty Catch below, and the caller receives an empty
            ' table.
            oCommand.CommandText = " SELECT Cashier_No FROM MasterInvoice  WHERE (MasterInvoice.Invoice_No = @InvoiceNo)  "
            oCommand.Parameters.AddWithValue("@InvoiceNo", InvoiceNo)

            oDataAdapter.SelectCommand = oCommand

            If oConnection.State = ConnectionState.Open Then
                oConnection.Close()
            End If

            oDataAdapter.Fill(dt)
        Catch ex As Exception

        Finally
            oConnection.Close()

        End Try
        oCommand.Dispose()
        Return dt
    End Function
    Public Shared Function GetInformationInvoiceForLScreenFromSlaveInvoice(ByVal Inv_Id As Integer) As DataTable
        Dim SqlConnection As New SqlConnection(ConStr(False))
        Dim SqlCommand As New SqlCommand
        Dim DataAdapter As New SqlDataAdapter
        Dim ds As New DataTable
        Dim SqlStr As String = ""
        Try
            ' The filter is Inv_No alone. On failure an empty table is returned.
            SqlStr = "SELECT * FROM SlaveInv WHERE Inv_No = @Inv_Id"
            SqlCommand.Connection = SqlConnection
            SqlCommand.CommandText = SqlStr
            SqlCommand.Parameters.AddWithValue("@Inv_Id", Inv_Id)
            ' The explicit Open means Fill finds an open connection and leaves it open. The
            ' Finally block is what closes it on both the success and failure paths.
            SqlConnection.Open()
            DataAdapter.SelectCommand = SqlCommand
            DataAdapter.Fill(ds)
            Return ds
        Catch ex As Exception
            Debug.Print(ex.Message)
            Return New DataTable
        Finally
            SqlConnection.Close()

        End Try
    End Function

    ''' <summary>
    ''' Returns the highest invoice number across the whole MasterInvoice table, with no company or
    ''' branch filter.
    ''' </summary>
    Public Shared Function GetLastInvoiceNo() As Integer
        Dim SqlConnection As New SqlConnection(ConStr(False))
        Dim SqlCommand As New SqlCommand
        Dim sqlStr As String = ""
        Dim InvNo As Integer = 0
        Try

            SqlCommand.Connection = SqlConnection
            SqlConnection.Open()
            sqlStr = "SELECT MAX(Invoice_No)FROM MasterInvoice"
            SqlCommand.CommandText = sqlStr
            ' On an empty table MAX yields NULL and CInt of DBNull throws. The user then sees a
            ' message box, and the method returns 0.
            InvNo = CInt(SqlCommand.ExecuteScalar)
        Catch ex As Exception
            MsgBox(" Get Last Invoice No " & ex.Message)
        Finally
            SqlConnection.Close()

            SqlCommand.Dispose()
        End Try
        Return InvNo
    End Function


    ''' <summary>
    ''' Returns the customer number of an invoice. The lookup is by invoice number alone.
    ''' </summary>
    Public Shared Function GetCustomerIdOfInvoice(ByVal lastInvNo As Integer) As Integer
        Dim SqlConnection As New SqlConnection(ConStr(False))
        Dim SqlCommand As New SqlCommand
        Dim result As Integer
        Dim sqlStr As String = ""

        Try
            SqlCommand.Connection = SqlConnection
            sqlStr = "SELECT Customer_No FROM masterInvoice WHERE invoice_no = @invoiceNo"
            SqlCommand.CommandText = sqlStr
            SqlCommand.Parameters.AddWithValue("@invoiceNo", lastInvNo)
            SqlConnection.Open()
            ' When no invoice matches, ExecuteScalar returns Nothing and CInt(Nothing) is 0. A
            ' NULL Customer_No instead throws, which shows a message box and still returns 0.
            result = CInt(SqlCommand.ExecuteScalar)
        Catch ex As Exception
            MsgBox("Get Last Invoice " & ex.Message)
        Finally
            SqlConnection.Close()
            SqlCommand.Dispose()
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Returns every header column of one invoice for a company and branch. Errors are printed and
    ''' leave the table empty.
    ''' </summary>
    Public Shared Function GetInvoiceMasterInformationByInvNO(ByVal InvNo As Integer, CompID As Integer, BranchID As Integer) As DataTable
        Dim SqlConnection As New SqlConnection(ConStr(False))
        Dim SqlCommand As New SqlCommand
        Dim DataAdapter As New SqlDataAdapter
        Dim ds As New DataTable
        Dim sqlStr As String = ""
        Try

            SqlCommand.Connection = SqlConnection
            sqlStr = " SELECT *  FROM masterInvoice   WHERE Invoice_No = @invoiceNo and Company_No = @CompID and Branch_No = @BranchID "
            SqlCommand.CommandText = sqlStr
            SqlCommand.Parameters.AddWithValue("@CompID", CompID)
            SqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
            SqlCommand.Parameters.AddWithValue("@invoiceNo", InvNo)
            SqlConnection.Open()
            DataAdapter.SelectCommand = SqlCommand
            DataAdapter.Fill(ds)
        Catch ex As Exception
            Debug.Print("Get Information Invoice " & ex.Message)
        Finally
            SqlConnection.Close()
            SqlCommand.Dispose()
        End Try
        Return ds
    End Function
    ''' <summary>
    ''' Returns every line of one invoice for a company and branch. The slave table names its branch
    ''' column BranchNo rather than Branch_No. Errors are printed and leave the table empty.
    ''' </summary>
    Public Shared Function GetInvoiceSlaveInformationByInvNO(ByVal InvNo As Integer, CompID As Integer, BranchID As Integer) As DataTable
        Dim SqlConnection As New SqlConnection(ConStr(False))
        Dim SqlCommand As New SqlCommand
        Dim DataAdapter As New SqlDataAdapter
        Dim ds As New DataTable
        Dim sqlStr As String = ""
        Try

            SqlCommand.Connection = SqlConnection
            sqlStr = " SELECT *  FROM  slaveInv   WHERE Inv_No = @invoiceNo and CompID = @CompID  and BranchNo = @BranchID"
            SqlCommand.CommandText = sqlStr
            SqlCommand.Parameters.AddWithValue("@CompID", CompID)
            SqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
            SqlCommand.Parameters.AddWithValue("@invoiceNo", InvNo)
            SqlConnection.Open()
            DataAdapter.SelectCommand = SqlCommand
            DataAdapter.Fill(ds)
        Catch ex As Exception
            Debug.Print("Get Information Invoice " & ex.Message)
        Finally
            SqlConnection.Close()
            SqlCommand.Dispose()
        End Try
        Return ds
    End Function
End Class
