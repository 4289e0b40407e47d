' Builds the reporting queries for the point-of-sale database: products at or below their maximum
' stock, Z-reading cash receipts, customer and supplier statements, daily sales net of returns,
' and invoice lists and invoice lines. Each public method creates its own connection from
' ConStr(False), command and SqlDataAdapter, and never opens the connection itself; Fill opens and
' closes it around the read. getLessLimitOfRequestOfProductInPurchasesStore asks CheckStoreNo
' which quantity table to read. dtAllMasterInvoicesSalesMan asks IsSortColumn before putting a
' caller's sort item into its SQL. No state is shared between calls.
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Partial Public Class SalesReportMaker_CustomerCarsDataAcces
    ''' <summary>
    ''' Returns products whose current quantity is at or below their maximum quantity, with
    ''' subcategory names, prices, cost, tax and supplier. The store number decides which table the
    ''' quantity and cost come from.
    ''' </summary>
    Public Shared Function getLessLimitOfRequestOfProductInPurchasesStore(ByVal StoreNo As Integer) As DataTable
        Dim con As New SqlClient.SqlConnection(ConStr(False))
        Dim cmd As New SqlClient.SqlCommand
        Dim da As New SqlClient.SqlDataAdapter
        cmd.Connection = con
        ' When the store row has SalesStore set, quantities come from Products itself. Otherwise
        ' they come from the per-store MultiStoreQuantity rows. If CheckStoreNo finds no store, it
        ' returns False and the per-store branch runs.
        If CheckStoreNo(StoreNo) = True Then
            ' Tax_Value holds a percentage, so a value of 15 comes out as 0.15. The LEFT OUTER
            ' JOIN keeps products with no matching supplier, with a null Sup_Name. This branch
            ' never uses StoreNo.
            cmd.CommandText = " SELECT SubCategories.Sub_Cat_ADesc, SubCategories.Sub_Cat_EDesc, Products.P_ADesc, Products.P_EDesc, Products.P_Price1, Products.P_Price2, Products.P_Current_Qnty, Products.P_Min_Qnty, " & _
                    "                  Products.P_Max_Qnty, Products.P_Start_Qty, Products.P_Cost, Products.Product_Quantity, Tax.Tax_Value * 0.01 AS Tax, Suppliers.Sup_Name, Products.SupplierNo " & _
                    " FROM         SubCategories INNER JOIN " & _
                    "                  Products ON SubCategories.Sub_Cat_ID = Products.P_SubCat_No INNER JOIN " & _
                    "                  Tax ON Products.P_Tax = Tax.Tax_ID LEFT OUTER JOIN " & _
                    "                  Suppliers ON Products.SupplierNo = Suppliers.Sup_ID " & _
                    " WHERE     (Products.P_Current_Qnty <= Products.P_Max_Qnty)"
        Else
            ' The INNER JOIN to MultiStoreQuantity drops any product that has no quantity row for
            ' this store. Current quantity and cost come from that row, while the limits still
            ' come from Products.
            cmd.CommandText = " SELECT SubCategories.Sub_Cat_ADesc, SubCategories.Sub_Cat_EDesc, Products.P_ADesc, Products.P_EDesc, Products.P_Price1, Products.P_Price2, MultiStoreQuantity.P_Current_Qnty, Products.P_Min_Qnty, " & _
                   "                  Products.P_Max_Qnty, Products.P_Start_Qty, MultiStoreQuantity.P_Cost, Products.Product_Quantity, Tax.Tax_Value * 0.01 AS Tax, Suppliers.Sup_Name, Products.SupplierNo " & _
                   " FROM            SubCategories INNER JOIN " & _
                   "                  Products ON SubCategories.Sub_Cat_ID = Products.P_SubCat_No INNER JOIN " & _
                   "                  Tax ON Products.P_Tax = Tax.Tax_ID INNER JOIN " & _
                   "                  MultiStoreQuantity ON Products.P_ID = MultiStoreQuantity.ProductNo LEFT OUTER JOIN " & _
                   "                  Suppliers ON Products.SupplierNo = Suppliers.Sup_ID " & _
                   " WHERE        (MultiStoreQuantity.P_Current_Qnty <= Products.P_Max_Qnty) AND  MultiStoreQuantity.StoreNo = @StoreNo"
            cmd.Parameters.AddWithValue("@StoreNo", StoreNo)
        End If

        da.SelectCommand = cmd
        Dim dt As New DataTable
        da.Fill(dt)

        cmd.Dispose()
        con.Dispose()
        da.Dispose()

        Return dt
    End Function
    ''' <summary>
    ''' Reads the Stores row for StoreNo and reports its SalesStore flag. StoreNo is untyped, so any
    ''' value AddWithValue can send is accepted.
    ''' </summary>
    Public Shared Function CheckStoreNo(ByVal StoreNo) As Boolean
        Dim con As New SqlClient.SqlConnection(ConStr(False))
        Dim cmd As New SqlClient.SqlCommand
        Dim da As New SqlClient.SqlDataAdapter
        cmd.Connection = con
        cmd.CommandText = "SELECT * FROM Stores WHERE     (Store_ID = @Store_ID) "
        cmd.Connection = con
        cmd.Parameters.AddWithValue("@Store_ID", StoreNo)
        Dim dt As New DataTable
        Try
            da.SelectCommand = cmd
            da.Fill(dt)
            ' With no matching store, Rows(0) throws. The general Catch below takes that error,
            ' and the function ends with its default result, False. A null SalesStore fails the
            ' comparison in the same way.
            If dt.Rows(0)("SalesStore") = True Then
                Return True
            Else
                Return False
            End If
        Catch ex As SqlException
            ' Only database errors reach the caller. Any other error is dropped, and the function
            ' returns False.
            Throw
        Catch ex As Exception
        Finally
            cmd.Dispose()
            con.Dispose()
            da.Dispose()
            dt.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Returns the cash receipt (Z-reading) with this number, joined with the cashier's full name,
    ''' the manager's login name and the company logo.
    ''' </summary>
    Public Shared Function ZReading(ByVal ReceiptNo As Integer) As DataTable
        Dim con As New SqlClient.SqlConnection(ConStr(False))
        Dim cmd As New SqlClient.SqlCommand
        Dim da As New SqlClient.SqlDataAdapter
        cmd.Connection = con
        ' Users is joined twice: once for the cashier and once, as Users_1, for the manager.
        ' Because both are INNER JOINs, a receipt whose user or manager has no Users row returns
        ' no rows. The CROSS JOIN repeats the receipt row once for each Company_Informations row.
        cmd.CommandText = " SELECT dbo.ReceiptsCash.ReceiptNo, dbo.ReceiptsCash.ReceiptDate, dbo.ReceiptsCash.ReceiptPOSNo, dbo.ReceiptsCash.ReceiptValue, dbo.ReceiptsCash.ReceiptDescription, " & _
                          "        dbo.ReceiptsCash.ReceiptUserId, dbo.Users.User_Full_Name, dbo.Company_Informations.Comp_Logo, dbo.ReceiptsCash.ReceiptTime, dbo.ReceiptsCash.DiffVal, dbo.ReceiptsCash.ReceiptManager, dbo.ReceiptsCash.CashInBox, Users_1.User_Login_Name AS ManagerName,SalesTotal,ReturnTotal " & _
                          " FROM            dbo.ReceiptsCash INNER JOIN " & _
                          "                         dbo.Users ON dbo.ReceiptsCash.ReceiptUserId = dbo.Users.Users_ID INNER JOIN " & _
                          "                         dbo.Users AS Users_1 ON dbo.ReceiptsCash.ReceiptManager = Users_1.Users_ID CROSS JOIN " & _
                          "                         dbo.Company_Informations " & _
                          " WHERE        (ReceiptNo = @ReceiptNo)"
        cmd.Parameters.AddWithValue("@ReceiptNo", ReceiptNo)
        da.SelectCommand = cmd
        Dim dt As New DataTable
        da.Fill(dt)

        cmd.Dispose()
        con.Dispose()
        da.Dispose()
        Return dt
    End Function
    ''' <summary>
    ''' Runs the stored procedure SP_StatmentOfAccount for one customer and returns its result set.
    ''' FromDate and ToDate are sent exactly as given, time of day included, with no widening to
    ''' whole days.
    ''' </summary>
    Public Shared Function SP_StatmentOfAccount(ByVal FromDate As Date, ByVal ToDate As Date _
                                       , ByVal CustomerNo As Integer) As DataTable
        Try
            Dim con As New SqlClient.SqlConnection(ConStr(False))
            Dim cmd As New SqlClient.SqlCommand
            Dim da As New SqlClient.SqlDataAdapter
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "SP_StatmentOfAccount"
            ' The parameters are typed explicitly, so the procedure receives an int and two
            ' datetimes regardless of how the caller's values would be inferred.
            cmd.Parameters.Add("Customer_No", SqlDbType.Int)
            cmd.Parameters("Customer_No").Value = CustomerNo
            cmd.Parameters.Add("FromDate", SqlDbType.DateTime)
            cmd.Parameters("FromDate").Value = FromDate
            cmd.Parameters.Add("ToDate", SqlDbType.DateTime)
            cmd.Parameters("ToDate").Value = ToDate
            ' A timeout of 0 lets the stored procedure run with no time limit. On any failure the
            ' exception is passed on to the caller.
            cmd.CommandTimeout = 0
            da.SelectCommand = cmd
            Dim dt As New DataTable
            da.Fill(dt)

            cmd.Dispose()
            con.Dispose()
            da.Dispose()
            Return dt
        Catch ex As Exception
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Runs SP_SupplierStatmentOfAccount for one supplier in the same way as the customer
    ''' statement. Only the procedure name and the first parameter differ.
    ''' </summary>
    Public Shared Function SP_SupplierStatmentOfAccount(ByVal FromDate As Date, ByVal ToDate As Date _
                               , ByVal SupplierNo As Integer) As DataTable
        Try
            Dim con As New SqlClient.SqlConnection(ConStr(False))
            Dim cmd As New SqlClient.SqlCommand
            Dim da As New SqlClient.SqlDataAdapter
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "SP_SupplierStatmentOfAccount"
            cmd.Parameters.Add("Supplier_No", SqlDbType.Int)
            cmd.Parameters("Supplier_No").Value = SupplierNo
            cmd.Parameters.Add("FromDate", SqlDbType.DateTime)
            cmd.Parameters("FromDate").Value = FromDate
            cmd.Parameters.Add("ToDate", SqlDbType.DateTime)
            cmd.Parameters("ToDate").Value = ToDate
            ' Same as the customer statement: no time limit, and any failure is passed on to the caller.
            cmd.CommandTimeout = 0
            da.SelectCommand = cmd
            Dim dt As New DataTable
            da.Fill(dt)

            cmd.Dispose()
            con.Dispose()
            da.Dispose()
            Return dt
        Catch ex As Exception
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Lists the cash receipts dated within a range of days, with cashier name, company logo and
    ''' cash in box.
    ''' </summary>
    Public Shared Function ZReadingAll(ByVal FromDate As Date, ByVal Todate As Date) As DataTable
        Dim con As New SqlClient.SqlConnection(ConStr(False))
        Dim cmd As New SqlClient.SqlCommand
        Dim da As New SqlClient.SqlDataAdapter
        cmd.Connection = con
        ' A null CashInBox is returned as 0. The CROSS JOIN repeats each receipt once per
        ' Company_Informations row.
        cmd.CommandText = " SELECT ReceiptsCash.ReceiptNo, ReceiptsCash.ReceiptDate, Users.User_Full_Name, Company_Informations.Comp_Logo,ISNULL(ReceiptsCash.CashInBox,0) AS CashInBox " & _
                             " FROM ReceiptsCash INNER JOIN" & _
                             " Users ON ReceiptsCash.ReceiptUserId = Users.Users_ID CROSS JOIN" & _
                             " Company_Informations" & _
                             " WHERE  ReceiptDate BETWEEN @FromDate AND  @ToDate"
        ' The range runs from 00:00 on FromDate to 23:59 on Todate, both ends included.
        cmd.Parameters.AddWithValue("@FromDate", FromDate.Date)
        cmd.Parameters.AddWithValue("@Todate", Todate.Date.AddHours(23).AddMinutes(59))
        da.SelectCommand = cmd
        Dim dt As New DataTable
        da.Fill(dt)

        cmd.Dispose()
        con.Dispose()
        da.Dispose()
        Return dt
    End Function
    ''' <summary>
    ''' Returns one row per sale day: the sum of Paid_Value, the value of returns made on that day,
    ''' and the net of the two. The parameters are untyped, and the times arrive as "HH:mm" text,
    ''' where ":" alone means no time was chosen.
    ''' </summary>
    Public Shared Function SalesReport(ByVal FromDate, ByVal Todate, ByVal StarTime, ByVal EndTime) As DataTable
        Dim con As New SqlClient.SqlConnection(ConStr(False))
        Dim cmd As New SqlClient.SqlCommand
        Dim da As New SqlClient.SqlDataAdapter
        cmd.Connection = con
        ' Only a value that trims to exactly ":" counts as blank. Anything else is joined in as
        ' given. For example, "14:30" becomes the date in MM/dd/yyyy form followed by "14:30:00".
        ' A blank start time gives the start of that day.
        If StarTime.ToString.Trim <> ":" Then
            FromDate = CDate(FromDate).ToString("MM/dd/yyyy") & " " & StarTime & ":00"
        Else
            FromDate = CDate(FromDate).ToString("MM/dd/yyyy") & " 00:00:00"
        End If
        If EndTime.ToString.Trim <> ":" Then
            Todate = CDate(Todate).ToString("MM/dd/yyyy") & " " & EndTime & ":00"
        Else
            ' A blank end time gives the last second of the end day, 23:59:59.
            Todate = CDate(Todate).ToString("MM/dd/yyyy") & " 23:59:59"
        End If
        ' Invoices are filtered by Sell_Time and grouped by Sell_Date. The returns subquery
        ' matches only Return_Date to that Sell_Date, so it ignores the time window. Each return
        ' line is valued as Qty times (1 - discount) times (1 + tax) times (1 + service) times
        ' Sell_Price. For example, 2 units at 10 with discount 0.1, tax 0.15 and service 0 give 2
        ' × 0.9 × 1.15 × 10 = 20.7. A day with returns but no sales in the window has no row.
        cmd.CommandText = " SELECT Sell_Date, SUM(Paid_Value) AS SalesTotal,(SELECT ISNULL(SUM(SlaveReturnsProduct.Qty *(1- SlaveReturnsProduct.Discount_Per )* (1+SlaveReturnsProduct.Tax_Per) *(1+ SlaveReturnsProduct.Service_Per) * SlaveReturnsProduct.Sell_Price),0)" &
                 "FROM SlaveReturnsProduct INNER JOIN MasterReturnsProduct ON SlaveReturnsProduct.Slave_No = MasterReturnsProduct.Master_No AND SlaveReturnsProduct.PosNo = MasterReturnsProduct.point_No AND SlaveReturnsProduct.BranchNo = MasterReturnsProduct.Branch_No " &
                 "WHERE MasterReturnsProduct.Return_Date = MasterInvoice.Sell_Date  ) AS TotalReturn,SUM(Paid_Value) - (SELECT ISNULL(SUM(SlaveReturnsProduct.Qty *(1- SlaveReturnsProduct.Discount_Per )* (1+SlaveReturnsProduct.Tax_Per) *(1+ SlaveReturnsProduct.Service_Per) * SlaveReturnsProduct.Sell_Price),0)" &
                 "FROM SlaveReturnsProduct INNER JOIN MasterReturnsProduct ON SlaveReturnsProduct.Slave_No = MasterReturnsProduct.Master_No AND SlaveReturnsProduct.PosNo = MasterReturnsProduct.point_No AND SlaveReturnsProduct.BranchNo = MasterReturnsProduct.Branch_No " &
                 "WHERE MasterReturnsProduct.Return_Date = MasterInvoice.Sell_Date  )AS NET FROM MasterInvoice WHERE Sell_Time BETWEEN @FromDate AND @ToDate GROUP BY Sell_Date"
        ' FromDate and ToDate are now strings, so they are sent as text. SQL Server converts them
        ' for the BETWEEN, and the month-first text must suit the session's date format.
        cmd.Parameters.AddWithValue("@FromDate", FromDate)
        cmd.Parameters.AddWithValue("@ToDate", Todate)
        da.SelectCommand = cmd
        Dim dt As New DataTable
        da.Fill(dt)
        cmd.Dispose()
        con.Dispose()
        da.Dispose()
        Return dt
    End Function
    ''' <summary>
    ''' Builds the same time window and the same query text as SalesReport, so both return identical
    ''' columns and rows. A change to one is not carried over to the other.
    ''' </summary>
    Public Shared Function SalesManReport(ByVal FromDate, ByVal Todate, ByVal StarTime, ByVal EndTime) As DataTable
        Dim con As New SqlClient.SqlConnection(ConStr(False))
        Dim cmd As New SqlClient.SqlCommand
        Dim da As New SqlClient.SqlDataAdapter
        cmd.Connection = con
        If StarTime.ToString.Trim <> ":" Then
            FromDate = CDate(FromDate).ToString("MM/dd/yyyy") & " " & StarTime & ":00"
        Else
            FromDate = CDate(FromDate).ToString("MM/dd/yyyy") & " 00:00:00"
        End If
        If EndTime.ToString.Trim <> ":" Then
            Todate = CDate(Todate).ToString("MM/dd/yyyy") & " " & EndTime & ":00"
        Else
            Todate = CDate(Todate).ToString("MM/dd/yyyy") & " 23:59:59"
        End If
        cmd.CommandText = " SELECT Sell_Date, SUM(Paid_Value) AS SalesTotal,(SELECT ISNULL(SUM(SlaveReturnsProduct.Qty *(1- SlaveReturnsProduct.Discount_Per )* (1+SlaveReturnsProduct.Tax_Per) *(1+ SlaveReturnsProduct.Service_Per) * SlaveReturnsProduct.Sell_Price),0)" &
                 "FROM SlaveReturnsProduct INNER JOIN MasterReturnsProduct ON SlaveReturnsProduct.Slave_No = MasterReturnsProduct.Master_No AND SlaveReturnsProduct.PosNo = MasterReturnsProduct.point_No AND SlaveReturnsProduct.BranchNo = MasterReturnsProduct.Branch_No " &
                 "WHERE MasterReturnsProduct.Return_Date = MasterInvoice.Sell_Date  ) AS TotalReturn,SUM(Paid_Value) - (SELECT ISNULL(SUM(SlaveReturnsProduct.Qty *(1- SlaveReturnsProduct.Discount_Per )* (1+SlaveReturnsProduct.Tax_Per) *(1+ SlaveReturnsProduct.Service_Per) * SlaveReturnsProduct.Sell_Price),0)" &
                 "FROM SlaveReturnsProduct INNER JOIN MasterReturnsProduct ON SlaveReturnsProduct.Slave_No = MasterReturnsProduct.Master_No AND SlaveReturnsProduct.PosNo = MasterReturnsProduct.point_No AND SlaveReturnsProduct.BranchNo = MasterReturnsProduct.Branch_No " &
                 "WHERE MasterReturnsProduct.Return_Date = MasterInvoice.Sell_Date  )AS NET FROM MasterInvoice WHERE Sell_Time BETWEEN @FromDate AND @ToDate GROUP BY Sell_Date"
        cmd.Parameters.AddWithValue("@FromDate", FromDate)
        cmd.Parameters.AddWithValue("@ToDate", Todate)
        da.SelectCommand = cmd
        Dim dt As New DataTable
        da.Fill(dt)
        cmd.Dispose()
        con.Dispose()
        da.Dispose()
        Return dt
    End Function
    ''' <summary>
    ''' Lists invoices sold within a date-and-time window, one row per distinct set of selected
    ''' columns. Water and order type are optional filters, and the result is sorted descending by a
    ''' caller-chosen column or position.
    ''' </summary>
    Public Shared Function dtAllMasterInvoicesSalesMan(ByVal StartDate, ByVal EndDate, ByVal StarTime, ByVal EndTime, ByVal Order_Type, ByVal WaterID, ByVal SortType) As DataTable
        Dim con As New SqlClient.SqlConnection(ConStr(False))
        Dim cmd As New SqlClient.SqlCommand
        Dim da As New SqlClient.SqlDataAdapter
        cmd.Connection = con

        ' The FULL OUTER JOIN to SlaveInv yields one row per invoice line, and DISTINCT folds them
        ' back into one row per invoice. The Sell_Time condition drops line rows that have no
        ' matching invoice, since their Sell_Time is null.
        Dim sCondition As String = "    Select DISTINCT   MasterInvoice.Invoice_No, MasterInvoice.Sell_Date,CONVERT(nvarchar(15), MasterInvoice.Sell_Time, 8) AS Sell_Time, Users.User_Full_Name, Customers.Cust_Name, MasterInvoice.Paid_Value,point_No,CardType,payment_type_No " &
                        "FROM         MasterInvoice INNER JOIN " &
                        " Users ON MasterInvoice.Cashier_No = Users.Users_ID INNER JOIN " &
                        " Customers ON MasterInvoice.Customer_No = Customers.Cust_ID FULL OUTER JOIN " &
                        " SlaveInv ON MasterInvoice.Invoice_No = SlaveInv.Inv_No WHERE     (MasterInvoice.Sell_Time >= @Start_Sell_Time) AND (MasterInvoice.Sell_Time <= @End_Sell_Time) "

        ' The date and time are joined as text and parsed on the client with the current culture,
        ' so the parameter goes to SQL Server as a typed datetime. For example, time "08:15" gives
        ' StartDate at 08:15. A blank start time gives the start of the day, and a blank end time
        ' gives 23:59:59.
        If StarTime.ToString.Trim <> ":" Then
            cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StarTime))
        Else
            cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " 00:00"))
        End If
        If EndTime.ToString.Trim <> ":" Then
            cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " 23:59:59"))
        End If

        ' A value of -1 means no filter. Each condition that is added also adds its own parameter,
        ' so the SQL text and the parameter list always match.
        If WaterID <> -1 Then
            sCondition = sCondition & " AND (MasterInvoice.WaterID = @WaterID)"
            cmd.Parameters.AddWithValue("@WaterID", WaterID)
        End If

        If Order_Type <> -1 Then
            sCondition = sCondition & " AND (MasterInvoice.Order_Type_No= @Order_Type)"
            cmd.Parameters.AddWithValue("@Order_Type", Order_Type)
        End If
        ' This query may run for up to 360 seconds before it times out.
        cmd.CommandTimeout = 360
        Dim dt As New DataTable
        Try
            If Not IsSortColumn(SortType) Then
                Throw New ArgumentException("Invalid sort column.", "SortType")
            End If
            ' A column name cannot be passed as a SQL parameter, so SortType is joined into the
            ' text, and only after IsSortColumn accepts it. Because the query is SELECT DISTINCT,
            ' SQL Server requires the sort item to be a selected column or its position. For
            ' example, "3" sorts by Sell_Time. Any other item fails in Fill, and the error is
            ' passed on to the caller.
            cmd.CommandText = sCondition & " ORDER BY  " + SortType & " DESC"
            da.SelectCommand = cmd
            da.Fill(dt)
            Return dt
        Catch ex As Exception
            Throw
        Finally
            cmd.Dispose()
            con.Dispose()
            da.Dispose()
            dt.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Returns the lines of one invoice with header, customer, payment type, unit and company
    ''' details, plus computed price, cost and profit columns. Only Invoice_No is used in the query.
    ''' </summary>
    Public Shared Function dtGetSlaveInvInformation2(ByVal Invoice_No, ByVal sConditionTax, ByVal sConditionItemBarcode, ByVal cbxAllInvoiceStatus, ByVal point_No, ByVal PrinterName, ByVal ScreenNo, ByVal Sub_Cat_ID) As DataTable
        Dim con As New SqlClient.SqlConnection(ConStr(False))
        Dim cmd As New SqlClient.SqlCommand
        Dim da As New SqlClient.SqlDataAdapter
        cmd.Connection = con

        ' Price is Sell_Price × (1 + service) × (1 + tax) × (1 - discount), and TotalPrice is Qty
        ' times that. TotalCost is Qty × Item_Cost, and Profit is TotalPrice - TotalCost. For
        ' example, 3 units at 10 with service 0.1, tax 0.15, no discount and cost 6 give 37.95 -
        ' 18 = 19.95. Lines are matched to the invoice by number and POS, and the INNER JOINs drop
        ' lines without a matching unit or subcategory.
        Dim sCondition As String = "SELECT     MasterInvoice.Invoice_No, MasterInvoice.Sell_Date, CONVERT(nvarchar(30), MasterInvoice.Sell_Time, 8) AS Sell_Time, Users.User_Full_Name, " &
    " Customers.Cust_Name, MasterInvoice.Paid_Value, (SlaveInv.Item_Cost) As Item_Cost," &
    "SlaveInv.Qty, SlaveInv.Discount_Per, SlaveInv.serial, SlaveInv.Ptoducts_Desc,  " &
    " PaymentsTypes.EDesc, PaymentsTypes.ADesc, Units.Unit_ADesc, SlaveInv.Tax_Per, SlaveInv.Service_Per  , Units.Unit_EDesc, SlaveInv.Sell_Price, MasterInvoice.Print_copy,  " &
    " Company_Informations.Comp_AName, Company_Informations.Comp_EName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address,  " &
    "   Company_Informations.Comp_Phone, Company_Informations.Comp_Fax, Company_Informations.Comp_Email, Company_Informations.Comp_Website," &
    "(((SlaveInv.Qty * SlaveInv.Sell_Price) * (1 + SlaveInv.Service_Per)) * (1 + SlaveInv.Tax_Per)) * (1 - SlaveInv.Discount_Per)-(SlaveInv.Qty* SlaveInv.Item_Cost) AS Profit,    Company_Informations.Comp_Logo, Company_Informations.Comp_UnderTax,(SlaveInv.Qty* SlaveInv.Item_Cost) As TotalCost ," &
    "  Company_Informations.Tax_Number, Company_Informations.Report_Header, " &
    "  Company_Informations.Report_Footer, Company_Informations.Service_Percent, (((SlaveInv.Sell_Price) * (1 + SlaveInv.Service_Per))   * (1 + SlaveInv.Tax_Per)) * (1 - SlaveInv.Discount_Per)" &
    " AS Price,SlaveInv.Item_Barcode, Customers.Cust_Phone, Customers.Cust_Address, MasterInvoice.Order_Type_No,SlaveInv.IndexRow,   " &
    " (((SlaveInv.Qty * SlaveInv.Sell_Price)* (1 + SlaveInv.Service_Per)) * (1 + SlaveInv.Tax_Per)) * (1 - SlaveInv.Discount_Per) AS TotalPrice" &
    " FROM   MasterInvoice INNER JOIN " &
    "  Users ON MasterInvoice.Cashier_No = Users.Users_ID INNER JOIN " &
    "  Customers ON MasterInvoice.Customer_No = Customers.Cust_ID INNER JOIN" &
    "  SlaveInv ON MasterInvoice.Invoice_No = SlaveInv.Inv_No AND MasterInvoice.point_No = SlaveInv.POSNo INNER JOIN " &
    "  PaymentsTypes ON MasterInvoice.payment_type_No = PaymentsTypes.Pymnt_Type_ID INNER JOIN " &
    "  Units ON SlaveInv.Unit_Price = Units.Unit_ID INNER JOIN " &
    "  Company_Informations ON MasterInvoice.Company_No = Company_Informations.Comp_ID INNER JOIN SubCategories ON SubCategories.Sub_Cat_ID = SlaveInv.Sub_Cat_ID " &
    " WHERE   (MasterInvoice.Invoice_No = @Invoice_No) "
        ' The filter is on the invoice number alone, so invoices with the same number from
        ' different POS points come back together.
        cmd.Parameters.AddWithValue("@Invoice_No", Invoice_No)
        ' Lines are returned newest IndexRow first.
        cmd.CommandText = sCondition & " ORDER BY SlaveInv.IndexRow DESC"
        cmd.CommandTimeout = 360
        da.SelectCommand = cmd
        Dim dt As New DataTable
        Try
            da.Fill(dt)
            Return dt
        Catch ex As Exception
            Throw
        Finally
            cmd.Dispose()
            con.Dispose()
            da.Dispose()
            dt.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Checks that a sort item is a single bare name or position before it is joined into SQL.
    ''' Nothing is rejected.
    ''' </summary>
    Private Shared Function IsSortColumn(ByVal value As Object) As Boolean
        If value Is Nothing Then Return False
        ' Accepted items are: a number such as "3"; a name such as "Sell_Date"; a bracketed name
        ' such as "[Sell Time]"; or a dotted chain such as "MasterInvoice.Sell_Date". Spaces are
        ' allowed only at the ends. "Sell_Date DESC" is therefore rejected, and the direction
        ' always comes from the caller's appended DESC.
        Return Regex.IsMatch(value.ToString(), "^\s*(\d+|(\[[^\]]+\]|[\p{L}_]\w*)(\.(\[[^\]]+\]|[\p{L}_]\w*))*)\s*$")
    End Function
End Class
