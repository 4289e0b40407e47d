' Builds the tax and discount report tables for the POS reports. Each shared function creates its
' own connection from ConStr, runs either an inline SELECT or a stored procedure with date, branch
' or company parameters, fills a new DataTable through a SqlDataAdapter and returns it. The two
' inline-SQL functions work out each invoice line's net amount in SQL and spread it over fixed
' per-rate tax columns. The other six leave the filtering and totals to stored procedures. No
' state is shared between calls, so the functions can be called in any order.
Imports POSBuissnes
Partial Public Class SalesReportMakerDataAcces

    ''' <summary>
    ''' Parameters and return type are untyped, so they are Object and late bound; callers get a
    ''' DataTable back as Object. The date and time values are joined as text before parsing, and
    ''' BranchNo -1 selects every branch.
    ''' </summary>
    Public Shared Function printtaxreport(ByVal StartDate, ByVal EndDate, ByVal StartTime, ByVal EndTime, ByVal BranchNo)
        ' The connection is never opened here. SqlDataAdapter.Fill opens a closed connection
        ' itself and closes it again when it finishes.
        Dim SqlConn As New SqlClient.SqlConnection(ConStr)
        Dim SqlCommand As New SqlClient.SqlCommand
        Dim SqlAdapter As New SqlClient.SqlDataAdapter

        SqlCommand.Connection = SqlConn

        ' Each tax column uses CASE tax_per WHEN with an exact rate. A line whose rate is not one
        ' of 0, 0.04, 0.08, 0.10, 0.13, 0.16 or 0.20 still counts in TotalSellPrice but gets 0 in
        ' every tax column. ' Tax 0' holds the net amount itself, not a tax. All aliases except
        ' 'Tax 4' begin with a space, and readers of the table must use these exact names.
        Dim SqlText As String
        ' Net line amount: full-price units are Qty minus OfferQty times whole bundles, and
        ' bundles earn OfferPrice. The gross is then taken out of tax, raised by service and cut
        ' by discount. Example: Qty 5, OfferQty 2, Sell_Price 10, OfferPrice 15, Tax_Per 0.16, no
        ' service or discount. Bundles = INT(5/2) = 2, full units 5-4 = 1, gross 10+30 = 40,
        ' 40/1.16 = 34.48, and ' Tax 16' = 34.48*0.16 = 5.52. A null or 0 OfferQty divides by 1
        ' and gives no bundles.
        SqlText = " SELECT SlaveInv.Inv_No, Users.User_Full_Name, MasterInvoice.Sell_Date, (((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per))) AS TotalSellPrice, CASE tax_per WHEN 0.04 THEN ((((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per))) * 0.04) ELSE 0 END AS 'Tax 4', CASE tax_per WHEN 0.16 THEN ((((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per))) * 0.16) ELSE 0 END AS ' Tax 16', CASE tax_per WHEN 0.08 THEN ((((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per))) * 0.08) ELSE 0 END AS ' Tax 8', CASE tax_per WHEN 0 THEN ((((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per)))) ELSE 0 END AS ' Tax 0', Company_Informations.Comp_AName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone, Company_Informations.Tax_Number, Company_Informations.Tax_Date, Company_Informations.Start_WorkDate,CASE tax_per WHEN 0.1 THEN ((((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END))* SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END)* ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per))) * 0.10) ELSE 0 END AS ' Tax 10',CASE tax_per WHEN 0.2 THEN ((((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END))* SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END)* ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per))) * 0.20) ELSE 0 END AS ' Tax 20' , CASE tax_per WHEN 0.13 THEN ((((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END))* SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END)* ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per))) * 0.13) ELSE 0 END AS ' Tax 13'  " & _
            "   FROM SlaveInv INNER JOIN MasterInvoice ON SlaveInv.Inv_No = MasterInvoice.Invoice_No AND MasterInvoice.point_No = SlaveInv.POSNo and MasterInvoice.Company_No=SlaveInv.CompID and MasterInvoice.Branch_No =SlaveInv.BranchNo INNER JOIN Users ON MasterInvoice.Cashier_No = Users.Users_ID and MasterInvoice.Company_No=Users.CompID and MasterInvoice.Branch_No =Users.BranchID INNER JOIN Company_Informations ON Company_Informations.Comp_ID = MasterInvoice.Company_No WHERE (MasterInvoice.Sell_Date >= @StartDate) AND (MasterInvoice.Sell_Date <= @EndDate) AND (MasterInvoice.Branch_No = @BranchNo or @BranchNo = -1) "

        ' A time text that trims to ":" alone is treated as no time given. Any other text is
        ' appended to the date and parsed.
        If StartTime.ToString().Trim <> ":" Then
            SqlCommand.Parameters.AddWithValue("@StartDate", Convert.ToDateTime(StartDate & " " & StartTime))
        Else
            ' Convert.ToDateTime parses with the current culture, so StartDate's text must be in
            ' that culture's date format or the call throws.
            SqlCommand.Parameters.AddWithValue("@StartDate", Convert.ToDateTime(StartDate & " 00:00"))
        End If

        If EndTime.ToString().Trim <> ":" Then
            SqlCommand.Parameters.AddWithValue("@EndDate", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            ' Without an end time the range runs to 23:59:59 of EndDate, so the whole end day is
            ' included by the <= comparison.
            SqlCommand.Parameters.AddWithValue("@EndDate", Convert.ToDateTime(EndDate & " 23:59:59"))
        End If

        ' A value of -1 satisfies "@BranchNo = -1" in the WHERE clause and returns all branches.
        ' AddWithValue infers the SQL type from the runtime type of the Object passed.
        SqlCommand.Parameters.AddWithValue("@BranchNo", BranchNo)

        SqlCommand.CommandText = SqlText
        ' 360 seconds, well above SqlCommand's 30-second default, because the repeated line
        ' expression runs for every invoice line in the range.
        SqlCommand.CommandTimeout = 360
        SqlAdapter.SelectCommand = SqlCommand

        Dim dtb As New DataTable
        ' One row is produced per matching invoice line, joined to its invoice header, the
        ' cashier's user row and the company row.
        SqlAdapter.Fill(dtb)

        ' On this path the objects are disposed only after Fill succeeds; disposing the connection
        ' returns it to the pool.
        SqlCommand.Dispose()
        SqlConn.Dispose()
        SqlAdapter.Dispose()

        Return dtb

    End Function
    ''' <summary>
    ''' Typed dates are passed whole, time of day included, and the stored procedure decides how
    ''' they bound the range. It uses the same long timeout as the inline report.
    ''' </summary>
    Public Shared Function printtaxreportNew(ByVal StartDate As Date, ByVal EndDate As Date, ByVal BranchNo As Integer)
        Dim SqlConn As New SqlClient.SqlConnection(ConStr)
        Dim SqlCommand As New SqlClient.SqlCommand
        Dim SqlAdapter As New SqlClient.SqlDataAdapter

        SqlCommand.Connection = SqlConn
        ' With StoredProcedure, CommandText is the procedure name, and each parameter name must
        ' match a parameter that procedure declares.
        SqlCommand.CommandType = Data.CommandType.StoredProcedure
        SqlCommand.CommandTimeout = 360
        SqlCommand.CommandText = "Get_SalesTaxReport"

        SqlCommand.Parameters.AddWithValue("@StartDate", StartDate)
        SqlCommand.Parameters.AddWithValue("@EndDate", EndDate)
        SqlCommand.Parameters.AddWithValue("@BranchNo", BranchNo)

        SqlAdapter.SelectCommand = SqlCommand

        Dim dtb As New DataTable
        SqlAdapter.Fill(dtb)

        SqlCommand.Dispose()
        SqlConn.Dispose()
        SqlAdapter.Dispose()

        Return dtb

    End Function
    ''' <summary>
    ''' Same pattern as printtaxreportNew, but no CommandTimeout is set, so the 30-second default
    ''' applies.
    ''' </summary>
    Public Shared Function printtaxreportByInvoice(ByVal StartDate As Date, ByVal EndDate As Date, ByVal BranchNo As Integer)
        Dim SqlConn As New SqlClient.SqlConnection(ConStr)
        Dim SqlCommand As New SqlClient.SqlCommand
        Dim SqlAdapter As New SqlClient.SqlDataAdapter

        SqlCommand.Connection = SqlConn
        SqlCommand.CommandType = Data.CommandType.StoredProcedure
        SqlCommand.CommandText = "Get_SalesTaxReportByInvoice"

        SqlCommand.Parameters.AddWithValue("@StartDate", StartDate)
        SqlCommand.Parameters.AddWithValue("@EndDate", EndDate)
        SqlCommand.Parameters.AddWithValue("@BranchNo", BranchNo)

        SqlAdapter.SelectCommand = SqlCommand

        Dim dtb As New DataTable
        SqlAdapter.Fill(dtb)

        SqlCommand.Dispose()
        SqlConn.Dispose()
        SqlAdapter.Dispose()

        Return dtb

    End Function
    ''' <summary>
    ''' Calls a separate procedure with the same three parameters, also with the default timeout.
    ''' </summary>
    Public Shared Function printtaxreportNewFullTime(ByVal StartDate As Date, ByVal EndDate As Date, ByVal BranchNo As Integer)
        Dim SqlConn As New SqlClient.SqlConnection(ConStr)
        Dim SqlCommand As New SqlClient.SqlCommand
        Dim SqlAdapter As New SqlClient.SqlDataAdapter

        SqlCommand.Connection = SqlConn
        SqlCommand.CommandType = Data.CommandType.StoredProcedure
        SqlCommand.CommandText = "Get_SalesTaxReportFullTime"

        SqlCommand.Parameters.AddWithValue("@StartDate", StartDate)
        SqlCommand.Parameters.AddWithValue("@EndDate", EndDate)
        SqlCommand.Parameters.AddWithValue("@BranchNo", BranchNo)

        SqlAdapter.SelectCommand = SqlCommand

        Dim dtb As New DataTable
        SqlAdapter.Fill(dtb)

        SqlCommand.Dispose()
        SqlConn.Dispose()
        SqlAdapter.Dispose()

        Return dtb

    End Function
    ''' <summary>
    ''' The purchases procedure is scoped by company and branch ids instead of a single branch
    ''' number.
    ''' </summary>
    Public Shared Function printPurchasestaxreportNew(ByVal StartDate As Date, ByVal EndDate As Date, ByVal CompID As Integer, ByVal BranchID As Integer)
        Dim SqlConn As New SqlClient.SqlConnection(ConStr)
        Dim SqlCommand As New SqlClient.SqlCommand
        Dim SqlAdapter As New SqlClient.SqlDataAdapter

        SqlCommand.Connection = SqlConn
        SqlCommand.CommandType = Data.CommandType.StoredProcedure
        SqlCommand.CommandText = "Get_PurchasesTaxReport"

        SqlCommand.Parameters.AddWithValue("@StartDate", StartDate)
        SqlCommand.Parameters.AddWithValue("@EndDate", EndDate)
        SqlCommand.Parameters.AddWithValue("@CompID", CompID)
        SqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
        SqlAdapter.SelectCommand = SqlCommand

        Dim dtb As New DataTable
        SqlAdapter.Fill(dtb)

        SqlCommand.Dispose()
        SqlConn.Dispose()
        SqlAdapter.Dispose()

        Return dtb

    End Function
    ''' <summary>
    ''' Sub-report data for the sales tax report; it takes the same parameters and 360-second
    ''' timeout as printtaxreportNew.
    ''' </summary>
    Public Shared Function printtaxSubreportNew(ByVal StartDate As Date, ByVal EndDate As Date, ByVal BranchNo As Integer)
        Dim SqlConn As New SqlClient.SqlConnection(ConStr)
        Dim SqlCommand As New SqlClient.SqlCommand
        Dim SqlAdapter As New SqlClient.SqlDataAdapter

        SqlCommand.Connection = SqlConn
        SqlCommand.CommandType = Data.CommandType.StoredProcedure
        SqlCommand.CommandText = "Get_SalesTaxSubReport"
        SqlCommand.CommandTimeout = 360
        SqlCommand.Parameters.AddWithValue("@StartDate", StartDate)
        SqlCommand.Parameters.AddWithValue("@EndDate", EndDate)
        SqlCommand.Parameters.AddWithValue("@BranchNo", BranchNo)

        SqlAdapter.SelectCommand = SqlCommand

        Dim dtb As New DataTable
        SqlAdapter.Fill(dtb)

        SqlCommand.Dispose()
        SqlConn.Dispose()
        SqlAdapter.Dispose()

        Return dtb

    End Function
    ''' <summary>
    ''' Like printPurchasestaxreportNew, with TaxType passed through unchanged to the procedure.
    ''' </summary>
    Public Shared Function printPurchasestaxSubreportNew(ByVal StartDate As Date, ByVal EndDate As Date, ByVal CompID As Integer, ByVal BranchID As Integer, ByVal TaxType As Integer)
        Dim SqlConn As New SqlClient.SqlConnection(ConStr)
        Dim SqlCommand As New SqlClient.SqlCommand
        Dim SqlAdapter As New SqlClient.SqlDataAdapter

        SqlCommand.Connection = SqlConn
        SqlCommand.CommandType = Data.CommandType.StoredProcedure
        SqlCommand.CommandText = "Get_PurchasesTaxSubReport"

        SqlCommand.Parameters.AddWithValue("@StartDate", StartDate)
        SqlCommand.Parameters.AddWithValue("@EndDate", EndDate)
        SqlCommand.Parameters.AddWithValue("@CompID", CompID)
        SqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
        SqlCommand.Parameters.AddWithValue("@TaxType", TaxType)

        SqlAdapter.SelectCommand = SqlCommand

        Dim dtb As New DataTable
        SqlAdapter.Fill(dtb)

        SqlCommand.Dispose()
        SqlConn.Dispose()
        SqlAdapter.Dispose()

        Return dtb

    End Function
    ''' <summary>
    ''' Builds per-line sales for one POS point in a company and branch, optionally for one cashier.
    ''' It adds per-unit discount and service columns to the same net and tax columns as
    ''' printtaxreport. Capten_No -1 means all cashiers.
    ''' </summary>
    Public Shared Function printZDiscountreport(ByVal StartDate, ByVal EndDate, ByVal StartTime, ByVal EndTime, ByVal Capten_No, ByVal Pno, ByVal CompID, ByVal BranchID)
        Dim SqlConn As New SqlClient.SqlConnection(ConStr)
        Dim SqlCommand As New SqlClient.SqlCommand
        Dim SqlAdapter As New SqlClient.SqlDataAdapter

        SqlCommand.Connection = SqlConn

        Dim SqlText As String
        ' Discount and Service are per-unit values taken from Sell_Price grossed up by the tax
        ' rate, not multiplied by Qty. For example, Sell_Price 10, Tax_Per 0.16 and Discount_Per
        ' 0.1 give Discount 1.16. Unlike printtaxreport, the range is checked against Sell_Time.
        SqlText = " SELECT SlaveInv.Inv_No,(SlaveInv.Discount_Per * ((SlaveInv.Sell_Price)*(1 + SlaveInv.Tax_Per)) ) As Discount,SlaveInv.Service_Per * ((SlaveInv.Sell_Price)*(1 + SlaveInv.Tax_Per))  As Service,SlaveInv.Sell_Price, Users.User_Full_Name, MasterInvoice.Sell_Date,MasterInvoice.point_No,MasterInvoice.Cashier_No, (((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per))) AS TotalSellPrice, CASE tax_per WHEN 0.04 THEN ((((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per))) * 0.04) ELSE 0 END AS 'Tax 4', CASE tax_per WHEN 0.16 THEN ((((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per))) * 0.16) ELSE 0 END AS ' Tax 16', CASE tax_per WHEN 0.08 THEN ((((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per))) * 0.08) ELSE 0 END AS ' Tax 8', CASE tax_per WHEN 0 THEN ((((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per)))) ELSE 0 END AS ' Tax 0', Company_Informations.Comp_AName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone, Company_Informations.Tax_Number, Company_Informations.Tax_Date, 
            Company_Informations.Start_WorkDate 
            FROM SlaveInv 
            INNER JOIN MasterInvoice ON SlaveInv.Inv_No = MasterInvoice.Invoice_No AND MasterInvoice.point_No = SlaveInv.POSNo and MasterInvoice.Company_No=SlaveInv.CompID and MasterInvoice.Branch_No =SlaveInv.BranchNo 
INNER JOIN Users ON MasterInvoice.Cashier_No = Users.Users_ID and MasterInvoice.Company_No=Users.CompID and MasterInvoice.Branch_No =Users.BranchID  
INNER JOIN Company_Informations ON Company_Informations.Comp_ID = MasterInvoice.Company_No 
WHERE (MasterInvoice.Sell_Time >= @StartDate) AND (MasterInvoice.Sell_Time <= @EndDate)  AND (MasterInvoice.point_No=@point_No) and MasterInvoice.Company_No=@CompID and MasterInvoice.Branch_No = @BranchID  "

        ' Parameters can be added before the SQL text is finished, because they bind by name only
        ' when the command runs.
        SqlCommand.Parameters.AddWithValue("@CompID", CompID)
        SqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
        ' The optional cashier condition must be appended here, before the GROUP BY is added, so
        ' it lands inside the WHERE clause.
        If Capten_No <> -1 Then
            SqlText += "AND (MasterInvoice.Cashier_No=@Capten_No) "
            SqlCommand.Parameters.AddWithValue("@Capten_No", Capten_No)
        End If
        ' Every selected non-computed column must be listed here, or SQL Server rejects the query.
        ' Add any new SELECT column to this list too. IndexRow keeps identical lines of one invoice
        ' apart.
        SqlText += " Group by Discount_Per,Service_Per,SlaveInv.Inv_No,SlaveInv.Sell_Price,SlaveInv.Tax_Per, Users.User_Full_Name, MasterInvoice.Sell_Date,MasterInvoice.point_No,MasterInvoice.Cashier_No,SlaveInv.OfferQty,SlaveInv.Qty,SlaveInv.OfferPrice,SlaveInv.Sell_Price,SlaveInv.Tax_Per,Company_Informations.Comp_AName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone, Company_Informations.Tax_Number, Company_Informations.Tax_Date, Company_Informations.Start_WorkDate,SlaveInv.IndexRow"
        ' point_No has no "all" value; only the given POS point is returned.
        SqlCommand.Parameters.AddWithValue("@point_No", Pno)

        ' The same ":" rule and day-boundary defaults as printtaxreport apply, here bounding
        ' Sell_Time.
        If StartTime.ToString().Trim <> ":" Then
            SqlCommand.Parameters.AddWithValue("@StartDate", Convert.ToDateTime(StartDate & " " & StartTime))
        Else
            SqlCommand.Parameters.AddWithValue("@StartDate", Convert.ToDateTime(StartDate & " 00:00"))
        End If

        If EndTime.ToString().Trim <> ":" Then
            SqlCommand.Parameters.AddWithValue("@EndDate", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            SqlCommand.Parameters.AddWithValue("@EndDate", Convert.ToDateTime(EndDate & " 23:59:59"))
        End If

        ' CommandText is set only after every conditional append, so it holds the complete
        ' statement.
        SqlCommand.CommandText = SqlText
        SqlCommand.CommandTimeout = 360
        Dim dtb As New DataTable
        ' Any query failure is passed on to the caller as an exception.
        Try
            SqlAdapter.SelectCommand = SqlCommand
            SqlAdapter.Fill(dtb)
        Catch ex As Exception
            Throw
        End Try

        SqlCommand.Dispose()
        SqlConn.Dispose()
        SqlAdapter.Dispose()

        Return dtb
    End Function
End Class
