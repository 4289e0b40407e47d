' Builds three sales reports from the point-of-sale database by running SQL through SqlClient and
' returning each result as a filled DataTable. Each method follows the same steps: it builds a
' connection from SharedModule.ConStr(False), builds a command with date-range parameters, and
' uses a SqlDataAdapter whose Fill opens and closes the connection itself. All three share one
' line-total expression over SlaveInv. That expression applies buy-N offers, removes the tax
' already inside Sell_Price, then adds service and subtracts discount. GetSalesByDate totals per
' day and nets out returns, while the two print methods return one row per invoice line with tax
' split by rate and company details attached.
Imports System.Data.SqlClient
Imports System.Linq
Imports POSBuissnes

Partial Public Class SalesReportMaker_CustomerCarsDataAcces


    ''' <summary>
    ''' Returns one row per Sell_Date in the inclusive range, with Total Sales, Total Cost and Total
    ''' Profit. Returns are taken off through correlated subqueries that match Return_Date to each
    ''' group's Sell_Date. They are valued as Qty * (1 - Discount_Per) * (1 + Tax_Per) * Sell_Price
    ''' with no offer logic, and costed as Qty * Item_Cost; ISNULL makes a day without returns
    ''' subtract 0. Profit is sales minus cost minus (return value minus return cost). A day with
    ''' returns but no invoice lines gives no row.
    ''' </summary>
    Public Shared Function GetSalesByDate(StartDate As Object, EndDate As Object) As DataTable
        Dim connection = New SqlClient.SqlConnection(SharedModule.ConStr(False)), cmd = New SqlCommand(), adapter = New SqlDataAdapter()
        cmd.Connection = connection
        ' The line total works in steps. bundles = INT(Qty / OfferQty), or 0 when OfferQty is null
        ' or 0, because the CASE swaps in a divisor of 1. paid units = Qty - OfferQty * bundles,
        ' and gross = paid units * Sell_Price + bundles * OfferPrice. Gross is divided by (1 +
        ' Tax_Per), raised by Service_Per, cut by Discount_Per and taxed again. Example: Qty 5,
        ' OfferQty 2, Sell_Price 10, OfferPrice 15, Tax_Per 0.16, Discount_Per 0.1, Service_Per 0
        ' gives bundles 2, paid units 1, gross 40, total 40 / 1.16 * 0.9 * 1.16 = 36.
        Dim sql As String = "SELECT MasterInvoice.Sell_Date, SUM(((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 " &
                            "ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per)) * (1 + SlaveInv.Tax_Per)) " &
                            "- (SELECT ISNULL(SUM(SlaveReturnsProduct.Qty *(1- SlaveReturnsProduct.Discount_Per)*(1+SlaveReturnsProduct.Tax_Per )* SlaveReturnsProduct.Sell_Price) ,0)" &
                                "FROM  MasterReturnsProduct INNER JOIN SlaveReturnsProduct ON MasterReturnsProduct.Master_No  = SlaveReturnsProduct.Slave_No AND MasterReturnsProduct.Master_No  =  SlaveReturnsProduct.Slave_No  AND MasterReturnsProduct.point_No = SlaveReturnsProduct.POSNo AND MasterReturnsProduct.point_No = SlaveReturnsProduct.POSNo AND  MasterReturnsProduct.Branch_No = SlaveReturnsProduct.BranchNo AND MasterReturnsProduct.Branch_No = SlaveReturnsProduct.BranchNo " &
                                    " WHERE MasterReturnsProduct.Return_Date = MasterInvoice.Sell_Date) AS [Total Sales], " &
                            "SUM(SlaveInv.Qty * SlaveInv.Item_Cost) - (SELECT ISNULL(SUM(SlaveReturnsProduct.Qty * SlaveReturnsProduct.Item_Cost),0)" &
                                " FROM  MasterReturnsProduct INNER JOIN SlaveReturnsProduct ON MasterReturnsProduct.Master_No  = SlaveReturnsProduct.Slave_No AND MasterReturnsProduct.Master_No  = SlaveReturnsProduct.Slave_No  AND  MasterReturnsProduct.point_No = SlaveReturnsProduct.POSNo AND MasterReturnsProduct.point_No = SlaveReturnsProduct.POSNo AND MasterReturnsProduct.Branch_No = SlaveReturnsProduct.BranchNo AND  MasterReturnsProduct.Branch_No = SlaveReturnsProduct.BranchNo" &
                                " WHERE MasterReturnsProduct.Return_Date = MasterInvoice.Sell_Date) AS [Total Cost]," &
                "SUM(((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) " &
                                "/ (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per)) * (1 + SlaveInv.Tax_Per)) " &
                                "- SUM(SlaveInv.Qty * SlaveInv.Item_Cost) - (SELECT ISNULL(SUM(SlaveReturnsProduct.Qty *(1- SlaveReturnsProduct.Discount_Per)*(1+SlaveReturnsProduct.Tax_Per )*  SlaveReturnsProduct.Sell_Price) - SUM(SlaveReturnsProduct.Qty * SlaveReturnsProduct.Item_Cost),0) FROM MasterReturnsProduct INNER JOIN SlaveReturnsProduct ON MasterReturnsProduct.Master_No  = SlaveReturnsProduct.Slave_No AND MasterReturnsProduct.Master_No  = SlaveReturnsProduct.Slave_No  AND MasterReturnsProduct.point_No = SlaveReturnsProduct.POSNo AND MasterReturnsProduct.point_No =  SlaveReturnsProduct.POSNo AND MasterReturnsProduct.Branch_No = SlaveReturnsProduct.BranchNo AND MasterReturnsProduct.Branch_No = SlaveReturnsProduct.BranchNo " &
                                 "WHERE MasterReturnsProduct.Return_Date =  MasterInvoice.Sell_Date) AS [Total Profit] FROM MasterInvoice INNER JOIN SlaveInv ON MasterInvoice.Invoice_No = SlaveInv.Inv_No AND MasterInvoice.Invoice_No = SlaveInv.Inv_No AND MasterInvoice.point_No =  SlaveInv.POSNo AND MasterInvoice.point_No = SlaveInv.POSNo AND MasterInvoice.Branch_No = SlaveInv.BranchNo AND MasterInvoice.Branch_No = SlaveInv.BranchNo " &
                                 "WHERE     (MasterInvoice.Sell_Date >= @StartDate) AND (MasterInvoice.Sell_Date <= @EndDate)"
        ' CDate runs before the query, so an argument that cannot be turned into a date raises an
        ' exception here and nothing is sent to the server.
        cmd.Parameters.AddWithValue("@StartDate", CDate(StartDate))
        cmd.Parameters.AddWithValue("@EndDate", CDate(EndDate))
        ' GROUP BY and ORDER BY are appended at this point, so any extra WHERE condition added to
        ' sql must come before this line; rows come back in ascending date order.
        cmd.CommandText = sql & " GROUP BY MasterInvoice.Sell_Date ORDER BY MasterInvoice.Sell_Date"
        ' Allows up to 360 seconds instead of the SqlCommand default of 30.
        cmd.CommandTimeout = 360
        adapter.SelectCommand = cmd
        Dim dt As DataTable = New DataTable()
        ' Fill opens the closed connection, runs the query and closes it again, so no explicit
        ' Open is needed.
        adapter.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Returns one row per invoice line in the range, with the cashier's name, the pre-tax net
    ''' amount as TotalSellPrice, tax split into rate columns and the company's details repeated on
    ''' every row. The arguments are untyped and late-bound. Dates and times are joined as text, so
    ''' they must form strings that Convert.ToDateTime can parse under the current culture.
    ''' </summary>
    Public Shared Function printtaxreport(StartDate, EndDate, StartTime, EndTime)
        Dim connection = New SqlClient.SqlConnection(SharedModule.ConStr(False)), cmd = New SqlCommand(), adapter = New SqlDataAdapter()
        cmd.Connection = connection
        ' TotalSellPrice uses the same line formula but stops before the final * (1 + Tax_Per), so
        ' it excludes tax; in the earlier example it is 31.03, giving ' Tax 16' = 4.97. Each rate
        ' column is nonzero only when Tax_Per equals that rate exactly, and ' Tax 0' holds the
        ' untaxed amount itself. A line taxed at any other rate appears in no rate column. Three
        ' aliases begin with a space, which callers reading columns by name must include. Inner
        ' joins drop lines with no matching cashier or company.
        Dim sql As String = " SELECT SlaveInv.Inv_No, Users.User_Full_Name, MasterInvoice.Sell_Date, (((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per))) AS TotalSellPrice, " +
                            "CASE tax_per WHEN 0.04 THEN ((((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per))) * 0.04) ELSE 0 END AS 'Tax 4', " +
                            "CASE tax_per WHEN 0.16 THEN ((((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per))) * 0.16) ELSE 0 END AS ' Tax 16', " +
                            "CASE tax_per WHEN 0.08 THEN ((((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per))) * 0.08) ELSE 0 END AS ' Tax 8', " +
                            "CASE tax_per WHEN 0 THEN ((((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per)))) ELSE 0 END AS ' Tax 0', " +
                            "Company_Informations.Comp_AName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone, Company_Informations.Tax_Number, " +
                            "Company_Informations.Tax_Date, Company_Informations.Start_WorkDate FROM SlaveInv INNER JOIN MasterInvoice ON SlaveInv.Inv_No = MasterInvoice.Invoice_No " +
                            "AND MasterInvoice.point_No = SlaveInv.POSNo AND MasterInvoice.Branch_No = SlaveInv.BranchNo INNER JOIN " +
                        "Users ON MasterInvoice.Cashier_No = Users.Users_ID AND MasterInvoice.Branch_No = Users.BranchID INNER JOIN " +
                            "Company_Informations ON Company_Informations.Comp_ID = MasterInvoice.Company_No" +
                        " WHERE (MasterInvoice.Sell_Date >= @StartDate) AND (MasterInvoice.Sell_Date <= @EndDate) "
        ' A start time that is just ':' after trimming counts as no time, so the start falls back
        ' to midnight of StartDate. Otherwise the date and time text are joined with a space and
        ' parsed.
        If Not StartTime.ToString.Trim = ":" Then
            cmd.Parameters.AddWithValue("@StartDate", Convert.ToDateTime(StartDate & " " & StartTime))
        Else
            cmd.Parameters.AddWithValue("@StartDate", Convert.ToDateTime(StartDate & " 00:00"))
        End If
        ' With no end time, the end bound becomes 23:59:59 on EndDate, so the last day is included
        ' up to that second.
        If Not EndTime.ToString.Trim = ":" Then
            cmd.Parameters.AddWithValue("@EndDate", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            cmd.Parameters.AddWithValue("@EndDate", Convert.ToDateTime(EndDate & " 23:59:59"))
        End If
        ' There is no GROUP BY here, so identical lines stay as separate rows.
        cmd.CommandText = sql
        cmd.CommandTimeout = 360
        adapter.SelectCommand = cmd
        Dim dt As DataTable = New DataTable()
        adapter.Fill(dt)
        ' Fill has already closed the connection, so these calls only release the three objects
        ' before the table is returned.
        cmd.Dispose()
        connection.Dispose()
        adapter.Dispose()
        Return dt
    End Function
    ''' <summary>
    ''' Works like printtaxreport but filters on MasterInvoice.Sell_Time instead of Sell_Date. It is
    ''' limited to point of sale Pno and, optionally, one cashier. It adds per-unit Discount and
    ''' Service columns plus point_No and Cashier_No. Its rows pass through a GROUP BY with no
    ''' aggregates.
    ''' </summary>
    Public Shared Function printZDiscountreport(StartDate, EndDate, StartTime, EndTime, Capten_No, Pno)
        Dim connection = New SqlClient.SqlConnection(SharedModule.ConStr(False)), cmd = New SqlCommand(), adapter = New SqlDataAdapter()
        cmd.Connection = connection
        ' Discount and Service are per-unit amounts on Sell_Price, which already includes tax. They are not
        ' multiplied by Qty.
        Dim sql As String = " SELECT SlaveInv.Inv_No,(SlaveInv.Discount_Per * (SlaveInv.Sell_Price) ) As Discount,SlaveInv.Service_Per * (SlaveInv.Sell_Price)  As Service," +
                        "SlaveInv.Sell_Price, Users.User_Full_Name, MasterInvoice.Sell_Date,MasterInvoice.point_No,MasterInvoice.Cashier_No, (((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per))) AS TotalSellPrice, " +
                        "CASE tax_per WHEN 0.04 THEN ((((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per))) * 0.04) ELSE 0 END AS 'Tax 4', " +
                        "CASE tax_per WHEN 0.16 THEN ((((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per))) * 0.16) ELSE 0 END AS ' Tax 16', " +
                        "CASE tax_per WHEN 0.08 THEN ((((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per))) * 0.08) ELSE 0 END AS ' Tax 8', " +
                        "CASE tax_per WHEN 0 THEN ((((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per)))) ELSE 0 END AS ' Tax 0', " +
                        "Company_Informations.Comp_AName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone, Company_Informations.Tax_Number, " +
                        "Company_Informations.Tax_Date, Company_Informations.Start_WorkDate FROM SlaveInv INNER JOIN MasterInvoice ON SlaveInv.Inv_No = MasterInvoice.Invoice_No " +
                        "AND MasterInvoice.point_No = SlaveInv.POSNo AND MasterInvoice.Branch_No = SlaveInv.BranchNo INNER JOIN " +
                        "Users ON MasterInvoice.Cashier_No = Users.Users_ID AND MasterInvoice.Branch_No = Users.BranchID INNER JOIN " +
                        "Company_Informations ON Company_Informations.Comp_ID = MasterInvoice.Company_No" +
                        " WHERE (MasterInvoice.Sell_Time >= @StartDate) AND (MasterInvoice.Sell_Time <= @EndDate)  AND (MasterInvoice.point_No=@point_No) "
        ' A Capten_No of -1 means every cashier. The condition is appended before the GROUP BY
        ' text below; appended after it, the SQL would not parse.
        If Capten_No <> -1 Then
            sql += "AND (MasterInvoice.Cashier_No=@Capten_No) "
            cmd.Parameters.AddWithValue("@Capten_No", Capten_No)
        End If
        ' SELECT has no aggregates, so every selected column must be listed here, and any column
        ' added to SELECT must be added here too. IndexRow keeps identical lines of one invoice apart.
        sql += " Group by Discount_Per,Service_Per,SlaveInv.Inv_No,SlaveInv.Sell_Price,SlaveInv.Tax_Per, Users.User_Full_Name, MasterInvoice.Sell_Date,MasterInvoice.point_No,MasterInvoice.Cashier_No,SlaveInv.OfferQty,SlaveInv.Qty,SlaveInv.OfferPrice,SlaveInv.Sell_Price,SlaveInv.Tax_Per,Company_Informations.Comp_AName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone, Company_Informations.Tax_Number, " +
                         "Company_Informations.Tax_Date, Company_Informations.Start_WorkDate,SlaveInv.IndexRow"
        ' point_No is always filtered, unlike the cashier. Adding the parameter after the text is
        ' built is fine because SqlClient binds parameters by name.
        cmd.Parameters.AddWithValue("@point_No", Pno)
        ' Same ':' handling and default bounds as printtaxreport, but here they bound Sell_Time.
        If Not StartTime.ToString.Trim = ":" Then
            cmd.Parameters.AddWithValue("@StartDate", Convert.ToDateTime(StartDate & " " & StartTime))
        Else
            cmd.Parameters.AddWithValue("@StartDate", Convert.ToDateTime(StartDate & " 00:00"))
        End If
        If Not EndTime.ToString.Trim = ":" Then
            cmd.Parameters.AddWithValue("@EndDate", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            cmd.Parameters.AddWithValue("@EndDate", Convert.ToDateTime(EndDate & " 23:59:59"))
        End If
        cmd.CommandText = sql
        cmd.CommandTimeout = 360
        Dim dt = New DataTable
        ' Any failure in Fill is passed on to the caller as an exception.
        Try
            adapter.SelectCommand = cmd
            adapter.Fill(dt)
        Catch ex As Exception
            ' On failure the three objects are disposed, and the bare Throw then rethrows the
            ' original exception with its stack trace kept.
            cmd.Dispose()
            connection.Dispose()
            adapter.Dispose()
            Throw
        End Try

        ' The success path disposes the same three objects before returning the table.
        cmd.Dispose()
        connection.Dispose()
        adapter.Dispose()
        Return dt

    End Function

End Class
