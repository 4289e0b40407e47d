' Shared data-access functions for sales reports and invoice upkeep, each run against the SQL
' Server database named by ConStr. Every function creates its own connection and command. Queries
' fill a DataTable through a SqlDataAdapter, which opens and closes the connection itself; updates
' and deletes open the connection directly and report success as a Boolean. Several reports build
' a DateTime window from a date plus an optional time, where a time of ":" widens the window to
' the whole day. No function calls another, so the caller sets the order: running RemoveZeroValues
' after UpdatePaidValeu deletes invoices whose recomputed total came out as zero.
Imports System.Data.SqlClient
Imports POSBuissnes

Partial Public Class SalesReportMakerDataAcces

    ''' <summary>
    ''' Returns one row per matching invoice with its customer's region delivery value, cost and
    ''' calculation flags, plus the delivery tax rate as DeliveryTax. Because every join is INNER,
    ''' an invoice drops out if its customer has no region, its region has no tax row, or its
    ''' delivery man is missing. Only delivery men in user group 5 are kept.
    ''' </summary>
    Public Shared Function GetInvoicesHaveDelivary(ByVal StartDate As Object, ByVal EndDate As Object, ByVal CasherID As Object, ByVal PointNumber As Object, ByVal StartTime As Object, ByVal EndTime As Object, Optional ByVal InvNo As Integer = 0) As DataTable
        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand()
        Dim sda As New SqlDataAdapter
        cmd.Connection = con

        cmd.CommandText = "  SELECT     dbo.Tbl_Region.DeliveryValue, dbo.Tbl_Region.DeliveryCost, dbo.Tbl_Region.CalcDeliveryValue, dbo.Tbl_Region.CalcDeliveryCost, dbo.Tax.Tax_Value as DeliveryTax FROM         dbo.Customers INNER JOIN  dbo.Tbl_Region ON dbo.Customers.RegionID = dbo.Tbl_Region.ID INNER JOIN  dbo.MasterInvoice ON dbo.Customers.Cust_ID = dbo.MasterInvoice.Customer_No INNER JOIN  dbo.Users ON dbo.MasterInvoice.Delivery_Man_No = dbo.Users.Users_ID INNER JOIN   dbo.Tax ON dbo.Tbl_Region.DeliveryTax = dbo.Tax.Tax_ID  WHERE (MasterInvoice.Sell_Time >= @Start_Sell_Time) AND (MasterInvoice.Sell_Time <= @End_Sell_Time) AND (Users.User_Group_No = 5)"


        ' A time of ":" counts as no time given, and the start falls back to midnight. With
        ' StartTime "08:30", the parameter is StartDate & " 08:30". Convert.ToDateTime parses with
        ' the current culture and throws if the text is not a valid date.
        If StartTime.ToString().Trim() <> ":" Then
            cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime((StartDate & " ") & StartTime))
        Else
            cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " 00:00"))
        End If

        ' With no end time, 23:59:59 is used so that the last day of the range is included.
        If EndTime.ToString().Trim() <> ":" Then
            cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime((EndDate & " ") & EndTime))
        Else
            cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " 23:59:59"))

        End If


        ' -1 means all cashiers. Any other value appends a parameterised filter to the SQL. Since
        ' CasherID is an Object, the comparison is late-bound.
        If CasherID <> -1 Then
            cmd.CommandText += " AND (MasterInvoice.Cashier_No = @Cashier_No)"
            cmd.Parameters.AddWithValue("@Cashier_No", CasherID)
        End If

        ' The default of 0 leaves the invoice number unfiltered.
        If InvNo <> 0 Then
            cmd.CommandText += " AND (MasterInvoice.Invoice_No = @InvNo)"
            cmd.Parameters.AddWithValue("@InvNo", InvNo)
        End If


        Try
            Dim dt As New DataTable()
            sda.SelectCommand = cmd
            sda.Fill(dt)
            cmd.Dispose()
            con.Dispose()
            sda.Dispose()
            Return dt
        Catch ex As Exception
            Throw

        End Try

    End Function

    ''' <summary>
    ''' Returns one row per line of purchase documents with status 5 in the window, along with the
    ''' cashier name and company details. TotalSellPrice is cost × (1 + Service_Per) × (1 −
    ''' Discount_Per/100) × Qty. Each Tax column is non-zero only for the line's own tax_per. For
    ''' example, ITEM_COST 10, Qty 3, Discount_Per 10 and tax_per 16 give a net of 10 × 0.9 × 3 =
    ''' 27, so Tax 16 = 4.32 and the other tax columns are 0. The Tax 0 column holds the net amount
    ''' itself, since it has no rate factor.
    ''' </summary>
    Public Shared Function printReturnTaxByInv(ByVal StartDate, ByVal EndDate, ByVal StartTime, ByVal EndTime)
        Dim db As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand()
        Dim sda As New SqlDataAdapter
        cmd.Connection = db
        Dim txtQuery As String
        ' Service_Per is used here as a fraction, but Discount_Per is a percentage divided by 100.
        ' GROUP BY includes SlavePurchase.IndexRow, so each purchase line stays its own row. The
        ' branch after UNION ALL multiplies every amount by 0 and adds a zero-valued copy of each
        ' line. UNION ALL matches columns by position and takes their names from the first SELECT,
        ' and every value in the second branch is zero, so its different column order changes no
        ' values.
        txtQuery = "SELECT SlavePurchase.Purchase_No, Users.User_Full_Name, MasterPurchase.Sell_Date, (SlavePurchase.ITEM_COST * (1 + SlavePurchase.Service_Per) * (1 - (SlavePurchase.Discount_Per/ 100))) * SlavePurchase.Qty  AS TotalSellPrice," &
                            "    CASE tax_per WHEN 4 THEN ((ITEM_COST * (1 - (SlavePurchase.Discount_Per/100))) * SlavePurchase.Qty * 0.04) ELSE 0 END AS 'Tax 4', " &
                            "   CASE tax_per WHEN 16 THEN ((ITEM_COST * (1 - (SlavePurchase.Discount_Per/ 100 ))) * SlavePurchase.Qty * 0.16) ELSE 0 END AS ' Tax 16', " &
                            "    CASE tax_per WHEN 8 THEN ((ITEM_COST * (1 -  (SlavePurchase.Discount_Per/ 100 ))) * SlavePurchase.Qty * 0.08) ELSE 0 END AS ' Tax 8', " &
                            "   CASE tax_per WHEN 0 THEN ((ITEM_COST * (1 -  (SlavePurchase.Discount_Per/ 100 ))) * SlavePurchase.Qty ) ELSE 0 END AS ' Tax 0', " &
                            "   CASE tax_per WHEN  10 THEN ((ITEM_COST * (1 -(SlavePurchase.Discount_Per/ 100 ))) * SlavePurchase.Qty * 0.10) ELSE 0 END AS ' Tax 10', " &
                            "  CASE tax_per WHEN  13 THEN ((ITEM_COST * (1 -(SlavePurchase.Discount_Per/ 100 ))) * SlavePurchase.Qty * 0.13) ELSE 0 END AS ' Tax 13', " &
                            "  CASE tax_per WHEN  20 THEN ((ITEM_COST * (1 -(SlavePurchase.Discount_Per/ 100 ))) * SlavePurchase.Qty * 0.20) ELSE 0 END AS ' Tax 20', " &
                            "  Company_Informations.Comp_AName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone, Company_Informations.Tax_Number,    " &
                            " Company_Informations.Tax_Date, Company_Informations.Start_WorkDate FROM SlavePurchase INNER JOIN MasterPurchase ON SlavePurchase.Purchase_No = MasterPurchase.Purchase_No INNER JOIN    " &
                            " Users ON MasterPurchase.Cashier_No = Users.Users_ID INNER JOIN Company_Informations ON Company_Informations.Comp_ID = MasterPurchase.Company_No    " &
                            " WHERE (MasterPurchase.Purchase_Status_No =5) AND (MasterPurchase.Sell_Date >= @StartDate) AND (MasterPurchase.Sell_Date <= @EndDate)   " &
                            " GROUP BY SlavePurchase.IndexRow, MasterPurchase.Purchase_No, MasterPurchase.Sell_Date, SlavePurchase.Sub_Cat_ID, MasterPurchase.Sell_Date, SlavePurchase.Purchase_No, SlavePurchase.Products_Desc, SlavePurchase.Qty,  " &
                            "  SlavePurchase.Service_Per, SlavePurchase.Tax_Per, SlavePurchase.ITEM_COST, SlavePurchase.Discount_Per, Users.User_Full_Name, Company_Informations.Comp_ID, MasterPurchase.Company_No,    " &
                            " Company_Informations.Comp_AName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone, Company_Informations.Tax_Number, Company_Informations.Tax_Date,   " &
                            "  Company_Informations.Start_WorkDate UNION ALL SELECT SlavePurchase.Purchase_No, Users.User_Full_Name, MasterPurchase.Sell_Date, ((SlavePurchase.ITEM_COST) * (1 + SlavePurchase.Service_Per) *   " &
                            "  (1 - (SlavePurchase.Discount_Per/ 100)))   * SlavePurchase.Qty * 0 AS TotalSellPrice,   " &
                            " CASE tax_per WHEN 4 THEN ((ITEM_COST  * (1 - (SlavePurchase.Discount_Per/ 100 ))) * SlavePurchase.Qty * 0.04) * 0 ELSE 0 END AS 'Tax 4', " &
                            "  CASE tax_per WHEN 0 THEN ((ITEM_COST * (1 - (SlavePurchase.Discount_Per/ 100 ))) * SlavePurchase.Qty * 0.00) * 0 ELSE 0 END AS ' Tax 0', " &
                            "     CASE tax_per WHEN 16 THEN ((ITEM_COST * (1 - (SlavePurchase.Discount_Per/ 100 ))) * SlavePurchase.Qty * 0.16) * 0 ELSE 0 END AS ' Tax 16', " &
                            "   CASE tax_per  WHEN 8 THEN ((ITEM_COST * (1 - (SlavePurchase.Discount_Per/ 100 ))) * SlavePurchase.Qty * 0.08) * 0 ELSE 0 END AS ' Tax 8', " &
                            "  CASE tax_per WHEN 10 THEN ((ITEM_COST * (1 - (SlavePurchase.Discount_Per/ 100 ))) * SlavePurchase.Qty * 0.10) * 0 ELSE 0 END AS ' Tax 10', " &
                            "  CASE tax_per WHEN  13 THEN ((ITEM_COST * (1 - (SlavePurchase.Discount_Per/ 100 ))) * SlavePurchase.Qty * 0.13)* 0 ELSE 0 END AS ' Tax 13', " &
                            "  CASE tax_per WHEN  20 THEN ((ITEM_COST * (1 - (SlavePurchase.Discount_Per/ 100 ))) * SlavePurchase.Qty * 0.20)* 0 ELSE 0 END AS ' Tax 20', " &
                            "  Company_Informations.Comp_AName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone, Company_Informations.Tax_Number, Company_Informations.Tax_Date, Company_Informations.Start_WorkDate FROM SlavePurchase INNER JOIN    " &
                            " MasterPurchase ON SlavePurchase.Purchase_No = MasterPurchase.Purchase_No INNER JOIN Users ON MasterPurchase.Cashier_No = Users.Users_ID INNER JOIN Company_Informations ON    " &
                            " Company_Informations.Comp_ID = MasterPurchase.Company_No WHERE (MasterPurchase.Purchase_Status_No =5) AND (MasterPurchase.Sell_Date >= @StartDate) AND (MasterPurchase.Sell_Date <= @EndDate)    " &
                            " GROUP BY SlavePurchase.IndexRow, MasterPurchase.Purchase_No, MasterPurchase.Sell_Date, SlavePurchase.Sub_Cat_ID, MasterPurchase.Sell_Date, SlavePurchase.Purchase_No, SlavePurchase.Products_Desc, SlavePurchase.Qty,    " &
                            " SlavePurchase.Service_Per, SlavePurchase.Tax_Per, SlavePurchase.ITEM_COST, SlavePurchase.Discount_Per, Users.User_Full_Name, Company_Informations.Comp_ID, MasterPurchase.Company_No,   " &
                            " Company_Informations.Comp_AName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone, Company_Informations.Tax_Number, Company_Informations.Tax_Date,    " &
                            " Company_Informations.Start_WorkDate "

        ' Uses the same ":" fallback as the delivery query: midnight for the start and 23:59:59
        ' for the end.
        If StartTime.ToString().Trim() <> ":" Then
            cmd.Parameters.AddWithValue("@StartDate", Convert.ToDateTime((StartDate & " ") & StartTime))
        Else
            cmd.Parameters.AddWithValue("@StartDate", Convert.ToDateTime(StartDate & " 00:00"))
        End If

        If EndTime.ToString().Trim() <> ":" Then
            cmd.Parameters.AddWithValue("@EndDate", Convert.ToDateTime((EndDate & " ") & EndTime))
        Else
            cmd.Parameters.AddWithValue("@EndDate", Convert.ToDateTime(EndDate & " 23:59:59"))

        End If

        ' Parameters are bound when the command runs, so they can be added before CommandText is
        ' set.
        cmd.CommandText = txtQuery
        ' The timeout is in seconds and allows for the large UNION query.
        cmd.CommandTimeout = 360
        sda.SelectCommand = cmd
        Dim dt As New DataTable
        sda.Fill(dt)
        cmd.Dispose()
        db.Dispose()
        sda.Dispose()
        Return dt
    End Function

    ''' <summary>
    ''' Returns the PaymentsTypes rows whose ID is 1 or 7, with their two description columns.
    ''' </summary>
    Public Shared Function GetPurPayments() As DataTable
        Dim db As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand()
        Dim sda As New SqlDataAdapter
        cmd.Connection = db
        Dim txtQuery As String
        txtQuery = "SELECT Pymnt_Type_ID, EDesc, ADesc FROM   PaymentsTypes where Pymnt_Type_ID=1 or Pymnt_Type_ID=7 "

        cmd.CommandText = txtQuery
        cmd.CommandTimeout = 360
        sda.SelectCommand = cmd
        Dim dt As New DataTable
        sda.Fill(dt)
        cmd.Dispose()
        db.Dispose()
        sda.Dispose()
        Return dt
    End Function

    ''' <summary>
    ''' Recomputes Paid_Value for every invoice in every branch that has SlaveInv lines; invoices
    ''' without lines keep their value because the join is INNER. For each line, n = Int(Qty /
    ''' OfferQty) offer bundles. A null or zero OfferQty becomes divisor 1 and forces n to 0, which
    ''' avoids division by zero. The line amount is (Qty − OfferQty × n) × Sell_Price + n ×
    ''' OfferPrice, with tax removed, then × (1 + Service_Per) × (1 − Discount_Per) × (1 + Tax_Per).
    ''' Discount_Per is a fraction here. Example: Qty 5, OfferQty 2, Sell_Price 3 and OfferPrice 5
    ''' give n = 2, amount 1×3 + 2×5 = 13. With Tax_Per 0.16 and no service or discount, that is
    ''' 13/1.16 × 1.16 = 13.
    ''' </summary>
    Public Shared Function UpdatePaidValeu() As Boolean
        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = con
        cmd.CommandType = CommandType.Text
        cmd.CommandText = " UPDATE MasterInvoice Set Paid_Value =x.TotalPrice  From MasterInvoice c  inner Join" _
                         & "(Select ISNULL(SUM((((  (SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * " _
                         & "  Convert(Int, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) When 0 Then 1 Else SlaveInv.OfferQty End)  ) * SlaveInv.Sell_Price + " _
                         & " ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 " _
                         & " Else SlaveInv.OfferQty End)) End) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) *" _
                         & " (1 + SlaveInv.Service_Per)) * " _
                         & " (1 - SlaveInv.Discount_Per)) * (1 + SlaveInv.Tax_Per)) ,0)AS TotalPrice ,Inv_No  From SlaveInv Group By Inv_No)x" _
                         & " on c.Invoice_No=x.Inv_No "
        ' Any database error returns False rather than throwing, and Finally closes the connection
        ' in both cases.
        Try
            con.Open()
            cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            Return False
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Lists the invoice numbers that occur more than once in the branch, with their count in the
    ''' column accurencees.
    ''' </summary>
    Public Shared Function GetFrequant(ByVal BranchNo As Integer) As DataTable
        Dim db As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand()
        Dim sda As New SqlDataAdapter
        cmd.Connection = db
        Dim txtQuery As String
        txtQuery = "select Invoice_No ,COUNT(Invoice_No) as accurencees   from MasterInvoice  where Branch_No=@BranchNo  group by Invoice_No  having COUNT(Invoice_No) >1 "

        cmd.CommandText = txtQuery
        cmd.Parameters.AddWithValue("@BranchNo", BranchNo)
        cmd.CommandTimeout = 360
        sda.SelectCommand = cmd
        Dim dt As New DataTable
        sda.Fill(dt)
        cmd.Dispose()
        db.Dispose()
        sda.Dispose()
        Return dt
    End Function

    ''' <summary>
    ''' Deletes every MasterInvoice row with this number in the branch. For a number reported by
    ''' GetFrequant, this removes all of its copies, not just the extra ones.
    ''' </summary>
    Public Shared Function DeleteAccournce(ByVal Inv As Integer, ByVal BranchNo As Integer) As Boolean
        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = con
        cmd.CommandType = CommandType.Text
        cmd.CommandText = " delete from MasterInvoice where Invoice_No=@Inv and Branch_No= @BranchNo"
        cmd.Parameters.AddWithValue("@BranchNo", BranchNo)
        cmd.Parameters.AddWithValue("@Inv", Inv)
        Try
            con.Open()
            cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            Return False
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Deletes across all branches. Rows whose Paid_Value is NULL are kept, because NULL = 0 is not
    ''' true in SQL.
    ''' </summary>
    Public Shared Function RemoveZeroValues() As Boolean
        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = con
        cmd.CommandType = CommandType.Text
        cmd.CommandText = " delete from MasterInvoice where Paid_Value=0"
        Try
            con.Open()
            cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            Return False
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns every column of every Branchs row and takes no branch filter.
    ''' </summary>
    Public Shared Function SelectSequanceByBranch() As DataTable
        Dim db As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand()
        Dim sda As New SqlDataAdapter
        cmd.Connection = db
        Dim txtQuery As String
        txtQuery = "select *  from Branchs "
        cmd.CommandText = txtQuery
        cmd.CommandTimeout = 360
        sda.SelectCommand = cmd
        Dim dt As New DataTable
        sda.Fill(dt)
        cmd.Dispose()
        db.Dispose()
        sda.Dispose()
        Return dt
    End Function

    ''' <summary>
    ''' Unlike the other reports, this has no ":" fallback, so both times must combine with their
    ''' dates into text Convert.ToDateTime can parse. Otherwise it throws before the query runs.
    ''' Rows come back ordered by Sell_Time.
    ''' </summary>
    Public Shared Function GetAllInvoice(ByVal StartDate, ByVal End_Sell_Time, ByVal BranchNo, ByVal startTime, ByVal endTime) As DataTable
        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand()
        Dim sda As New SqlDataAdapter

        cmd.Connection = con
        cmd.CommandText = " select * from MasterInvoice  where (Branch_No=@BranchNo ) AND  (MasterInvoice.Sell_Time >= @Start_Sell_Time) " &
                         "AND (MasterInvoice.Sell_Time <= @End_Sell_Time) ORDER BY Sell_Time"
        cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime((StartDate & " ") & startTime))
        cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime((End_Sell_Time & " ") & endTime))
        cmd.Parameters.AddWithValue("@BranchNo", BranchNo)
        cmd.CommandTimeout = 360
        sda.SelectCommand = cmd
        Dim dt As New DataTable
        sda.Fill(dt)
        cmd.Dispose()
        con.Dispose()
        sda.Dispose()
        Return dt

    End Function

    ''' <summary>
    ''' Matches the invoice number across all branches, so duplicate numbers return several rows.
    ''' Any failure returns the empty or partly filled table instead of throwing.
    ''' </summary>
    Public Shared Function GetBeforeInvoice(InvNo) As DataTable
        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand()
        Dim sda As New SqlDataAdapter

        cmd.Connection = con
        cmd.CommandText = " select * from MasterInvoice  where (MasterInvoice.Invoice_No =@InvNo) "
        cmd.Parameters.AddWithValue("@InvNo", InvNo)
        cmd.CommandTimeout = 360
        Dim dt As New DataTable
        Try

            sda.SelectCommand = cmd
            sda.Fill(dt)
            cmd.Dispose()
            con.Dispose()
            sda.Dispose()
            Return dt
        Catch ex As Exception
            Return dt
        End Try
    End Function

    ''' <summary>
    ''' Calls a stored procedure with the date window (same ":" fallback) and BranchNo. The timeout
    ''' is raised to 1000 seconds. If any exception occurs, the Catch swallows it and the function
    ''' falls through, returning Nothing, so callers must check for that.
    ''' </summary>
    Public Shared Function Get_VlaueOfSaleByPaymentsTypeAndRetuns(StartDate, EndDate, CasherID, Point_Number, StartTime, EndTime, BranchNo) As DataTable
        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand()
        Dim sda As New SqlDataAdapter

        cmd.Connection = con
        cmd.CommandType = CommandType.StoredProcedure
        Dim DT As New DataTable()
        Try
            cmd.CommandText = "Get_VlaueOfSaleAndRetunsByPaymentsTypeAndRetuns"

            If StartTime.ToString().Trim() <> ":" Then
                cmd.Parameters.AddWithValue("@date1", Convert.ToDateTime((StartDate & " ") & StartTime))
            Else
                cmd.Parameters.AddWithValue("@date1", Convert.ToDateTime(StartDate & " 00:00"))
            End If

            If EndTime.ToString().Trim() <> ":" Then
                cmd.Parameters.AddWithValue("@date2", Convert.ToDateTime((EndDate & " ") & EndTime))
            Else
                cmd.Parameters.AddWithValue("@date2", Convert.ToDateTime(EndDate & " 23:59:59"))

            End If

            cmd.Parameters.AddWithValue("@BranchNo", BranchNo)
            cmd.CommandTimeout = 1000
            sda.SelectCommand = cmd
            sda.Fill(DT)
            Return DT
        Catch ex As Exception

        Finally
            ' Finally runs after Return DT has already captured the table, so the disposals here
            ' happen once the result is chosen.
            cmd.Dispose()
            con.Dispose()
            sda.Dispose()
            DT.Dispose()
        End Try
    End Function

End Class
