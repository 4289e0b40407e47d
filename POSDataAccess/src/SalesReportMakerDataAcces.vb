' Loads report data from SQL Server into DataTables and DataSets for sales, hold, invoice and
' category screens. Each shared method builds its own connection, command and adapter, runs one
' query or stored procedure, fills a new table and disposes the objects before returning. Methods
' using ConStr go to the local database, while the ones taking a connection string argument query
' a server. DT_TransSaleServerMostSalesByData rebuilds the permanent SalesByData table, which
' MonthSales_MonthDay, DetailsMonthSales_MonthDay and DaySales_MonthDay only read, so it must run
' first on the same database. Where a method catches exceptions, any failure returns Nothing, so
' callers must check for it.
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Partial Public Class SalesReportMakerDataAcces

    Public Shared Function GetSlave(HoldNo, CompID, BranchID) As DataTable
        Try
            Dim Conn As New SqlConnection(ConStr)
            Dim Cmd As New SqlClient.SqlCommand
            Dim Da As New SqlClient.SqlDataAdapter
            Cmd.Connection = Conn
            Cmd.CommandType = CommandType.StoredProcedure
            Cmd.CommandText = "SP_HoldTable"

            Cmd.Parameters.AddWithValue("@T", "GetSlave")
            Cmd.Parameters.AddWithValue("@HoldNo", HoldNo)
            Cmd.Parameters.AddWithValue("@CompID", CompID)
            Cmd.Parameters.AddWithValue("@BranchID", BranchID)
            Cmd.CommandTimeout = 45

            Da.SelectCommand = Cmd
            Dim dt As New DataTable
            Da.Fill(dt)

            Cmd.Dispose()
            Conn.Dispose()
            Da.Dispose()
            Return dt
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Lists CustomerInfo rows as ID plus a display name, for example Outlet_ID "A1" and branch_id
    ''' "2" give CompNm "A1-2". In SQL Server, + returns NULL if either part is NULL. An empty
    ''' CompNote returns every row, while any other value keeps only that outlet.
    ''' </summary>
    Public Shared Function GetCompnyServer(_ConstrServer As String, Optional CompNote As String = "") As DataTable
        Dim Conn As New SqlConnection(_ConstrServer)
        Dim Cmd As New SqlCommand
        Dim Da As New SqlDataAdapter
        Dim dt As New DataTable
        Dim SqlStr As String = ""

        Try
            If Conn.State = ConnectionState.Closed Then Conn.Open()
            Cmd.Connection = Conn
            Cmd.CommandType = CommandType.Text

            SqlStr = " select ID, Outlet_ID +'-' +  branch_id as CompNm   from CustomerInfo "

            ' The WHERE clause and its parameter are added together, so the unfiltered query never
            ' carries an unused @CompNote.
            If CompNote <> "" Then
                SqlStr &= " where Outlet_ID=@CompNote "
                Cmd.Parameters.AddWithValue("@CompNote", CompNote)
            End If

            Cmd.CommandText = SqlStr
            ' The timeout is one second, so a slow or unreachable server fails quickly into the
            ' Catch, and the method returns Nothing.
            Cmd.CommandTimeout = 1

            Da.SelectCommand = Cmd
            Da.Fill(dt)

            Cmd.Dispose()
            Conn.Dispose()
            Da.Dispose()

            Return dt

        Catch ex As Exception
            Conn.Dispose()

        End Try
    End Function
    ''' <summary>
    ''' Ranks items by total quantity sold, highest first, over a date range. With an empty Barcode
    ''' it covers every item of one outlet and branch. With a Barcode it covers that item only,
    ''' across all outlets when OutletID is "-1". The grouped rows go into the session temp table
    ''' #tbl1, which the final SELECT reads back in descending order and the batch then drops. Only
    ''' rows with positive quantity are summed, so returns and zero lines do not count.
    ''' </summary>
    Public Shared Function DT_TransSaleServerMostSales(_conStrServer As String, OutletID As String, BranchID As String, DateFrom As Date, DateTo As Date, Barcode As String, Optional AllStores As Boolean = False) As DataTable
        Dim ds As New DataTable
        Dim ConnServer As New SqlConnection(_conStrServer)
        Dim dtSaleServer As New DataTable
        Try
            Dim Cmd As New SqlCommand
            Dim Da As New SqlDataAdapter
            Dim SqlStr As String = ""
            If ConnServer.State = ConnectionState.Closed Then ConnServer.Open()
            Cmd.Connection = ConnServer
            Cmd.CommandType = CommandType.Text
            If Barcode = "" Then
                Cmd.CommandText = "  select Barcode,Outlet_ID,item_code, SUM(quantity) as SumQuantity,item_description,branch_id   into #tbl1 from Test_SalesView    " &
             " where  convert(Date,trans_date ,102)>=@DateFrom    " &
             " And convert(date,trans_date ,102)<=@DateTo    " &
             " and Outlet_ID=@OutletID and branch_id=@BranchID and  Test_SalesView.quantity>0    " &
             " group by  item_description,Barcode,item_code,Outlet_ID,branch_id    " &
             " order by Sumquantity,Barcode desc  select * from #tbl1 order by Sumquantity desc drop table #tbl1 "
            Else

                SqlStr = "  select Barcode,Outlet_ID,item_code, SUM(quantity) as SumQuantity,item_description,branch_id   into #tbl1 from Test_SalesView " &
           "   where   convert(Date,trans_date ,102)>=@DateFrom  " &
           " And convert(date,trans_date ,102)<=@DateTo " &
            " And Barcode =@Barcode And  Test_SalesView.quantity>0 "
                ' The "-1" sentinel leaves out both the outlet and the branch filter. @OutLetID
                ' and @BranchID are still added below, and unused parameters do not stop the batch
                ' from running.
                If OutletID <> "-1" Then
                    SqlStr &= "    and Outlet_ID=@OutletID and branch_id=@BranchID   "

                End If
                SqlStr &= " group by  item_description,Barcode,item_code,Outlet_ID,branch_id    " &
       " order by Sumquantity,Barcode desc  Select * from #tbl1 order by Sumquantity desc drop table #tbl1 "

                Cmd.CommandText = SqlStr
                Cmd.Parameters.AddWithValue("@Barcode", Barcode)

            End If
            ' CommandTimeout is in seconds, so this value lets long aggregations run far beyond
            ' the default 30 seconds.
            Cmd.CommandTimeout = 30000000

            Da.SelectCommand = Cmd
            ' The name differs in case from @OutletID in the SQL text. SQL Server parameter names
            ' are not case sensitive, so the value still binds.
            Cmd.Parameters.AddWithValue("@OutLetID", OutletID)
            Cmd.Parameters.AddWithValue("@BranchID", BranchID)

            ' The Date is turned into text and parsed back with a time added, which depends on the
            ' current culture's date format. Because trans_date is cut to a date before comparing,
            ' 23:59 on DateTo still includes the whole last day.
            Cmd.Parameters.AddWithValue("@DateFrom", Convert.ToDateTime(DateFrom.Date & " 00:00"))
            Cmd.Parameters.AddWithValue("@DateTo", Convert.ToDateTime(DateTo.Date & " 23:59"))
            Dim dtSaleServer1 As New DataTable
            Da.Fill(dtSaleServer1)
            Cmd.Dispose()
            ConnServer.Dispose()
            Da.Dispose()
            Return dtSaleServer1

        Catch ex As Exception
            ConnServer.Dispose()

        End Try
    End Function


    ''' <summary>
    ''' Rebuilds the permanent table SalesByData with daily totals for one barcode and item code at
    ''' one outlet and branch, then returns its contents ordered by date. The table stays after the
    ''' call so that the month and detail queries below can read it. A second call from any client
    ''' replaces it.
    ''' </summary>
    Public Shared Function DT_TransSaleServerMostSalesByData(_conStrServer As String, OutletID As String, BranchID As String, DateFrom As Date, DateTo As Date, Barcode As String, Itemcode As String) As DataTable
        Dim ds As New DataTable
        Dim ConnServer As New SqlConnection(_conStrServer)
        Dim dtSaleServer As New DataTable

        Try
            Dim Cmd As New SqlCommand
            Dim Da As New SqlDataAdapter

            If ConnServer.State = ConnectionState.Closed Then ConnServer.Open()
            Cmd.Connection = ConnServer

            Cmd.CommandType = CommandType.Text

            ' The INFORMATION_SCHEMA check drops SalesByData only when it exists, so the SELECT
            ' INTO that follows can create it fresh. Grouping by trans_date and unit_price gives
            ' one row per distinct date value and price of the item.
            Cmd.CommandText = " If EXISTS (Select * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'SalesByData')     " &
         "BEGIN       " &
         " DROP TABLE SalesByData     " &
         "END   " &
         " select  Test_SalesView.trans_date as Date,sum(Test_SalesView.quantity)As Sum_Qty ,Test_SalesView.item_description as Description,Test_SalesView.Barcode, Test_SalesView.item_code as Item_code, Test_SalesView.unit_price   " &
         "  into SalesByData    " &
         " from  Test_SalesView   " &
         " where  convert(Date,Test_SalesView.trans_date ,102)>=@DateFrom    " &
        " And convert(Date,Test_SalesView.trans_date ,102)<=@DateTo    " &
        " And Test_SalesView.Outlet_ID=@OutletID And  branch_id=@BranchID And (Barcode =@Barcode and item_code=@Itemcode)and  Test_SalesView.quantity>0      group by Test_SalesView.trans_date  , Test_SalesView.Barcode,Test_SalesView.item_description ,     Test_SalesView.item_code,Test_SalesView.unit_price   " &
        " Select * from SalesByData order by Date  "

            Cmd.CommandTimeout = 30000000

            Da.SelectCommand = Cmd
            Cmd.Parameters.AddWithValue("@OutLetID", OutletID)
            Cmd.Parameters.AddWithValue("@BranchID", BranchID)

            ' The dates are passed without time expansion. trans_date is cut to a date and
            ' compared with these values, so a DateTo at midnight still includes that day.
            Cmd.Parameters.AddWithValue("@DateFrom", DateFrom)
            Cmd.Parameters.AddWithValue("@DateTo", DateTo)

            Cmd.Parameters.AddWithValue("@Barcode", Barcode)

            Cmd.Parameters.AddWithValue("@Itemcode", Itemcode)
            Dim dtSaleServer1 As New DataTable
            Da.Fill(dtSaleServer1)
            Cmd.Dispose()
            ConnServer.Dispose()
            Da.Dispose()
            Return dtSaleServer1

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Returns one row for each month and year present in SalesByData, ordered by the earliest date
    ''' in each. For example, data in January and March of one year gives two rows, with MonthSales
    ''' 1 and then 3. Without a prior call to DT_TransSaleServerMostSalesByData the table may not
    ''' exist, and the Catch returns Nothing.
    ''' </summary>
    Public Shared Function MonthSales_MonthDay(_conStrServer As String) As DataTable
        Dim ds As New DataTable
        Dim ConnServer As New SqlConnection(_conStrServer)
        Dim dtSaleServer As New DataTable

        Try
            Dim Cmd As New SqlCommand
            Dim Da As New SqlDataAdapter

            If ConnServer.State = ConnectionState.Closed Then ConnServer.Open()
            Cmd.Connection = ConnServer

            Cmd.CommandType = CommandType.Text

            Cmd.CommandText = " SELECT MONTH(Date) AS MonthSales, YEAR(Date) AS YearSales  " &
                "From SalesByData " &
                " GROUP BY MONTH(Date), YEAR(Date) " &
                " Order BY min(Date) "

            Cmd.CommandTimeout = 45

            Da.SelectCommand = Cmd

            Dim dtSaleServer1 As New DataTable
            Da.Fill(dtSaleServer1)
            Cmd.Dispose()
            ConnServer.Dispose()
            Da.Dispose()

            Return dtSaleServer1
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Returns the SalesByData rows of one month of one year, by date, for example MonthSale 3 with
    ''' YearSale from a MonthSales_MonthDay row. It reads whatever the last rebuild of SalesByData
    ''' stored.
    ''' </summary>
    Public Shared Function DetailsMonthSales_MonthDay(_conStrServer As String, MonthSale As Integer, YearSale As Integer) As DataTable
        Dim ds As New DataTable
        Dim ConnServer As New SqlConnection(_conStrServer)
        Dim dtSaleServer As New DataTable

        Try
            Dim Cmd As New SqlCommand
            Dim Da As New SqlDataAdapter

            If ConnServer.State = ConnectionState.Closed Then ConnServer.Open()
            Cmd.Connection = ConnServer

            Cmd.CommandType = CommandType.Text

            Cmd.CommandText = "  Select * from SalesByData  where month(Date)=@MonthSale and  year(Date)=@YearSale  order by Date  "

            Cmd.CommandTimeout = 45

            Da.SelectCommand = Cmd
            Cmd.Parameters.AddWithValue("@MonthSale", MonthSale)
            Cmd.Parameters.AddWithValue("@YearSale", YearSale)

            Dim dtSaleServer1 As New DataTable
            Da.Fill(dtSaleServer1)
            Cmd.Dispose()
            ConnServer.Dispose()
            Da.Dispose()

            Return dtSaleServer1
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Runs the same month and year grouping over SalesByData as MonthSales_MonthDay and returns
    ''' the same shape of rows.
    ''' </summary>
    Public Shared Function DaySales_MonthDay(_conStrServer As String) As DataTable
        Dim ds As New DataTable
        Dim ConnServer As New SqlConnection(_conStrServer)
        Dim dtSaleServer As New DataTable

        Try
            Dim Cmd As New SqlCommand
            Dim Da As New SqlDataAdapter

            If ConnServer.State = ConnectionState.Closed Then ConnServer.Open()
            Cmd.Connection = ConnServer

            Cmd.CommandType = CommandType.Text

            Cmd.CommandText = " SELECT MONTH(Date) AS MonthSales, YEAR(Date) AS YearSales  " &
                "From SalesByData " &
                " GROUP BY MONTH(Date), YEAR(Date) " &
                " Order BY min(Date) "

            Cmd.CommandTimeout = 45

            Da.SelectCommand = Cmd

            Dim dtSaleServer1 As New DataTable
            Da.Fill(dtSaleServer1)
            Cmd.Dispose()
            ConnServer.Dispose()
            Da.Dispose()

            Return dtSaleServer1
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Returns hourly quantities for one barcode and item code at one outlet and branch, newest
    ''' date first. Sale_hours is the first two characters of trans_time, so "14:35:10" falls in
    ''' hour "14". Rows are grouped by date, hour, item and unit price, and only positive quantities
    ''' are summed.
    ''' </summary>
    Public Shared Function GetServerSales(_ConstrServer As String, OutletID As String, BranchID As String, DateFrom As Date, DateTo As Date, Barcode As String, Itemcode As String) As DataTable
        Dim Conn As New SqlConnection(_ConstrServer)
        Dim Cmd As New SqlCommand
        Dim Da As New SqlDataAdapter
        Dim dtSaleServer1 As New DataTable
        Dim SqlStr As String = ""

        Try
            If Conn.State = ConnectionState.Closed Then Conn.Open()
            Cmd.Connection = Conn
            Cmd.CommandType = CommandType.Text

            ' #DaySalesHour is a temporary table scoped to this connection's session, created and
            ' dropped in the same batch. The table holds every item for the outlet and range, and the barcode and
            ' item filter is applied only when reading it back.
            SqlStr = "  Select  trans_date As Date, substring(trans_time,1,2)As Sale_hours, SUM(quantity) As Sum_Qty,Test_SalesView.item_description,Test_SalesView.Barcode,Test_SalesView.item_code   " &
                                  ",Test_SalesView.unit_price  " &
                                    " into  #DaySalesHour   " &
                                     " from  Test_SalesView    " &
                                     " where  convert(Date,trans_date ,102)>= @DateFrom   " &
         " And convert(Date,trans_date ,102)<= @DateTo  " &
                " And Outlet_ID =@OutLetID" &
                " And branch_id=@BranchID" &
                " and  Test_SalesView.quantity>0   " &
                " group by  Test_SalesView.trans_date,Test_SalesView.Barcode,Test_SalesView.item_description,substring(Test_SalesView.trans_time,1,2),Test_SalesView.item_code" &
                ",Test_SalesView.unit_price  " &
         " Select * from #DaySalesHour     where Barcode =@Barcode and item_code=@Itemcode      " &
        " order by Date desc drop table #DaySalesHour  "

            Cmd.CommandText = SqlStr
            ' In seconds, the same long limit used by the other server aggregation queries.
            Cmd.CommandTimeout = 30000000

            Da.SelectCommand = Cmd
            Cmd.Parameters.AddWithValue("@OutLetID", OutletID)
            Cmd.Parameters.AddWithValue("@BranchID", BranchID)
            Cmd.Parameters.AddWithValue("@DateFrom", DateFrom)
            Cmd.Parameters.AddWithValue("@DateTo", DateTo)

            Cmd.Parameters.AddWithValue("@Barcode", Barcode)
            Cmd.Parameters.AddWithValue("@Itemcode", Itemcode)
            Da.Fill(dtSaleServer1)

            Cmd.Dispose()
            Conn.Dispose()
            Da.Dispose()

            Return dtSaleServer1
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Loads the held order masters through the "Getmaster" branch of SP_HoldTable for a date and
    ''' time window. The -1 defaults and the company and branch values of 1 are passed to the
    ''' procedure as they are.
    ''' </summary>
    Public Shared Function GetMaster(FromDate As Date, ToDate As Date, StarTime As String, EndTime As String,
                                     Optional BranchNo1 As Integer = -1, Optional CasherID As Integer = -1, Optional PointNumber As Integer = -1, Optional CustID As Integer = -1,
                                    Optional CompID As Integer = 1, Optional BranchID As Integer = 1) As DataTable
        Try
            Dim Conn As New SqlConnection(ConStr)
            Dim Cmd As New SqlClient.SqlCommand
            Dim Da As New SqlClient.SqlDataAdapter
            Cmd.Connection = Conn
            Cmd.CommandType = CommandType.StoredProcedure
            Cmd.CommandText = "SP_HoldTable"

            Cmd.Parameters.AddWithValue("@T", "Getmaster")
            ' A StarTime of ":" after trimming means no time was entered, so the window starts at
            ' 00:00 of FromDate. Otherwise the text is appended, for example "08:30" gives 08:30
            ' on FromDate. Text that will not parse throws, and the Catch returns Nothing.
            If StarTime.Trim <> ":" Then
                Cmd.Parameters.AddWithValue("@StartTime", Convert.ToDateTime(FromDate.Date & " " & StarTime))
            Else
                Cmd.Parameters.AddWithValue("@StartTime", Convert.ToDateTime(FromDate.Date & " 00:00"))
            End If
            ' With no end time the window runs to 23:59:59 of ToDate, so the whole last day is
            ' covered.
            If EndTime.Trim <> ":" Then
                Cmd.Parameters.AddWithValue("@EndTime", Convert.ToDateTime(ToDate.Date & " " & EndTime))
            Else
                Cmd.Parameters.AddWithValue("@EndTime", Convert.ToDateTime(ToDate.Date & " 23:59:59"))
            End If
            Cmd.Parameters.AddWithValue("@BranchNo", BranchNo1)
            Cmd.Parameters.AddWithValue("@CasheerNo", CasherID)
            Cmd.Parameters.AddWithValue("@PointNo", PointNumber)
            Cmd.Parameters.AddWithValue("@CustomerNo", CustID)
            Cmd.Parameters.AddWithValue("@CompID", CompID)
            Cmd.Parameters.AddWithValue("@BranchID", BranchID)

            Cmd.CommandTimeout = 45

            Da.SelectCommand = Cmd
            Dim dt As New DataTable
            Da.Fill(dt)

            Cmd.Dispose()
            Conn.Dispose()
            Da.Dispose()
            Return dt
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Returns, in a DataSet, the invoice numbers and Cust_carNumber values of invoice lines sold
    ''' between two days for one company and branch, newest invoice first. The join matches invoice
    ''' number, company and branch, so equal invoice numbers in other branches are not mixed in.
    ''' </summary>
    Public Shared Function GetISSelectSlaveTable(StartDate, EndDate, CompID, BranchID) As DataSet
        Try
            Dim conn As New SqlConnection(ConStr)
            Dim cmd As New SqlCommand
            Dim da As New SqlDataAdapter
            cmd.Connection = conn
            cmd.CommandText = " SELECT Mas.Invoice_No , slv.Cust_carNumber  " &
                                 vbCrLf & "from SlaveInv slv " &
                                  vbCrLf & "inner join MasterInvoice Mas on slv .Inv_No = mas.Invoice_No and Mas.Company_No = slv.CompID and Mas.Branch_No =slv.BranchNo  " &
                                  vbCrLf & "WHERE Mas.sell_date BETWEEN @StartDate AND @EndDate and Mas.Company_No = @CompID and Mas.Branch_No =@BranchID " &
                                  vbCrLf & "ORDER BY Mas.Invoice_No desc"
            ' BETWEEN includes both ends. The start is cut to midnight and the end is pushed to
            ' 23:59:59, so both whole days are covered whatever time the inputs carry.
            cmd.Parameters.AddWithValue("@StartDate", Convert.ToDateTime(StartDate).Date)
            cmd.Parameters.AddWithValue("@EndDate", Convert.ToDateTime(EndDate).Date.Add(New TimeSpan(23, 59, 59)))
            cmd.Parameters.AddWithValue("@CompID", CompID)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            cmd.CommandTimeout = 360
            da.SelectCommand = cmd
            Dim dt As New DataSet
            da.Fill(dt)
            cmd.Dispose()
            conn.Dispose()
            da.Dispose()
            Return dt
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Returns a DataSet with two single-value tables for one invoice. Table "Table" holds sum1,
    ''' the total Sell_Price of its lines. "Table1" holds sum2, the total Sell_Price of return lines
    ''' whose master refers to this invoice. isnull turns an empty sum into 0, so an invoice without
    ''' returns gives sum2 = 0 and not DBNull.
    ''' </summary>
    Public Shared Function dtGetSumData(Inv_No, CompID, BranchID) As DataSet
        Try
            Dim conn As New SqlConnection(ConStr)
            Dim cmd As New SqlCommand
            Dim da As New SqlDataAdapter
            cmd.Connection = conn
            ' Each piece starts with vbCrLf, so words at the end of one piece and the start of the
            ' next, such as "BranchNo" and "WHERE", stay apart in the SQL text.
            cmd.CommandText = " " &
            vbCrLf & "SELECT isnull(sum(SlaveInv.Sell_Price),0) as sum1 " &
            vbCrLf & "FROM MasterInvoice " &
            vbCrLf & "INNER JOIN SlaveInv on SlaveInv.Inv_No =MasterInvoice.Invoice_No and MasterInvoice.Company_No = SlaveInv.CompID and MasterInvoice.Branch_No = SlaveInv.BranchNo" &
            vbCrLf & "WHERE MasterInvoice.Invoice_No = @Inv_No  and MasterInvoice.Company_No = @CompID and MasterInvoice.Branch_No = @BranchID" &
            vbCrLf & "" &
            vbCrLf & "select isnull(sum(slaveReturnsProduct.Sell_Price),0) as sum2 " &
            vbCrLf & "from MasterReturnsProduct " &
            vbCrLf & "INNER JOIN slaveReturnsProduct on slaveReturnsProduct.Slave_No =MasterReturnsProduct .Master_No  and slaveReturnsProduct.BranchNo=@BranchID " &
            vbCrLf & "where MasterReturnsProduct.ReferanceInvoiceNo  = @Inv_No and MasterReturnsProduct.Company_No = @CompID and MasterReturnsProduct.Branch_No=@BranchID "
            cmd.Parameters.AddWithValue("@Inv_No", Inv_No)
            cmd.Parameters.AddWithValue("@CompID", CompID)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            cmd.CommandTimeout = 360
            da.SelectCommand = cmd
            Dim dt As New DataSet
            da.Fill(dt)
            cmd.Dispose()
            conn.Dispose()
            da.Dispose()
            Return dt
        Catch ex As Exception
        End Try
    End Function

    Public Shared Function dtGroupItemInformation(CompID As Short, BranchID As Short) As DataTable
        Dim Conn As New SqlConnection(ConStr)
        Dim Cmd As New SqlCommand
        Dim Da As New SqlDataAdapter
        Cmd.Connection = Conn
        Cmd.CommandText = "SELECT    Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc FROM  SubCategories 
                                    Where(IsCombo = 0) and CompID=@CompID and (BranchID=@BranchID or @BranchID = -1)"
        Cmd.Parameters.AddWithValue("@CompID", CompID)
        Cmd.Parameters.AddWithValue("@BranchID", BranchID)
        Cmd.CommandTimeout = 360
        Da.SelectCommand = Cmd
        Dim dt As New DataTable
        Da.Fill(dt)
        Cmd.Dispose()
        Conn.Dispose()
        Da.Dispose()
        Return dt
    End Function

    ''' <summary>
    ''' Returns every MasterWS_Type row, with no filter. Fill opens and closes the connection by
    ''' itself.
    ''' </summary>
    Public Shared Function dtGetAllMasterWSInformation() As DataTable
        Dim Conn As New SqlConnection(ConStr)
        Dim Cmd As New SqlCommand
        Dim Da As New SqlDataAdapter
        Cmd.Connection = Conn
        Cmd.CommandText = "SELECT MasterWS_ID, Desc_Arabic, Desc_English FROM   MasterWS_Type"
        Cmd.CommandTimeout = 360
        Da.SelectCommand = Cmd
        Dim dt As New DataTable
        Da.Fill(dt)
        Return dt
    End Function

    ''' <summary>
    ''' Returns the main categories of exactly one company and branch, with no -1 wildcard. No
    ''' timeout is set, so the SqlCommand default of 30 seconds applies.
    ''' </summary>
    Public Shared Function dtGroupsInformation(CompID, BranchID) As DataTable
        Dim Conn As New SqlConnection(ConStr)
        Dim Cmd As New SqlCommand
        Dim Da As New SqlDataAdapter
        Cmd.Connection = Conn
        Cmd.CommandText = "SELECT Cat_ID,Cat_ADesc,Cat_EDesc  FROM MainCategories where CompID = @CompID and BranchID = @BranchID "
        Cmd.Parameters.AddWithValue("@CompID", CompID)
        Cmd.Parameters.AddWithValue("@BranchID", BranchID)

        Da.SelectCommand = Cmd
        Dim dt As New DataTable
        Da.Fill(dt)
        Cmd.Dispose()
        Conn.Dispose()
        Da.Dispose()
        Return dt
    End Function
    ''' <summary>
    ''' Returns the full non-combo subcategory rows, including image, printer and visibility
    ''' columns, for exactly one company and branch. Parameters may be added after SelectCommand is
    ''' set, because they are read only when Fill runs.
    ''' </summary>
    Public Shared Function dtallGroupsItemInformation(CompID, BranchID) As DataTable
        Dim Conn As New SqlConnection(ConStr)
        Dim Cmd As New SqlCommand
        Dim Da As New SqlDataAdapter
        Cmd.Connection = Conn
        Cmd.CommandText = "SELECT Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Cat_No, Sub_Cat_Image, Sub_Cat_Printer, Secondary_Printer, IsCombo,
MainCategory_ID, IsVisible,  NumberOfPrint FROM   SubCategories Where(IsCombo = 0) and CompID = @CompID and BranchID = @BranchID "
        Da.SelectCommand = Cmd
        Cmd.Parameters.AddWithValue("@CompID", CompID)
        Cmd.Parameters.AddWithValue("@BranchID", BranchID)
        Dim dt As New DataTable
        Da.Fill(dt)
        Cmd.Dispose()
        Conn.Dispose()
        Da.Dispose()
        Return dt
    End Function
    ''' <summary>
    ''' Returns every OrderType row with its number and both descriptions, unfiltered by company or
    ''' branch.
    ''' </summary>
    Public Shared Function dtGetOrderType() As DataTable
        Dim Conn As New SqlConnection(ConStr)
        Dim Cmd As New SqlCommand
        Dim Da As New SqlDataAdapter
        Cmd.Connection = Conn
        Cmd.CommandText = "SELECT No, ADesc, EDesc FROM  OrderType"
        Cmd.CommandTimeout = 360
        Da.SelectCommand = Cmd
        Dim dt As New DataTable
        Da.Fill(dt)
        Return dt
    End Function
End Class
