' Pulls report rows from SQL Server for sales, purchases, returns and alternative products, with
' one shared function per report and each filling a fresh DataTable. Every function takes the same
' path: make a SqlConnection on ConStr, build the SQL text, bind any date and filter parameters,
' hand the command to a SqlDataAdapter and fill the table. The functions share no state beyond
' ConStr and can be called in any order. The tax reports spread each line's amount over columns
' per rate (Tax 4, Tax 16, Tax 8, plus Tax 0 in printZ2report), so summing one column gives the
' total for one rate.
Imports System.Data.SqlClient

Partial Public Class SalesReportMaker_CustomerCarsDataAcces

    ''' <summary>
    ''' Returns one row per sold line of point Pno inside the date-time window, optionally narrowed
    ''' to one cashier. The parameters carry no type, so they are Object and every comparison and
    ''' concatenation below binds late. The function has no As clause either, so the DataTable
    ''' reaches the caller as Object. Each row repeats the company header fields from
    ''' Company_Informations.
    ''' </summary>
    Public Shared Function printZ2report(StartDate, EndDate, StartTime, EndTime, Capten_No, Pno)
        Dim Conn As New SqlConnection(ConStr)
        Dim Cmd As New SqlCommand
        Dim Da As New SqlDataAdapter
        Cmd.Connection = Conn

        ' Each line's amount splits Qty into whole offer bundles, CONVERT(INT, Qty / OfferQty),
        ' priced at OfferPrice, and leftover units priced at Sell_Price. A null or zero OfferQty
        ' divides by 1 instead and counts no bundles. The sum is divided by 1 + Tax_Per, then
        ' raised by Service_Per and cut by Discount_Per. Example: Qty 5, OfferQty 2, OfferPrice 3,
        ' Sell_Price 2, Tax_Per 0.16, no service or discount. Then 2 bundles give 6 and 1 leftover
        ' gives 2, 8 / 1.16 ≈ 6.90, and Tax 16 is 6.90 × 0.16 ≈ 1.10.
        Dim search As String =
       " SELECT SlaveInv.Inv_No,SlaveInv.Sell_Price, Users.User_Full_Name, MasterInvoice.Sell_Date,MasterInvoice.point_No,MasterInvoice.Cashier_No, (((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per))) AS TotalSellPrice, CASE tax_per WHEN 0.04 THEN ((((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per))) * 0.04) ELSE 0 END AS 'Tax 4', CASE tax_per WHEN 0.16 THEN ((((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per))) * 0.16) ELSE 0 END AS ' Tax 16', CASE tax_per WHEN 0.08 THEN ((((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per))) * 0.08) ELSE 0 END AS ' Tax 8', CASE tax_per WHEN 0 THEN ((((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per)))) ELSE 0 END AS ' Tax 0', Company_Informations.Comp_AName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone, Company_Informations.Tax_Number, Company_Informations.Tax_Date, Company_Informations.Start_WorkDate FROM SlaveInv INNER JOIN MasterInvoice ON SlaveInv.Inv_No = MasterInvoice.Invoice_No AND MasterInvoice.point_No = SlaveInv.POSNo and MasterInvoice.Company_No=SlaveInv.CompID and MasterInvoice.Branch_No =SlaveInv.BranchNo INNER JOIN Users ON MasterInvoice.Cashier_No = Users.Users_ID and MasterInvoice.Company_No=Users.CompID and MasterInvoice.Branch_No =Users.BranchID INNER JOIN Company_Informations ON Company_Informations.Comp_ID = MasterInvoice.Company_No WHERE (MasterInvoice.Sell_Time >= @StartDate) AND (MasterInvoice.Sell_Time <= @EndDate)  AND (MasterInvoice.point_No=@point_No) "

        ' Passing -1 as Capten_No skips the cashier filter and reports every cashier of the point.
        ' Any other value adds the condition and binds its parameter, so @Capten_No exists only
        ' when the text refers to it.
        If Capten_No <> -1 Then
            ' This must be appended before the GROUP BY text below, because WHERE conditions
            ' cannot follow GROUP BY. The base query ends with a space, so the AND joins cleanly.
            search += "AND (MasterInvoice.Cashier_No=@Capten_No) "

            Cmd.Parameters.AddWithValue("@Capten_No", Capten_No)
        End If
        ' The SELECT has no aggregates, so every selected column must be listed here or SQL Server
        ' rejects the query. IndexRow keeps identical lines of one invoice apart.
        search += " Group by Discount_Per,Service_Per,SlaveInv.Inv_No,SlaveInv.Sub_Cat_ID,SlaveInv.Ptoducts_Desc,SlaveInv.Sell_Price, Users.User_Full_Name, MasterInvoice.Sell_Date,MasterInvoice.point_No,MasterInvoice.Cashier_No,SlaveInv.OfferQty,SlaveInv.Qty,SlaveInv.OfferPrice,SlaveInv.Sell_Price,SlaveInv.Tax_Per,Company_Informations.Comp_AName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone, Company_Informations.Tax_Number, Company_Informations.Tax_Date, Company_Informations.Start_WorkDate,SlaveInv.IndexRow"
        ' @point_No appears in the base WHERE, so it is bound on every call whatever Capten_No is.
        Cmd.Parameters.AddWithValue("@point_No", Pno)

        ' A time whose trimmed text is just ":" counts as no time, and the start falls back to
        ' midnight of StartDate. Otherwise date and time are joined with a space and parsed by
        ' Convert.ToDateTime under the current culture, which throws a FormatException on text it
        ' cannot read. Example: StartTime "08:30" gives 08:30 on StartDate.
        If Not StartTime.ToString.Trim = ":" Then
            Cmd.Parameters.AddWithValue("@StartDate", Convert.ToDateTime(StartDate & " " & StartTime))
        Else
            Cmd.Parameters.AddWithValue("@StartDate", Convert.ToDateTime(StartDate & " 00:00"))
        End If


        If Not EndTime.ToString.Trim = ":" Then
            Cmd.Parameters.AddWithValue("@EndDate", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            ' With no end time the window runs to 23:59:59 of EndDate, so it covers that whole day
            ' to the second. Both bounds are inclusive in the WHERE.
            Cmd.Parameters.AddWithValue("@EndDate", Convert.ToDateTime(EndDate & " 23:59:59"))
        End If


        ' The aliases ' Tax 16', ' Tax 8' and ' Tax 0' start with a space and 'Tax 4' does not, so
        ' callers must use those exact column names. Tax 0 holds the whole net amount of zero-rate
        ' lines rather than a tax. A line whose Tax_Per matches none of 0, 0.04, 0.08 or 0.16
        ' shows only in TotalSellPrice.
        Cmd.CommandText = search
        ' CommandTimeout is in seconds, so the query may run up to six minutes before SqlClient
        ' gives up, against the 30-second default.
        Cmd.CommandTimeout = 360
        Dim Dt As New DataTable
        ' Only Fill is guarded, and a failed query is passed on to the caller rather than
        ' returned as an empty table.
        Try
            Da.SelectCommand = Cmd
            ' Fill opens the closed connection itself and closes it again when done, so no
            ' explicit Open is needed. The columns take the names given by the SELECT aliases.
            Da.Fill(Dt)
        Catch ex As Exception
            Throw
        End Try
        Cmd.Dispose()
        Conn.Dispose()
        Da.Dispose()
        Return Dt
    End Function
    ''' <summary>
    ''' Returns purchase lines dated within the window, joined by UNION ALL. Status 1 documents give
    ''' positive rows, and status 5 documents give the same amounts negated. Both branches must keep
    ''' the same columns in the same order, because UNION ALL matches columns by position and takes
    ''' names from the first branch. These signs are the reverse of the purchase branches in
    ''' printNetTaxReport.
    ''' </summary>
    Public Shared Function printPurTax(StartDate, EndDate, StartTime, EndTime)
        Dim Conn As New SqlConnection(ConStr)
        Dim Cmd As New SqlCommand
        Dim Da As New SqlDataAdapter
        Cmd.Connection = Conn

        ' Purchases read Tax_Per as a whole percent (4, 16, 8), not a fraction. TotalSellPrice
        ' applies service and discount to Sell_Price × Qty, while each tax column applies only the
        ' discount and takes no tax out. Example: Sell_Price 10, Qty 3, Service_Per 0.1,
        ' Discount_Per 0.2, Tax_Per 16. That gives TotalSellPrice 30 × 1.1 × 0.8 = 26.4 and Tax 16
        ' = 10 × 0.8 × 3 × 0.16 = 3.84. Under status 5 the same line yields -26.4 and -3.84. Lines
        ' at any other rate count only in TotalSellPrice.
        Dim search As String =
        "SELECT SlavePurchase.Purchase_No, Users.User_Full_Name, MasterPurchase.Sell_Date, ((SlavePurchase.Sell_Price * SlavePurchase.Qty) * (1 + SlavePurchase.Service_Per)) * (1 - SlavePurchase.Discount_Per) AS TotalSellPrice, CASE tax_per WHEN 4 THEN ((sell_price * SlavePurchase.Qty * (1 - SlavePurchase.Discount_Per)) * 0.04) ELSE 0 END AS 'Tax 4', CASE tax_per WHEN 16 THEN ((sell_price * (1 - SlavePurchase.Discount_Per)) * SlavePurchase.Qty * 0.16) ELSE 0 END AS ' Tax 16', CASE tax_per WHEN 8 THEN ((sell_price * (1 - SlavePurchase.Discount_Per)) * SlavePurchase.Qty * 0.08) ELSE 0 END AS ' Tax 8', Company_Informations.Comp_AName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone, Company_Informations.Tax_Number, Company_Informations.Tax_Date, Company_Informations.Start_WorkDate FROM SlavePurchase INNER JOIN MasterPurchase ON SlavePurchase.Purchase_No = MasterPurchase.Purchase_No INNER JOIN Users ON MasterPurchase.Cashier_No = Users.Users_ID INNER JOIN Company_Informations ON Company_Informations.Comp_ID = MasterPurchase.Company_No WHERE (MasterPurchase.Purchase_Status_No = 1) AND (MasterPurchase.Sell_Date >= @StartDate) AND (MasterPurchase.Sell_Date <= @EndDate) GROUP BY MasterPurchase.Purchase_No, MasterPurchase.Sell_Date, SlavePurchase.Sub_Cat_ID, MasterPurchase.Sell_Date, SlavePurchase.Purchase_No, SlavePurchase.Products_Desc, SlavePurchase.Qty, SlavePurchase.Service_Per, SlavePurchase.Tax_Per, SlavePurchase.Sell_Price, SlavePurchase.Discount_Per, Users.User_Full_Name, Company_Informations.Comp_ID, MasterPurchase.Company_No, Company_Informations.Comp_AName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone, Company_Informations.Tax_Number, Company_Informations.Tax_Date, Company_Informations.Start_WorkDate, SlavePurchase.IndexRow UNION ALL SELECT SlavePurchase.Purchase_No, Users.User_Full_Name, MasterPurchase.Sell_Date, ((SlavePurchase.Sell_Price * SlavePurchase.Qty) * (1 + SlavePurchase.Service_Per)) * (1 - SlavePurchase.Discount_Per) * -1 AS TotalSellPrice, CASE tax_per WHEN 4 THEN ((sell_price * SlavePurchase.Qty * (1 - SlavePurchase.Discount_Per)) * 0.04) * -1 ELSE 0 END AS 'Tax 4', CASE tax_per WHEN 16 THEN ((sell_price * (1 - SlavePurchase.Discount_Per)) * SlavePurchase.Qty * 0.16) * -1 ELSE 0 END AS ' Tax 16', CASE tax_per WHEN 8 THEN ((sell_price * (1 - SlavePurchase.Discount_Per)) * SlavePurchase.Qty * 0.08) * -1 ELSE 0 END AS ' Tax 8', Company_Informations.Comp_AName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone, Company_Informations.Tax_Number, Company_Informations.Tax_Date, Company_Informations.Start_WorkDate FROM SlavePurchase INNER JOIN MasterPurchase ON SlavePurchase.Purchase_No = MasterPurchase.Purchase_No INNER JOIN Users ON MasterPurchase.Cashier_No = Users.Users_ID INNER JOIN Company_Informations ON Company_Informations.Comp_ID = MasterPurchase.Company_No WHERE (MasterPurchase.Purchase_Status_No = 5) AND (MasterPurchase.Sell_Date >= @StartDate) AND (MasterPurchase.Sell_Date <= @EndDate) GROUP BY MasterPurchase.Purchase_No, MasterPurchase.Sell_Date, SlavePurchase.Sub_Cat_ID, MasterPurchase.Sell_Date, SlavePurchase.Purchase_No, SlavePurchase.Products_Desc, SlavePurchase.Qty, SlavePurchase.Service_Per, SlavePurchase.Tax_Per, SlavePurchase.Sell_Price, SlavePurchase.Discount_Per, Users.User_Full_Name, Company_Informations.Comp_ID, MasterPurchase.Company_No, Company_Informations.Comp_AName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone, Company_Informations.Tax_Number, Company_Informations.Tax_Date, Company_Informations.Start_WorkDate, SlavePurchase.IndexRow"


        ' Same time handling as printZ2report: ":" means no time, and the window widens to
        ' midnight at the start and 23:59:59 at the end.
        If Not StartTime.ToString.Trim = ":" Then
            Cmd.Parameters.AddWithValue("@StartDate", Convert.ToDateTime(StartDate & " " & StartTime))
        Else
            Cmd.Parameters.AddWithValue("@StartDate", Convert.ToDateTime(StartDate & " 00:00"))
        End If


        If Not EndTime.ToString.Trim = ":" Then
            Cmd.Parameters.AddWithValue("@EndDate", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            Cmd.Parameters.AddWithValue("@EndDate", Convert.ToDateTime(EndDate & " 23:59:59"))
        End If


        Cmd.CommandText = search
        Cmd.CommandTimeout = 360
        ' There is no Try around this Fill, so a failed query throws straight out to the caller.
        Da.SelectCommand = Cmd
        Dim Dt As New DataTable
        Da.Fill(Dt)
        Cmd.Dispose()
        Conn.Dispose()
        Da.Dispose()
        Return Dt
    End Function
    ''' <summary>
    ''' Returns one signed row per line of sales, returns and both purchase statuses dated between
    ''' StartDate and EndDate, so summing a column over all rows gives one net figure. Example: a
    ''' sale of Qty 2 at Sell_Price 10 with Tax_Per 0.16 and no service or discount gives
    ''' TotalSellPrice 20 and Tax 16 = 3.2. Returning the same line adds -20 and -3.2, so the pair
    ''' nets to zero. Return rows report Slave_No and Return_Date under the Inv_No and Sell_Date
    ''' columns, since the result takes its column names from the first branch.
    ''' </summary>
    Public Shared Function printNetTaxReport(StartDate, EndDate)
        Dim Conn As New SqlConnection(ConStr)
        Dim Cmd As New SqlCommand
        Dim Da As New SqlDataAdapter
        Cmd.Connection = Conn
        ' Signs for the net total are sales positive, returns negative, status 1 purchases
        ' negative and status 5 purchases positive. Sales and returns match Tax_Per as fractions,
        ' and purchases match it as whole percents. UNION ALL keeps rows that are identical across
        ' branches, whereas plain UNION would drop them and change the sums. Sales rows here price
        ' every unit at Sell_Price with no offer bundles and no tax taken out, so their totals
        ' differ from printZ2report for the same period. The date bounds sit in HAVING for sales
        ' and returns and in WHERE for purchases, and each filters on a grouped date column.
        ' Each branch groups by its lines' IndexRow too, so identical lines of one document stay
        ' apart.
        Dim search As String =
            " SELECT     SlaveInv.Inv_No, Users.User_Full_Name, MasterInvoice.Sell_Date, ((SlaveInv.Sell_Price * SlaveInv.Qty) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per)                   AS TotalSellPrice, CASE tax_per WHEN 0.04 THEN ((sell_price * SlaveInv.Qty * (1 - SlaveInv.Discount_Per)) * 0.04) ELSE 0 END AS 'Tax 4',                    CASE tax_per WHEN 0.16 THEN ((sell_price * (1 - SlaveInv.Discount_Per)) * SlaveInv.Qty * 0.16) ELSE 0 END AS ' Tax 16',CASE tax_per WHEN 0.08 THEN ((sell_price * (1 - SlaveInv.Discount_Per)) * SlaveInv.Qty * 0.08) ELSE 0 END AS ' Tax 8', Company_Informations.Comp_AName,                     Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone, Company_Informations.Tax_Number,                      Company_Informations.Tax_Date, Company_Informations.Start_WorkDate   FROM         SlaveInv INNER JOIN                    MasterInvoice ON SlaveInv.Inv_No = MasterInvoice.Invoice_No INNER JOIN                     Users ON MasterInvoice.Cashier_No = Users.Users_ID INNER JOIN                      Company_Informations ON Company_Informations.Comp_ID = MasterInvoice.Company_No  " +
            "GROUP BY MasterInvoice.Invoice_No,MasterInvoice.Sell_Date, SlaveInv.Sub_Cat_ID, MasterInvoice.Sell_Date, SlaveInv.Inv_No, SlaveInv.Ptoducts_Desc, SlaveInv.Qty, SlaveInv.Service_Per,                      SlaveInv.Tax_Per, SlaveInv.Sell_Price, SlaveInv.Discount_Per, Users.User_Full_Name, Company_Informations.Comp_ID, MasterInvoice.Company_No,                     Company_Informations.Comp_AName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone,                      Company_Informations.Tax_Number, Company_Informations.Tax_Date, Company_Informations.Start_WorkDate, SlaveInv.IndexRow HAVING      (MasterInvoice.Sell_Date >= @StartDate) AND (MasterInvoice.Sell_Date <= @EndDate)" +
            " UNION ALL" +
            " SELECT SlaveReturnsProduct.Slave_No , Users.User_Full_Name, MasterReturnsProduct.Return_Date , ((SlaveReturnsProduct.Sell_Price * SlaveReturnsProduct.Qty) * (1 + SlaveReturnsProduct.Service_Per)) * (1 - SlaveReturnsProduct.Discount_Per) * -1 AS TotalSellPrice, CASE tax_per WHEN 0.04 THEN ((sell_price * SlaveReturnsProduct.Qty * (1 - SlaveReturnsProduct.Discount_Per)) * 0.04) * -1 ELSE 0 END AS 'Tax 4', CASE tax_per WHEN 0.16 THEN ((sell_price * (1 - SlaveReturnsProduct.Discount_Per)) * SlaveReturnsProduct.Qty * 0.16) * -1 ELSE 0 END AS ' Tax 16', CASE tax_per WHEN 0.08 THEN ((sell_price * (1 - SlaveReturnsProduct.Discount_Per)) * SlaveReturnsProduct.Qty * 0.08) * -1 ELSE 0 END AS ' Tax 8', Company_Informations.Comp_AName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone, Company_Informations.Tax_Number, Company_Informations.Tax_Date, Company_Informations.Start_WorkDate FROM SlaveReturnsProduct INNER JOIN MasterReturnsProduct  ON SlaveReturnsProduct.Slave_No = MasterReturnsProduct.Master_No INNER JOIN Users ON MasterReturnsProduct.Cashier_No = Users.Users_ID INNER JOIN Company_Informations ON Company_Informations.Comp_ID = MasterReturnsProduct.Company_No GROUP BY MasterReturnsProduct.Master_No, MasterReturnsProduct.Return_Date, SlaveReturnsProduct.Sub_Cat_ID, MasterReturnsProduct.Return_Date, SlaveReturnsProduct.Slave_No , SlaveReturnsProduct.Ptoducts_Desc, SlaveReturnsProduct.Qty, SlaveReturnsProduct.Service_Per, SlaveReturnsProduct.Tax_Per, SlaveReturnsProduct.Sell_Price, SlaveReturnsProduct.Discount_Per, Users.User_Full_Name, Company_Informations.Comp_ID, MasterReturnsProduct.Company_No, Company_Informations.Comp_AName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone, Company_Informations.Tax_Number, Company_Informations.Tax_Date, Company_Informations.Start_WorkDate, SlaveReturnsProduct.IndexRow HAVING (MasterReturnsProduct.Return_Date >= @StartDate) AND (MasterReturnsProduct.Return_Date <= @EndDate) " +
            "UNION ALL " +
            "SELECT SlavePurchase.Purchase_No, Users.User_Full_Name, MasterPurchase.Sell_Date, ((SlavePurchase.Sell_Price * SlavePurchase.Qty) * (1 + SlavePurchase.Service_Per)) * (1 - SlavePurchase.Discount_Per) * -1 AS TotalSellPrice, CASE tax_per WHEN 4 THEN ((sell_price * SlavePurchase.Qty * (1 - SlavePurchase.Discount_Per)) * 0.04) * -1 ELSE 0 END AS 'Tax 4', CASE tax_per WHEN 16 THEN ((sell_price * (1 - SlavePurchase.Discount_Per)) * SlavePurchase.Qty * 0.16) * -1 ELSE 0 END AS ' Tax 16', CASE tax_per WHEN 8 THEN ((sell_price * (1 - SlavePurchase.Discount_Per)) * SlavePurchase.Qty * 0.08) * -1 ELSE 0 END AS ' Tax 8', Company_Informations.Comp_AName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone, Company_Informations.Tax_Number, Company_Informations.Tax_Date, Company_Informations.Start_WorkDate FROM SlavePurchase INNER JOIN MasterPurchase ON SlavePurchase.Purchase_No = MasterPurchase.Purchase_No INNER JOIN Users ON MasterPurchase.Cashier_No = Users.Users_ID INNER JOIN Company_Informations ON Company_Informations.Comp_ID = MasterPurchase.Company_No WHERE (MasterPurchase.Purchase_Status_No = 1) AND (MasterPurchase.Sell_Date >= @StartDate) AND (MasterPurchase.Sell_Date <= @EndDate) GROUP BY MasterPurchase.Purchase_No, MasterPurchase.Sell_Date, SlavePurchase.Sub_Cat_ID, MasterPurchase.Sell_Date, SlavePurchase.Purchase_No, SlavePurchase.Products_Desc, SlavePurchase.Qty, SlavePurchase.Service_Per, SlavePurchase.Tax_Per, SlavePurchase.Sell_Price, SlavePurchase.Discount_Per, Users.User_Full_Name, Company_Informations.Comp_ID, MasterPurchase.Company_No, Company_Informations.Comp_AName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone, Company_Informations.Tax_Number, Company_Informations.Tax_Date, Company_Informations.Start_WorkDate, SlavePurchase.IndexRow " +
            "UNION ALL " +
            "SELECT SlavePurchase.Purchase_No, Users.User_Full_Name, MasterPurchase.Sell_Date, ((SlavePurchase.Sell_Price * SlavePurchase.Qty) * (1 + SlavePurchase.Service_Per)) * (1 - SlavePurchase.Discount_Per)  AS TotalSellPrice, CASE tax_per WHEN 4 THEN ((sell_price * SlavePurchase.Qty * (1 - SlavePurchase.Discount_Per)) * 0.04)  ELSE 0 END AS 'Tax 4', CASE tax_per WHEN 16 THEN ((sell_price * (1 - SlavePurchase.Discount_Per)) * SlavePurchase.Qty * 0.16)  ELSE 0 END AS ' Tax 16', CASE tax_per WHEN 8 THEN ((sell_price * (1 - SlavePurchase.Discount_Per)) * SlavePurchase.Qty * 0.08)  ELSE 0 END AS ' Tax 8', Company_Informations.Comp_AName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone, Company_Informations.Tax_Number, Company_Informations.Tax_Date, Company_Informations.Start_WorkDate FROM SlavePurchase INNER JOIN MasterPurchase ON SlavePurchase.Purchase_No = MasterPurchase.Purchase_No INNER JOIN Users ON MasterPurchase.Cashier_No = Users.Users_ID INNER JOIN Company_Informations ON Company_Informations.Comp_ID = MasterPurchase.Company_No WHERE (MasterPurchase.Purchase_Status_No = 5) AND (MasterPurchase.Sell_Date >= @StartDate) AND (MasterPurchase.Sell_Date <= @EndDate) GROUP BY MasterPurchase.Purchase_No, MasterPurchase.Sell_Date, SlavePurchase.Sub_Cat_ID, MasterPurchase.Sell_Date, SlavePurchase.Purchase_No, SlavePurchase.Products_Desc, SlavePurchase.Qty, SlavePurchase.Service_Per, SlavePurchase.Tax_Per, SlavePurchase.Sell_Price, SlavePurchase.Discount_Per, Users.User_Full_Name, Company_Informations.Comp_ID, MasterPurchase.Company_No, Company_Informations.Comp_AName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone, Company_Informations.Tax_Number, Company_Informations.Tax_Date, Company_Informations.Start_WorkDate, SlavePurchase.IndexRow"
        ' CDate converts the arguments as they stand and adds no time of day, so a date-only value
        ' becomes midnight. Both bounds are inclusive. CDate throws InvalidCastException on text
        ' it cannot read.
        Cmd.Parameters.AddWithValue("@StartDate", CDate(StartDate))
        Cmd.Parameters.AddWithValue("@EndDate", CDate(EndDate))

        Cmd.CommandText = search
        Cmd.CommandTimeout = 360
        Da.SelectCommand = Cmd
        Dim Dt As New DataTable
        Da.Fill(Dt)
        Cmd.Dispose()
        Conn.Dispose()
        Da.Dispose()
        Return Dt
    End Function
    ''' <summary>
    ''' Lists products whose P_ID and P_Barcode both equal a Barcod_Altrat value in
    ''' Altratv_item_of_prodact, giving their current quantity and both descriptions. Its SQL text
    ''' is identical to PrintAlternativeItema's. With no As clause, the DataTable is returned as
    ''' Object.
    ''' </summary>
    Public Shared Function SelectGetAltratvProduct_CurrentQnty()
        Dim Conn As New SqlConnection(ConStr)
        Dim Cmd As New SqlCommand
        Dim CheckHaveData As Boolean = False
        Dim Dt As New DataTable
        Dim Da As New SqlDataAdapter
        Cmd.Connection = Conn
        ' The subquery is correlated on the outer product's P_Barcode and must return at most one
        ' row. Two Altratv_item_of_prodact rows with the same barcode make SQL Server raise a
        ' subquery error. No matching row makes the comparison NULL, which leaves the product out.
        ' Example: a product with P_ID 7 and P_Barcode 7 is listed when some row holds
        ' Barcod_Altrat 7, while one with P_ID 7 and P_Barcode 9 never is. DISTINCT drops rows
        ' repeated across the four columns.
        Cmd.CommandText =
       "SELECT DISTINCT P_ADesc, P_Current_Qnty, P_EDesc, P_ID FROM Products WHERE    (P_ID =(SELECT     Barcod_Altrat  FROM Altratv_item_of_prodact WHERE      (Products.P_Barcode = Barcod_Altrat))) "


        Da.SelectCommand = Cmd
        ' Fill opens and closes the connection itself. No CommandTimeout is set, so the 30-second
        ' default applies.
        Da.Fill(Dt)

        Return Dt
    End Function
    ''' <summary>
    ''' Returns the same products as SelectGetAltratvProduct_CurrentQnty, but declares DataTable as
    ''' its return type, so callers receive it typed rather than as Object.
    ''' </summary>
    Public Shared Function PrintAlternativeItema() As DataTable

        Dim Conn As New SqlConnection(ConStr)
        Dim Cmd As New SqlCommand
        Dim CheckHaveData As Boolean = False
        Dim Dt As New DataTable
        Dim Da As New SqlDataAdapter
        Cmd.Connection = Conn
        Cmd.CommandText =
       "SELECT DISTINCT P_ADesc, P_Current_Qnty, P_EDesc, P_ID FROM Products WHERE    (P_ID =(SELECT     Barcod_Altrat  FROM Altratv_item_of_prodact WHERE      (Products.P_Barcode = Barcod_Altrat))) "

        Da.SelectCommand = Cmd
        ' Fill runs before the Try block, so a query error leaves the function here without
        ' reaching the Catch or the Finally.
        Da.Fill(Dt)
        Try
            Return Dt
        Catch ex As Exception

        Finally
            ' The Finally runs as Return leaves the function and closes the connection only if it
            ' is still open at that point.
            If Conn.State = ConnectionState.Open Then Conn.Close()
        End Try

    End Function

End Class
