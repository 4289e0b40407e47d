' Reads daily sales, returns, invoice, invoice-line and salesman data from SQL Server into
' DataTables for reports, and runs a few updates. Each method creates its own SqlConnection from
' the shared ConStr and builds inline parameterised SQL or a stored-procedure command. It then
' lets a SqlDataAdapter fill the result or executes the command directly, so no connection or
' command is shared between calls. The date-range methods join separate date and time inputs into
' start and end bounds; a time that trims to ":" counts as no time given, so the range covers the
' whole first and last day. The invoice listings add an optional filter only when its argument is
' not -1, and each added condition comes with its own parameter.
Imports System.Data.SqlClient
Partial Public Class SalesReportMakerDataAcces
    ''' <summary>
    ''' Returns one row per Sell_Date for one company and branch, with the day's paid total, the
    ''' value of that day's returns in the same branch, and the net of the two, ordered by date
    ''' ascending.
    ''' </summary>
    Public Shared Function SalesReport(ByVal FromDate As Object, ByVal Todate As Object, StarTime As Object, EndTime As Object, ByVal CompID As Object, BranchID As Object) As DataTable
        Dim MainConnection As New SqlClient.SqlConnection(ConStr)
        Dim SqlComm As New SqlClient.SqlCommand
        Dim SqlDa As New SqlClient.SqlDataAdapter
        SqlComm.Connection = MainConnection
        ' A time that trims to just ":" counts as no start time, so the bound is midnight;
        ' otherwise StarTime "08:30" gives "MM/dd/yyyy 08:30:00", with seconds appended because
        ' the input carries only hours and minutes.
        If StarTime.ToString.Trim = ":" Then
            FromDate = CDate(FromDate).ToString("MM/dd/yyyy") & " 00:00:00"
        Else
            FromDate = CDate(FromDate).ToString("MM/dd/yyyy") & " " & StarTime & ":00"
        End If
        ' With no end time the bound is 23:59:59, the last whole second of the day; BETWEEN is
        ' inclusive, so sales stamped exactly at either bound are counted.
        If EndTime.ToString.Trim = ":" Then
            Todate = CDate(Todate).ToString("MM/dd/yyyy") & " 23:59:59"
        Else
            Todate = CDate(Todate).ToString("MM/dd/yyyy") & " " & EndTime & ":00"
        End If

        ' TotalReturn is a correlated subquery run per date group: it sums
        ' Qty*(1-Discount_Per)*(1+Tax_Per)*(1+Service_Per)*Sell_Price over return lines dated that
        ' Sell_Date. For example, Qty 2, Sell_Price 10, discount 0.1, tax 0.14 and service 0.12
        ' give 22.9824. ISNULL turns a day with no returns into 0, so NET equals SalesTotal. NET
        ' repeats the same subquery because a column alias cannot be reused in the same SELECT.
        SqlComm.CommandText = " SELECT Sell_Date, SUM(Paid_Value) AS SalesTotal" _
                                   & ",(SELECT ISNULL(SUM(SlaveReturnsProduct.Qty *(1- SlaveReturnsProduct.Discount_Per )* (1+SlaveReturnsProduct.Tax_Per) *(1+ SlaveReturnsProduct.Service_Per) * 
SlaveReturnsProduct.Sell_Price),0)
FROM SlaveReturnsProduct 
INNER JOIN MasterReturnsProduct ON SlaveReturnsProduct.Slave_No = MasterReturnsProduct.Master_No AND SlaveReturnsProduct.PosNo = MasterReturnsProduct.point_No AND SlaveReturnsProduct.BranchNo = MasterReturnsProduct.Branch_No 
WHERE MasterReturnsProduct.Return_Date = MasterInvoice.Sell_Date  and MasterReturnsProduct.Branch_No=@BranchID

) AS TotalReturn,SUM(Paid_Value) - (SELECT ISNULL(SUM(SlaveReturnsProduct.Qty *(1- SlaveReturnsProduct.Discount_Per )* (1+SlaveReturnsProduct.Tax_Per) 
*(1+ SlaveReturnsProduct.Service_Per) * SlaveReturnsProduct.Sell_Price),0)
FROM SlaveReturnsProduct
INNER JOIN MasterReturnsProduct ON SlaveReturnsProduct.Slave_No = MasterReturnsProduct.Master_No AND SlaveReturnsProduct.PosNo = MasterReturnsProduct.point_No AND SlaveReturnsProduct.BranchNo = MasterReturnsProduct.Branch_No 
WHERE MasterReturnsProduct.Return_Date = MasterInvoice.Sell_Date  and MasterReturnsProduct.Branch_No=@BranchID )AS NET 
FROM MasterInvoice WHERE MasterInvoice.Company_No = @CompID and MasterInvoice.Branch_No=@BranchID and Sell_Time BETWEEN @FromDate AND @Todate GROUP BY Sell_Date ORDER BY Sell_Date ASC"
        ' FromDate and Todate are now strings, so they go to the server as text and SQL Server
        ' converts them when comparing with Sell_Time.
        SqlComm.Parameters.AddWithValue("@FromDate", FromDate)
        SqlComm.Parameters.AddWithValue("@Todate", Todate)
        SqlComm.Parameters.AddWithValue("@CompID", CompID)
        SqlComm.Parameters.AddWithValue("@BranchID", BranchID)

        SqlDa.SelectCommand = SqlComm

        Dim DT As New DataTable
        ' Fill opens the closed connection itself and closes it again after reading, so no
        ' explicit Open is needed here.
        SqlDa.Fill(DT)
        SqlComm.Dispose()
        MainConnection.Dispose()
        SqlDa.Dispose()
        Return DT
    End Function
    ''' <summary>
    ''' Sets the payment type of one invoice, matched by invoice number, company and branch
    ''' together, so an invoice number reused in another branch is left untouched.
    ''' </summary>
    Public Shared Function UpdatePayType(ByVal InvoiceNo As Object, ByVal PayType As Object, ByVal CompID As Object, BranchID As Object)
        Dim MainConnection As New SqlClient.SqlConnection(ConStr)
        Dim SqlComm As New SqlClient.SqlCommand
        SqlComm.Connection = MainConnection
        SqlComm.CommandText = "Update MasterInvoice Set payment_type_No = @PayType Where Invoice_No = @Invoice_No and MasterInvoice.Company_No = @CompID and MasterInvoice.Branch_No=@BranchID "
        SqlComm.Parameters.AddWithValue("@Invoice_No", InvoiceNo)
        SqlComm.Parameters.AddWithValue("@PayType", PayType)
        SqlComm.Parameters.AddWithValue("@CompID", CompID)
        SqlComm.Parameters.AddWithValue("@BranchID", BranchID)
        Try
            MainConnection.Open()
            SqlComm.ExecuteNonQuery()
        Catch ex As Exception

        Finally
            ' Closes the connection only if Open succeeded, so a failed open does not cause a
            ' second error inside Finally.
            If MainConnection.State = ConnectionState.Open Then
                MainConnection.Close()
            End If
        End Try

    End Function
    ''' <summary>
    ''' Same daily sales, returns and net figures as SalesReport, but across all companies and
    ''' branches. Returns are matched to a day by date alone, and with no ORDER BY the server
    ''' chooses the row order.
    ''' </summary>
    Public Shared Function SalesManReport(ByVal FromDate As Object, ByVal Todate As Object, StarTime As Object, EndTime As Object) As DataTable
        Dim MainConnection As New SqlClient.SqlConnection(ConStr)
        Dim SqlComm As New SqlClient.SqlCommand
        Dim SqlDa As New SqlClient.SqlDataAdapter
        SqlComm.Connection = MainConnection
        ' Same bound construction as in SalesReport: ":" means the whole day, and any other time
        ' gets ":00" seconds appended.
        If StarTime.ToString.Trim = ":" Then
            FromDate = CDate(FromDate).ToString("MM/dd/yyyy") & " 00:00:00"
        Else
            FromDate = CDate(FromDate).ToString("MM/dd/yyyy") & " " & StarTime & ":00"
        End If
        If EndTime.ToString.Trim = ":" Then
            Todate = CDate(Todate).ToString("MM/dd/yyyy") & " 23:59:59"
        Else
            Todate = CDate(Todate).ToString("MM/dd/yyyy") & " " & EndTime & ":00"
        End If

        ' Both return subqueries are correlated on MasterInvoice.Sell_Date, which is legal only
        ' because Sell_Date is the GROUP BY column.
        SqlComm.CommandText = " SELECT Sell_Date, SUM(Paid_Value) AS SalesTotal" _
                                   & ",(SELECT ISNULL(SUM(SlaveReturnsProduct.Qty *(1- SlaveReturnsProduct.Discount_Per )* (1+SlaveReturnsProduct.Tax_Per) *(1+ SlaveReturnsProduct.Service_Per) * SlaveReturnsProduct.Sell_Price),0)FROM SlaveReturnsProduct INNER JOIN MasterReturnsProduct ON SlaveReturnsProduct.Slave_No = MasterReturnsProduct.Master_No AND SlaveReturnsProduct.PosNo = MasterReturnsProduct.point_No AND SlaveReturnsProduct.BranchNo = MasterReturnsProduct.Branch_No WHERE MasterReturnsProduct.Return_Date = MasterInvoice.Sell_Date  ) AS TotalReturn" _
                                   & ",SUM(Paid_Value) - (SELECT ISNULL(SUM(SlaveReturnsProduct.Qty *(1- SlaveReturnsProduct.Discount_Per )* (1+SlaveReturnsProduct.Tax_Per) *(1+ SlaveReturnsProduct.Service_Per) * SlaveReturnsProduct.Sell_Price),0)FROM SlaveReturnsProduct INNER JOIN MasterReturnsProduct ON SlaveReturnsProduct.Slave_No = MasterReturnsProduct.Master_No AND SlaveReturnsProduct.PosNo = MasterReturnsProduct.point_No AND SlaveReturnsProduct.BranchNo = MasterReturnsProduct.Branch_No WHERE MasterReturnsProduct.Return_Date = MasterInvoice.Sell_Date  )AS NET" _
                                   & " FROM MasterInvoice WHERE Sell_Time BETWEEN @FromDate AND @Todate GROUP BY Sell_Date"
        SqlComm.Parameters.AddWithValue("@FromDate", FromDate)
        SqlComm.Parameters.AddWithValue("@Todate", Todate)
        SqlDa.SelectCommand = SqlComm

        Dim DT As New DataTable
        SqlDa.Fill(DT)
        SqlComm.Dispose()
        MainConnection.Dispose()
        SqlDa.Dispose()
        Return DT
    End Function

    ''' <summary>
    ''' Lists invoices in a date and time range with cashier and customer names, optionally filtered
    ''' by WaterID, order type, sub-category and branch, and sorted descending on a caller-chosen
    ''' column.
    ''' </summary>
    Public Shared Function dtAllMasterInvoicesSalesMan(ByVal StartDate As Object, ByVal EndDate As Object, ByVal StarTime As Object, ByVal EndTime As Object, ByVal Order_Type As Object, ByVal WaterID As Object, ByVal SubCatID As Object, ByVal BranchNo As Object, ByVal SortType As Object) As DataTable
        Dim Mainconnection As New SqlConnection(ConStr)
        Dim SqlCommand As New SqlClient.SqlCommand
        Dim SqlDataAdapter As New SqlClient.SqlDataAdapter
        SqlCommand.Connection = Mainconnection
        Dim SqlQueryString As String
        ' The join to SlaveInv produces one row per invoice line, and it is there so the
        ' sub-category filter can test line data. DISTINCT folds those rows back to one per
        ' invoice, since every selected column comes from the invoice, user or customer.
        SqlQueryString = " Select DISTINCT  MasterInvoice.Invoice_No, MasterInvoice.Sell_Date,CONVERT(nvarchar(15), MasterInvoice.Sell_Time, 8) AS Sell_Time, Users.User_Full_Name, Customers.Cust_Name, MasterInvoice.Paid_Value" _
                       & ",point_No,CardType,payment_type_No " _
                       & " FROM  MasterInvoice INNER JOIN " _
                       & " Users ON MasterInvoice.Cashier_No = Users.Users_ID INNER JOIN " _
                       & " Customers ON MasterInvoice.Customer_No = Customers.Cust_ID" _
                       & " FULL OUTER JOIN  SlaveInv ON MasterInvoice.Invoice_No = SlaveInv.Inv_No AND MasterInvoice.Branch_No = SlaveInv.BranchNo WHERE (MasterInvoice.Sell_Time >= @Start_Sell_Time) AND (MasterInvoice.Sell_Time <= @End_Sell_Time) "

        ' The date and time are joined as text and parsed by Convert.ToDateTime under the current
        ' culture, so the date part must be in a format that culture accepts; the parameter is
        ' then sent as a real DateTime.
        If StarTime.ToString.Trim = ":" Then
            SqlCommand.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & "00:00"))
        Else
            SqlCommand.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StarTime))
        End If

        If EndTime.ToString.Trim = ":" Then
            SqlCommand.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & "23:59:59"))

        Else
            SqlCommand.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
        End If


        ' -1 is the "no filter" value for each optional argument; any other value appends an AND
        ' clause together with the parameter that clause names.
        If WaterID <> -1 Then
            SqlQueryString = SqlQueryString & " AND (MasterInvoice.WaterID = @WaterID)"
            SqlCommand.Parameters.AddWithValue("@WaterID", WaterID)
        End If

        If Order_Type <> -1 Then
            SqlQueryString &= " AND (MasterInvoice.Order_Type_No= @Order_Type)"
            SqlCommand.Parameters.AddWithValue("@Order_Type", Order_Type)
        End If

        ' This filter keeps an invoice if at least one of its lines is in the given sub-category,
        ' because the match is tested row by row before DISTINCT.
        If SubCatID <> -1 Then
            SqlQueryString &= " AND (SlaveInv.sub_cat_ID = @sub_cat_ID)"
            SqlCommand.Parameters.AddWithValue("@sub_cat_ID", SubCatID)
        End If

        If BranchNo <> -1 Then
            SqlQueryString &= " AND (MasterInvoice.branch_No = @BranchNo)"
            SqlCommand.Parameters.AddWithValue("@BranchNo", BranchNo)
        End If


        ' The sort column cannot be a SQL parameter, so it is bracket-quoted by
        ' QuoteSortColumnName before being concatenated into the text.
        SqlCommand.CommandText = SqlQueryString + " ORDER BY  " + QuoteSortColumnName(SortType) & " DESC"
        ' Allows up to 360 seconds for the query, against the 30-second default.
        SqlCommand.CommandTimeout = 360
        Dim DT As New DataTable
        Try

            SqlDataAdapter.SelectCommand = SqlCommand
            SqlDataAdapter.Fill(DT)
            Return DT

        Catch ex As Exception
            ' A bare Throw re-raises the original exception with its stack trace, while Finally
            ' still disposes the command, connection and adapter.
            Throw

        Finally
            SqlCommand.Dispose()
            Mainconnection.Dispose()
            SqlDataAdapter.Dispose()
            DT.Dispose()
        End Try

    End Function
    ''' <summary>
    ''' Wraps each dot-separated part of a column name in square brackets. "MasterInvoice.Sell_Date"
    ''' becomes "[MasterInvoice].[Sell_Date]", and an already bracketed "[Paid_Value]" comes out
    ''' unchanged instead of double-wrapped.
    ''' </summary>
    Private Shared Function QuoteSortColumnName(ByVal column As Object) As String
        Dim parts As String() = Convert.ToString(column).Trim().Split("."c)
        For i As Integer = 0 To parts.Length - 1
            Dim part As String = parts(i).Trim()
            ' Strips existing outer brackets and undoes doubled "]]" first, so quoting the part
            ' again below does not escape it twice.
            If part.Length >= 2 AndAlso part.StartsWith("[") AndAlso part.EndsWith("]") Then
                part = part.Substring(1, part.Length - 2).Replace("]]", "]")
            End If
            ' Every remaining "]" is doubled, so "a]b" becomes "[a]]b]"; a closing bracket inside
            ' a name therefore cannot end the quoted identifier early.
            parts(i) = "[" & part.Replace("]", "]]") & "]"
        Next
        Return String.Join(".", parts)
    End Function
    ''' <summary>
    ''' Returns the lines of one invoice, each carrying invoice header, cashier, customer, payment
    ''' type, unit and company details for printing, newest IndexRow first. Only Invoice_No takes
    ''' part in the query.
    ''' </summary>
    Public Shared Function dtGetSlaveInvInformation2(ByVal Invoice_No As Object, ByVal sConditionTax As Object, ByVal sConditionItemBarcode As Object, ByVal cbxAllInvoiceStatus As Object, ByVal point_No As Object, ByVal PrinterName As Object, ByVal ScreenNo As Object, ByVal Sub_Cat_ID As Object) As DataTable
        Dim Mainconnection As New SqlConnection(ConStr)

        Dim sqlCommand As New SqlClient.SqlCommand
        Dim sqlDataAdapter As New SqlClient.SqlDataAdapter

        sqlCommand.Connection = Mainconnection

        Dim SqlQueryString As String
        ' Price is Sell_Price*(1+Service_Per)*(1+Tax_Per)*(1-Discount_Per), TotalPrice is the same
        ' times Qty, TotalCost is Qty*Item_Cost, and Profit is TotalPrice minus TotalCost. For
        ' example, Qty 2, price 10, service 0.12, tax 0.14, discount 0.1 and cost 6 give Price
        ' 11.4912, TotalPrice 22.9824, TotalCost 12 and Profit 10.9824. All joins are INNER, so a
        ' line without a matching unit, payment type, company or sub-category row is left out.
        SqlQueryString = "   SELECT     MasterInvoice.Invoice_No, MasterInvoice.Sell_Date, CONVERT(nvarchar(30), MasterInvoice.Sell_Time, 8) AS Sell_Time, Users.User_Full_Name,    Customers.Cust_Name, MasterInvoice.Paid_Value, (SlaveInv.Item_Cost) As Item_Cost,SlaveInv.Qty, SlaveInv.Discount_Per, SlaveInv.serial, SlaveInv.Ptoducts_Desc,    PaymentsTypes.EDesc, PaymentsTypes.ADesc, Units.Unit_ADesc, SlaveInv.Tax_Per, SlaveInv.Service_Per    , Units.Unit_EDesc, SlaveInv.Sell_Price, MasterInvoice.Print_copy,    Company_Informations.Comp_AName, Company_Informations.Comp_EName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address,    Company_Informations.Comp_Phone, Company_Informations.Comp_Fax, Company_Informations.Comp_Email, Company_Informations.Comp_Website,(((SlaveInv.Qty * SlaveInv.Sell_Price) * (1 + SlaveInv.Service_Per)) * (1 + SlaveInv.Tax_Per)) * (1 - SlaveInv.Discount_Per)-(SlaveInv.Qty* SlaveInv.Item_Cost) AS Profit,    Company_Informations.Comp_Logo, Company_Informations.Comp_UnderTax,(SlaveInv.Qty* SlaveInv.Item_Cost) As TotalCost , Company_Informations.Tax_Number, Company_Informations.Report_Header,    Company_Informations.Report_Footer, Company_Informations.Service_Percent, (((SlaveInv.Sell_Price) * (1 + SlaveInv.Service_Per))    * (1 + SlaveInv.Tax_Per)) * (1 - SlaveInv.Discount_Per) AS Price,SlaveInv.Item_Barcode, Customers.Cust_Phone, Customers.Cust_Address, MasterInvoice.Order_Type_No,SlaveInv.IndexRow, (((SlaveInv.Qty * SlaveInv.Sell_Price)* (1 + SlaveInv.Service_Per)) * (1 + SlaveInv.Tax_Per)) * (1 - SlaveInv.Discount_Per) AS TotalPrice   FROM   MasterInvoice INNER JOIN    Users ON MasterInvoice.Cashier_No = Users.Users_ID INNER JOIN    Customers ON MasterInvoice.Customer_No = Customers.Cust_ID INNER JOIN    SlaveInv ON MasterInvoice.Invoice_No = SlaveInv.Inv_No AND MasterInvoice.point_No = SlaveInv.POSNo AND MasterInvoice.Branch_No = SlaveInv.BranchNo INNER JOIN    PaymentsTypes ON MasterInvoice.payment_type_No = PaymentsTypes.Pymnt_Type_ID INNER JOIN    Units ON SlaveInv.Unit_Price = Units.Unit_ID INNER JOIN    Company_Informations ON MasterInvoice.Company_No = Company_Informations.Comp_ID INNER JOIN SubCategories ON SubCategories.Sub_Cat_ID = SlaveInv.Sub_Cat_ID    WHERE   (MasterInvoice.Invoice_No = @Invoice_No) "


        sqlCommand.Parameters.AddWithValue("@Invoice_No", Invoice_No)

        sqlCommand.CommandText = SqlQueryString & " ORDER BY SlaveInv.IndexRow DESC"
        sqlCommand.CommandTimeout = 360
        sqlDataAdapter.SelectCommand = sqlCommand
        Dim dataTable As New DataTable
        Try


            sqlDataAdapter.Fill(dataTable)

            Return dataTable
        Catch ex As Exception

        Finally
            sqlCommand.Dispose()
            Mainconnection.Dispose()
            sqlDataAdapter.Dispose()
            dataTable.Dispose()
        End Try

    End Function
    ''' <summary>
    ''' Lists invoices in a time range together with the salesman whose SelseManNO equals the
    ''' invoice's waterID, including that salesman's Commission, ordered by waterID.
    ''' </summary>
    Public Shared Function dtAllMasterInvoicesSalesManReport(ByVal StartDate As Object, ByVal EndDate As Object, ByVal StarTime As Object, ByVal EndTime As Object, ByVal Order_Type As Object, ByVal WaterID As Object, ByVal SortType As Object) As DataTable
        Dim Mainconnection As New SqlConnection(ConStr)
        Dim SqlCommand As New SqlClient.SqlCommand
        Dim SqlDataAdapter As New SqlClient.SqlDataAdapter
        SqlCommand.Connection = Mainconnection
        Dim SqlQueryString As String
        ' The INNER JOIN keeps only invoices whose waterID matches a SelseMan row, so invoices
        ' without a salesman never appear here.
        SqlQueryString = " SELECT MasterInvoice.Paid_Value, SelseMan.SelseManName, SelseMan.Commission, MasterInvoice.Invoice_No, MasterInvoice.Sell_Date, MasterInvoice.waterID" _
                       & " FROM  SelseMan SelseMan INNER JOIN" _
                       & " MasterInvoice MasterInvoice ON SelseMan.SelseManNO = MasterInvoice.waterID " _
                       & " WHERE  (MasterInvoice.Sell_Time >= @Start_Sell_Time) AND (MasterInvoice.Sell_Time <= @End_Sell_Time) "

        If StarTime.ToString.Trim = ":" Then
            SqlCommand.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & "00:00"))
        Else
            SqlCommand.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StarTime))
        End If
        If EndTime.ToString.Trim = ":" Then
            SqlCommand.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & "23:59:59"))

        Else
            SqlCommand.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))

        End If

        If WaterID <> -1 Then
            SqlQueryString = SqlQueryString & " AND (MasterInvoice.WaterID = @WaterID)"
            SqlCommand.Parameters.AddWithValue("@WaterID", WaterID)
        End If

        If Order_Type <> -1 Then
            SqlQueryString &= " AND (MasterInvoice.Order_Type_No= @Order_Type)"
            SqlCommand.Parameters.AddWithValue("@Order_Type", Order_Type)
        End If


        ' The query text before ORDER BY always ends in a space or ")", so the keyword still
        ' parses without a leading space.
        SqlCommand.CommandText = SqlQueryString & "ORDER BY MasterInvoice.waterID"
        SqlCommand.CommandTimeout = 360
        Dim DT As New DataTable
        Try

            SqlDataAdapter.SelectCommand = SqlCommand
            SqlDataAdapter.Fill(DT)
            Return DT

        Catch ex As Exception

        Finally
            SqlCommand.Dispose()
            Mainconnection.Dispose()
            SqlDataAdapter.Dispose()
            DT.Dispose()
        End Try

    End Function
    ''' <summary>
    ''' Runs SP_GetItemBalance with no parameters and returns its first result set.
    ''' </summary>
    Public Shared Function GetTestReport() As DataTable
        Dim Mainconnection As New SqlConnection(ConStr)
        Dim SqlCommand As New SqlClient.SqlCommand
        Dim SqlDataAdapter As New SqlClient.SqlDataAdapter
        SqlCommand.Connection = Mainconnection
        SqlCommand.CommandType = Data.CommandType.StoredProcedure
        SqlCommand.CommandText = "SP_GetItemBalance"
        ' A timeout of 0 lets the command wait without limit for the procedure to finish.
        SqlCommand.CommandTimeout = 0
        Dim DT As New DataTable
        Try

            SqlDataAdapter.SelectCommand = SqlCommand
            SqlDataAdapter.Fill(DT)
            Return DT

        Catch ex As Exception
            Throw

        Finally
            SqlCommand.Dispose()
            Mainconnection.Dispose()
            SqlDataAdapter.Dispose()
            DT.Dispose()
        End Try

    End Function
    ''' <summary>
    ''' Runs SpSelectQtySub for one sub-category and returns a DataSet, so each result set the
    ''' procedure produces becomes its own table.
    ''' </summary>
    Public Shared Function dtSubQty(ByVal subc As Object) As DataSet
        Dim MainConnection As New SqlClient.SqlConnection(ConStr)
        Dim SqlComm As New SqlClient.SqlCommand
        Dim Ds As New DataSet
        Dim sqlda As New SqlClient.SqlDataAdapter
        SqlComm.Connection = MainConnection
        SqlComm.CommandType = Data.CommandType.StoredProcedure
        SqlComm.CommandText = "SpSelectQtySub"
        SqlComm.Parameters.AddWithValue("@SubCat", subc)
        sqlda.SelectCommand = SqlComm
        sqlda.Fill(Ds)
        Return Ds
    End Function
    Public Shared Function SP_InvoicCust(ByVal date1 As Date, ByVal date12 As Date, ByVal Cust As Integer, ByVal BranchNo As Integer, ByVal PaymentType As Integer) As DataTable
        Dim mainconnection As New SqlClient.SqlConnection(ConStr)
        Dim sqlcommand As New SqlClient.SqlCommand
        Dim dataTable As New DataTable
        Dim sqlDataAdapter As New SqlClient.SqlDataAdapter
        sqlcommand.Connection = mainconnection
        sqlcommand.CommandType = Data.CommandType.StoredProcedure
        sqlcommand.CommandText = "SP_InvoicCust"
        sqlcommand.Parameters.AddWithValue("@date1", date1)
        sqlcommand.Parameters.AddWithValue("@date2", date12)
        sqlcommand.Parameters.AddWithValue("@Type", PaymentType)

        sqlcommand.Parameters.AddWithValue("@Cust", Cust)
        sqlcommand.Parameters.AddWithValue("@BranchNo", BranchNo)

        sqlDataAdapter.SelectCommand = sqlcommand
        sqlDataAdapter.Fill(dataTable)
        Return dataTable
    End Function
    ''' <summary>
    ''' Calls SP_InvoicCust2 with the date range, customer, customer group and branch; the command
    ''' is built and filled the same way as in SP_InvoicCust.
    ''' </summary>
    Public Shared Function SP_InvoicCust2(ByVal date1 As Date, ByVal date12 As Date, ByVal Cust As Integer, ByVal Type As Integer, ByVal CustomerGroups As Integer, ByVal BranchNo As Integer) As DataTable
        Dim mainconnection As New SqlClient.SqlConnection(ConStr)
        Dim sqlcommand As New SqlClient.SqlCommand
        Dim dataTable As New DataTable
        Dim sqlDataAdapter As New SqlClient.SqlDataAdapter
        sqlcommand.Connection = mainconnection
        sqlcommand.CommandType = Data.CommandType.StoredProcedure
        sqlcommand.CommandText = "SP_InvoicCust2"
        sqlcommand.Parameters.AddWithValue("@date1", date1)
        sqlcommand.Parameters.AddWithValue("@date2", date12)
        sqlcommand.Parameters.AddWithValue("@Cust", Cust)
        sqlcommand.Parameters.AddWithValue("@CustomerGroups", CustomerGroups)

        sqlcommand.Parameters.AddWithValue("@BranchNo", BranchNo)

        sqlDataAdapter.SelectCommand = sqlcommand
        sqlDataAdapter.Fill(dataTable)
        Return dataTable
    End Function
    Public Shared Function SP_prodectWithSuppler(ByVal Main As Integer, ByVal Sub1 As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Dim mainconnection As New SqlClient.SqlConnection(ConStr)
        Dim sqlcommand As New SqlClient.SqlCommand
        Dim dataTable As New DataTable
        Dim sqlDataAdapter As New SqlClient.SqlDataAdapter
        sqlcommand.Connection = mainconnection
        sqlcommand.CommandType = Data.CommandType.StoredProcedure
        sqlcommand.CommandText = "SP_prodectWithSuppler"
        sqlcommand.Parameters.AddWithValue("@Sub", Sub1)

        sqlcommand.Parameters.AddWithValue("@main", Main)
        sqlcommand.Parameters.AddWithValue("@CompID", CompID)
        sqlcommand.Parameters.AddWithValue("@BranchID", BranchID)
        sqlDataAdapter.SelectCommand = sqlcommand
        sqlDataAdapter.Fill(dataTable)
        Return dataTable
    End Function
    ''' <summary>
    ''' Runs SP_UpdatePaymentsByCustomers without parameters or a result, opening the connection
    ''' explicitly because ExecuteNonQuery, unlike Fill, does not open it.
    ''' </summary>
    Public Shared Function UpdatePaymentByCustomers()
        Dim MainConnection As New SqlClient.SqlConnection(ConStr)
        Dim SqlComm As New SqlClient.SqlCommand
        SqlComm.Connection = MainConnection
        SqlComm.CommandType = Data.CommandType.StoredProcedure
        SqlComm.CommandText = "SP_UpdatePaymentsByCustomers"
        Try
            MainConnection.Open()
            SqlComm.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            If MainConnection.State = ConnectionState.Open Then
                MainConnection.Close()
            End If
        End Try

    End Function
    ''' <summary>
    ''' Reads the Status of the first SettingsProgram row with the given ID and converts it with Val
    ''' to a Double, e.g. a stored "1" gives 1.0.
    ''' </summary>
    Public Shared Function GetPointStatus(ByVal ID As Object) As Double
        Dim Mainconnection As New SqlConnection(ConStr)
        Dim Sqlcomm As New SqlCommand
        Dim SqlDa As New SqlDataAdapter
        Sqlcomm.Connection = Mainconnection
        Sqlcomm.CommandText = " SELECT top 1 Status FROM SettingsProgram WHERE(ID = @ID)"
        Sqlcomm.Parameters.AddWithValue("@ID", ID)
        SqlDa.SelectCommand = Sqlcomm
        Dim Dt As New DataTable
        SqlDa.Fill(Dt)
        Sqlcomm.Dispose()
        Mainconnection.Dispose()
        SqlDa.Dispose()
        ' Rows(0) assumes the query found a row; if no row has that ID, indexing the empty table
        ' throws.
        Return Val(Dt.Rows(0).Item(0))
    End Function

End Class
