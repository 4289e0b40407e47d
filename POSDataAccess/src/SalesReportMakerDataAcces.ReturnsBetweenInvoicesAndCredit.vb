' Sums returned-product figures from the MasterReturnsProduct header and SlaveReturnsProduct line
' tables for reporting. dtAllCostAndTotalValueOfReturnProductBetweenInv picks one of three SQL
' texts by WithTax and SalePriceType, appends a clause and parameter for each filter not left at
' -1, and reads four aggregates of PayType 1 or 2 returns into its ByRef totals. It then calls
' GetCriditReturnBtweenInv for PayType 7 returns. The two credit functions build the same profit
' sum, one bounded by reference invoice number and one by Return_Time, and each stores its result
' in CriditReturn, a member none of these methods declares, before returning it. Each call opens
' and disposes its own connection built from ConStr.
Imports System.Data.SqlClient

Partial Public Class SalesReportMakerDataAcces

    ''' <summary>
    ''' Inv1 and Inv2 bound ReferanceInvoiceNo inclusively, and every filter argument left at -1
    ''' adds nothing to the WHERE clause. The ByRef totals receive the text of each aggregate, or 0
    ''' when the aggregate is NULL, which SUM gives when no line matches.
    ''' </summary>
    Public Shared Function dtAllCostAndTotalValueOfReturnProductBetweenInv(Inv1, Inv2, StarTime, EndTime, ByRef TotalRetuensProfit, ByRef TotalReturnsValue, ByRef TotalReturnsValueWithTax, ByRef TotalReturnCost, CashierID, WithTax, SalePriceType, Optional StoreNo = -1, Optional CmbBranchNo = -1, Optional CmbCustomer = -1, Optional PointNO = -1, Optional GroupItem = -1, Optional ProductID = -1, Optional PaymentID = -1, Optional CompID = -1, Optional BranchID = -1)
        Dim sqlcon As New SqlConnection(ConStr)
        Dim sqlcmd As New SqlCommand
        ' Profit here puts tax on the sale side against plain cost: Qty 2, Sell_Price 10, Tax_Per
        ' 0.1, no service or discount, Item_Cost 6 gives 22 - 12 = 10. In this branch
        ' TotalReturnsValueWithTax is the plain line total without offer pricing, unlike the other
        ' two branches. Only this variant also ties header point_No to line POSNo in the join.
        If WithTax = False Then
            ' TotalReturnsValue prices whole offer bundles at OfferPrice and the rest at
            ' Sell_Price: Qty 5, OfferQty 2, OfferPrice 15, Sell_Price 10 gives CONVERT(INT, 5/2)
            ' = 2 bundles and 5 - 4 = 1 single, so 10 + 30 = 40. Dividing by (1 + Tax_Per) and
            ' multiplying by it again cancels, so with Service_Per 0 and Discount_Per 0.1 the line
            ' adds 36. A NULL or zero OfferQty divides by 1 and counts no bundles.
            sqlcmd.CommandText = "SELECT  SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))   * (1 - SlaveReturnsProduct.Discount_Per)) - SUM(SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty) AS TotalRetuensProfit,   sum((((((SlaveReturnsProduct.Qty - ISNULL(SlaveReturnsProduct.OfferQty, 0) * CONVERT(INT, SlaveReturnsProduct.Qty / CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveReturnsProduct.OfferQty END)) *    SlaveReturnsProduct.Sell_Price +  ((CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, " & vbNewLine & "(SlaveReturnsProduct.Qty / CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveReturnsProduct.OfferQty END)  ) END) * ISNULL(SlaveReturnsProduct.OfferPrice, 0)) / (SlaveReturnsProduct.Tax_Per + 1)) * (1 + SlaveReturnsProduct.Service_Per)) * (1 - SlaveReturnsProduct.Discount_Per)) * (1 + SlaveReturnsProduct.Tax_Per)))  TotalReturnsValue,  SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))  * (1 - SlaveReturnsProduct.Discount_Per)) AS TotalReturnsValueWithTax, " & vbNewLine & "SUM (SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty) AS TotalReturnCost  FROM         MasterReturnsProduct " & vbNewLine & "INNER JOIN  SlaveReturnsProduct ON MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No  " & vbNewLine & "AND MasterReturnsProduct.point_No = SlaveReturnsProduct.POSNo " & vbNewLine & "and MasterReturnsProduct.Branch_No =SlaveReturnsProduct.BranchNo   WHERE     (MasterReturnsProduct.ReferanceInvoiceNo >= @Inv1) " & vbNewLine & "AND (MasterReturnsProduct.ReferanceInvoiceNo <= @Inv2)  " & vbNewLine & "AND ( PayType = 1 or  PayType = 2 ) " & vbNewLine & "and MasterReturnsProduct.Company_No = @CompID and (MasterReturnsProduct.Branch_No = @BranchID or @BranchID =-1) "
        Else
            ' With tax and SalePriceType 1, profit matches the no-tax branch, while both value
            ' columns use the offer-aware formula, so TotalReturnsValue and
            ' TotalReturnsValueWithTax come out equal.
            If SalePriceType = 1 Then
                sqlcmd.CommandText = "SELECT SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))   * (1 - SlaveReturnsProduct.Discount_Per)) - SUM(SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty) AS TotalRetuensProfit,    sum((((((SlaveReturnsProduct.Qty - ISNULL(SlaveReturnsProduct.OfferQty, 0) * CONVERT(INT, SlaveReturnsProduct.Qty / CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveReturnsProduct.OfferQty END)) *    SlaveReturnsProduct.Sell_Price +   ((CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveReturnsProduct.Qty / CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveReturnsProduct.OfferQty END) ) END)   * ISNULL(SlaveReturnsProduct.OfferPrice, 0)) / (SlaveReturnsProduct.Tax_Per + 1)) * (1 + SlaveReturnsProduct.Service_Per)) * (1 - SlaveReturnsProduct.Discount_Per)) * (1 + SlaveReturnsProduct.Tax_Per))) AS TotalReturnsValue,  sum((((((SlaveReturnsProduct.Qty - ISNULL(SlaveReturnsProduct.OfferQty, 0) * CONVERT(INT, SlaveReturnsProduct.Qty / CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveReturnsProduct.OfferQty END)) *    SlaveReturnsProduct.Sell_Price +  ((CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveReturnsProduct.Qty / CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveReturnsProduct.OfferQty END)  ) END) * ISNULL(SlaveReturnsProduct.OfferPrice, 0)) / (SlaveReturnsProduct.Tax_Per + 1)) * (1 + SlaveReturnsProduct.Service_Per)) * (1 - SlaveReturnsProduct.Discount_Per)) * (1 + SlaveReturnsProduct.Tax_Per))) AS TotalReturnsValueWithTax,    SUM (SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty) AS TotalReturnCost   FROM         MasterReturnsProduct " & vbNewLine & "INNER JOIN SlaveReturnsProduct ON MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No  " & vbNewLine & "and MasterReturnsProduct.Branch_No =SlaveReturnsProduct.BranchNo" & vbNewLine & " WHERE  (MasterReturnsProduct.ReferanceInvoiceNo >= @Inv1) " & vbNewLine & "AND (MasterReturnsProduct.ReferanceInvoiceNo <= @Inv2) " & vbNewLine & "AND ( PayType = 1 or  PayType = 2 ) and MasterReturnsProduct.Company_No = @CompID and (MasterReturnsProduct.Branch_No = @BranchID or @BranchID=-1 ) "
            Else
                ' Any other SalePriceType leaves tax off the sale side and adds it to cost
                ' instead: the same line (Qty 2, price 10, Tax_Per 0.1, cost 6) gives 20 - 13.2 =
                ' 6.8 profit and 13.2 cost. The value columns are the same as for SalePriceType 1.
                sqlcmd.CommandText = "SELECT SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) )   * (1 - SlaveReturnsProduct.Discount_Per)) - SUM(SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty * (1 + SlaveReturnsProduct.Tax_Per)) AS TotalRetuensProfit,   sum((((((SlaveReturnsProduct.Qty - ISNULL(SlaveReturnsProduct.OfferQty, 0) * CONVERT(INT, SlaveReturnsProduct.Qty / CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveReturnsProduct.OfferQty END)) *    SlaveReturnsProduct.Sell_Price +  ((CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveReturnsProduct.Qty / CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveReturnsProduct.OfferQty END)  ) END) * ISNULL(SlaveReturnsProduct.OfferPrice, 0)) / (SlaveReturnsProduct.Tax_Per + 1)) * (1 + SlaveReturnsProduct.Service_Per)) * (1 - SlaveReturnsProduct.Discount_Per)) * (1 + SlaveReturnsProduct.Tax_Per)))  AS TotalReturnsValue,  sum((((((SlaveReturnsProduct.Qty - ISNULL(SlaveReturnsProduct.OfferQty, 0) * CONVERT(INT, SlaveReturnsProduct.Qty / CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveReturnsProduct.OfferQty END)) *    SlaveReturnsProduct.Sell_Price +  ((CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveReturnsProduct.Qty / CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveReturnsProduct.OfferQty END)  ) END) * ISNULL(SlaveReturnsProduct.OfferPrice, 0)) / (SlaveReturnsProduct.Tax_Per + 1)) * (1 + SlaveReturnsProduct.Service_Per)) * (1 - SlaveReturnsProduct.Discount_Per)) * (1 + SlaveReturnsProduct.Tax_Per)))AS TotalReturnsValueWithTax,   SUM (SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty * (1 + SlaveReturnsProduct.Tax_Per) ) AS TotalReturnCost  FROM         MasterReturnsProduct " & vbNewLine & "INNER JOIN   SlaveReturnsProduct ON MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No" & vbNewLine & "and MasterReturnsProduct.Branch_No =SlaveReturnsProduct.BranchNo    WHERE     (MasterReturnsProduct.ReferanceInvoiceNo >= @Inv1)" & vbNewLine & "AND (MasterReturnsProduct.ReferanceInvoiceNo <=  @Inv2)" & vbNewLine & "AND ( PayType = 1 or  PayType = 2 ) and MasterReturnsProduct.Company_No = @CompID and (MasterReturnsProduct.Branch_No = @BranchID or @BranchID =-1 ) "
            End If
        End If
        ' Company is always applied. A @BranchID of -1 makes the branch test true for every row,
        ' so -1 means all branches.
        sqlcmd.Parameters.AddWithValue("@CompID", CompID)
        sqlcmd.Parameters.AddWithValue("@BranchID", BranchID)
        sqlcmd.Parameters.AddWithValue("@Inv1", Inv1)
        sqlcmd.Parameters.AddWithValue("@Inv2", Inv2)

        ' Each optional filter appends " AND(...)" and its parameter only when set, so each
        ' parameter name is added once and no unused parameter is sent.
        If CashierID <> -1 Then
            sqlcmd.CommandText = sqlcmd.CommandText & " AND" & "(MasterReturnsProduct.Cashier_No = @Cashier_No)"
            sqlcmd.Parameters.AddWithValue("@Cashier_No", CashierID)
        End If

        If StoreNo <> -1 Then
            sqlcmd.CommandText = sqlcmd.CommandText & " AND" & "(MasterReturnsProduct.Store_No = @StoreNo)"
            sqlcmd.Parameters.AddWithValue("@StoreNo", StoreNo)
        End If

        ' CmbBranchNo narrows Branch_No on top of the @BranchID test, so when both are set to
        ' different branches no row matches.
        If CmbBranchNo <> -1 Then
            sqlcmd.CommandText = sqlcmd.CommandText & " AND" & "(MasterReturnsProduct.Branch_No = @BranchNo)"
            sqlcmd.Parameters.AddWithValue("@BranchNo", CmbBranchNo)
        End If

        If CmbCustomer <> -1 Then
            sqlcmd.CommandText = sqlcmd.CommandText & " AND" & "(MasterReturnsProduct.CustomerNo = @CmbCustomer)"
            sqlcmd.Parameters.AddWithValue("@CmbCustomer", CmbCustomer)
        End If

        If PointNO <> -1 Then
            sqlcmd.CommandText = sqlcmd.CommandText & " AND" & "(MasterReturnsProduct.point_No =@PointNO)"
            sqlcmd.Parameters.AddWithValue("@PointNO", PointNO)
        End If

        ' Sub_Cat_ID and Item_Barcode are line columns, so these two filters limit which lines of
        ' a return are summed, not which returns are included.
        If GroupItem <> -1 Then
            sqlcmd.CommandText = sqlcmd.CommandText & " AND" & "(SlaveReturnsProduct.Sub_Cat_ID =@GroupItem)"
            sqlcmd.Parameters.AddWithValue("@GroupItem", GroupItem)
        End If

        ' ProductID is compared by its text, so both the number -1 and the string "-1" mean no
        ' product filter. A Nothing ProductID is skipped before ToString is called.
        If ProductID IsNot Nothing AndAlso ProductID.ToString <> "-1" Then
            sqlcmd.CommandText = sqlcmd.CommandText & " AND" & "(SlaveReturnsProduct.Item_Barcode =@ProductID)"
            sqlcmd.Parameters.AddWithValue("@ProductID", ProductID)
        End If
        Try
            sqlcmd.Connection = sqlcon
            ' The connection opens inside Try, so Finally closes and disposes it even when Open
            ' fails.
            sqlcon.Open()

            Dim sdr As SqlDataReader
            sdr = sqlcmd.ExecuteReader()

            ' An aggregate query without GROUP BY returns one row even when nothing matches, so
            ' the usual path is a successful Read whose columns may be NULL.
            If sdr.HasRows Then
                If sdr.Read Then
                    ' Columns are read by position in SELECT order: profit, value, value with tax,
                    ' cost. Reordering the SELECT list would shift every total.
                    If Not IsDBNull(sdr(0)) Then
                        TotalRetuensProfit = sdr(0).ToString
                    Else
                        TotalRetuensProfit = 0
                    End If

                    If Not IsDBNull(sdr(1)) Then
                        TotalReturnsValue = sdr(1).ToString
                    Else
                        TotalReturnsValue = 0
                    End If

                    If Not IsDBNull(sdr(2)) Then
                        TotalReturnsValueWithTax = sdr(2).ToString
                    Else
                        TotalReturnsValueWithTax = 0
                    End If

                    If Not IsDBNull(sdr(3)) Then
                        TotalReturnCost = sdr(3).ToString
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
            ' A bare Throw passes the original exception and stack on, and Finally still closes
            ' and disposes the connection and command.
            Throw
        Finally
            sqlcon.Close()
            sqlcmd.Dispose()
            sqlcon.Dispose()
        End Try

        ' Credit returns (PayType 7) are looked up separately and added to profit only; value,
        ' value with tax and cost stay as read above. That lookup takes the same invoice range,
        ' company, branch and filters as the query above.
        CriditReturn = GetCriditReturnBtweenInv(Inv1, Inv2, StarTime, EndTime, TotalRetuensProfit, TotalReturnsValue, TotalReturnsValueWithTax, TotalReturnCost, CashierID, WithTax, SalePriceType, StoreNo, CmbBranchNo, CmbCustomer, PointNO, GroupItem, ProductID, CompID, BranchID)
        ' This addition runs after the Try block, so it is reached only when the main query
        ' succeeded. The credit lookup runs on a second, separate connection.
        TotalRetuensProfit += CriditReturn
    End Function

    ''' <summary>
    ''' Sums the profit of PayType 7 returns whose Return_Time lies in the window built from
    ''' StartDate with StarTime and EndDate with EndTime, using the same profit formula per WithTax
    ''' and SalePriceType as the main query. An InvNo other than 0 further limits the sum to one
    ''' ReferanceInvoiceNo. The ByRef totals are neither read nor written.
    ''' </summary>
    Public Shared Function GetCriditReturn(StartDate, EndDate, StarTime, EndTime, ByRef TotalRetuensProfit, ByRef TotalReturnsValue, ByRef TotalReturnsValueWithTax, ByRef TotalReturnCost, CashierID, WithTax, SalePriceType, Optional StoreNo = -1, Optional CmbBranchNo = -1, Optional CmbCustomer = -1, Optional PointNO = -1, Optional GroupItem = -1, Optional ProductID = -1, Optional InvNo = 0, Optional CompID = -1, Optional BranchID = -1) As Double
        Dim sqlcon As New SqlConnection(ConStr)
        Dim sqlcmd As New SqlCommand
        If WithTax = False Then
            ' Without tax, profit includes tax on the sale side against plain cost, and this text
            ' is the same as the SalePriceType 1 text below.
            sqlcmd.CommandText = "SELECT     SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))   * (1 - SlaveReturnsProduct.Discount_Per)) - SUM(SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty) AS TotalRetuensProfit    FROM         MasterReturnsProduct INNER JOIN  SlaveReturnsProduct ON MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No  WHERE     (MasterReturnsProduct.Return_Time >= @StartTime) AND (MasterReturnsProduct.Return_Time <= @EndTime) AND ( PayType =7 )"
        Else
            If SalePriceType = 1 Then
                sqlcmd.CommandText = "SELECT     SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))   * (1 - SlaveReturnsProduct.Discount_Per)) - SUM(SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty) AS TotalRetuensProfit    FROM         MasterReturnsProduct INNER JOIN  SlaveReturnsProduct ON MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No  WHERE     (MasterReturnsProduct.Return_Time >= @StartTime) AND (MasterReturnsProduct.Return_Time <= @EndTime) AND ( PayType =7 ) "
            Else
                ' Tax moves to the cost side here, as in the main query's matching branch.
                sqlcmd.CommandText = "SELECT     SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) )   * (1 - SlaveReturnsProduct.Discount_Per)) - SUM(SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty * (1 + SlaveReturnsProduct.Tax_Per)) AS TotalRetuensProfit   FROM         MasterReturnsProduct INNER JOIN  SlaveReturnsProduct ON MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No  WHERE     (MasterReturnsProduct.Return_Time >= @StartTime) AND (MasterReturnsProduct.Return_Time <= @EndTime) AND ( PayType = 7) "
            End If
        End If
        ' A time whose trimmed text is only ":" falls back to the whole day, with midnight of
        ' StartDate here and 23:59:59 of EndDate below. Otherwise the date and time texts are
        ' joined with a space and parsed by Convert.ToDateTime in the current culture. Text it
        ' cannot parse throws here, outside the Try.
        If StarTime.ToString.Trim <> ":" Then
            sqlcmd.Parameters.AddWithValue("@StartTime", Convert.ToDateTime(StartDate & " " & StarTime))
        Else
            sqlcmd.Parameters.AddWithValue("@StartTime", Convert.ToDateTime(StartDate & " 00:00"))

        End If
        If EndTime.ToString.Trim <> ":" Then
            sqlcmd.Parameters.AddWithValue("@EndTime", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            sqlcmd.Parameters.AddWithValue("@EndTime", Convert.ToDateTime(EndDate & " 23:59:59"))
        End If
        If CashierID <> -1 Then
            sqlcmd.CommandText = sqlcmd.CommandText & " AND" & "(MasterReturnsProduct.Cashier_No = @Cashier_No)"
            sqlcmd.Parameters.AddWithValue("@Cashier_No", CashierID)
        End If
        If StoreNo <> -1 Then
            sqlcmd.CommandText = sqlcmd.CommandText & " AND" & "(MasterReturnsProduct.Store_No = @StoreNo)"
            sqlcmd.Parameters.AddWithValue("@StoreNo", StoreNo)
        End If
        ' A return's lines are those of its own branch; company, branch and the filters are the
        ' main query's.
        sqlcmd.CommandText &= " AND MasterReturnsProduct.Branch_No = SlaveReturnsProduct.BranchNo AND MasterReturnsProduct.Company_No = @CompID AND (MasterReturnsProduct.Branch_No = @BranchID OR @BranchID = -1)"
        ' These two parameters must always be added, because the clause appended just above names
        ' them whatever the filters are.
        sqlcmd.Parameters.AddWithValue("@CompID", CompID)
        sqlcmd.Parameters.AddWithValue("@BranchID", BranchID)
        If CmbBranchNo <> -1 Then
            sqlcmd.CommandText = sqlcmd.CommandText & " AND" & "(MasterReturnsProduct.Branch_No = @BranchNo)"
            sqlcmd.Parameters.AddWithValue("@BranchNo", CmbBranchNo)
        End If
        If CmbCustomer <> -1 Then
            sqlcmd.CommandText = sqlcmd.CommandText & " AND" & "(MasterReturnsProduct.CustomerNo = @CmbCustomer)"
            sqlcmd.Parameters.AddWithValue("@CmbCustomer", CmbCustomer)
        End If
        If PointNO <> -1 Then
            sqlcmd.CommandText = sqlcmd.CommandText & " AND" & "(MasterReturnsProduct.point_No =@PointNO)"
            sqlcmd.Parameters.AddWithValue("@PointNO", PointNO)
        End If
        If GroupItem <> -1 Then
            sqlcmd.CommandText = sqlcmd.CommandText & " AND" & "(SlaveReturnsProduct.Sub_Cat_ID =@GroupItem)"
            sqlcmd.Parameters.AddWithValue("@GroupItem", GroupItem)
        End If
        If ProductID IsNot Nothing AndAlso ProductID.ToString <> "-1" Then
            sqlcmd.CommandText = sqlcmd.CommandText & " AND" & "(SlaveReturnsProduct.Item_Barcode =@ProductID)"
            sqlcmd.Parameters.AddWithValue("@ProductID", ProductID)
        End If
        ' An InvNo of 0 means no invoice filter, and any other value matches a single reference
        ' invoice.
        If InvNo <> 0 Then
            sqlcmd.CommandText = sqlcmd.CommandText & " AND" & "(MasterReturnsProduct.ReferanceInvoiceNo =@InvNo)"
            sqlcmd.Parameters.AddWithValue("@InvNo", InvNo)
        End If


        Try
            sqlcmd.Connection = sqlcon
            sqlcon.Open()

            Dim sdr As SqlDataReader
            sdr = sqlcmd.ExecuteReader()

            ' The profit sum comes from the single aggregate row. NULL, which SUM returns when no
            ' PayType 7 line matches, becomes 0.
            If sdr.HasRows Then
                If sdr.Read Then
                    If Not IsDBNull(sdr(0)) Then
                        CriditReturn = sdr(0).ToString
                    Else
                        CriditReturn = 0
                    End If
                Else
                    CriditReturn = 0
                End If

            End If
        Catch ex As Exception

        Finally
            sqlcon.Close()
            sqlcmd.Dispose()
            sqlcon.Dispose()
        End Try

        ' The result also stays in CriditReturn, so a later reader of that member sees the latest
        ' lookup made by either credit function.
        Return CriditReturn

    End Function

    ''' <summary>
    ''' Like GetCriditReturn, but bounds ReferanceInvoiceNo by Inv1 and Inv2, as the main query
    ''' does. StarTime, EndTime and the ByRef totals
    ''' are not used.
    ''' </summary>
    Public Shared Function GetCriditReturnBtweenInv(Inv1, Inv2, StarTime, EndTime, ByRef TotalRetuensProfit, ByRef TotalReturnsValue, ByRef TotalReturnsValueWithTax, ByRef TotalReturnCost, CashierID, WithTax, SalePriceType, Optional StoreNo = -1, Optional CmbBranchNo = -1, Optional CmbCustomer = -1, Optional PointNO = -1, Optional GroupItem = -1, Optional ProductID = -1, Optional CompID = -1, Optional BranchID = -1) As Double
        Dim sqlcon As New SqlConnection(ConStr)
        Dim sqlcmd As New SqlCommand
        If WithTax = False Then
            ' The range is on ReferanceInvoiceNo, inclusive at both ends, with no Return_Time
            ' test, so credit returns of any date within the range count.
            sqlcmd.CommandText = "SELECT     SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))   * (1 - SlaveReturnsProduct.Discount_Per)) - SUM(SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty) AS TotalRetuensProfit    FROM         MasterReturnsProduct INNER JOIN  SlaveReturnsProduct ON MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No  WHERE     (MasterReturnsProduct.ReferanceInvoiceNo >= @Inv1) AND (MasterReturnsProduct.ReferanceInvoiceNo <= @Inv2) AND ( PayType =7 )"
        Else
            If SalePriceType = 1 Then
                sqlcmd.CommandText = "SELECT     SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))   * (1 - SlaveReturnsProduct.Discount_Per)) - SUM(SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty) AS TotalRetuensProfit    FROM         MasterReturnsProduct INNER JOIN  SlaveReturnsProduct ON MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No  WHERE     (MasterReturnsProduct.ReferanceInvoiceNo >= @Inv1) AND (MasterReturnsProduct.ReferanceInvoiceNo <= @Inv2) AND ( PayType =7 ) "
            Else
                ' For SalePriceType other than 1, tax is charged on cost, matching the main query
                ' so the added credit profit follows the same rule.
                sqlcmd.CommandText = "SELECT     SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) )   * (1 - SlaveReturnsProduct.Discount_Per)) - SUM(SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty * (1 + SlaveReturnsProduct.Tax_Per)) AS TotalRetuensProfit   FROM         MasterReturnsProduct INNER JOIN  SlaveReturnsProduct ON MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No  WHERE     (MasterReturnsProduct.ReferanceInvoiceNo >= @Inv1) AND (MasterReturnsProduct.ReferanceInvoiceNo <= @Inv2) AND ( PayType = 7) "
            End If
        End If

        ' Inv1 and Inv2 are sent as given. With Inv1 greater than Inv2 no row meets both bounds,
        ' the SUM is NULL and the result is 0.
        sqlcmd.Parameters.AddWithValue("@Inv1", Inv1)
        sqlcmd.Parameters.AddWithValue("@Inv2", Inv2)

        If CashierID <> -1 Then
            sqlcmd.CommandText = sqlcmd.CommandText & " AND" & "(MasterReturnsProduct.Cashier_No = @Cashier_No)"
            sqlcmd.Parameters.AddWithValue("@Cashier_No", CashierID)
        End If
        If StoreNo <> -1 Then
            sqlcmd.CommandText = sqlcmd.CommandText & " AND" & "(MasterReturnsProduct.Store_No = @StoreNo)"
            sqlcmd.Parameters.AddWithValue("@StoreNo", StoreNo)
        End If
        ' A return's lines are those of its own branch; company, branch and the filters are the
        ' main query's.
        sqlcmd.CommandText &= " AND MasterReturnsProduct.Branch_No = SlaveReturnsProduct.BranchNo AND MasterReturnsProduct.Company_No = @CompID AND (MasterReturnsProduct.Branch_No = @BranchID OR @BranchID = -1)"
        ' Company and branch clauses follow the cashier and store clauses here, unlike the main
        ' query. The order of AND terms changes only the text, not which rows match.
        sqlcmd.Parameters.AddWithValue("@CompID", CompID)
        sqlcmd.Parameters.AddWithValue("@BranchID", BranchID)
        If CmbBranchNo <> -1 Then
            sqlcmd.CommandText = sqlcmd.CommandText & " AND" & "(MasterReturnsProduct.Branch_No = @BranchNo)"
            sqlcmd.Parameters.AddWithValue("@BranchNo", CmbBranchNo)
        End If
        If CmbCustomer <> -1 Then
            sqlcmd.CommandText = sqlcmd.CommandText & " AND" & "(MasterReturnsProduct.CustomerNo = @CmbCustomer)"
            sqlcmd.Parameters.AddWithValue("@CmbCustomer", CmbCustomer)
        End If
        If PointNO <> -1 Then
            sqlcmd.CommandText = sqlcmd.CommandText & " AND" & "(MasterReturnsProduct.point_No =@PointNO)"
            sqlcmd.Parameters.AddWithValue("@PointNO", PointNO)
        End If
        ' As in the main query, the group and barcode filters act on lines, so a credit return
        ' counts only the lines that match.
        If GroupItem <> -1 Then
            sqlcmd.CommandText = sqlcmd.CommandText & " AND" & "(SlaveReturnsProduct.Sub_Cat_ID =@GroupItem)"
            sqlcmd.Parameters.AddWithValue("@GroupItem", GroupItem)
        End If
        If ProductID IsNot Nothing AndAlso ProductID.ToString <> "-1" Then
            sqlcmd.CommandText = sqlcmd.CommandText & " AND" & "(SlaveReturnsProduct.Item_Barcode =@ProductID)"
            sqlcmd.Parameters.AddWithValue("@ProductID", ProductID)
        End If

        Try
            sqlcmd.Connection = sqlcon
            sqlcon.Open()

            Dim sdr As SqlDataReader
            sdr = sqlcmd.ExecuteReader()

            If sdr.HasRows Then
                If sdr.Read Then
                    If Not IsDBNull(sdr(0)) Then
                        CriditReturn = sdr(0).ToString
                    Else
                        CriditReturn = 0
                    End If
                Else
                    CriditReturn = 0
                End If

            End If
        Catch ex As Exception

        Finally
            sqlcon.Close()
            sqlcmd.Dispose()
            sqlcon.Dispose()
        End Try

        ' The caller, dtAllCostAndTotalValueOfReturnProductBetweenInv, adds this value to its
        ' profit total only.
        Return CriditReturn

    End Function
End Class
