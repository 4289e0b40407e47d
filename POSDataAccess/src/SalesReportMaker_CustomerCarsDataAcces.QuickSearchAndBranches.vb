' Builds and runs parameterized SQL Server queries over invoice and product-return tables for
' sales reports. The results are a filtered invoice list, a count of delivery orders, or return
' totals passed back through ByRef arguments. Each method starts from a fixed SELECT limited to a
' Sell_Time or Return_Time range. It then appends an AND clause and a matching parameter for each
' optional filter that is set, usually one whose argument is not -1. Invoice lists end with an
' ORDER BY whose text first passes through SafeSortType, because column names cannot be sent as
' parameters.
Imports System.Data.SqlClient
Imports sqlHelper
Partial Public Class SalesReportMaker_CustomerCarsDataAcces

    ''' <summary>
    ''' Lists invoices from MasterInvoice alone, without joins, for the point of sale that
    ''' PosFromTxt returns for CompID and BranchID. Filters for cashier, customer and order type are
    ''' optional, and -1 leaves each one out. The connection string comes from the shared ConStr
    ''' rather than from an argument.
    ''' </summary>
    Public Shared Function FillMasterInvoicesQuickSearch(ByVal StartDate, ByVal EndDate, ByVal StarTime, ByVal EndTime, ByVal Cashier_No, ByVal Customer_No, ByVal payment_type_No, ByVal Point_Number, ByVal Order_Type, ByVal SortType, ByVal CompID, ByVal BranchID) As DataTable

        Dim Conn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim sda As New SqlDataAdapter
        cmd.Connection = Conn
        Dim sql As String
        ' The two fixed text columns give this result the same column names and order as
        ' dtAllMasterInvoicesFullSearchBranchs without joining Users or Customers, so callers can
        ' handle either result the same way. CONVERT style 8 turns Sell_Time into hh:mi:ss text.
        sql = " SELECT     Invoice_No, Sell_Date, CONVERT(nvarchar(15), Sell_Time, 8) AS Sell_Time, 'Quick Searchi' AS User_Full_Name, 'QuickSearch' AS Cust_Name, Paid_Value,point_No,CardType,payment_type_No  FROM MasterInvoice" _
        & " WHERE     (Sell_Time >= @Start_Sell_Time) AND (Sell_Time <= @End_Sell_Time)"
        ' A time text that trims to just ":" is treated as empty, so the range opens at 00:00 of
        ' StartDate. Otherwise the date and time are joined with a space, so StarTime "08:30"
        ' becomes StartDate & " 08:30", and the result is parsed by Convert.ToDateTime under the
        ' current culture.
        If StarTime.ToString.Trim <> ":" Then
            cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StarTime))
        Else
            cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " 00:00"))
        End If


        ' The end bound falls back to 23:59:59 of EndDate, so the whole last day is included. A
        ' text that fails to parse in either bound throws before any query runs.
        If EndTime.ToString.Trim <> ":" Then
            cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " 23:59:59"))
        End If
        ' The arguments are untyped, so the comparison with -1 is late-bound. A value of -1 leaves
        ' this filter out.
        If Cashier_No <> -1 Then
            sql &= " AND (MasterInvoice.Cashier_No = @Cashier_No)"
            cmd.Parameters.AddWithValue("@Cashier_No", Cashier_No)
        End If

        If Customer_No <> -1 Then
            sql &= " AND (MasterInvoice.Customer_No= @Customer_No)"
            cmd.Parameters.AddWithValue("@Customer_No", Customer_No)
        End If
        ' Unlike the other methods, this one always adds the point filter, whatever the arguments.
        sql &= " AND (MasterInvoice.point_No = @point_No)"
        cmd.Parameters.AddWithValue("@point_No", PosFromTxt(CompID, BranchID))

        If Order_Type <> -1 Then
            sql &= " AND (MasterInvoice.Order_Type_No= @Order_Type)"
            cmd.Parameters.AddWithValue("@Order_Type", Order_Type)
        End If

        ' The sort text is appended rather than parameterized, so SafeSortType first strips every
        ' character outside its allowed set.
        cmd.CommandText = sql + " ORDER BY  " + SafeSortType(SortType)
        ' The timeout is 360 seconds to allow for long report ranges.
        cmd.CommandTimeout = 360
        Dim dt As New DataTable
        Try
            sda.SelectCommand = cmd
            ' Fill opens and closes the connection itself when it is closed, so no explicit Open
            ' is needed here.
            sda.Fill(dt)
            Return dt

        Catch ex As Exception
            ' Rethrows the exception unchanged, keeping its original stack. The Finally block
            ' still disposes the command, connection and adapter.
            Throw
        Finally
            cmd.Dispose()
            Conn.Dispose()
            sda.Dispose()
            dt.Dispose()
        End Try

    End Function
    ''' <summary>
    ''' Counts delivery invoices, those with Order_Type_No 2, within the time range, optionally for
    ''' one cashier and one point of sale. The query runs against the database named by CS.
    ''' </summary>
    Public Shared Function CountOfDeliveryOrderBranchs(ByVal CS, ByVal StartDate, ByVal EndDate, ByVal CasherID, ByVal Point_Number, ByVal StartTime, ByVal EndTime) As Integer

        Dim Conn As New SqlConnection(CS)
        Dim cmd As New SqlCommand
        Dim sda As New SqlDataAdapter
        cmd.Connection = Conn
        Dim sql As String
        sql = "   SELECT     COUNT(Invoice_No) AS CountOfDelivary  FROM MasterInvoice " _
        & " Where     (Order_Type_No = 2) AND  (Sell_Time >= @Start_Sell_Time) AND (Sell_Time <= @End_Sell_Time)"

        ' Applies the same time-bound rule as the other methods: a trimmed ":" falls back to the
        ' start or the end of the day.
        If StartTime.ToString.Trim <> ":" Then
            cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StartTime))
        Else
            cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " 00:00"))
        End If
        If EndTime.ToString.Trim <> ":" Then
            cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " 23:59:59"))
        End If
        If CasherID <> -1 Then
            sql &= " AND (Cashier_No = @Users_ID)"
            cmd.Parameters.AddWithValue("@Users_ID", CasherID)
        End If
        If Point_Number <> -1 Then
            sql &= " AND (point_No = @point_No) "
            cmd.Parameters.AddWithValue("@point_No", Point_Number)

        End If
        ' The WHERE clause already fixes Order_Type_No to 2, so grouping by it yields at most one
        ' row. When no invoice matches there is no row, ExecuteScalar returns Nothing rather than
        ' DBNull, and Nothing becomes 0 in the Integer return.
        cmd.CommandText = sql & "  GROUP BY Order_Type_No "
        cmd.CommandTimeout = 360
        Try
            Conn.Open()
            ' A DBNull count becomes 0. Any other value is converted to Integer on return.
            If IsDBNull(cmd.ExecuteScalar) Then
                Return 0
            Else
                Return cmd.ExecuteScalar
            End If
        Catch
            Throw
        Finally
            Conn.Close()

            cmd.Dispose()
            Conn.Dispose()
            sda.Dispose()

        End Try

    End Function
    ''' <summary>
    ''' Runs a full invoice search that adds cashier and customer names and can filter on invoice
    ''' line fields: item barcode, sub-category, tax rate and a discount range. Each filter is
    ''' skipped when its argument is -1. The discount bounds are also skipped when zero or negative,
    ''' and the tax filter is skipped when its value equals "Select All".
    ''' </summary>
    Public Shared Function dtAllMasterInvoicesFullSearchBranchs(ByVal CS, ByVal StartDate, ByVal EndDate, ByVal StarTime, ByVal EndTime, ByVal Cashier_No, ByVal Customer_No, ByVal payment_type_No, ByVal Item_Barcode, ByVal Sub_Cat_ID, ByVal Tax_Per, ByVal StartDiscount_Per, ByVal EndDiscount_Per, ByVal Point_Number, ByVal Order_Type, ByVal SortType) As DataTable

        Dim Conn As New SqlConnection(CS)
        Dim cmd As New SqlCommand
        Dim sda As New SqlDataAdapter
        cmd.Connection = Conn
        Dim sql As String
        ' The INNER JOINs drop invoices whose cashier or customer has no matching row in Users or
        ' Customers. SlaveInv is joined so that its line columns can be filtered. DISTINCT folds
        ' the one row per matching line back into one row per invoice, so an invoice with three
        ' lines that match the filters still appears once.
        sql = "    Select DISTINCT   MasterInvoice.Invoice_No, MasterInvoice.Sell_Date,CONVERT(nvarchar(15), MasterInvoice.Sell_Time, 8) AS Sell_Time, " _
                & "Users.User_Full_Name, Customers.Cust_Name, MasterInvoice.Paid_Value,point_No,CardType,payment_type_No" _
       & " FROM         MasterInvoice INNER JOIN  Users ON MasterInvoice.Cashier_No = Users.Users_ID INNER JOIN  Customers ON MasterInvoice.Customer_No = Customers.Cust_ID FULL OUTER JOIN  SlaveInv ON MasterInvoice.Invoice_No = SlaveInv.Inv_No" _
        & " WHERE     (MasterInvoice.Sell_Time >= @Start_Sell_Time) AND (MasterInvoice.Sell_Time <= @End_Sell_Time)"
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
        ' Both -1 and DBNull leave the payment type unfiltered. The tax-free type is not matched
        ' through payment_type_No; instead it selects invoices that carry a Tax_free_Card_No.
        If payment_type_No <> -1 Then
            If Not payment_type_No.Equals(DBNull.Value) Then
                If payment_type_No <> PaymentsTypes.Tax_Free Then
                    sql &= " AND (MasterInvoice.payment_type_No = @payment_type_No) "
                    cmd.Parameters.AddWithValue("@payment_type_No", payment_type_No)
                Else
                    sql &= "AND (MasterInvoice.Tax_free_Card_No IS NOT NULL)"
                End If
            End If
        End If
        ' Only a positive bound filters. For example, StartDiscount_Per 0 with EndDiscount_Per 0.2
        ' adds just Discount_Per <= 0.2. Discount bounds are passed without scaling, unlike
        ' Tax_Per.
        If EndDiscount_Per <> -1 And Not EndDiscount_Per <= 0 Then
            sql &= " AND (SlaveInv.Discount_Per <= @EndDiscount_Per)"
            cmd.Parameters.AddWithValue("@EndDiscount_Per", EndDiscount_Per)

        End If
        If StartDiscount_Per <> -1 And Not StartDiscount_Per <= 0 Then
            sql &= " AND (SlaveInv.Discount_Per >= @StartDiscount_Per) "
            cmd.Parameters.AddWithValue("@StartDiscount_Per", StartDiscount_Per)

        End If

        ' The tax rate arrives as a percentage and is compared as a fraction, so 15 becomes 0.15
        ' before it is matched against SlaveInv.Tax_Per.
        If Tax_Per <> "Select All" Then
            sql &= " AND (SlaveInv.Tax_Per = @Tax_Per) "
            cmd.Parameters.AddWithValue("@Tax_Per", Tax_Per * 0.01)
        End If
        If Sub_Cat_ID <> -1 Then
            sql &= " AND (SlaveInv.Sub_Cat_ID = @Sub_Cat_ID) "
            cmd.Parameters.AddWithValue("@Sub_Cat_ID", Sub_Cat_ID)
        End If
        ' A barcode of -1 or Nothing leaves the item filter out.
        If Item_Barcode <> -1 And Item_Barcode IsNot Nothing Then
            sql &= " AND (SlaveInv.Item_Barcode = @Item_Barcode)"
            cmd.Parameters.AddWithValue("@Item_Barcode", Item_Barcode)
        End If
        If Cashier_No <> -1 Then
            sql &= " AND (MasterInvoice.Cashier_No = @Cashier_No)"
            cmd.Parameters.AddWithValue("@Cashier_No", Cashier_No)
        End If

        If Customer_No <> -1 Then
            sql &= " AND (MasterInvoice.Customer_No= @Customer_No)"
            cmd.Parameters.AddWithValue("@Customer_No", Customer_No)
        End If

        If Point_Number <> -1 Then
            sql &= " AND (MasterInvoice.point_No = @point_No)"
            cmd.Parameters.AddWithValue("@point_No", Point_Number)
        End If
        If Order_Type <> -1 Then
            sql &= " AND (MasterInvoice.Order_Type_No= @Order_Type)"
            cmd.Parameters.AddWithValue("@Order_Type", Order_Type)
        End If


        cmd.CommandText = sql + " ORDER BY  " + SafeSortType(SortType)
        cmd.CommandTimeout = 360
        Dim dt As New DataTable
        Try
            sda.SelectCommand = cmd
            sda.Fill(dt)
            Return dt

        Catch ex As Exception
            Throw
        Finally
            cmd.Dispose()
            Conn.Dispose()
            sda.Dispose()
            dt.Dispose()
        End Try

    End Function
    ''' <summary>
    ''' Returns the same invoice list as FillMasterInvoicesQuickSearch, but it queries the database
    ''' named by CS. The point of sale is an optional filter taken from Point_Number rather than
    ''' always derived from the company and branch.
    ''' </summary>
    Public Shared Function dtAllMasterInvoicesQuickSearchBranchs(ByVal CS, ByVal StartDate, ByVal EndDate, ByVal StarTime, ByVal EndTime, ByVal Cashier_No, ByVal Customer_No, ByVal payment_type_No, ByVal Point_Number, ByVal Order_Type, ByVal SortType) As DataTable

        Dim Conn As New SqlConnection(CS)
        Dim cmd As New SqlCommand
        Dim sda As New SqlDataAdapter
        cmd.Connection = Conn
        Dim sql As String
        sql = " SELECT     Invoice_No, Sell_Date, CONVERT(nvarchar(15), Sell_Time, 8) AS Sell_Time, 'Quick Searchi' AS User_Full_Name, 'QuickSearch' AS Cust_Name, Paid_Value,point_No,CardType,payment_type_No  FROM MasterInvoice" _
        & " WHERE     (Sell_Time >= @Start_Sell_Time) AND (Sell_Time <= @End_Sell_Time)"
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
        If Cashier_No <> -1 Then
            sql &= " AND (MasterInvoice.Cashier_No = @Cashier_No)"
            cmd.Parameters.AddWithValue("@Cashier_No", Cashier_No)
        End If

        If Customer_No <> -1 Then
            sql &= " AND (MasterInvoice.Customer_No= @Customer_No)"
            cmd.Parameters.AddWithValue("@Customer_No", Customer_No)
        End If

        If Point_Number <> -1 Then
            sql &= " AND (MasterInvoice.point_No = @point_No)"
            cmd.Parameters.AddWithValue("@point_No", Point_Number)
        End If
        If Order_Type <> -1 Then
            sql &= " AND (MasterInvoice.Order_Type_No= @Order_Type)"
            cmd.Parameters.AddWithValue("@Order_Type", Order_Type)
        End If

        cmd.CommandText = sql + " ORDER BY  " + SafeSortType(SortType)
        cmd.CommandTimeout = 360
        Dim dt As New DataTable
        Try
            sda.SelectCommand = cmd
            sda.Fill(dt)
            Return dt

        Catch ex As Exception
            Throw
        Finally
            cmd.Dispose()
            Conn.Dispose()
            sda.Dispose()
            dt.Dispose()
        End Try

    End Function
    ''' <summary>
    ''' Sums the returned products in the time range, optionally for one cashier. It writes profit,
    ''' value, value with tax and cost into the four ByRef arguments. WithTax and SalePriceType
    ''' choose which formula is used.
    ''' </summary>
    Public Shared Function dtAllCostAndTotalValueOfReturnProductBranchs(ByVal CS, ByVal StartDate, ByVal EndDate, ByVal StarTime, ByVal EndTime, ByRef TotalRetuensProfit, ByRef TotalReturnsValue, ByRef TotalReturnsValueWithTax, ByRef TotalReturnCost, ByVal CashierID, ByVal WithTax, ByVal SalePriceType)

        Dim Conn As New SqlConnection(CS)
        Dim cmd As New SqlCommand
        If WithTax = False Then
            ' Each line's value is Qty × Sell_Price, raised by service and tax and then reduced by
            ' discount. For example, Qty 2, Sell_Price 10, Service_Per 0.1, Tax_Per 0.15 and
            ' Discount_Per 0.05 give 20 × 1.1 × 1.15 × 0.95 = 24.035. Cost is Item_Cost × Qty, so
            ' Item_Cost 8 gives 16 and a profit of 8.035. In this text, TotalReturnsValue and
            ' TotalReturnsValueWithTax are the same sum.
            cmd.CommandText = "SELECT     SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))  " _
                              & " * (1 - SlaveReturnsProduct.Discount_Per)) - SUM(SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty) AS TotalRetuensProfit,  " _
                               & " SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per)) " _
                               & " * (1 - SlaveReturnsProduct.Discount_Per)) AS TotalReturnsValue,SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per)) " _
                               & " * (1 - SlaveReturnsProduct.Discount_Per)) AS TotalReturnsValueWithTax, SUM (SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty) AS TotalCost " _
                               & " FROM         MasterReturnsProduct INNER JOIN " _
                                & " SlaveReturnsProduct ON MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No " _
                                  & " WHERE     (MasterReturnsProduct.Return_Time >= @StartTime) AND (MasterReturnsProduct.Return_Time <= @EndTime)"
        Else
            ' SalePriceType 1 uses exactly the same text as the case where WithTax is False.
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
                ' Other sale price types keep tax out of the value and apply it to cost instead.
                ' With the numbers above, the value is 20 × 1.1 × 0.95 = 20.9, the cost is 16 ×
                ' 1.15 = 18.4 and the profit is 2.5. TotalReturnsValueWithTax still includes tax,
                ' at 24.035.
                cmd.CommandText = "SELECT     SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) ) " _
                              & "  * (1 - SlaveReturnsProduct.Discount_Per)) - SUM(SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty * (1 + SlaveReturnsProduct.Tax_Per)) AS TotalRetuensProfit,  " _
                               & " SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) ) " _
                               & " * (1 - SlaveReturnsProduct.Discount_Per)) AS TotalReturnsValue,SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per)) " _
                               & " * (1 - SlaveReturnsProduct.Discount_Per)) AS TotalReturnsValueWithTax, SUM (SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty * (1 + SlaveReturnsProduct.Tax_Per) ) AS TotalCost " _
                               & " FROM         MasterReturnsProduct INNER JOIN " _
                                & " SlaveReturnsProduct ON MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No " _
                                  & " WHERE     (MasterReturnsProduct.Return_Time >= @StartTime) AND (MasterReturnsProduct.Return_Time <= @EndTime)"
            End If
        End If
        ' @StartTime and @EndTime follow the same rule as the invoice queries, defaulting to 00:00
        ' and 23:59:59.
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
        ' The clause is appended after the shared WHERE, so the cashier filter applies whichever
        ' formula was chosen.
        If CashierID <> -1 Then
            cmd.CommandText &= " AND(MasterReturnsProduct.Cashier_No = @Cashier_No)"
            cmd.Parameters.AddWithValue("@Cashier_No", CashierID)

        End If
        Try
            cmd.Connection = Conn
            Conn.Open()
            Dim reader As SqlDataReader
            reader = cmd.ExecuteReader()
            ' Aggregates without GROUP BY return exactly one row. When no line matches, every SUM
            ' is NULL and the total is set to 0. Totals that are not null are assigned as their
            ' string text, so callers receive either a string or the integer 0.
            If reader.HasRows Then
                If reader.Read Then
                    If Not IsDBNull(reader.Item(0)) Then
                        TotalRetuensProfit = reader.Item(0).ToString()
                    Else
                        TotalRetuensProfit = 0
                    End If
                    If Not IsDBNull(reader.Item(1)) Then
                        TotalReturnsValue = reader.Item(1).ToString()
                    Else
                        TotalReturnsValue = 0
                    End If
                    If Not IsDBNull(reader.Item(2)) Then
                        TotalReturnsValueWithTax = reader.Item(2).ToString()
                    Else
                        TotalReturnsValueWithTax = 0
                    End If
                    If Not IsDBNull(reader.Item(3)) Then
                        TotalReturnCost = reader.Item(3).ToString()
                    Else
                        TotalReturnCost = 0
                    End If
                Else
                    TotalRetuensProfit = 0
                    TotalReturnsValue = 0
                    TotalReturnCost = 0
                End If
            End If

        Catch ex As Exception
            Throw
        Finally
            Conn.Close()

            cmd.Dispose()
            Conn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Builds the ORDER BY text by keeping only letters, digits, underscore, space, comma, period
    ''' and square brackets, and Nothing or DBNull gives an empty string. For example, "Sell_Date
    ''' DESC, [Invoice_No]" passes unchanged, while quotes, semicolons, dashes and parentheses are
    ''' dropped, so "Paid_Value DESC)" becomes "Paid_Value DESC". Char.IsLetterOrDigit accepts
    ''' letters of any script.
    ''' </summary>
    Private Shared Function SafeSortType(ByVal SortType As Object) As String
        If SortType Is Nothing OrElse IsDBNull(SortType) Then Return ""
        Dim result As New System.Text.StringBuilder
        For Each ch As Char In SortType.ToString
            If Char.IsLetterOrDigit(ch) OrElse "_ ,.[]".IndexOf(ch) >= 0 Then result.Append(ch)
        Next
        Return result.ToString
    End Function

End Class
