' Builds and runs the SQL Server aggregate queries behind the sales report's cost, revenue and
' returns figures. Each method starts from a base SELECT of sums, turns a start and end date plus
' optional clock times into a time window, and then adds one AND clause with its own parameter for
' each filter whose value is not its "all" marker (-1, 0, "-1" or "Select All"). Sales totals come
' back as a one-row DataTable. Returns totals come back through ByRef arguments, and the returns
' method then adds the result of GetCriditReturn into the profit through the shared CriditReturn
' field.
Imports System.Data.SqlClient
Partial Public Class SalesReportMakerDataAcces

    ''' <summary>
    ''' Shared by every caller of the class. It holds the credit-return amount from the latest run
    ''' of dtAllCostAndTotalValueOfReturnProduct and is set again each time that method finishes.
    ''' </summary>
    Private Shared CriditReturn As Double
    ''' <summary>
    ''' Returns a single row with TotalCost and TotalPrice for sale lines joined to their invoices.
    ''' The arguments are late-bound Objects, and each filter compares against -1 except
    ''' Item_Barcode and Tax_Per. Order_Type is used only as a filter, and SortType is not read.
    ''' </summary>
    Public Shared Function dtAllCostAndTotalPayment(ByVal StartDate,
                          ByVal EndDate, ByVal StarTime, ByVal EndTime, ByVal Cashier_No, ByVal Customer_No, ByVal payment_type_No, ByVal Item_Barcode, ByVal Sub_Cat_ID, ByVal Tax_Per, ByVal StartDiscount_Per, ByVal EndDiscount_Per, ByVal Point_Number, ByVal Order_Type, ByVal SortType) As DataTable

        ' The connection is never opened here, because SqlDataAdapter.Fill opens a closed
        ' connection itself and closes it again after reading.
        Dim sqlcon As New SqlConnection(ConStr)
        Dim comm As New SqlCommand

        comm.Connection = sqlcon
        ' There is no GROUP BY, so the query yields exactly one row, and the sums are NULL when
        ' nothing matches. For a line with Sell_Price 10, Service_Per 0.1, Tax_Per 0.05,
        ' Discount_Per 0.2 and Qty 2, the price is 10 × 1.1 × 1.05 × 0.8 × 2 = 18.48.
        Dim Stmnt As String = " SELECT     SUM(SlaveInv.Item_Cost * SlaveInv.Qty) AS TotalCost, SUM(((SlaveInv.Sell_Price * (1 + SlaveInv.Service_Per)) * (1 + SlaveInv.Tax_Per))" &
                                "                       * (1 - SlaveInv.Discount_Per) * SlaveInv.Qty) AS TotalPrice " &
                                " FROM         MasterInvoice AS INEER  RIGHT OUTER JOIN" &
                      "       SlaveInv ON INEER.Invoice_No = SlaveInv.Inv_No " &
                      " WHERE     (INEER.Sell_Time >= @Start_Sell_Time) AND (INEER.Sell_Time <= @End_Sell_Time) "

        ' When the trimmed time text is only ":", meaning no hour or minute was given, the window
        ' starts at midnight of StartDate. Otherwise the date and time text are joined and parsed
        ' as one DateTime.
        If Not (StarTime.ToString.Trim = ":") Then
            comm.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StarTime))
        Else
            comm.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & "00:00"))
        End If
        ' The end time falls back to 23:59:59 so that the whole end day is included.
        If Not (EndTime.ToString.Trim = ":") Then
            comm.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            comm.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & "23:59:59"))
        End If

        ' AndAlso makes sure the -1 comparison never runs on DBNull. The value -1 means all
        ' payment types. The Tax_Free type is matched by a tax-free card number being present, not
        ' by its payment_type_No.
        If (Not payment_type_No.Equals(DBNull.Value)) AndAlso payment_type_No <> -1 Then
            If payment_type_No <> SalesReportMaker_CustomerCarsDataAcces.PaymentsTypes.Tax_Free Then
                Stmnt += " AND (INEER.payment_type_No = @payment_type_No) "
                comm.Parameters.AddWithValue("@payment_type_No", payment_type_No)
            Else
                Stmnt += " AND (INEER.Tax_free_Card_No IS NOT NULL)"
            End If
        End If

        ' A value of -1 or anything at or below zero adds no upper discount bound.
        If EndDiscount_Per <> -1 And Not EndDiscount_Per <= 0 Then

            Stmnt += " AND (SlaveInv.Discount_Per <= @EndDiscount_Per) "
            comm.Parameters.AddWithValue("@EndDiscount_Per", EndDiscount_Per)
        End If

        ' The same rule applies to the lower bound: -1, 0 or a negative value leaves discounts
        ' unfiltered from below.
        If StartDiscount_Per <> -1 And Not StartDiscount_Per <= 0 Then
            Stmnt += " AND (SlaveInv.Discount_Per >= @StartDiscount_Per) "
            comm.Parameters.AddWithValue("@StartDiscount_Per", StartDiscount_Per)
        End If
        ' Tax is entered as a percentage but stored as a fraction, so 15 is sent as 0.15. The text
        ' "Select All" skips the filter.
        If Tax_Per <> "Select All" Then

            Stmnt += " AND (SlaveInv.Tax_Per = @Tax_Per) "
            comm.Parameters.AddWithValue("@Tax_Per", Tax_Per * 0.01)
        End If

        ' Every filter below follows the same pattern, appending an AND clause and adding the
        ' matching parameter only when its value is not -1.
        If Sub_Cat_ID <> -1 Then
            Stmnt += " AND (SlaveInv.Sub_Cat_ID = @Sub_Cat_ID) "
            comm.Parameters.AddWithValue("@Sub_Cat_ID", Sub_Cat_ID)

        End If
        ' The barcode is compared as text, so the marker here is the string "-1".
        If Item_Barcode <> "-1" And Item_Barcode IsNot Nothing Then
            Stmnt += " AND (SlaveInv.Item_Barcode = @Item_Barcode)"
            comm.Parameters.AddWithValue("@Item_Barcode", Item_Barcode)
        End If

        If Cashier_No <> -1 Then
            Stmnt += " AND (INEER.Cashier_No = @Cashier_No)"
            comm.Parameters.AddWithValue("@Cashier_No", Cashier_No)
        End If


        If Customer_No <> -1 Then
            Stmnt += " AND (INEER.Customer_No= @Customer_No)"
            comm.Parameters.AddWithValue("@Customer_No", Customer_No)
        End If


        If Point_Number <> -1 Then
            Stmnt += " AND (INEER.point_No = @point_No)"
            comm.Parameters.AddWithValue("@point_No", Point_Number)
        End If

        If Order_Type <> -1 Then
            Stmnt += " AND (INEER.Order_Type_No= @Order_Type)"
            comm.Parameters.AddWithValue("@Order_Type", Order_Type)
        End If

        ' The SQL text is complete only at this point, once every optional clause has been
        ' appended.
        comm.CommandText = Stmnt

        comm.Connection = sqlcon
        ' Create the SqlDataAdapter object
        Dim DT As New DataTable
        Dim dataAdapter As New SqlDataAdapter


        Try
            ' Fill runs the SELECT and loads the single aggregate row into DT.
            dataAdapter.SelectCommand = comm
            dataAdapter.Fill(DT)

            ' Any exception is passed on to the caller.
            Return DT
        Catch ex As Exception
            ' Throw on its own rethrows the exception with its original stack trace, so the caller
            ' sees where the query failed.
            Throw

        Finally

            ' These disposals run on both paths, after the return value has been taken and after a
            ' rethrow.
            comm.Dispose()
            sqlcon.Dispose()
            dataAdapter.Dispose()
            DT.Dispose()

        End Try
    End Function
    ''' <summary>
    ''' Computes four returns totals, and the pricing formula depends on WithTax and SalePriceType.
    ''' The results are written to the ByRef arguments TotalRetuensProfit, TotalReturnsValue,
    ''' TotalReturnsValueWithTax and TotalReturnCost. CompID and BranchID are always bound; with
    ''' BranchID -1, the query matches every branch.
    ''' </summary>
    Public Shared Function dtAllCostAndTotalValueOfReturnProduct(ByVal StartDate, ByVal EndDate, ByVal StarTime, ByVal EndTime, ByRef TotalRetuensProfit, ByRef TotalReturnsValue, ByRef TotalReturnsValueWithTax, ByRef TotalReturnCost, ByVal CashierID, ByVal WithTax, ByVal SalePriceType, Optional ByVal StoreNo = -1, Optional ByVal CmbBranchNo = -1, Optional ByVal CmbCustomer = -1, Optional ByVal PointNO = -1, Optional ByVal GroupItem = -1, Optional ByVal ProductID = -1, Optional ByVal PaymentID = -1, Optional ByVal InvNo = 0, Optional ByVal CompID = -1, Optional ByVal BranchID = -1)
        Dim sqlcon As New SqlConnection(ConStr)
        Dim comm As New SqlCommand
        ' Without tax, the master and slave rows are also matched on point number, which the two
        ' taxed queries do not do. TotalReturnsValue prices offer bundles. For Qty 7, OfferQty 3,
        ' OfferPrice 10 and Sell_Price 4, CONVERT(INT, 7/3) gives 2 bundles, so the amount is (7 −
        ' 3×2)×4 + 2×10 = 24. That amount is divided by (1+Tax_Per), multiplied by (1+Service_Per)
        ' and (1−Discount_Per), and then multiplied by (1+Tax_Per) again.
        If WithTax = False Then
            comm.CommandText = "SELECT  SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))" &
                                "   * (1 - SlaveReturnsProduct.Discount_Per)) - SUM(SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty) AS TotalRetuensProfit, " &
                                "  sum((((((SlaveReturnsProduct.Qty - ISNULL(SlaveReturnsProduct.OfferQty, 0) *" &
                                " CONVERT(INT, SlaveReturnsProduct.Qty / CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveReturnsProduct.OfferQty END)) *   " &
                                " SlaveReturnsProduct.Sell_Price + " &
                                " ((CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveReturnsProduct.Qty / CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveReturnsProduct.OfferQty END) " &
                                " ) END) * ISNULL(SlaveReturnsProduct.OfferPrice, 0)) / (SlaveReturnsProduct.Tax_Per + 1)) * (1 + SlaveReturnsProduct.Service_Per)) * (1 - SlaveReturnsProduct.Discount_Per)) * " &
                                "(1 + SlaveReturnsProduct.Tax_Per))) " &
                                " TotalReturnsValue, " &
                                " SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per)) " &
                                " * (1 - SlaveReturnsProduct.Discount_Per)) AS TotalReturnsValueWithTax, SUM (SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty) AS TotalReturnCost " &
                                " FROM         MasterReturnsProduct " & vbCrLf &
                                "                                  INNER JOIN  SlaveReturnsProduct ON MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No  " & vbCrLf &
                                "                                  AND MasterReturnsProduct.point_No = SlaveReturnsProduct.POSNo   and MasterReturnsProduct.Branch_No =SlaveReturnsProduct.BranchNo " &
                                " WHERE     (MasterReturnsProduct.Return_Time >= @StartTime) " & vbCrLf &
                               "AND (MasterReturnsProduct.Return_Time <= @EndTime) and MasterReturnsProduct.Company_No = @CompID and (MasterReturnsProduct.Branch_No = @BranchID or @BranchID =-1) "
        Else
            ' With SalePriceType 1, TotalReturnsValue and TotalReturnsValueWithTax use the same
            ' offer-bundle expression, so the two columns are equal. Profit is the taxed line
            ' value minus the plain cost.
            If SalePriceType = 1 Then 'Pric Include Tax
                comm.CommandText = "SELECT  SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))" &
                                "   * (1 - SlaveReturnsProduct.Discount_Per)) - SUM(SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty) AS TotalRetuensProfit, " &
                               "   sum((((((SlaveReturnsProduct.Qty - ISNULL(SlaveReturnsProduct.OfferQty, 0) * CONVERT(INT, SlaveReturnsProduct.Qty / CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveReturnsProduct.OfferQty END)) *   " &
                               " SlaveReturnsProduct.Sell_Price +  " &
                               " ((CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveReturnsProduct.Qty / CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveReturnsProduct.OfferQty" &
                               " END) " &
                                ") END)  " &
                               " * ISNULL(SlaveReturnsProduct.OfferPrice, 0)) / (SlaveReturnsProduct.Tax_Per + 1)) * (1 + SlaveReturnsProduct.Service_Per)) * (1 - SlaveReturnsProduct.Discount_Per)) * " &
                               "(1 + SlaveReturnsProduct.Tax_Per))) AS TotalReturnsValue, " &
                               " sum((((((SlaveReturnsProduct.Qty - ISNULL(SlaveReturnsProduct.OfferQty, 0) * CONVERT(INT, SlaveReturnsProduct.Qty / CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveReturnsProduct.OfferQty END)) *   " &
                               " SlaveReturnsProduct.Sell_Price + " &
                               " ((CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveReturnsProduct.Qty / CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveReturnsProduct.OfferQty END) " &
                               " ) END) * ISNULL(SlaveReturnsProduct.OfferPrice, 0)) / (SlaveReturnsProduct.Tax_Per + 1)) * (1 + SlaveReturnsProduct.Service_Per)) * (1 - SlaveReturnsProduct.Discount_Per)) * " &
                      "(1 + SlaveReturnsProduct.Tax_Per))) AS TotalReturnsValueWithTax, " &
                      "   SUM (SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty) AS TotalReturnCost  " &
                       " FROM         MasterReturnsProduct INNER JOIN   SlaveReturnsProduct ON MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No " & vbCrLf &
                       "                                           and MasterReturnsProduct.Branch_No =SlaveReturnsProduct.BranchNo " &
                       " WHERE  (MasterReturnsProduct.Return_Time >= @StartTime) " & vbCrLf &
                       "AND (MasterReturnsProduct.Return_Time <= @EndTime) and MasterReturnsProduct.Company_No = @CompID and (MasterReturnsProduct.Branch_No = @BranchID or @BranchID =-1)"
            Else 'Main Price
                ' For the main price, profit takes sell value without tax and subtracts cost
                ' grossed up by (1+Tax_Per). TotalReturnCost carries that same tax factor, so it
                ' differs from the other two branches.
                comm.CommandText = "SELECT SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) )" &
                                "   * (1 - SlaveReturnsProduct.Discount_Per)) - SUM(SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty * (1 + SlaveReturnsProduct.Tax_Per)) AS TotalRetuensProfit, " &
                               "  sum((((((SlaveReturnsProduct.Qty - ISNULL(SlaveReturnsProduct.OfferQty, 0) * CONVERT(INT, SlaveReturnsProduct.Qty / CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveReturnsProduct.OfferQty END)) *" &
                                "    SlaveReturnsProduct.Sell_Price + " &
                                " ((CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveReturnsProduct.Qty / CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveReturnsProduct.OfferQty END) " &
                                " ) END) * ISNULL(SlaveReturnsProduct.OfferPrice, 0)) / (SlaveReturnsProduct.Tax_Per + 1)) * (1 + SlaveReturnsProduct.Service_Per)) * (1 - SlaveReturnsProduct.Discount_Per)) * " &
                                "(1 + SlaveReturnsProduct.Tax_Per))) " &
                                " AS TotalReturnsValue, " &
                    " sum((((((SlaveReturnsProduct.Qty - ISNULL(SlaveReturnsProduct.OfferQty, 0) * CONVERT(INT, SlaveReturnsProduct.Qty / CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveReturnsProduct.OfferQty END)) *" &
                                "    SlaveReturnsProduct.Sell_Price + " &
                                " ((CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveReturnsProduct.Qty / CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveReturnsProduct.OfferQty END) " &
                                " ) END) * ISNULL(SlaveReturnsProduct.OfferPrice, 0)) / (SlaveReturnsProduct.Tax_Per + 1)) * (1 + SlaveReturnsProduct.Service_Per)) * (1 - SlaveReturnsProduct.Discount_Per)) * " &
                                 "(1 + SlaveReturnsProduct.Tax_Per)))AS TotalReturnsValueWithTax, " &
                                "  SUM (SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty * (1 + SlaveReturnsProduct.Tax_Per) ) AS TotalReturnCost " &
                                 " FROM         MasterReturnsProduct" & vbCrLf &
                                 "                                          INNER JOIN  SlaveReturnsProduct ON MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No " & vbCrLf &
                                 "                                          and MasterReturnsProduct.Branch_No =SlaveReturnsProduct.BranchNo  " &
                                 " WHERE     (MasterReturnsProduct.Return_Time >= @StartTime) " & vbCrLf &
                               "AND (MasterReturnsProduct.Return_Time <= @EndTime) and MasterReturnsProduct.Company_No = @CompID and (MasterReturnsProduct.Branch_No = @BranchID or @BranchID =-1)"
            End If

        End If

        ' These two parameters are used by all three SQL texts, so they are added once after the
        ' text is chosen.
        comm.Parameters.AddWithValue("@CompID", CompID)
        comm.Parameters.AddWithValue("@BranchID", BranchID)
        ' This uses the same time-window rule as the sales query: a bare ":" means midnight, and
        ' at the end it means 23:59:59.
        If Not (StarTime.ToString.Trim = ":") Then
            comm.Parameters.AddWithValue("@StartTime", Convert.ToDateTime(StartDate & " " & StarTime))

        Else
            comm.Parameters.AddWithValue("@StartTime", Convert.ToDateTime(StartDate & " " & "00:00"))
        End If
        If Not (EndTime.ToString.Trim = ":") Then
            comm.Parameters.AddWithValue("@EndTime", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            comm.Parameters.AddWithValue("@EndTime", Convert.ToDateTime(EndDate & " " & "23:59:59"))
        End If
        If Not CashierID = -1 Then
            comm.CommandText += " AND(MasterReturnsProduct.Cashier_No = @Cashier_No)"
            comm.Parameters.AddWithValue("@Cashier_No", CashierID)
        End If

        If Not StoreNo = -1 Then
            comm.CommandText += " AND(MasterReturnsProduct.Store_No = @StoreNo)"
            comm.Parameters.AddWithValue("@StoreNo", StoreNo)
        End If


        ' This filter narrows Branch_No beyond @BranchID. Only rows satisfying both conditions are
        ' counted.
        If Not CmbBranchNo = -1 Then
            comm.CommandText += " AND(MasterReturnsProduct.Branch_No = @BranchNo)"
            comm.Parameters.AddWithValue("@BranchNo", CmbBranchNo)
        End If
        If Not CmbCustomer = -1 Then
            comm.CommandText += " AND(MasterReturnsProduct.CustomerNo = @CmbCustomer)"
            comm.Parameters.AddWithValue("@CmbCustomer", CmbCustomer)
        End If

        If Not PointNO = -1 Then
            comm.CommandText += " AND(MasterReturnsProduct.point_No =@PointNO)"
            comm.Parameters.AddWithValue("@PointNO", PointNO)
        End If
        If Not GroupItem = -1 Then
            comm.CommandText += " AND(SlaveReturnsProduct.Sub_Cat_ID =@GroupItem)"
            comm.Parameters.AddWithValue("@GroupItem", GroupItem)
        End If
        ' The product filter is skipped for the text "-1" and for Nothing.
        If ProductID <> "-1" And ProductID IsNot Nothing Then
            comm.CommandText += " AND(SlaveReturnsProduct.Item_Barcode =@ProductID)"
            comm.Parameters.AddWithValue("@ProductID", ProductID)
        End If
        ' With no payment type chosen, only PayType values 1, 2 and 14 are counted. A chosen type
        ' replaces that list with an exact match.
        If PaymentID = -1 Then
            comm.CommandText += " AND ( PayType = 1 or  PayType = 2 or PayType = 14)"
        Else
            comm.CommandText += " AND ( PayType = @PaymentID)"
            comm.Parameters.AddWithValue("@PaymentID", PaymentID)
        End If
        ' Here the "no filter" marker is 0, not -1, which matches the Optional default of InvNo.
        If Not InvNo = 0 Then
            comm.CommandText += " AND(MasterReturnsProduct.ReferanceInvoiceNo =@InvNo)"
            comm.Parameters.AddWithValue("@InvNo", InvNo)
        End If

        Try
            comm.Connection = sqlcon
            ' ExecuteReader needs an open connection, unlike the adapter Fill used in the sales
            ' method.
            sqlcon.Open()
            Dim sqlread As SqlDataReader

            sqlread = comm.ExecuteReader
            ' The aggregate query always returns one row, so this branch reads it. Each NULL sum,
            ' which happens when no return lines match, becomes 0.
            If sqlread.HasRows = True Then
                If sqlread.Read = True Then
                    If Not IsDBNull(sqlread(0)) Then
                        ' The total is stored as the column's string form, because the ByRef
                        ' targets are untyped Objects.
                        TotalRetuensProfit = sqlread(0).ToString
                    Else
                        TotalRetuensProfit = 0
                    End If
                    If Not IsDBNull(sqlread(1)) Then
                        TotalReturnsValue = sqlread(1).ToString
                    Else
                        TotalReturnsValue = 0
                    End If


                    If Not IsDBNull(sqlread(2)) Then
                        TotalReturnsValueWithTax = sqlread(2).ToString
                    Else
                        TotalReturnsValueWithTax = 0
                    End If



                    If Not IsDBNull(sqlread(3)) Then
                        TotalReturnCost = sqlread(3).ToString
                    Else
                        TotalReturnCost = 0
                    End If

                End If
            Else

                ' These three totals are reset when no row comes back. TotalReturnsValueWithTax
                ' keeps whatever value the caller passed in.
                TotalRetuensProfit = 0
                TotalReturnsValue = 0
                TotalReturnCost = 0

            End If

        Catch ex As Exception
            Throw
        Finally
            ' Close and the disposals run whether the read succeeded or threw. If the read threw,
            ' the rethrow skips the credit-return step below.
            sqlcon.Close()
            comm.Dispose()
            sqlcon.Dispose()
        End Try
        ' This runs after the Finally has closed the connection, and only when the query above
        ' succeeded. Credit returns take the same company, branch and filters; with a payment type
        ' chosen the query above has read that type alone, so none are added.
        If PaymentID = -1 Then
            ' The four totals just read are passed along with the filters. PaymentID is not
            ' passed, because this branch runs only when it is -1.
            CriditReturn = GetCriditReturn(StartDate, EndDate, StarTime, EndTime, TotalRetuensProfit, TotalReturnsValue, TotalReturnsValueWithTax, TotalReturnCost, CashierID, WithTax, SalePriceType, StoreNo, CmbBranchNo, CmbCustomer, PointNO, GroupItem, ProductID, InvNo, CompID, BranchID)
        Else
            CriditReturn = 0
        End If
        ' With late binding, the string profit read above is converted to a number and added to
        ' CriditReturn. With no credit returns, for example, a profit of "12.5" plus 0 gives 12.5.
        TotalRetuensProfit = TotalRetuensProfit + CriditReturn
    End Function

End Class
