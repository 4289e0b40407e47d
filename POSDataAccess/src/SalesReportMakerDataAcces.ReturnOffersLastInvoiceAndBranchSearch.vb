' Reads and deletes sales-offer return records, finds each till's latest invoice or held order,
' and searches invoices for the POS report screens, all through parameterised SQL on the shared
' ConStr or a caller-supplied connection string. Each method builds its own connection and
' command, and filters on company, branch, till (point_No), cashier and time range. Optional
' filters use -1 to mean "no filter", and a time argument of ":" means the time field was left
' empty. Caller-chosen sort text goes through ValidatedSortColumns before it is placed in an ORDER
' BY clause.
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions

Partial Public Class SalesReportMakerDataAcces

#Region "Get Returns Invoices"
    ''' <summary>
    ''' Lists one row per offer-return header in a date-time window, with Paid_Value summed from its
    ''' detail lines. Only Point_Number, Cashier_No, offerStart, CompID, BranchID and the dates and
    ''' times are bound into the query.
    ''' </summary>
    Public Shared Function Get_ReturnInvoicesOffers(StartDate, EndDate, StarTime, EndTime, Cashier_No, Customer_No, payment_type_No,
                                       Item_Barcode, Sub_Cat_ID, Tax_Per, Point_Number, offerStart, BranchID, CompID) As DataTable

        Dim Con As New SqlClient.SqlConnection(ConStr)
        Dim da As New SqlClient.SqlDataAdapter
        Dim dt As New DataTable
        Dim SqlString As String = ""
        Try

            ' Paid_Value prices each line as leftover units at Sell_Price plus whole offer bundles
            ' at OfferPrice, then applies the tax, service and discount factors. For example, Qty
            ' 5, OfferQty 2, Sell_Price 10, OfferPrice 15 with zero tax, service and discount
            ' gives INT(5/2)=2 bundles and 5-2*2=1 leftover unit, so 1*10 + 2*15 = 40. When
            ' OfferQty is 0 or NULL, the divisor becomes 1 and the bundle term becomes 0, so the
            ' line is simply Qty*Sell_Price.
            SqlString = "SELECT DISTINCT MasterReturnsProduct.Master_No As Invoice_No , CAST( MasterReturnsProduct.Return_Date As Date) As Sell_Date,CONVERT(nvarchar(15), MasterReturnsProduct.Return_Time, 8) As Sell_Time, 
                   Users.User_Full_Name, Customers.Cust_Name, ISNULL(SUM(((( (SlaveReturnsProduct.Qty - ISNULL(SlaveReturnsProduct.OfferQty, 0) * Convert(Int, SlaveReturnsProduct.Qty / 
Case ISNULL(SlaveReturnsProduct.OfferQty, 0)  When 0 Then 1 Else SlaveReturnsProduct.OfferQty End) ) * 
SlaveReturnsProduct.Sell_Price +  ((Case ISNULL(SlaveReturnsProduct.OfferQty, 0) When 0 Then 0 Else CONVERT(INT, (SlaveReturnsProduct.Qty /   Case ISNULL(SlaveReturnsProduct.OfferQty, 0) When 0 Then 1 Else  SlaveReturnsProduct.OfferQty End)) End) * 
ISNULL(SlaveReturnsProduct.OfferPrice, 0)) / (SlaveReturnsProduct.Tax_Per + 1)) * (1 + SlaveReturnsProduct.Service_Per)) * (1 - SlaveReturnsProduct.Discount_Per)) * (1 + SlaveReturnsProduct.Tax_Per))  ,0)As   Paid_Value,  
point_No, cast(0 As int) As CardType,PayType,Customers.Cust_ID ,Customers.Cust_Address ,Customers.Cust_Phone
FROM MasterReturnsProduct INNER JOIN  USERS On MasterReturnsProduct.Cashier_No = Users.Users_ID  and MasterReturnsProduct.Company_No = Users.CompID and MasterReturnsProduct.Branch_No = Users.BranchID
INNER JOIN Customers On MasterReturnsProduct.CustomerNo = Customers.Cust_ID 
FULL OUTER JOIN SlaveReturnsProduct ON SlaveReturnsProduct.Slave_No = MasterReturnsProduct.Master_No 
AND SlaveReturnsProduct.BranchNo = MasterReturnsProduct.Branch_No
AND SlaveReturnsProduct.PosNo = MasterReturnsProduct.point_No 
                  WHERE (MasterReturnsProduct.Return_Date BETWEEN  @Start_Sell_Time AND @End_Sell_Time)  
                  AND MasterReturnsProduct.ReferanceInvoiceNo >= @OfferStart   
                  AND MasterReturnsProduct.Company_No = @CompID  
                  AND MasterReturnsProduct.Branch_No = @BranchID 
                  AND MasterReturnsProduct.PayType = @PayType  
                  AND (MasterReturnsProduct.point_No = @pointNo  or  @pointNo  =-1 )
                  AND (MasterReturnsProduct.Cashier_No=@cashierNo or @cashierNo  =-1) 
"
            ' The grouping columns match the non-aggregated select list, so the detail lines of
            ' each return collapse into one row.
            SqlString += " 
                  GROUP BY MasterReturnsProduct.Master_No , MasterReturnsProduct.Return_Date, MasterReturnsProduct.Return_Time,PayType,
                                      Users.User_Full_Name, 
                                     Customers.Cust_Name, point_No, Customers.Cust_ID,Customers.Cust_Address, Customers.Cust_Phone   "

            Using cmd As New SqlClient.SqlCommand(SqlString, Con)

                ' A blank time box arrives as ":". In that case the start falls back to 00:00 and
                ' the end to 23:59:59, so the whole of each boundary day is included.
                If StarTime.ToString.Trim <> ":" Then

                    cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StarTime))
                Else
                    cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & "00:00"))
                End If

                If EndTime.ToString.Trim <> ":" Then
                    cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
                Else
                    cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & "23:59:59"))
                End If

                ' Passing -1 for the till or cashier makes the matching "or @x = -1" test true,
                ' which turns that filter off.
                cmd.Parameters.AddWithValue("@pointNo", Point_Number)
                cmd.Parameters.AddWithValue("@cashierNo", Cashier_No)
                cmd.Parameters.AddWithValue("@OfferStart ", offerStart)
                cmd.Parameters.AddWithValue("@CompID", CompID)
                cmd.Parameters.AddWithValue("@BranchID", BranchID)
                ' The pay type is bound to the constant 14, so only return headers with that pay
                ' type are listed.
                cmd.Parameters.AddWithValue("@PayType", 14)

                da.SelectCommand = cmd
                ' Fill opens and closes the connection itself, which is why Con is never opened
                ' here.
                da.Fill(dt)


            End Using

            ' When anything in the Try fails, the message is printed in debug builds and the
            ' error is passed on to the caller.
            Return dt

        Catch ex As Exception
            Debug.Print(ex.Message)
            Throw
        End Try

    End Function
#End Region
#Region "Delete Invoice Offers"
    ''' <summary>
    ''' Deletes the return headers that refer to one invoice for the given pay type, company and
    ''' branch. It returns True when at least one row was removed. On an exception it prints the
    ''' message and returns False.
    ''' </summary>
    Public Shared Function DeleteReturnsOffers(ByVal invoiceId As Integer, ByVal specialOffers As Integer, ByVal blackStart As Integer, ByVal compID As Integer, ByVal BranchId As Integer) As Boolean
        Dim Con As New SqlClient.SqlConnection(ConStr)
        Dim SqlString As String = ""
        Dim ISaved As String = ""
        Dim RetResult As Boolean = False
        Try

            SqlString = " Delete FROM MasterReturnsProduct  WHERE  ReferanceInvoiceNo=@InvoiceId And PayType = @specialOffers  And Company_No = @CompID  And Branch_No = @BranchID "

            Using cmd As New SqlClient.SqlCommand(SqlString, Con)

                cmd.Parameters.AddWithValue("@invoiceId", invoiceId)
                cmd.Parameters.AddWithValue("@specialOffers", specialOffers)
                cmd.Parameters.AddWithValue("@CompID", compID)
                cmd.Parameters.AddWithValue("@BranchID", BranchId)
                Con.Open()
                ' ExecuteNonQuery gives the number of rows deleted. Any non-zero count converts to
                ' True and 0 converts to False.
                RetResult = Convert.ToBoolean(cmd.ExecuteNonQuery)

            End Using


            Return RetResult

        Catch ex As Exception
            RetResult = False
            Debug.Print(ex.Message)
        Finally
            ' The connection is disposed in Finally so it is released on both the success path and
            ' the error path.
            Con.Dispose()
        End Try

    End Function
#End Region
    ''' <summary>
    ''' Returns the header row of the highest invoice number on a till within one company and
    ''' branch. The table is empty when that till has no invoices.
    ''' </summary>
    Public Shared Function GetLastInvoice(ByVal PointNo As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Dim Con As New SqlClient.SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand
        Dim da As New SqlClient.SqlDataAdapter
        Dim SqlStr As String
        cmd.Connection = Con
        ' The MAX subquery covers only this company and branch for the till. The outer filter
        ' keeps the same CompID and BranchID.
        SqlStr = "Select  Invoice_No,Sell_Date,Sell_Time,point_No from MasterInvoice where  Invoice_No = (Select max(Invoice_No) from MasterInvoice where point_No=@PointNo And Company_No = @CompID And Branch_No =@BranchID) And Company_No = @CompID And Branch_No =@BranchID "
        cmd.Parameters.AddWithValue("@PointNo", PointNo)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        cmd.CommandText = SqlStr
        Dim Dt As New DataTable
        ' Errors are passed on to the caller.
        Try
            da.SelectCommand = cmd
            da.Fill(Dt)
            Return Dt
        Catch ex As Exception
            Throw
        Finally
            cmd.Dispose()
            Con.Dispose()
            da.Dispose()
            Dt.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Finds the latest held order and the latest invoice on a till and returns them as two rows,
    ''' newest MaxTime first. Hold is 1 for the held-order row and 0 for the invoice row. Held
    ''' numbers below BlackStart are ignored.
    ''' </summary>
    Public Shared Function GetLastInvoiceBlack(ByVal PointNo As Integer, ByVal BranchID As Integer, CompID As Integer, BlackStart As Integer) As DataTable
        Dim Con As New SqlClient.SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand
        Dim da As New SqlClient.SqlDataAdapter
        Dim SqlStr As String
        cmd.Connection = Con
        ' Each half of the UNION is an aggregate with no GROUP BY, so it yields one row even when
        ' nothing matches, with NULL MAX values. The differing Hold constant keeps UNION from
        ' merging the two rows. In SQL Server NULL sorts lowest, so an empty side falls to the
        ' bottom under DESC.
        SqlStr = "Select MaxID, MaxTime, Hold   FROM (" &
        "        Select  MAX(Hold_Number) As MaxID, MAX(HoldTime) As MaxTime, 1 As Hold       " &
        "From Hold_Table       Where Hold_Table.PointNo = @PointNo   And BranchID = @BranchID  And CompID = @CompID And Hold_Table.Hold_Number >= @BlackStart       " &
        "UNION       Select  MAX(Invoice_No) As MaxID, MAX(Sell_Time) As MaxTime, 0 As Hold       " &
        "From MasterInvoice   Where MasterInvoice.point_No = @PointNo  And Branch_No = @BranchID  And CompID =@CompID   " &
        ") As CombinedResults   ORDER BY MaxTime DESC"

        cmd.Parameters.AddWithValue("@PointNo", PointNo)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BlackStart", BlackStart)

        cmd.CommandText = SqlStr
        Dim Dt As New DataTable
        Try
            da.SelectCommand = cmd
            da.Fill(Dt)
            Return Dt
        Catch ex As Exception
        Finally
            cmd.Dispose()
            Con.Dispose()
            da.Dispose()
            Dt.Dispose()
        End Try
    End Function
    Public Shared Property CustInfo As String
    Public Shared Property BarcodeInfo As String

    ''' <summary>
    ''' Allows only a comma-separated list of column names, each optionally table-qualified or
    ''' bracketed and optionally followed by ASC or DESC. "MasterInvoice.Sell_Date DESC, Invoice_No"
    ''' passes, while text with semicolons, brackets around expressions or other symbols throws
    ''' ArgumentException. This check is what lets the result be concatenated directly into ORDER
    ''' BY.
    ''' </summary>
    Private Shared Function ValidatedSortColumns(ByVal SortType As Object) As String
        Const SortPattern As String = "^\s*(\[?\w+\]?\.)?\[?\w+\]?(\s+(ASC|DESC))?(\s*,\s*(\[?\w+\]?\.)?\[?\w+\]?(\s+(ASC|DESC))?)*\s*$"
        Dim sortText As String = Convert.ToString(SortType)
        If Not Regex.IsMatch(sortText, SortPattern, RegexOptions.IgnoreCase) Then
            Throw New ArgumentException("Invalid sort order.", "SortType")
        End If
        Return sortText
    End Function

    ''' <summary>
    ''' Returns at most 20 invoice headers from MasterInvoice in the time window, in the validated
    ''' sort order. The user and customer columns are fixed literal labels instead of joined names.
    ''' </summary>
    Public Shared Function FillMasterInvoicesQuickSearch(ByVal StartDate, ByVal EndDate, StarTime, EndTime, ByVal Cashier_No, ByVal Customer_No, ByVal payment_type_No, ByVal Point_Number, ByVal Order_Type, ByVal SortType, ByVal ViewAllPoints, CompID, BranchID) As DataTable
        Dim Con As New SqlClient.SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand
        Dim da As New SqlClient.SqlDataAdapter()
        cmd.Connection = Con
        Dim addSQL As String
        ' When ViewAllPoints is False, the query is limited to the caller's Point_Number. The till
        ' filter added further down applies in both cases.
        If ViewAllPoints = False Then
            addSQL = "And point_No = @ViewPointNo"
            cmd.Parameters.AddWithValue("@ViewPointNo", Point_Number)
        Else
            addSQL = ""
        End If

        ' TOP(20) is applied after ORDER BY, so the caller gets the first 20 rows by the chosen
        ' sort, not any 20 matching rows.
        Dim SqlStr As String = " Select  Top(20)   Invoice_No, Sell_Date, CONVERT(nvarchar(15), Sell_Time, 8) As Sell_Time, 'Quick Searchi' AS User_Full_Name, 'QuickSearch' AS Cust_Name, Paid_Value,point_No,CardType,payment_type_No" &
        "  FROM MasterInvoice" &
        " WHERE     (Sell_Time >= @Start_Sell_Time) AND (Sell_Time <= @End_Sell_Time) " & addSQL

        If StarTime.ToString.Trim <> ":" Then

            cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StarTime))
        Else
            cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & "00:00"))
        End If

        If EndTime.ToString.Trim <> ":" Then
            cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & "23:59:59"))
        End If


        If Cashier_No <> -1 Then

            SqlStr = SqlStr & " AND (MasterInvoice.Cashier_No = @Cashier_No)"
            cmd.Parameters.AddWithValue("@Cashier_No", Cashier_No)
        End If

        If Customer_No <> -1 Then
            SqlStr = SqlStr & " AND (MasterInvoice.Customer_No= @Customer_No)"
            cmd.Parameters.AddWithValue("@Customer_No", Customer_No)
        End If

        ' Always restricts the results to the till that PosFromTxt returns for this company and
        ' branch.
        SqlStr = SqlStr & " AND (MasterInvoice.point_No = @point_No)"
        cmd.Parameters.AddWithValue("@point_No", PosFromTxt(CompID, BranchID))

        If Order_Type <> -1 Then
            SqlStr = SqlStr & " AND (MasterInvoice.Order_Type_No= @Order_Type)"
            cmd.Parameters.AddWithValue("@Order_Type", Order_Type)

        End If
        cmd.CommandText = SqlStr + " ORDER BY  " + ValidatedSortColumns(SortType)
        ' The timeout is set in seconds and allows up to six minutes for large invoice tables.
        cmd.CommandTimeout = 360
        Dim dt As New DataTable
        Try
            da.SelectCommand = cmd
            da.Fill(dt)
            Return dt
        Catch ex As Exception
            Throw
        Finally
            cmd.Dispose()
            Con.Dispose()
            da.Dispose()
            dt.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Counts invoices with Order_Type_No 2 in a time window on the database reached by the CS
    ''' connection string, optionally for one cashier and till.
    ''' </summary>
    Public Shared Function CountOfDeliveryOrderBranchs(CS, StartDate, EndDate, CasherID, Point_Number, StartTime, EndTime) As Integer
        Dim Con As New SqlClient.SqlConnection(CS)
        Dim cmd As New SqlClient.SqlCommand
        Dim da As New SqlClient.SqlDataAdapter
        cmd.Connection = Con
        Dim SqlStr As String = "   SELECT     COUNT(Invoice_No) AS CountOfDelivary " &
        " FROM MasterInvoice " &
        " Where     (Order_Type_No = 2) AND " &
        " (Sell_Time >= @Start_Sell_Time) AND (Sell_Time <= @End_Sell_Time)"

        If StartTime.ToString.Trim <> ":" Then
            cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StartTime))
        Else
            cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & "00:00"))
        End If

        If EndTime.ToString.Trim <> ":" Then
            cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & "23:59:59"))
        End If

        If CasherID <> -1 Then
            SqlStr = SqlStr & " AND (Cashier_No = @Users_ID)"
            cmd.Parameters.AddWithValue("@Users_ID", CasherID)
        End If


        If Point_Number <> -1 Then
            SqlStr = SqlStr & " AND (point_No = @point_No) "
            cmd.Parameters.AddWithValue("@point_No", Point_Number)
        End If
        ' The WHERE clause keeps only Order_Type_No 2, so GROUP BY yields at most one group. With
        ' no matching invoices there is no row, ExecuteScalar gives Nothing, and the Integer
        ' result becomes 0.
        cmd.CommandText = SqlStr + "  GROUP BY Order_Type_No "
        cmd.CommandTimeout = 360
        Try
            Con.Open()
            Dim cnt As Integer
            If IsDBNull(cmd.ExecuteScalar) Then
                cnt = 0
            Else
                cnt = cmd.ExecuteScalar
            End If
            Return cnt
        Catch
        Finally
            Con.Close()
            cmd.Dispose()
            Con.Dispose()
            da.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Full invoice search on the database named by CS. It joins cashier names, customer names and
    ''' item lines so that line-level filters such as discount, tax, sub-category and barcode can
    ''' narrow the invoices. DISTINCT then reduces the line-level join rows to one per invoice,
    ''' because every selected column is a header column.
    ''' </summary>
    Public Shared Function dtAllMasterInvoicesFullSearchBranchs(ByVal CS, ByVal StartDate, ByVal EndDate, StarTime, EndTime, ByVal Cashier_No, ByVal Customer_No, ByVal payment_type_No, ByVal Item_Barcode, ByVal Sub_Cat_ID, ByVal Tax_Per, ByVal StartDiscount_Per, ByVal EndDiscount_Per, ByVal Point_Number, ByVal Order_Type, ByVal SortType) As DataTable
        Dim Con As New SqlClient.SqlConnection(CS)
        Dim cmd As New SqlClient.SqlCommand
        Dim da As New SqlClient.SqlDataAdapter()
        cmd.Connection = Con
        Dim SqlStr As String = "    Select DISTINCT   MasterInvoice.Invoice_No, MasterInvoice.Sell_Date," &
        "CONVERT(nvarchar(15), MasterInvoice.Sell_Time, 8) AS Sell_Time, Users.User_Full_Name, Customers.Cust_Name, " &
        "MasterInvoice.Paid_Value,point_No,CardType,payment_type_No" &
        " FROM         MasterInvoice INNER JOIN" &
                        "  Users ON MasterInvoice.Cashier_No = Users.Users_ID INNER JOIN" &
                        "  Customers ON MasterInvoice.Customer_No = Customers.Cust_ID FULL OUTER JOIN " &
                        " SlaveInv ON MasterInvoice.Invoice_No = SlaveInv.Inv_No AND MasterInvoice.Branch_No = SlaveInv.BranchNo WHERE     (MasterInvoice.Sell_Time >= @Start_Sell_Time) AND (MasterInvoice.Sell_Time <= @End_Sell_Time)"
        If StarTime.ToString.Trim <> ":" Then
            cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StarTime))
        Else
            cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & "00:00"))
        End If

        If EndTime.ToString.Trim <> ":" Then
            cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & "23:59:59"))
        End If

        ' The DBNull test comes first so the late-bound numeric comparison is never tried on a
        ' database null.
        If Not payment_type_No.Equals(DBNull.Value) AndAlso payment_type_No <> -1 Then
            ' The tax-free type is not matched by its number. Instead it matches any invoice that
            ' has a tax-free card number.
            If payment_type_No <> SalesReportMaker_CustomerCarsDataAcces.PaymentsTypes.Tax_Free Then
                SqlStr = SqlStr & " AND (MasterInvoice.payment_type_No = @payment_type_No) "
                cmd.Parameters.AddWithValue("@payment_type_No", payment_type_No)
            Else
                SqlStr = SqlStr & "AND (MasterInvoice.Tax_free_Card_No IS NOT NULL)"
            End If
        End If

        ' A bound of -1, 0 or a negative number is skipped, so either end of the discount range
        ' can be left open. Both values are passed through without scaling.
        If EndDiscount_Per <> -1 And Not (EndDiscount_Per <= 0) Then
            SqlStr = SqlStr & " AND (SlaveInv.Discount_Per <= @EndDiscount_Per)"
            cmd.Parameters.AddWithValue("@EndDiscount_Per", EndDiscount_Per)
        End If

        If StartDiscount_Per <> -1 And Not (StartDiscount_Per <= 0) Then
            SqlStr = SqlStr & " AND (SlaveInv.Discount_Per >= @StartDiscount_Per) "
            cmd.Parameters.AddWithValue("@StartDiscount_Per", StartDiscount_Per)
        End If

        ' Tax is entered as a whole percent and stored as a fraction, so 14 is sent as 0.14. The
        ' text "Select All" skips this filter.
        If Tax_Per <> "Select All" Then
            SqlStr = SqlStr & " AND (SlaveInv.Tax_Per = @Tax_Per) "
            cmd.Parameters.AddWithValue("@Tax_Per", Tax_Per * 0.01)
        End If

        If Sub_Cat_ID <> -1 Then
            SqlStr = SqlStr & " AND (SlaveInv.Sub_Cat_ID = @Sub_Cat_ID) "
            cmd.Parameters.AddWithValue("@Sub_Cat_ID", Sub_Cat_ID)
        End If

        If Item_Barcode <> -1 And Item_Barcode IsNot Nothing Then
            SqlStr = SqlStr & " AND (SlaveInv.Item_Barcode = @Item_Barcode)"
            cmd.Parameters.AddWithValue("@Item_Barcode", Item_Barcode)
        End If

        If Cashier_No <> -1 Then

            SqlStr = SqlStr & " AND (MasterInvoice.Cashier_No = @Cashier_No)"
            cmd.Parameters.AddWithValue("@Cashier_No", Cashier_No)
        End If

        If Customer_No <> -1 Then
            SqlStr = SqlStr & " AND (MasterInvoice.Customer_No= @Customer_No)"
            cmd.Parameters.AddWithValue("@Customer_No", Customer_No)
        End If

        If Point_Number <> -1 Then
            SqlStr = SqlStr & " AND (MasterInvoice.point_No = @point_No)"
            cmd.Parameters.AddWithValue("@point_No", Point_Number)
        End If
        If Order_Type <> -1 Then
            SqlStr = SqlStr & " AND (MasterInvoice.Order_Type_No= @Order_Type)"
            cmd.Parameters.AddWithValue("@Order_Type", Order_Type)
        End If

        ' ORDER BY comes last because all optional WHERE clauses must be appended before it.
        cmd.CommandText = SqlStr + " ORDER BY  " + ValidatedSortColumns(SortType)
        cmd.CommandTimeout = 360
        Dim dt As New DataTable
        Try
            da.SelectCommand = cmd
            da.Fill(dt)
            Return dt
        Catch ex As Exception
        Finally
            cmd.Dispose()
            Con.Dispose()
            da.Dispose()
            dt.Dispose()
        End Try
    End Function
End Class
