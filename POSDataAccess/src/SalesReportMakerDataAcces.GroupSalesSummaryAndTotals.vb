' Shared data-access functions that read point-of-sale report figures from SQL Server: one adds
' American Express return totals into ByRef arguments, and the others fill DataTables from stored
' procedures or inline SQL batches. Every function creates its own SqlConnection from ConStr and a
' fresh SqlCommand, so calls share no state and need no set order. Several functions build a range
' from a date plus a time string, treating a time of ":" as unset and widening it to 00:00 at the
' start or 23:59:59 at the end. The discount, service and tax summaries return the same three
' column names, so one report layout can bind to any of them.
Imports System.Data.SqlClient
Imports POSBuissnes.clsShared


Partial Public Class SalesReportMakerDataAcces

    ''' <summary>
    ''' Returns its results only through TotalReturnsAmericanValue and
    ''' TotalReturnsAmericanValueWithTax; the function value itself is never assigned. Both ByRef
    ''' arguments are added to, not overwritten, so the caller must set them first, and repeated
    ''' calls accumulate.
    ''' </summary>
    Public Shared Function dtAllCostAndTotalValueOfReturnEmericanExpress(ByVal StartDate, ByVal EndDate, ByVal StarTime, ByVal EndTime, ByRef TotalReturnsAmericanValue, ByRef TotalReturnsAmericanValueWithTax, ByVal CashierID, ByVal WithTax, ByVal SalePriceType, Optional ByVal StoreNo = -1, Optional ByVal BranchID = 1)
        Dim TotalReturnsProfit As Decimal = 0

        Dim TotalReturns2 As Decimal = 0


        ' Passes the American Express return payment type and the same filters to CheckMixPayment.
        ' The two locals it fills are added to the ByRef totals only after the query has run
        ' without an exception.
        Call CheckMixPayment(enPaymentType.AmericanExpressReturn, TotalReturnsProfit, TotalReturns2, StartDate, EndDate, StarTime, EndTime, CashierID, WithTax, SalePriceType, StoreNo, BranchID)

        Dim MyConnection As New SqlConnection(ConStr)
        Dim MyCommand As New SqlCommand()

        ' Without tax, and with tax when SalePriceType is 1, the batch text is the same: line
        ' value is Qty times Sell_Price, raised by Service_Per and Tax_Per, then reduced by
        ' Discount_Per. Every variant filters on PayType 10 and on the branch.
        If WithTax = False Then
            MyCommand.CommandText = "SELECT     SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))  " &
            " * (1 - SlaveReturnsProduct.Discount_Per)) - SUM(SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty) AS TotalRetuensProfit, " & _
            "  SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per)) " & _
            " * (1 - SlaveReturnsProduct.Discount_Per)) AS TotalReturnsAmericanValue,SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))  * (1 - SlaveReturnsProduct.Discount_Per)) AS TotalReturnsAmericanValueWithTax " & _
           " FROM         MasterReturnsProduct INNER JOIN " & _
           " SlaveReturnsProduct ON MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No and MasterReturnsProduct.Branch_No=SlaveReturnsProduct.BranchNo " & _
           " WHERE     (MasterReturnsProduct.Return_Time >= @StartTime) AND (MasterReturnsProduct.Return_Time <= @EndTime) AND ( PayType = 10 ) and MasterReturnsProduct.Branch_No=@BranchID"
        Else
            If SalePriceType = 1 Then
                MyCommand.CommandText = "SELECT     SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))  " &
                " * (1 - SlaveReturnsProduct.Discount_Per)) - SUM(SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty) AS TotalRetuensProfit, " & _
                "  SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per)) " & _
                " * (1 - SlaveReturnsProduct.Discount_Per)) AS TotalReturnsAmericanValue,SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))  * (1 - SlaveReturnsProduct.Discount_Per)) AS TotalReturnsAmericanValueWithTax " & _
               " FROM         MasterReturnsProduct INNER JOIN " & _
               " SlaveReturnsProduct ON MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No and MasterReturnsProduct.Branch_No=SlaveReturnsProduct.BranchNo " & _
               " WHERE     (MasterReturnsProduct.Return_Time >= @StartTime) AND (MasterReturnsProduct.Return_Time <= @EndTime) AND ( PayType = 10 ) and MasterReturnsProduct.Branch_No=@BranchID "
            Else
                ' For the other price type, the value column leaves out the (1 + Tax_Per) factor
                ' and the profit column puts that factor on the cost instead. The WithTax column
                ' still includes tax. For example, Qty 2, price 50, no service or discount and tax
                ' 0.14 give 100 here against 114 in the WithTax column.
                MyCommand.CommandText = "SELECT     SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) " & _
                ")   * (1 - SlaveReturnsProduct.Discount_Per)) - SUM(SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty * (1 + SlaveReturnsProduct.Tax_Per))" & _
                " AS TotalRetuensProfit, " & _
                "  SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) " & _
                ")  * (1 - SlaveReturnsProduct.Discount_Per)) AS TotalReturnsAmericanValue,SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))  * (1 - SlaveReturnsProduct.Discount_Per)) AS TotalReturnsAmericanValueWithTax " & _
                " FROM         MasterReturnsProduct INNER JOIN " & _
                " SlaveReturnsProduct ON MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No  and MasterReturnsProduct.Branch_No=SlaveReturnsProduct.BranchNo WHERE     " & _
                "(MasterReturnsProduct.Return_Time >= @StartTime) AND (MasterReturnsProduct.Return_Time <= @EndTime) AND ( PayType =10) and MasterReturnsProduct.Branch_No=@BranchID "
            End If
        End If
        MyCommand.Parameters.AddWithValue("@BranchID", BranchID)
        ' A time of ":" counts as unset, so the range starts at midnight of StartDate. Otherwise
        ' the date and time strings are joined and parsed with Convert.ToDateTime, so both must
        ' form a valid date-time in the current culture.
        If (StarTime.ToString.Trim <> ":") Then
            MyCommand.Parameters.AddWithValue("@StartTime", Convert.ToDateTime(StartDate & " " & StarTime))
        Else
            MyCommand.Parameters.AddWithValue("@StartTime", Convert.ToDateTime(StartDate & " 00:00"))
        End If
        If (EndTime.ToString.Trim <> ":") Then
            MyCommand.Parameters.AddWithValue("@EndTime", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            MyCommand.Parameters.AddWithValue("@EndTime", Convert.ToDateTime(EndDate & " 23:59:59"))
        End If

        ' A CashierID or StoreNo of -1 leaves out that filter. Each clause starts with AND because
        ' it is appended after the existing WHERE conditions.
        If (CashierID <> -1) Then
            MyCommand.CommandText = MyCommand.CommandText & " AND(MasterReturnsProduct.Cashier_No = @Cashier_No)"
            MyCommand.Parameters.AddWithValue("@Cashier_No", CashierID)
        End If
        If (StoreNo <> -1) Then
            MyCommand.CommandText = MyCommand.CommandText & " AND(MasterReturnsProduct.Store_No = @StoreNo)"
            MyCommand.Parameters.AddWithValue("@StoreNo", StoreNo)
        End If

        ' Any exception is caught and discarded. The ByRef totals then keep whatever had been
        ' added before the failure, and the CheckMixPayment amounts are not added.
        Try

            MyCommand.Connection = MyConnection
            MyConnection.Open()
            Dim Reader As SqlDataReader = MyCommand.ExecuteReader()

            ' An aggregate without GROUP BY returns one row even when nothing matches, and SUM
            ' over no rows gives NULL. That NULL is treated as adding 0.
            If Reader.HasRows = True Then
                If Reader.Read Then
                    If Not IsDBNull(Reader(1)) Then
                        ' The column is converted through its string form and added to the
                        ' caller's running value. Column 1 is the value without tax and column 2
                        ' the value with tax.
                        TotalReturnsAmericanValue = TotalReturnsAmericanValue + Reader(1).ToString
                    Else
                        TotalReturnsAmericanValue = TotalReturnsAmericanValue + 0
                    End If
                    If Not IsDBNull(Reader(2)) Then
                        TotalReturnsAmericanValueWithTax = TotalReturnsAmericanValueWithTax + Reader(2).ToString
                    Else
                        TotalReturnsAmericanValueWithTax = TotalReturnsAmericanValueWithTax + 0
                    End If

                Else
                    TotalReturnsAmericanValue = TotalReturnsAmericanValue + 0
                End If
            End If
            ' The mixed-payment amounts from CheckMixPayment are folded in last, so each ByRef
            ' total covers both plain and mixed American Express returns.
            TotalReturnsAmericanValue = TotalReturnsAmericanValue + TotalReturnsProfit
            TotalReturnsAmericanValueWithTax = TotalReturnsAmericanValueWithTax + TotalReturns2

        Catch ex As Exception

        Finally
            MyConnection.Close()
            MyCommand.Dispose()
            MyConnection.Dispose()

        End Try
    End Function

    ''' <summary>
    ''' ChkGroupSales picks the averaged procedure. Any exception is passed on to the caller.
    ''' </summary>
    Public Shared Function SelectGet_ReportOfGropSalesNew(ByVal StartDate, ByVal EndDate, StarTime, EndTime, ByVal SubCate, StoreNo, BranchNo, Tax_Per, ChkGroupSales) As DataTable
        Dim MyConnection As New SqlConnection(ConStr)
        Dim MyCommand As New SqlCommand()
        Dim MyDataAdp As New SqlDataAdapter
        MyCommand.Connection = MyConnection
        MyCommand.CommandType = CommandType.StoredProcedure
        Dim MyDataTable As New DataTable
        Try
            If ChkGroupSales Then
                MyCommand.CommandText = "SP_Select_TotalSales_ByAvergage"
            Else
                MyCommand.CommandText = "SP_Select_TotalSales"
            End If
            If (StarTime.ToString.Trim <> ":") Then
                MyCommand.Parameters.AddWithValue("@StartDate", Convert.ToDateTime(StartDate & " " & StarTime))
            Else
                MyCommand.Parameters.AddWithValue("@StartDate", Convert.ToDateTime(StartDate & " 00:00"))
            End If
            If (EndTime.ToString.Trim <> ":") Then
                MyCommand.Parameters.AddWithValue("@EndDate", Convert.ToDateTime(EndDate & " " & EndTime))
            Else
                MyCommand.Parameters.AddWithValue("@EndDate", Convert.ToDateTime(EndDate & " 23:59:59"))
            End If

            MyCommand.Parameters.AddWithValue("@BranchNo", BranchNo)

            ' Tax_Per arrives as a percentage, so "14" is sent as 0.14. The literal "Select All"
            ' is sent as -1, and the procedure decides what that means.
            If Tax_Per <> "Select All" Then
                MyCommand.Parameters.AddWithValue("@Tax_Per", Tax_Per * 0.01)
            Else
                MyCommand.Parameters.AddWithValue("@Tax_Per", -1)
            End If
            MyCommand.Parameters.AddWithValue("@SubCate", SubCate)
            ' CommandTimeout is in seconds, so these report procedures may run for a long time
            ' before the client gives up.
            MyCommand.CommandTimeout = 10000

            MyDataAdp.SelectCommand = MyCommand
            MyDataAdp.Fill(MyDataTable)
            Return MyDataTable
        Catch ex As Exception
            Throw
        Finally
            MyCommand.Dispose()
            MyConnection.Dispose()
            MyDataAdp.Dispose()
            MyDataTable.Dispose()
        End Try

    End Function
    ''' <summary>
    ''' Same parameters and procedure choice as SelectGet_ReportOfGropSalesNew, but it calls the
    ''' Summary procedures. Any exception is discarded here, so the caller receives Nothing instead
    ''' of an error.
    ''' </summary>
    Public Shared Function SelectGet_ReportOfGropSalesSummary(ByVal StartDate, ByVal EndDate, StarTime, EndTime, ByVal SubCate, StoreNo, BranchNo, Tax_Per, ChkGroupSales) As DataTable
        Dim MyConnection As New SqlConnection(ConStr)
        Dim MyCommand As New SqlCommand()
        Dim MyDataAdp As New SqlDataAdapter
        MyCommand.Connection = MyConnection
        MyCommand.CommandType = CommandType.StoredProcedure
        Dim MyDataTable As New DataTable
        Try

            If ChkGroupSales Then
                MyCommand.CommandText = "SP_Select_TotalSales_ByAvergageSummary"
            Else
                MyCommand.CommandText = "SP_Select_TotalSalesSummary"
            End If
            If (StarTime.ToString.Trim <> ":") Then
                MyCommand.Parameters.AddWithValue("@StartDate", Convert.ToDateTime(StartDate & " " & StarTime))
            Else
                MyCommand.Parameters.AddWithValue("@StartDate", Convert.ToDateTime(StartDate & " 00:00"))
            End If
            If (EndTime.ToString.Trim <> ":") Then
                MyCommand.Parameters.AddWithValue("@EndDate", Convert.ToDateTime(EndDate & " " & EndTime))
            Else
                MyCommand.Parameters.AddWithValue("@EndDate", Convert.ToDateTime(EndDate & " 23:59:59"))
            End If

            MyCommand.Parameters.AddWithValue("@BranchNo", BranchNo)

            If Tax_Per <> "Select All" Then
                MyCommand.Parameters.AddWithValue("@Tax_Per", Tax_Per * 0.01)
            Else
                MyCommand.Parameters.AddWithValue("@Tax_Per", -1)
            End If
            MyCommand.Parameters.AddWithValue("@SubCate", SubCate)
            MyCommand.CommandTimeout = 10000

            MyDataAdp.SelectCommand = MyCommand
            MyDataAdp.Fill(MyDataTable)
            Return MyDataTable
        Catch ex As Exception

        Finally
            MyCommand.Dispose()
            MyConnection.Dispose()
            MyDataAdp.Dispose()
            MyDataTable.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Runs SP_HoldTable in its "GetHoldOrder" mode with a time range and four ID filters. The -1
    ''' defaults are passed through unchanged, and the procedure decides how to treat them.
    ''' </summary>
    Shared Function HoldOrder(ByVal FromDate As Date, ByVal ToDate As Date, ByVal StarTime As String, ByVal EndTime As String, Optional ByVal BranchNo1 As Integer = -1, Optional CasherID As Integer = -1, Optional PointNumber As Integer = -1, Optional CustID As Integer = -1) As DataTable
        Try


            Dim MyConnection As New SqlConnection(ConStr)
            Dim MyCommand As New SqlCommand()
            Dim MyDataAdp As New SqlDataAdapter

            MyCommand.Connection = MyConnection
            MyCommand.CommandType = CommandType.StoredProcedure
            MyCommand.CommandText = "SP_HoldTable"
            MyCommand.Parameters.AddWithValue("@T", "GetHoldOrder")
            ' FromDate and ToDate are turned into strings before a time is appended. A Date whose
            ' time part is not midnight prints with its own time, the joined text then fails to
            ' parse, and the function returns Nothing.
            If (StarTime.Trim <> ":") Then
                MyCommand.Parameters.AddWithValue("@StartTime", Convert.ToDateTime(FromDate & " " & StarTime))
            Else
                MyCommand.Parameters.AddWithValue("@StartTime", Convert.ToDateTime(FromDate & " 00:00"))
            End If
            If (EndTime.Trim <> ":") Then
                MyCommand.Parameters.AddWithValue("@EndTime", Convert.ToDateTime(ToDate & " " & EndTime))
            Else
                MyCommand.Parameters.AddWithValue("@EndTime", Convert.ToDateTime(ToDate & " 23:59:59"))
            End If

            MyCommand.Parameters.AddWithValue("@BranchNo", BranchNo1)
            MyCommand.Parameters.AddWithValue("@CasheerNo", CasherID)
            MyCommand.Parameters.AddWithValue("@PointNo", PointNumber)
            MyCommand.Parameters.AddWithValue("@CustomerNo", CustID)
            ' Any exception, including a Nothing StarTime or EndTime, is caught and discarded, so
            ' the function returns Nothing. The Dispose calls run only on the success path.
            MyCommand.CommandTimeout = 45
            MyDataAdp.SelectCommand = MyCommand
            Dim dt As New DataTable
            MyDataAdp.Fill(dt)
            MyCommand.Dispose()
            MyConnection.Dispose()
            MyDataAdp.Dispose()
            Return dt
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Breaks discounts down by rate, netting returns against sales. There is no Try block, so
    ''' database errors reach the caller, and the Dispose calls are skipped when that happens.
    ''' </summary>
    Shared Function DiscountTotalSales(ByVal StartDate As Date, ByVal EndDate As Date, ByVal BranchNo As Integer)
        Dim MyConnection As New SqlConnection(ConStr)
        Dim MyCommand As New SqlCommand()
        Dim MyDataAdp As New SqlDataAdapter
        MyCommand.Connection = MyConnection
        MyCommand.CommandType = CommandType.Text
        ' One batch creates #TT, inserts per-rate sales rows, inserts per-rate return rows with
        ' count and amount negated, then sums by rate and drops the table. For example, rate 0.1
        ' with sales lines (3, 30) and return lines (1, 5) gives NoDiscount 2 and SumDiscount 25.
        ' Because #TT lives in the connection's session, every step must stay in this single
        ' command.
        MyCommand.CommandText = "CREATE TABLE #TT(Discount_Per nvarchar(50),NoDiscount int,SumDiscount decimal(18,3)) INSERT INTO #TT SELECT  " & _
                                " dbo.SlaveInv.Discount_Per * 100 AS Discount_Per, COUNT(SlaveInv.Discount_Per) AS NoDiscount, " & _
                                "SUM((Sell_Price * Discount_Per) * SlaveInv.Qty ) AS SumDiscount  From MasterInvoice INNER Join " & _
                                " SlaveInv ON MasterInvoice.Invoice_No = SlaveInv.Inv_No And MasterInvoice.point_No = SlaveInv.POSNo And " & _
                                " MasterInvoice.point_No = SlaveInv.POSNo And MasterInvoice.Branch_No = SlaveInv.BranchNo And MasterInvoice.Branch_No = SlaveInv.BranchNo " & _
                                " WHERE(MasterInvoice.Sell_Time >= @StartDate) AND (MasterInvoice.Sell_Time <=@EndDate) AND (MasterInvoice.Branch_No =@BranchNo OR @BranchNo=-1 ) " & _
                                " GROUP BY dbo.SlaveInv.Discount_Per " & _
                                " INSERT INTO #TT SELECT  " & _
                                " dbo.SlaveReturnsProduct.Discount_Per * 100 AS Discount_Per, COUNT(SlaveReturnsProduct.Discount_Per) *-1 AS NoDiscount, " & _
                                "SUM((Sell_Price * Discount_Per) * SlaveReturnsProduct.Qty ) *-1 AS SumDiscount " & _
                                " From MasterReturnsProduct INNER Join " & _
                                " SlaveReturnsProduct ON MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No And MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No And MasterReturnsProduct.point_No = SlaveReturnsProduct.POSNo And " & _
                                " MasterReturnsProduct.point_No = SlaveReturnsProduct.POSNo And MasterReturnsProduct.Branch_No = SlaveReturnsProduct.BranchNo And MasterReturnsProduct.Branch_No = SlaveReturnsProduct.BranchNo " & _
                                " WHERE(MasterReturnsProduct.Return_Time >= @StartDate) AND (MasterReturnsProduct.Return_Time <=@EndDate) AND (MasterReturnsProduct.Branch_No =@BranchNo OR @BranchNo=-1 ) " & _
                                " GROUP BY SlaveReturnsProduct.Discount_Per " & _
                                " SELECT Discount_Per,SUM(NoDiscount) AS NoDiscount , SUM(SumDiscount) AS SumDiscount FROM #TT GROUP BY Discount_Per DROP TABLE #TT"

        ' A BranchNo of -1 matches every branch through the "OR @BranchNo=-1" test in both
        ' inserts. The adapter opens and closes the connection itself during Fill.
        MyCommand.Parameters.AddWithValue("@StartDate", StartDate)
        MyCommand.Parameters.AddWithValue("@EndDate", EndDate)
        MyCommand.Parameters.AddWithValue("@BranchNo", BranchNo)
        MyDataAdp.SelectCommand = MyCommand
        Dim MyDataTable As New DataTable
        MyDataAdp.Fill(MyDataTable)
        MyCommand.Dispose()
        MyConnection.Dispose()
        MyDataAdp.Dispose()
        Return MyDataTable
    End Function
    ''' <summary>
    ''' Same batch shape and output columns as DiscountTotalSales, but grouped by Service_Per. Each
    ''' amount is the service charged on the discounted price.
    ''' </summary>
    Shared Function ServiceTotalSales(ByVal StartDate As Date, ByVal EndDate As Date, ByVal BranchNo As Integer)
        Dim MyConnection As New SqlConnection(ConStr)
        Dim MyCommand As New SqlCommand()
        Dim MyDataAdp As New SqlDataAdapter
        MyCommand.Connection = MyConnection
        MyCommand.CommandType = CommandType.Text
        ' Discount_Per, NoDiscount and SumDiscount are reused as column names so the result
        ' matches the discount report. For example, price 100, discount 0.1, service 0.12 and Qty
        ' 2 give (100 - 10) * 0.12 * 2 = 21.6.
        MyCommand.CommandText = "CREATE TABLE #TT(Discount_Per nvarchar(50),NoDiscount int,SumDiscount decimal(18,3)) INSERT INTO #TT SELECT       " & _
                                " SlaveInv.Service_Per * 100 AS Discount_Per, COUNT(SlaveInv.Service_Per) AS NoDiscount," & _
                                " SUM((Sell_Price - (Sell_Price * Discount_Per)) * Service_Per * SlaveInv.Qty) AS SumDiscount " & _
                                " FROM            MasterInvoice INNER JOIN  SlaveInv ON MasterInvoice.Invoice_No = SlaveInv.Inv_No AND MasterInvoice.Invoice_No = SlaveInv.Inv_No AND MasterInvoice.point_No = SlaveInv.POSNo AND  " & _
                                " MasterInvoice.point_No = SlaveInv.POSNo And MasterInvoice.Branch_No = .SlaveInv.BranchNo And dbo.MasterInvoice.Branch_No = SlaveInv.BranchNo " & _
                                " WHERE    (MasterInvoice.Sell_Time >=@StartDate) AND (MasterInvoice.Sell_Time <= @EndDate) AND (MasterInvoice.Branch_No =@BranchNo OR @BranchNo=-1 )" & _
                                "    GROUP BY dbo.SlaveInv.Service_Per INSERT INTO #TT SELECT  " & _
                                " dbo.SlaveReturnsProduct.Service_Per * 100 AS Discount_Per, COUNT(SlaveReturnsProduct.Service_Per) *-1 AS NoDiscount," & _
                                " SUM((Sell_Price - (Sell_Price * Discount_Per)) * Service_Per * SlaveReturnsProduct.Qty) *-1 AS SumDiscount " & _
                                " From MasterReturnsProduct INNER Join " & _
                                " SlaveReturnsProduct ON MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No And MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No And MasterReturnsProduct.point_No = SlaveReturnsProduct.POSNo And " & _
                                " MasterReturnsProduct.point_No = SlaveReturnsProduct.POSNo And MasterReturnsProduct.Branch_No = SlaveReturnsProduct.BranchNo And MasterReturnsProduct.Branch_No = SlaveReturnsProduct.BranchNo " & _
                                " WHERE(MasterReturnsProduct.Return_Time >= @StartDate) AND (MasterReturnsProduct.Return_Time <=@EndDate) AND (MasterReturnsProduct.Branch_No =@BranchNo OR @BranchNo=-1 ) " & _
                                " GROUP BY SlaveReturnsProduct.Service_Per " & _
                                " SELECT Discount_Per,SUM(NoDiscount) AS NoDiscount , SUM(SumDiscount) AS SumDiscount FROM #TT GROUP BY Discount_Per DROP TABLE #TT"

        MyCommand.Parameters.AddWithValue("@StartDate", StartDate)
        MyCommand.Parameters.AddWithValue("@EndDate", EndDate)
        MyCommand.Parameters.AddWithValue("@BranchNo", BranchNo)
        MyDataAdp.SelectCommand = MyCommand
        Dim MyDataTable As New DataTable
        MyDataAdp.Fill(MyDataTable)
        MyCommand.Dispose()
        MyConnection.Dispose()
        MyDataAdp.Dispose()
        Return MyDataTable
    End Function
    ''' <summary>
    ''' Covers sales invoices only; returns are not netted here. The rate is kept as stored rather
    ''' than multiplied by 100.
    ''' </summary>
    Shared Function TaxTotalSales(ByVal StartDate As Date, ByVal EndDate As Date, ByVal BranchNo As Integer)
        Dim MyConnection As New SqlConnection(ConStr)
        Dim MyCommand As New SqlCommand()
        Dim MyDataAdp As New SqlDataAdapter
        MyCommand.Connection = MyConnection
        MyCommand.CommandType = CommandType.Text
        ' SumDiscount adds up the rate values themselves, not tax amounts. For example, three
        ' lines at 0.14 give NoDiscount 3 and SumDiscount 0.42.
        MyCommand.CommandText = " SELECT  SlaveInv.Tax_Per as Discount_Per, COUNT(SlaveInv.Tax_Per) AS NoDiscount, SUM(SlaveInv.Tax_Per) AS SumDiscount " & _
                                " From MasterInvoice INNER Join " & _
                                " SlaveInv On dbo.MasterInvoice.Invoice_No = SlaveInv.Inv_No And MasterInvoice.Invoice_No = SlaveInv.Inv_No And MasterInvoice.point_No = SlaveInv.POSNo And  " & _
                                " MasterInvoice.point_No = SlaveInv.POSNo And MasterInvoice.Branch_No = SlaveInv.BranchNo And MasterInvoice.Branch_No = SlaveInv.BranchNo  " & _
                                " Where (dbo.MasterInvoice.Sell_Time >=@StartDate) AND (dbo.MasterInvoice.Sell_Time <=@EndDate) AND (MasterInvoice.Branch_No =@BranchNo OR @BranchNo=-1 ) " & _
                                " GROUP BY dbo.SlaveInv.Tax_Per "

        MyCommand.Parameters.AddWithValue("@StartDate", StartDate)
        MyCommand.Parameters.AddWithValue("@EndDate", EndDate)
        MyCommand.Parameters.AddWithValue("@BranchNo", BranchNo)
        MyDataAdp.SelectCommand = MyCommand
        Dim MyDataTable As New DataTable
        MyDataAdp.Fill(MyDataTable)
        MyCommand.Dispose()
        MyConnection.Dispose()
        MyDataAdp.Dispose()
        Return MyDataTable
    End Function
    ''' <summary>
    ''' Finds customers whose name contains Str anywhere. Database errors are not caught and reach
    ''' the caller.
    ''' </summary>
    Public Shared Function dtAllCustomersInformationByName(ByVal Str As String) As DataTable

        Dim MyConnection As New SqlConnection(ConStr)
        Dim MyCommand As New SqlCommand()
        Dim MyDataAdp As New SqlDataAdapter
        MyCommand.Connection = MyConnection
        MyCommand.CommandText = "SELECT Cust_ID, Cust_Name FROM   Customers where  (Cust_Name like '%' + @Str + '%')"
        ' Nothing is turned into an empty string, so the pattern becomes '%%' and matches every
        ' non-null name. Any % or _ in Str acts as a LIKE wildcard.
        MyCommand.Parameters.AddWithValue("@Str", If(Str, ""))
        MyCommand.CommandTimeout = 360
        MyDataAdp.SelectCommand = MyCommand
        Dim MyDataTable As New DataTable
        MyDataAdp.Fill(MyDataTable)
        MyCommand.Dispose()
        MyConnection.Dispose()
        MyDataAdp.Dispose()
        Return MyDataTable
    End Function
End Class
