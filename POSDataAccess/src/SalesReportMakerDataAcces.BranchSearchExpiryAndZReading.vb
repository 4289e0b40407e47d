' Shared report queries against SQL Server: a quick invoice search, totals for returned products,
' low-stock and expiry lists, Z-reading receipts, and customer and supplier statements of account.
' Each function builds its own connection, command and adapter or reader, and binds filter values
' as parameters. It then fills a DataTable, or writes the returns totals into ByRef arguments. The
' first two functions take the connection string as an argument; the rest use ConStr.
' getLessLimitOfRequestOfProductInPurchasesStore calls CheckStoreNo first and uses its answer to
' choose which quantity and cost columns to read.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Partial Public Class SalesReportMakerDataAcces
    ''' <summary>
    ''' Parameters are untyped Objects, so the comparisons and concatenations below are late-bound.
    ''' A value of -1 in any of the five numeric filters means "no filter" for that column.
    ''' </summary>
    Public Shared Function dtAllMasterInvoicesQuickSearchBranchs(ByVal CS, ByVal StartDate, ByVal EndDate, ByVal StarTime, ByVal EndTime, ByVal Cashier_No, ByVal Customer_No, ByVal payment_type_No, ByVal Point_Number, ByVal Order_Type, ByVal SortType) As DataTable
        Dim con As New SqlConnection(CS)
        Dim cmd As New SqlCommand
        Dim da As New SqlDataAdapter
        cmd.Connection = con

        ' The user and customer name columns are fixed text literals, so the query needs no joins
        ' to user or customer tables. Every further condition is added with AND after the time
        ' window.
        Dim cmdtxt As String = " SELECT     Invoice_No, Sell_Date, CONVERT(nvarchar(15), Sell_Time, 8) AS Sell_Time, 'Quick Searchi' AS User_Full_Name, 'QuickSearch' AS Cust_Name, Paid_Value,point_No,CardType,payment_type_No " _
                                & " FROM MasterInvoice WHERE     (Sell_Time >= @Start_Sell_Time) AND (Sell_Time <= @End_Sell_Time)"

        ' A time of ":" means no time was given, so the start falls back to midnight of StartDate.
        ' Otherwise the text is joined to the date and parsed under the current culture, so
        ' StarTime "14:30" gives StartDate & " 14:30".
        If StarTime.ToString.Trim <> ":" Then
            cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StarTime))
        Else
            cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " 00:00"))
        End If

        ' The fallback end is 23:59:59, and the query uses <=, so every invoice on EndDate up to
        ' its last whole second is included.
        If EndTime.ToString.Trim <> ":" Then
            cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " 23:59:59"))
        End If

        ' Each optional filter appends its SQL condition and binds the matching parameter in the
        ' same step, so the text and the parameter list always agree.
        If (Cashier_No <> (-1)) Then
            cmdtxt += " AND (MasterInvoice.Cashier_No = @Cashier_No)"
            cmd.Parameters.AddWithValue("@Cashier_No", Cashier_No)
        End If

        If Not Customer_No = -1 Then
            cmdtxt &= " AND (MasterInvoice.Customer_No= @Customer_No)"
            cmd.Parameters.AddWithValue("@Customer_No", Customer_No)
        End If

        If Not Point_Number = -1 Then
            cmdtxt &= " AND (MasterInvoice.point_No = @point_No)"
            cmd.Parameters.AddWithValue("@point_No", Point_Number)
        End If

        If Not Order_Type = -1 Then
            cmdtxt &= " AND (MasterInvoice.Order_Type_No= @Order_Type)"
            cmd.Parameters.AddWithValue("@Order_Type", Order_Type)
        End If

        If Not payment_type_No = -1 Then
            cmdtxt &= " AND (MasterInvoice.payment_type_No = @payment_type_No)"
            cmd.Parameters.AddWithValue("@payment_type_No", payment_type_No)
        End If

        ' ORDER BY cannot take a parameter, so the sort text is spliced in directly. Only word
        ' characters, whitespace, dots, commas and square brackets pass. "Sell_Date DESC,
        ' Invoice_No" is kept, while anything holding a quote, semicolon or parenthesis is
        ' replaced by Invoice_No.
        Dim sortText As String = If(SortType Is Nothing, "", SortType.ToString())
        If Not Regex.IsMatch(sortText, "^[\w\s\.,\[\]]*$") Then sortText = "Invoice_No"
        cmd.CommandText = cmdtxt & " ORDER BY  " & sortText
        ' 360 seconds gives long date ranges six minutes before the command times out.
        cmd.CommandTimeout = 360
        Dim dt As New DataTable
        ' An error is passed on to the caller.
        Try
            da.SelectCommand = cmd
            da.Fill(dt)
            Return dt
        Catch ex As Exception
            ' Throw without an argument rethrows the original exception with its stack trace
            ' intact.
            Throw
        Finally
            cmd.Dispose()
            con.Dispose()
            da.Dispose()
            dt.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' The totals come back only through the four ByRef arguments, as strings or 0. The function
    ''' has no Return, so its own value is Nothing.
    ''' </summary>
    Public Shared Function dtAllCostAndTotalValueOfReturnProductBranchs(ByVal CS, ByVal StartDate, ByVal EndDate, ByVal StarTime, ByVal EndTime, ByRef TotalRetuensProfit, ByRef TotalReturnsValue, ByRef TotalReturnsValueWithTax, ByRef TotalReturnCost, ByVal CashierID, ByVal WithTax, ByVal SalePriceType)
        Dim con As New SqlConnection(CS)
        Dim cmd As New SqlCommand
        ' Each line's value is Qty*Sell_Price*(1+Service_Per)*(1+Tax_Per)*(1-Discount_Per), and
        ' profit is the summed value minus the summed Item_Cost*Qty. For example, Qty 2, price 10,
        ' service 0.1, tax 0.15 and discount 0.05 give 24.035. A cost of 8 gives 16, so the profit
        ' is 8.035. With tax excluded, or with SalePriceType 1, the SQL text is the same.
        If WithTax = False Then
            cmd.CommandText = "SELECT     SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))  " _
                                 & " * (1 - SlaveReturnsProduct.Discount_Per)) - SUM(SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty) AS TotalRetuensProfit,  " _
                                 & " SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per)) " _
                                 & " * (1 - SlaveReturnsProduct.Discount_Per)) AS TotalReturnsValue,SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per)) " _
                                 & " * (1 - SlaveReturnsProduct.Discount_Per)) AS TotalReturnsValueWithTax, SUM (SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty) AS TotalCost " _
                                 & " FROM         MasterReturnsProduct INNER JOIN " _
                                 & " SlaveReturnsProduct ON MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No " _
                                 & " WHERE     (MasterReturnsProduct.Return_Time >= @StartTime) AND (MasterReturnsProduct.Return_Time <= @EndTime)"
        Else
            If SalePriceType = 1 Then
                cmd.CommandText = "SELECT     SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))  " _
                        & " * (1 - SlaveReturnsProduct.Discount_Per)) - SUM(SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty) AS TotalRetuensProfit,  " _
                        & " SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per)) " _
                        & " * (1 - SlaveReturnsProduct.Discount_Per)) AS TotalReturnsValue,SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per)) " _
                        & " * (1 - SlaveReturnsProduct.Discount_Per)) AS TotalReturnsValueWithTax, SUM (SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty) AS TotalCost " _
                        & " FROM         MasterReturnsProduct INNER JOIN " _
                        & " SlaveReturnsProduct ON MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No " _
                        & " WHERE     (MasterReturnsProduct.Return_Time >= @StartTime) AND (MasterReturnsProduct.Return_Time <= @EndTime)"
            Else
                ' For other price types, TotalReturnsValue drops the tax factor and the cost
                ' carries it instead. TotalReturnsValueWithTax keeps tax. With the same numbers,
                ' the value is 20*1.1*0.95 = 20.9, the cost is 16*1.15 = 18.4, the profit is 2.5,
                ' and the value with tax stays 24.035.
                cmd.CommandText = "SELECT     SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per))" _
                                      & " )   * (1 - SlaveReturnsProduct.Discount_Per)) - SUM(SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty * (1 + SlaveReturnsProduct.Tax_Per)) AS TotalRetuensProfit,  " _
                                      & " SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) ) " _
                                      & " * (1 - SlaveReturnsProduct.Discount_Per)) AS TotalReturnsValue,SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per)) " _
                                      & " * (1 - SlaveReturnsProduct.Discount_Per)) AS TotalReturnsValueWithTax, SUM (SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty * (1 + SlaveReturnsProduct.Tax_Per) ) AS TotalCost " _
                                      & " FROM         MasterReturnsProduct INNER JOIN " _
                                      & " SlaveReturnsProduct ON MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No " _
                                      & " WHERE     (MasterReturnsProduct.Return_Time >= @StartTime) AND (MasterReturnsProduct.Return_Time <= @EndTime)"
            End If
        End If

        ' The ":" rule and the fallback times are the same as in the invoice quick search.
        If StarTime.ToString.Trim <> ":" Then
            cmd.Parameters.AddWithValue("@StartTime", Convert.ToDateTime(StartDate & " " & StarTime))
        Else
            cmd.Parameters.AddWithValue("@StartTime", Convert.ToDateTime(StartDate & " 00:00"))
        End If

        If EndTime.ToString.Trim <> ":" Then
            cmd.Parameters.AddWithValue("@EndTime", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            cmd.Parameters.AddWithValue("@EndTime", Convert.ToDateTime(EndDate & " 23:59:59"))
        End If

        ' The base text already ends in a WHERE clause, so the cashier condition is appended with
        ' AND.
        If (CashierID <> (-1)) Then
            cmd.CommandText += " AND(" & "MasterReturnsProduct.Cashier_No = @Cashier_No" & ")"
            cmd.Parameters.AddWithValue("@Cashier_No", CashierID)
        End If

        Try
            cmd.Connection = con
            con.Open()
            ' SUM with no matching rows still returns one row of NULLs. In that case HasRows is
            ' true and each total falls to 0 through the IsDBNull checks.
            Dim rd As SqlDataReader = cmd.ExecuteReader()
            If rd.HasRows Then
                If rd.Read Then
                    If Not IsDBNull(rd.Item(0)) Then
                        TotalRetuensProfit = rd.Item(0).ToString()
                    Else : TotalRetuensProfit = 0
                    End If

                    If Not IsDBNull(rd.Item(1)) Then
                        TotalReturnsValue = rd.Item(1).ToString()
                    Else : TotalReturnsValue = 0
                    End If

                    If Not IsDBNull(rd.Item(2)) Then
                        TotalReturnsValueWithTax = rd.Item(2).ToString()
                    Else : TotalReturnsValueWithTax = 0
                    End If

                    If Not IsDBNull(rd.Item(3)) Then
                        TotalReturnCost = rd.Item(3).ToString()
                    Else : TotalReturnCost = 0
                    End If
                Else : TotalRetuensProfit = 0
                    TotalReturnsValue = 0
                    TotalReturnCost = 0
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            ' Closing the connection also ends the reader, which is never closed on its own.
            con.Close()
            cmd.Dispose()
            con.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' CheckStoreNo picks the source of the stock figures. A sales store uses the quantity and cost
    ''' kept on Products itself. Any other store reads them from its MultiStoreQuantity row for
    ''' StoreNo. Either way, only products whose current quantity is at or below P_Max_Qnty are
    ''' listed.
    ''' </summary>
    Public Shared Function getLessLimitOfRequestOfProductInPurchasesStore(StoreNo As Integer) As DataTable
        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim da As New SqlDataAdapter
        cmd.Connection = con

        If CheckStoreNo(StoreNo) Then
            ' Tax_Value*0.01 turns a percentage into a fraction, so 15 becomes 0.15. The LEFT
            ' OUTER JOIN keeps products with no supplier, whose Sup_Name comes back NULL. The
            ' INNER JOIN on Tax drops products without a matching tax row.
            cmd.CommandText = " SELECT SubCategories.Sub_Cat_ADesc, SubCategories.Sub_Cat_EDesc, Products.P_ADesc, Products.P_EDesc, Products.P_Price1, Products.P_Price2, Products.P_Current_Qnty, Products.P_Min_Qnty, Products.P_Max_Qnty, Products.P_Start_Qty, Products.P_Cost, Products.Product_Quantity, Tax.Tax_Value   *  0.01   AS Tax, Suppliers.Sup_Name, Products.SupplierNo  " _
                              & " FROM SubCategories INNER JOIN Products ON SubCategories.Sub_Cat_ID = Products.P_SubCat_No " _
                              & " INNER JOIN Tax ON Products.P_Tax = Tax.Tax_ID  LEFT OUTER JOIN Suppliers ON Products.SupplierNo = Suppliers.Sup_ID" _
                              & " WHERE (Products.P_Current_Qnty <= Products.P_Max_Qnty)"
        Else
            cmd.CommandText = " SELECT SubCategories.Sub_Cat_ADesc, SubCategories.Sub_Cat_EDesc, Products.P_ADesc, Products.P_EDesc, Products.P_Price1, Products.P_Price2, MultiStoreQuantity.P_Current_Qnty, Products.P_Min_Qnty, Products.P_Max_Qnty, Products.P_Start_Qty, MultiStoreQuantity.P_Cost, Products.Product_Quantity, Tax.Tax_Value * 0.01 AS Tax, Suppliers.Sup_Name, Products.SupplierNo " _
                                & " FROM SubCategories INNER JOIN Products ON SubCategories.Sub_Cat_ID = Products.P_SubCat_No INNER JOIN " _
                                & " Tax ON Products.P_Tax = Tax.Tax_ID INNER JOIN MultiStoreQuantity ON Products.P_ID = MultiStoreQuantity.ProductNo LEFT OUTER JOIN " _
                                & " Suppliers ON Products.SupplierNo = Suppliers.Sup_ID" _
                               & " WHERE (MultiStoreQuantity.P_Current_Qnty <= Products.P_Max_Qnty) AND  MultiStoreQuantity.StoreNo = @StoreNo"
            cmd.Parameters.AddWithValue("@StoreNo", StoreNo)
        End If

        ' Fill opens the closed connection and closes it again. Nothing here catches errors, so a
        ' failing query reaches the caller before the disposals run.
        da.SelectCommand = cmd
        Dim dt As New DataTable
        da.Fill(dt)
        cmd.Dispose()
        con.Dispose()
        da.Dispose()
        Return dt
    End Function

    Public Shared Function GetExpaiaryDateProductPurchaseData(CountDays As Integer) As DataTable
        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim da As New SqlDataAdapter
        cmd.Connection = con
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_GetItemExpiary"
        cmd.Parameters.AddWithValue("@NoOfDays", CountDays)
        da.SelectCommand = cmd
        Dim dt As New DataTable
        da.Fill(dt)
        cmd.Dispose()
        con.Dispose()
        da.Dispose()
        Return dt
    End Function
    Public Shared Function GetExpaiaryDateProductData(fromdate As DateTime, todate As DateTime , isQtyZero as boolean , CompID as Integer , BranchID as Integer) As DataTable
        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim da As New SqlDataAdapter
        cmd.Connection = con
         ' The zero and empty Sell_Date and Qty columns are constant placeholders with no sales
         ' data behind them. The expiry date is formatted with style 103 and cut to 10 characters.
         ' The supplier and subcategory joins must match on company and branch as well as on ID.
         ' BETWEEN includes both bounds.
         cmd.CommandText="SELECT Pro.P_Barcode as Item_Barcode  ,Pro.P_ADesc as Products_Desc , Pro.P_Cost  as Item_Cost,0 as 'Sell_Date'  , 0 as Qty , Pro.SupplierNo as Supplier_No ,Supp.Sup_Name ,left (CONVERT(VARCHAR ,DateValidPeriod ,103) ,10)'Expiarydate'  , '' as Sell_Date ,
Pro.P_Current_Qnty ,Sub.Sub_Cat_ADesc As SubName FROM Products Pro
left JOIN  Suppliers Supp ON Supp.Sup_ID = pro.SupplierNo    and Pro.CompID = Supp.CompID and Pro.BranchID =Supp.BranchID
INNER JOIN SubCategories  Sub ON Sub.Sub_Cat_ID = pro.P_SubCat_No and Pro.CompID = Sub.CompID and Pro.BranchID =Sub.BranchID
WHERE  pro.DateValidPeriod BETWEEN @fromdate AND  @todate and Pro.CompID = @CompID and Pro.BranchID =@BranchID "
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        cmd.Parameters.AddWithValue("@fromdate", fromdate)
        cmd.Parameters.AddWithValue("@todate", todate)

        ' The quantity condition must come before ORDER BY, so each branch appends the whole tail
        ' itself. When isQtyZero is False, products with a current quantity of zero or less are
        ' left out. Both branches sort by ValidPeriod, which is a different column from the
        ' DateValidPeriod filter.
        If Not isQtyZero Then
          cmd.CommandText += " AND Pro.P_Current_Qnty > 0  ORDER By  pro.ValidPeriod  ASC "
        Else
            cmd.CommandText += " ORDER By  pro.ValidPeriod  ASC"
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
    ''' The result is True only when the first Stores row for this ID has SalesStore set to True.
    ''' </summary>
    Public Shared Function CheckStoreNo(StoreNo) As Boolean
        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim da As New SqlDataAdapter
        cmd.Connection = con
        cmd.CommandText = "SELECT * FROM Stores WHERE     (Store_ID = @Store_ID) "

        cmd.Connection = con
        cmd.Parameters.AddWithValue("@Store_ID", StoreNo)
        Dim dt As New DataTable
        Try
            da.SelectCommand = cmd
            da.Fill(dt)
            ' With no matching row, a DBNull flag or a failing query, the exception is caught and
            ' dropped. The function then ends without a Return and yields False, the Boolean
            ' default. In that case getLessLimitOfRequestOfProductInPurchasesStore takes the
            ' MultiStoreQuantity path.
            If dt.Rows(0)("SalesStore") = True Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
        Finally
            cmd.Dispose()
            con.Dispose()
            da.Dispose()
            dt.Dispose()
        End Try
    End Function

    Public Shared Function ZReading(ReceiptNo As Integer) As DataTable
        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim da As New SqlDataAdapter
        cmd.Connection = con
        ' Users is joined twice, once for the cashier and once under the alias Users_1 for the
        ' manager. A receipt whose user or manager row is missing returns no rows. The CROSS JOIN
        ' adds the company logo and repeats the receipt once for each Company_Informations row.
        cmd.CommandText = " SELECT dbo.ReceiptsCash.ReceiptNo, dbo.ReceiptsCash.ReceiptDate, dbo.ReceiptsCash.ReceiptPOSNo, dbo.ReceiptsCash.ReceiptValue, dbo.ReceiptsCash.ReceiptDescription, dbo.ReceiptsCash.ReceiptUserId, dbo.Users.User_Full_Name, dbo.Company_Informations.Comp_Logo, dbo.ReceiptsCash.ReceiptTime, dbo.ReceiptsCash.DiffVal, dbo.ReceiptsCash.ReceiptManager, dbo.ReceiptsCash.CashInBox, Users_1.User_Login_Name AS ManagerName,SalesTotal,ReturnTotal 
            FROM dbo.ReceiptsCash 
            INNER JOIN dbo.Users ON dbo.ReceiptsCash.ReceiptUserId = dbo.Users.Users_ID 
            INNER JOIN dbo.Users AS Users_1 ON dbo.ReceiptsCash.ReceiptManager = Users_1.Users_ID CROSS JOIN dbo.Company_Informations WHERE ReceiptNo = @ReceiptNo"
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
    ''' Any error is passed on to the caller.
    ''' </summary>
    Public Shared Function SP_StatmentOfAccount(FromDate As Date, ToDate As Date, ByVal CustomerNo As Integer, ByVal BranchNo As Integer, LanguageOfReport As Integer, AllPaymentTypes As Boolean) As DataTable
        Try
            Dim con As New SqlConnection(ConStr)
            Dim cmd As New SqlCommand
            Dim da As New SqlDataAdapter
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "SP_StatmentOfAccount"

            ' Each parameter is added with an explicit SqlDbType and then given its value, so the
            ' types sent do not depend on inference from the .NET values.
            cmd.Parameters.Add("Customer_No", SqlDbType.Int)
            cmd.Parameters("Customer_No").Value = CustomerNo
            cmd.Parameters.Add("FromDate", SqlDbType.DateTime)
            cmd.Parameters("FromDate").Value = FromDate
            cmd.Parameters.Add("ToDate", SqlDbType.DateTime)
            cmd.Parameters("ToDate").Value = ToDate

            cmd.Parameters.Add("BranchNo", SqlDbType.Int)
            cmd.Parameters("BranchNo").Value = BranchNo
            cmd.Parameters("BranchNo").Value = BranchNo
            cmd.Parameters.Add("lang", SqlDbType.Int)
            cmd.Parameters("lang").Value = LanguageOfReport
            ' The Bit parameter takes the Boolean directly: True sends 1 and False sends 0.
            cmd.Parameters.Add("@AllPaymentTypes", SqlDbType.Bit)
            cmd.Parameters("@AllPaymentTypes").Value = AllPaymentTypes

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
    ''' Any error here is also passed on to the caller, and its timeout of 0 likewise removes the
    ''' time limit.
    ''' </summary>
    Public Shared Function SP_SupplierStatmentOfAccount(FromDate As Date, ToDate As Date, ByVal SupplierNo As Integer, ByVal BranchID As Integer) As DataTable
        Try
            Dim con As New SqlConnection(ConStr)
            Dim cmd As New SqlCommand
            Dim da As New SqlDataAdapter
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "SP_SupplierStatmentOfAccount"

            ' The supplier and branch IDs go in as Int, and the dates as DateTime, so time parts
            ' are passed through unchanged.
            cmd.Parameters.Add("Supplier_No", SqlDbType.Int)
            cmd.Parameters("Supplier_No").Value = SupplierNo
            cmd.Parameters.Add("BranchID", SqlDbType.Int)
            cmd.Parameters("BranchID").Value = BranchID
            cmd.Parameters.Add("FromDate", SqlDbType.DateTime)
            cmd.Parameters("FromDate").Value = FromDate
            cmd.Parameters.Add("ToDate", SqlDbType.DateTime)
            cmd.Parameters("ToDate").Value = ToDate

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
    ''' Both bounds are rebuilt from the date parts. The range runs from midnight of FromDate to
    ''' 23:59:00 on Todate, whatever times the caller passed. A receipt at 23:59:30 on Todate
    ''' therefore falls outside the inclusive BETWEEN.
    ''' </summary>
    Public Shared Function ZReadingAll(FromDate As Date, Todate As Date) As DataTable
        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim da As New SqlDataAdapter
        cmd.Connection = con
        ' ISNULL makes a missing CashInBox read as 0. Each receipt is repeated once for each
        ' Company_Informations row, as in ZReading.
        cmd.CommandText = " SELECT ReceiptsCash.ReceiptNo, ReceiptsCash.ReceiptDate, Users.User_Full_Name, Company_Informations.Comp_Logo, ISNULL(ReceiptsCash.CashInBox,0) AS CashInBox FROM ReceiptsCash INNER JOIN Users ON ReceiptsCash.ReceiptUserId = Users.Users_ID CROSS JOIN Company_Informations WHERE ReceiptDate BETWEEN @FromDate AND @ToDate"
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

End Class
