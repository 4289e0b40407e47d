' Totals the value of returned products for the sales report, split by card payment.
' CheckMixPayment sums the mixed-payment lines of returns whose referenced invoice has
' payment_type_No 8, narrowed by the mix line's own payment type. The other two functions sum the
' returned items of returns with PayType 3 or 4. Each of them first calls CheckMixPayment into
' zeroed locals, then runs its own item query and adds both results into the caller's ByRef
' totals. All three build the same time window from separate date and time arguments, and they
' share optional cashier and store filters where -1 means no filter. Database errors are caught
' and dropped, so a failed query leaves the totals unchanged.
Imports System.Data.SqlClient
Imports POSBuissnes
Imports POSBuissnes.clsMyDocuments
Imports POSBuissnes.clsShared

Partial Public Class SalesReportMakerDataAcces
    ''' <summary>
    ''' The kinds of mix line that CheckMixPayment sums; the numbers follow the payment type numbers.
    ''' </summary>
    Public Enum enPaymentType
        Cash = 1
        Visa = 3
        Network = 4
        Mix_With_Returns_Master = 8
        ''' <summary>
        ''' AmericanExpressReturn matches none of the If blocks in CheckMixPayment, so passing it
        ''' adds no Mix.Payment_Type condition and sums every mix line of the matching invoices.
        ''' </summary>
        AmericanExpressReturn = 10
    End Enum
    ''' <summary>
    ''' Adds the sum of MixPayment.Payment_Value for matching returns onto both ByRef totals and
    ''' returns the first total. Because it uses +=, callers must zero the totals to get this
    ''' query's figure alone. Both totals receive the same amount, since the query computes no
    ''' separate with-tax value.
    ''' </summary>
    Public Shared Function CheckMixPayment(ByVal PaymentType, ByRef TotalReturnsVisaValue, ByRef TotalReturnsVisaValueWithTax,
                                           ByVal StartDate, ByVal EndDate, ByVal StarTime, ByVal EndTime, ByVal CashierID, ByVal WithTax, ByVal SalePriceType, Optional ByVal StoreNo = -1, Optional ByVal BranchID = 1)

        Dim Con As SqlConnection = New SqlConnection(ConStr)
        Dim Com As SqlCommand = New SqlCommand
        ' Each return is joined to the invoice it references, then to that invoice's mix lines by
        ' invoice, company and branch. A return therefore counts the full mixed-payment amount of
        ' its invoice, and an invoice referenced by two returns in the window is summed twice.
        ' Only here does @BranchID = -1 turn the branch filter off.
        Com.CommandText = "SELECT
    ISNULL(SUM(Mix.Payment_Value),0)      AS TotalReturnsVisaValue,
    ISNULL(SUM(Mix.Payment_Value),0)      AS TotalReturnsVisaValueWithTax,
    CAST(0 AS decimal(18,2))              AS TotalRetuensProfit,
    CAST(0 AS decimal(18,2))              AS TotalCost
FROM MasterReturnsProduct MR
INNER JOIN MasterInvoice M 
    ON M.Invoice_No = MR.ReferanceInvoiceNo 
   AND MR.Branch_No = M.Branch_No
INNER JOIN MixPayment Mix 
    ON Mix.Inv_No = M.Invoice_No 
   AND Mix.CompID = M.Company_no 
   AND Mix.BranchID = M.Branch_No
WHERE 
    MR.Return_Time >= @StartTime 
    AND MR.Return_Time <= @EndTime
    AND (MR.Branch_No = @BranchID OR @BranchID = -1)
    AND M.payment_type_No = 8
    "

        ' Narrows the mix lines by their own Payment_Type: Visa keeps type 3, Network keeps type
        ' 4, Cash keeps types 1 and 2, and Mix_With_Returns_Master keeps everything outside 1 to
        ' 4. Any other value leaves all lines in.
        If PaymentType = enPaymentType.Visa Then

            Com.CommandText &= " AND Mix.Payment_Type  = 3 "
        End If

        If PaymentType = enPaymentType.Network Then
            Com.CommandText &= " AND Mix.Payment_Type  = 4 "
        End If

        If PaymentType = enPaymentType.Cash Then
            Com.CommandText &= " AND Mix.Payment_Type IN (1,2) "
        End If
        If PaymentType = enPaymentType.Mix_With_Returns_Master Then
            Com.CommandText &= " AND Mix.Payment_Type  not in (1,2,3,4)"
        End If
        Com.Parameters.AddWithValue("@BranchID", BranchID)
        ' A time argument that trims to just ":" is treated as blank, so the start falls back to
        ' 00:00 and the end to 23:59:59 on their dates. Otherwise the date and time are joined
        ' with a space and parsed by Convert.ToDateTime, so a StarTime of "08:30" gives StartDate
        ' at 08:30.
        If StarTime.ToString.Trim <> ":" Then
            Com.Parameters.AddWithValue("@StartTime", Convert.ToDateTime(StartDate & " " & StarTime))
        Else
            Com.Parameters.AddWithValue("@StartTime", Convert.ToDateTime(StartDate & " " & "00:00"))
        End If

        If EndTime.ToString.Trim <> ":" Then
            Com.Parameters.AddWithValue("@EndTime", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            Com.Parameters.AddWithValue("@EndTime", Convert.ToDateTime(EndDate & " " & "23:59:59"))
        End If
        ' A CashierID or StoreNo of -1 skips that filter; any other value adds a parameterised
        ' condition on the return master row.
        If CashierID <> -1 Then
            Com.CommandText += " AND(MR.Cashier_No = @Cashier_No)"
            Com.Parameters.AddWithValue("@Cashier_No", CashierID)
        End If


        If StoreNo <> -1 Then
            Com.CommandText += " AND(MR.Store_No = @StoreNo)"
            Com.Parameters.AddWithValue("@StoreNo", StoreNo)
        End If




        Dim Dr As SqlDataReader

        Try
            Com.Connection = Con
            Con.Open()
            Dr = Com.ExecuteReader
            ' An aggregate query without GROUP BY yields one row even when nothing matches, and
            ' ISNULL turns the empty SUM into 0, so the DBNull branches below only act as guards.
            If Dr.HasRows Then
                If Dr.Read Then
                    ' Column 0 is never read. Column 1 feeds both the value total and the
                    ' with-tax total.
                    If Not IsDBNull(Dr(1)) Then
                        TotalReturnsVisaValue += Dr(1).ToString
                    Else
                        TotalReturnsVisaValue += 0

                    End If

                    If Not IsDBNull(Dr(1)) Then
                        TotalReturnsVisaValueWithTax += Dr(1).ToString
                    Else
                        TotalReturnsVisaValueWithTax += 0
                    End If
                Else
                    TotalReturnsVisaValue += 0
                End If


            End If

        Catch ex As Exception

        Finally
            ' Runs whether or not the query failed. With the empty Catch, an exception leaves the
            ' ByRef totals as they were, and the function still returns.
            Con.Close()
            Com.Dispose()
            Con.Dispose()

        End Try

        ' The returned value includes whatever amount the caller passed in before this call.
        Return TotalReturnsVisaValue

    End Function

    ''' <summary>
    ''' Adds to the caller's Visa totals the Visa share of mixed payments plus the returned-item
    ''' sums for returns with PayType 3. WithTax and SalePriceType choose which SQL runs. Always
    ''' returns True, even when a query fails.
    ''' </summary>
    Public Shared Function dtAllCostAndTotalValueOfReturnVisaProduct(ByVal StartDate, ByVal EndDate, ByVal StarTime, ByVal EndTime, ByRef TotalReturnsVisaValue,
 ByRef TotalReturnsVisaValueWithTax, ByVal CashierID, ByVal WithTax, ByVal SalePriceType, Optional ByVal StoreNo = -1, Optional ByVal BranchID = 1)

        ' The mix share goes into fresh zeroed locals and is added to the caller's totals once at
        ' the end, instead of CheckMixPayment adding into them directly.
        Dim TotalReturnsMixValue As Decimal = 0
        Dim TotalReturnsMixValueWithTax As Decimal = 0

        CheckMixPayment(enPaymentType.Visa, TotalReturnsMixValue, TotalReturnsMixValueWithTax, StartDate, EndDate, StarTime, EndTime, CashierID, WithTax, SalePriceType, StoreNo, BranchID)
        TotalReturnsMixValueWithTax = TotalReturnsMixValueWithTax
        TotalReturnsMixValue = TotalReturnsMixValue

        Dim Con As SqlConnection = New SqlConnection(ConStr)
        Dim Com As SqlCommand = New SqlCommand
        Dim TotalCos As Decimal = 0
        If WithTax = False Then

            ' Each item's value is Qty × Sell_Price × (1 + Service_Per) × (1 + Tax_Per) × (1 −
            ' Discount_Per). For example, Qty 2, price 50, service 0.1, tax 0.15 and discount 0.05
            ' give 100 × 1.1 × 1.15 × 0.95 = 120.175. The columns are profit, value, value with
            ' tax and cost; only columns 1 and 2 are read, and here both hold the taxed value. The
            ' branch must equal @BranchID exactly.
            Com.CommandText = "SELECT     SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))   * (1 - SlaveReturnsProduct.Discount_Per)) - SUM(SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty) AS TotalRetuensProfit,   SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))  * (1 - SlaveReturnsProduct.Discount_Per)) AS TotalReturnsVisaValue,SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))  * (1 - SlaveReturnsProduct.Discount_Per)) AS TotalReturnsVisaValueWithTax, SUM (SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty) AS TotalCost  FROM         MasterReturnsProduct INNER JOIN  SlaveReturnsProduct ON MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No and MasterReturnsProduct.Branch_No=SlaveReturnsProduct.BranchNo  WHERE     (MasterReturnsProduct.Return_Time >= @StartTime) AND (MasterReturnsProduct.Return_Time <= @EndTime) AND ( PayType = 3 ) and MasterReturnsProduct.Branch_No=@BranchID"

        Else


            ' When tax is requested, SalePriceType 1 runs the same sums as the WithTax False case.
            ' Any other type drops the tax factor from the value column and applies it to cost
            ' instead, so the example item gives 104.5 in column 1 and still 120.175 in column 2.
            If SalePriceType = 1 Then

                Com.CommandText = "SELECT     SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))   * (1 - SlaveReturnsProduct.Discount_Per)) - SUM(SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty) AS TotalRetuensProfit,   SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))  * (1 - SlaveReturnsProduct.Discount_Per)) AS TotalReturnsValue,SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))  * (1 - SlaveReturnsProduct.Discount_Per)) AS TotalReturnsVisaValueWithTax, SUM (SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty) AS TotalCost  FROM         MasterReturnsProduct 
                              INNER JOIN SlaveReturnsProduct ON MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No and MasterReturnsProduct.Branch_No=SlaveReturnsProduct.BranchNo  WHERE     (MasterReturnsProduct.Return_Time >= @StartTime) AND (MasterReturnsProduct.Return_Time <= @EndTime) AND ( PayType = 3 ) and MasterReturnsProduct.Branch_No=@BranchID "
            Else
                Com.CommandText = "SELECT SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) )   * (1 - SlaveReturnsProduct.Discount_Per)) - SUM(SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty * (1 + SlaveReturnsProduct.Tax_Per)) AS TotalRetuensProfit,   SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) )  * (1 - SlaveReturnsProduct.Discount_Per)) AS TotalReturnsValue,SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))  * (1 - SlaveReturnsProduct.Discount_Per)) AS TotalReturnsVisaValueWithTax, SUM (SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty * (1 + SlaveReturnsProduct.Tax_Per) ) AS TotalCost  FROM MasterReturnsProduct 
                  INNER JOIN SlaveReturnsProduct ON MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No   and MasterReturnsProduct.Branch_No=SlaveReturnsProduct.BranchNo   WHERE     (MasterReturnsProduct.Return_Time >= @StartTime) AND (MasterReturnsProduct.Return_Time <= @EndTime) AND ( PayType =3) and MasterReturnsProduct.Branch_No=@BranchID "
            End If

        End If
        ' The time window, cashier and store filters are built exactly as in CheckMixPayment, so
        ' the item sums and the mix share cover the same period and filters.
        Com.Parameters.AddWithValue("@BranchID", BranchID)
        If StarTime.ToString.Trim <> ":" Then
            Com.Parameters.AddWithValue("@StartTime", Convert.ToDateTime(StartDate & " " & StarTime))

        Else
            Com.Parameters.AddWithValue("@StartTime", Convert.ToDateTime(StartDate & " " & "00:00"))
        End If
        If EndTime.ToString.Trim <> ":" Then
            Com.Parameters.AddWithValue("@EndTime", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            Com.Parameters.AddWithValue("@EndTime", Convert.ToDateTime(EndDate & " " & "23:59:59"))
        End If
        ' These conditions are appended to the end of the WHERE clause, which works because none
        ' of the queries has a GROUP BY or ORDER BY after it.
        If CashierID <> -1 Then
            Com.CommandText += " AND(MasterReturnsProduct.Cashier_No = @Cashier_No)"
            Com.Parameters.AddWithValue("@Cashier_No", CashierID)
        End If

        If StoreNo <> -1 Then
            Com.CommandText += " AND(MasterReturnsProduct.Store_No = @StoreNo)"
            Com.Parameters.AddWithValue("@StoreNo", StoreNo)
        End If

        Dim Dr As SqlDataReader

        Try
            Com.Connection = Con
            Con.Open()
            Dr = Com.ExecuteReader
            If Dr.HasRows Then
                If Dr.Read Then
                    ' Column 1 goes to the value total and column 2 to the with-tax total, so the
                    ' two differ only when the SalePriceType branch above removed tax from column
                    ' 1.
                    If Not IsDBNull(Dr(1)) Then
                        TotalReturnsVisaValue += Dr(1).ToString
                    Else
                        TotalReturnsVisaValue += 0

                    End If

                    If Not IsDBNull(Dr(2)) Then
                        TotalReturnsVisaValueWithTax += Dr(2).ToString
                    Else
                        TotalReturnsVisaValueWithTax += 0
                    End If
                Else
                    TotalReturnsVisaValue += 0
                End If

            End If

        Catch ex As Exception

        Finally
            Con.Close()
            Com.Dispose()
            Con.Dispose()

        End Try

        ' The mix share is added after the Try block, so it reaches the caller even when the item
        ' query failed.
        TotalReturnsVisaValue = TotalReturnsVisaValue + TotalCos + TotalReturnsMixValue
        TotalReturnsVisaValueWithTax = TotalReturnsVisaValueWithTax + TotalReturnsMixValueWithTax

        Return True

    End Function

    ''' <summary>
    ''' Follows the same flow as the Visa version, but for returns with PayType 4 and the Network
    ''' mix share. Its mix share is added inside the Try, so a failed item query also drops that
    ''' share. The function has no Return statement, so callers receive Nothing.
    ''' </summary>
    Public Shared Function dtAllCostAndTotalValueOfReturnMasterProduct(ByVal StartDate, ByVal EndDate, ByVal StarTime, ByVal EndTime, ByRef TotalReturnsMasterValue,
 ByRef TotalReturnsMasterValueWithTax, ByVal CashierID, ByVal WithTax, ByVal SalePriceType, Optional ByVal StoreNo = -1, Optional ByVal BranchID = 1)

        Dim TotalReturnsMixValue As Decimal = 0
        Dim TotalReturnsMixValueWithTax As Decimal = 0
        CheckMixPayment(enPaymentType.Network, TotalReturnsMixValue, TotalReturnsMixValueWithTax, StartDate, EndDate, StarTime, EndTime, CashierID, WithTax, SalePriceType, StoreNo, BranchID)
        TotalReturnsMixValueWithTax = TotalReturnsMixValueWithTax
        TotalReturnsMixValue = TotalReturnsMixValue

        Dim Con As SqlConnection = New SqlConnection(ConStr)
        Dim Com As SqlCommand = New SqlCommand

        If WithTax = False Then

            ' These queries return three columns (profit, value and value with tax) and no cost
            ' column. Tax handling across the WithTax and SalePriceType branches matches the Visa
            ' queries, including the example figures.
            Com.CommandText = "SELECT     SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))   * (1 - SlaveReturnsProduct.Discount_Per)) - SUM(SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty) AS TotalRetuensProfit,   SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))  * (1 - SlaveReturnsProduct.Discount_Per)) AS TotalReturnsMasterValue,SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))  * (1 - SlaveReturnsProduct.Discount_Per)) AS TotalReturnsMasterValueWithTax  FROM         MasterReturnsProduct INNER JOIN  SlaveReturnsProduct ON MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No and MasterReturnsProduct.Branch_No=SlaveReturnsProduct.BranchNo  WHERE     (MasterReturnsProduct.Return_Time >= @StartTime) AND (MasterReturnsProduct.Return_Time <= @EndTime) AND ( PayType = 4 ) and MasterReturnsProduct.Branch_No=@BranchID "
        Else


            If SalePriceType = 1 Then

                Com.CommandText = "SELECT     SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))   * (1 - SlaveReturnsProduct.Discount_Per)) - SUM(SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty) AS TotalRetuensProfit,   SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))  * (1 - SlaveReturnsProduct.Discount_Per)) AS TotalReturnsMasterValue,SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))  * (1 - SlaveReturnsProduct.Discount_Per)) AS TotalReturnsMasterValueWithTax  FROM         MasterReturnsProduct INNER JOIN  SlaveReturnsProduct ON MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No and MasterReturnsProduct.Branch_No=SlaveReturnsProduct.BranchNo  WHERE     (MasterReturnsProduct.Return_Time >= @StartTime) AND (MasterReturnsProduct.Return_Time <= @EndTime) AND ( PayType =4) and MasterReturnsProduct.Branch_No=@BranchID "
            Else
                Com.CommandText = "SELECT     SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) )   * (1 - SlaveReturnsProduct.Discount_Per)) - SUM(SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty * (1 + SlaveReturnsProduct.Tax_Per)) AS TotalRetuensProfit,   SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) )  * (1 - SlaveReturnsProduct.Discount_Per)) AS TotalReturnsMasterValue,SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))  * (1 - SlaveReturnsProduct.Discount_Per)) AS TotalReturnsMasterValueWithTax  FROM         MasterReturnsProduct INNER JOIN  SlaveReturnsProduct ON MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No and MasterReturnsProduct.Branch_No=SlaveReturnsProduct.BranchNo  WHERE     (MasterReturnsProduct.Return_Time >= @StartTime) AND (MasterReturnsProduct.Return_Time <= @EndTime) AND ( PayType = 4 ) and MasterReturnsProduct.Branch_No=@BranchID"
            End If
        End If

        Com.Parameters.AddWithValue("@BranchID", BranchID)
        If StarTime.ToString.Trim <> ":" Then
            Com.Parameters.AddWithValue("@StartTime", Convert.ToDateTime(StartDate & " " & StarTime))

        Else
            Com.Parameters.AddWithValue("@StartTime", Convert.ToDateTime(StartDate & " " & "00:00"))
        End If
        If EndTime.ToString.Trim <> ":" Then
            Com.Parameters.AddWithValue("@EndTime", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            Com.Parameters.AddWithValue("@EndTime", Convert.ToDateTime(EndDate & " " & "23:59:59"))
        End If
        If CashierID <> -1 Then
            Com.CommandText += " AND(MasterReturnsProduct.Cashier_No = @Cashier_No)"
            Com.Parameters.AddWithValue("@Cashier_No", CashierID)
        End If

        If StoreNo <> -1 Then
            Com.CommandText += " AND(MasterReturnsProduct.Store_No = @StoreNo)"
            Com.Parameters.AddWithValue("@StoreNo", StoreNo)
        End If

        Dim Dr As SqlDataReader

        Try
            Com.Connection = Con
            Con.Open()
            Dr = Com.ExecuteReader
            If Dr.HasRows Then
                If Dr.Read Then
                    ' As in the Visa version, column 1 feeds the value total and column 2 the
                    ' with-tax total.
                    If Not IsDBNull(Dr(1)) Then
                        TotalReturnsMasterValue += Dr(1).ToString
                    Else
                        TotalReturnsMasterValue += 0

                    End If

                    If Not IsDBNull(Dr(2)) Then
                        TotalReturnsMasterValueWithTax += Dr(2).ToString
                    Else
                        TotalReturnsMasterValueWithTax += 0
                    End If
                Else
                    TotalReturnsMasterValue += 0
                End If

            End If
            ' Reached only when the query succeeded; an exception above skips both additions.
            TotalReturnsMasterValue = TotalReturnsMasterValue + TotalReturnsMixValue
            TotalReturnsMasterValueWithTax = TotalReturnsMasterValueWithTax + TotalReturnsMixValueWithTax

        Catch ex As Exception

        Finally
            Con.Close()
            Com.Dispose()
            Con.Dispose()

        End Try
    End Function

End Class
