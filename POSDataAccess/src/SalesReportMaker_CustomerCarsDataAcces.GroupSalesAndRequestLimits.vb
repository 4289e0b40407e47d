' Builds sales and stock reports from the point-of-sale database. Each shared function opens its
' own SqlConnection from ConStr, builds parameterised SQL, fills a new DataTable through a
' SqlDataAdapter, then disposes the ADO.NET objects before returning the table. The three
' date-range queries turn a date pair and a time pair into inclusive datetime bounds in the same
' way, widening to the whole day when a time's trimmed text is only ":". Optional filters use -1
' to mean no filter, and append their AND clause and parameter only when set.
Imports System.Data.SqlClient
Imports POSBuissnes

Partial Public Class SalesReportMaker_CustomerCarsDataAcces
    ''' <summary>
    ''' Returns one row per invoice line whose Sell_Date falls between the bounds, ordered
    ''' by invoice number. The date test sits in HAVING, which works because Sell_Date is in the
    ''' GROUP BY.
    ''' </summary>
    Public Shared Function dtAllInformationForSolleLix(StartDate, EndDate, StartTime, EndTime)
        ' No explicit Open is needed because SqlDataAdapter.Fill opens the closed connection and
        ' closes it again afterwards.
        Dim sCon As New SqlConnection(ConStr)
        Dim Scmd As New SqlCommand
        Dim SDA As New SqlDataAdapter
        ' The query sorts each line's Qty * Sell_Price by Sub_Cat_ID into four groups: 1–4, 5–6,
        ' 7, and 8. A description starting with '*C' sends a line to the last group whatever its
        ' Sub_Cat_ID. Within a group, a description of 'DA' or '*D' plus at least one more
        ' character sends the discounted value to the _WithDiscount column, and other lines go to
        ' the plain column. Plain columns are undiscounted except Others. Each line lands in at
        ' most one of the eight columns. Example: Qty 2, Sell_Price 5, Sub_Cat_ID 3, description
        ' 'DA1', Discount_Per 0.1 gives Pretzel 0 and Pretzel_WithDisscount 9.
        Dim SSql As String
        Scmd.Connection = sCon
        ' DISCOUNT adds the amount taken off a 'DA'/'*D' line (value times Discount_Per, 1 in the
        ' example) to that day's returns for the same barcode. Returns are valued with service
        ' added and discount removed. ROW_NUMBER over Sell_Date and Item_Barcode lets only the
        ' first row by invoice number carry the returns, so a sum over the column counts them once
        ' per day and barcode. ISNULL turns a day without returns into 0. Tax 4 and ' Tax 16'
        ' apply only when Tax_Per is exactly 0.04 or 0.16; the second alias keeps its leading
        ' space, so a caller reading it by name must include it.
        SSql = "SELECT     MasterInvoice.Sell_Date, CASE WHEN (SlaveInv.Ptoducts_Desc NOT LIKE '*C%') AND (SlaveInv.Ptoducts_Desc NOT LIKE 'DA_%') AND " _
              & "  (SlaveInv.Ptoducts_Desc NOT LIKE '*D_%') AND (SlaveInv.Sub_Cat_ID = 1 OR  " _
              & " SlaveInv.Sub_Cat_ID = 2 OR  " _
              & " SlaveInv.Sub_Cat_ID = 3 OR  " _
              & " SlaveInv.Sub_Cat_ID = 4) THEN (SlaveInv.Qty * SlaveInv.Sell_Price) ELSE 0 END AS 'Pretzel', CASE WHEN (SlaveInv.Ptoducts_Desc NOT LIKE '*C%') AND " _
              & "  ((SlaveInv.Ptoducts_Desc LIKE 'DA_%') OR  " _
              & " (SlaveInv.Ptoducts_Desc LIKE '*D_%')) AND (SlaveInv.Sub_Cat_ID = 1 OR  " _
              & " SlaveInv.Sub_Cat_ID = 2 OR  " _
              & " SlaveInv.Sub_Cat_ID = 3 OR  " _
              & " SlaveInv.Sub_Cat_ID = 4) THEN ((SlaveInv.Qty * SlaveInv.Sell_Price) * (1 - SlaveInv.Discount_Per)) ELSE 0 END AS 'Pretzel_WithDisscount',   " _
              & " CASE WHEN (SlaveInv.Sub_Cat_ID = 5 OR  " _
              & " SlaveInv.Sub_Cat_ID = 6) AND (SlaveInv.Ptoducts_Desc NOT LIKE '*C%') AND (SlaveInv.Ptoducts_Desc NOT LIKE 'DA_%') AND  " _
              & " (SlaveInv.Ptoducts_Desc NOT LIKE '*D_%') THEN (SlaveInv.Qty * SlaveInv.Sell_Price) ELSE 0 END AS 'Drinks', CASE WHEN (SlaveInv.Sub_Cat_ID = 5 OR  " _
              & " SlaveInv.Sub_Cat_ID = 6) AND (SlaveInv.Ptoducts_Desc NOT LIKE '*C%') AND ((SlaveInv.Ptoducts_Desc LIKE 'DA_%') OR  " _
              & " (SlaveInv.Ptoducts_Desc LIKE '*D_%')) THEN ((SlaveInv.Qty * SlaveInv.Sell_Price) * (1 - SlaveInv.Discount_Per)) ELSE 0 END AS 'Drinks_WithDiscount',   " _
              & " CASE WHEN SlaveInv.Sub_Cat_ID = 7 AND (SlaveInv.Ptoducts_Desc NOT LIKE '*C%') AND (SlaveInv.Ptoducts_Desc NOT LIKE 'DA_%') AND  " _
              & " (SlaveInv.Ptoducts_Desc NOT LIKE '*D_%') THEN (SlaveInv.Qty * SlaveInv.Sell_Price) ELSE 0 END AS 'DIPS', CASE WHEN SlaveInv.Sub_Cat_ID = 7 AND " _
              & "  (SlaveInv.Ptoducts_Desc NOT LIKE '*C%') AND (SlaveInv.Ptoducts_Desc LIKE 'DA_%' OR  " _
              & " SlaveInv.Ptoducts_Desc LIKE '*D_%') THEN ((SlaveInv.Qty * SlaveInv.Sell_Price) * (1 - SlaveInv.Discount_Per)) ELSE 0 END AS 'DIPS_WithDiscount', " _
              & "  CASE WHEN (SlaveInv.Ptoducts_Desc NOT LIKE 'DA_%') AND (SlaveInv.Ptoducts_Desc NOT LIKE '*D_%') AND (SlaveInv.Sub_Cat_ID = 8 OR " _
              & "  SlaveInv.Ptoducts_Desc LIKE '*C%') THEN ((SlaveInv.Qty * SlaveInv.Sell_Price) * (1 - SlaveInv.Discount_Per)) ELSE 0 END AS 'Others', " _
              & "  CASE WHEN ((SlaveInv.Ptoducts_Desc LIKE 'DA_%') OR " _
              & "  (SlaveInv.Ptoducts_Desc LIKE '*D_%')) AND (SlaveInv.Sub_Cat_ID = 8 OR " _
              & "  SlaveInv.Ptoducts_Desc LIKE '*C%') THEN ((SlaveInv.Qty * SlaveInv.Sell_Price) * (1 - SlaveInv.Discount_Per)) ELSE 0 END AS 'Others_WithDiscount',   " _
              & " CASE WHEN (SlaveInv.Ptoducts_Desc LIKE 'DA_%' OR  " _
              & " SlaveInv.Ptoducts_Desc LIKE '*D_%') AND (SlaveInv.Ptoducts_Desc NOT LIKE '*C%') THEN ((SlaveInv.Qty * SlaveInv.Sell_Price) * (SlaveInv.Discount_Per)) " _
              & "  ELSE 0 END + CASE WHEN ROW_NUMBER() OVER (PARTITION BY MasterInvoice.Sell_Date, SlaveInv.Item_Barcode ORDER BY MasterInvoice.Invoice_No) = 1 THEN " _
 & " ISNULL((SELECT     SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per))) " _
   & "                   * (1 - SlaveReturnsProduct.Discount_Per)) AS TotalReturnsValue" _
 & "                    FROM          SlaveReturnsProduct INNER JOIN" _
 & "                   MasterReturnsProduct ON SlaveReturnsProduct.Slave_No = MasterReturnsProduct.Master_No" _
 & "                   WHERE      (MasterReturnsProduct.Return_Date >= @StartDate) AND (MasterReturnsProduct.Return_Date <= @EndDate)" _
 & " AND (MasterReturnsProduct.Return_Date = MasterInvoice.Sell_Date ) AND (SlaveReturnsProduct.Item_Barcode  = SlaveInv.Item_Barcode )" _
 & "                   GROUP BY MasterReturnsProduct.Return_Date),0) ELSE 0 END AS 'DISCOUNT', SlaveInv.Ptoducts_Desc, SlaveInv.Qty, SlaveInv.Tax_Per, SlaveInv.Discount_Per, SlaveInv.Sell_Price, SlaveInv.Service_Per,  " _
   & "  CASE tax_per WHEN 0.04 THEN ((sell_price * SlaveInv.Qty * (1 - SlaveInv.Discount_Per)) * 0.04) ELSE 0 END AS 'Tax 4',  " _
   & "  CASE tax_per WHEN 0.16 THEN ((sell_price * (1 - SlaveInv.Discount_Per)) * SlaveInv.Qty * 0.16) ELSE 0 END AS ' Tax 16', SlaveInv.Inv_No " _
   & " FROM         SlaveInv INNER JOIN  " _
   & "  MasterInvoice ON SlaveInv.Inv_No = MasterInvoice.Invoice_No " _
   & " GROUP BY SlaveInv.IndexRow, MasterInvoice.Invoice_No, SlaveInv.Sub_Cat_ID, MasterInvoice.Sell_Date, SlaveInv.Inv_No, SlaveInv.Ptoducts_Desc, SlaveInv.Qty, SlaveInv.Service_Per, " _
   & " SlaveInv.Tax_Per, SlaveInv.Sell_Price, SlaveInv.Discount_Per ,SlaveInv.Item_Barcode HAVING      (MasterInvoice.Sell_Date >= @StartDate) AND (MasterInvoice.Sell_Date <= @EndDate) " _
   & " ORDER BY MasterInvoice.Invoice_No"
        ' A time whose trimmed text is only ':' carries no hour or minute, so the bound falls back
        ' to midnight of StartDate. Any other time text is appended to the date and parsed, and
        ' Convert.ToDateTime throws if the result isn't a valid date and time.
        If StartTime.ToString().Trim() <> ":" Then
            Scmd.Parameters.AddWithValue("@StartDate", Convert.ToDateTime(StartDate & " " & StartTime))
        Else
            Scmd.Parameters.AddWithValue("@StartDate", Convert.ToDateTime(StartDate & " 00:00:00"))
        End If

        ' The end bound falls back to 23:59:59 of EndDate. Both bounds are compared inclusively in
        ' HAVING and in the returns subquery.
        If EndTime.ToString().Trim() <> ":" Then
            Scmd.Parameters.AddWithValue("@EndDate", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            Scmd.Parameters.AddWithValue("@EndDate", Convert.ToDateTime(EndDate & " 23:59:59"))
        End If
        Scmd.CommandText = SSql
        ' Allows the command up to 360 seconds rather than the 30-second ADO.NET default.
        Scmd.CommandTimeout = 360
        SDA.SelectCommand = Scmd
        Dim DTa As New DataTable
        SDA.Fill(DTa)
        ' The filled DataTable stays usable after the command, connection and adapter are
        ' disposed. With no matching rows it still carries the query's columns.
        Scmd.Dispose()
        sCon.Dispose()
        SDA.Dispose()
        Return DTa
    End Function

    ''' <summary>
    ''' Lists invoice lines whose invoice Sell_Time lies between the bounds, optionally only for one
    ''' sub-category, with the sub-category name, the price after discount and an offer-aware total.
    ''' </summary>
    Public Shared Function SelectGet_ReportOfGropSales(ByVal StartDate, ByVal EndDate, ByVal StarTime, ByVal EndTime, ByVal SubCate) As DataTable
        Dim sCon As New SqlConnection(ConStr)
        Dim Scmd As New SqlCommand
        Dim SDA As New SqlDataAdapter
        Dim SSql As String
        Scmd.Connection = sCon
        ' The join matches MasterInvoice on both invoice number and point number. TotalPrice works
        ' in steps: n = INT(Qty / OfferQty) bundles are billed at OfferPrice and the remaining
        ' units at Sell_Price. Tax is then stripped, service added, the discount removed and tax
        ' added back. A null or zero OfferQty divides by 1 and sets n's price share to 0, so every
        ' unit bills at Sell_Price. Example: Qty 7, OfferQty 3, OfferPrice 10, Sell_Price 4,
        ' Discount_Per 0.1, no service: n = 2, giving 1 * 4 + 2 * 10 = 24, then 21.6.
        SSql = "SELECT     SlaveInv.Qty, SlaveInv.Ptoducts_Desc, SubCategories.Sub_Cat_ADesc, " _
                 & "  SlaveInv.Item_Cost,((((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0))) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per)) * (1 + SlaveInv.Tax_Per)) AS TotalPrice," _
                 & "SlaveInv.Sell_Price, SlaveInv.Sell_Price * (1 - SlaveInv.Discount_Per) AS Sell_PriceAfterDiscount " _
                 & " FROM         SlaveInv INNER JOIN" _
                 & " SubCategories ON SlaveInv.Sub_Cat_ID = SubCategories.Sub_Cat_ID INNER JOIN " _
                 & " MasterInvoice ON SlaveInv.Inv_No = MasterInvoice.Invoice_No AND MasterInvoice.point_No = SlaveInv.POSNo " _
                 & " WHERE     (MasterInvoice.Sell_Time >= @Start_Sell_Time) AND (MasterInvoice.Sell_Time <= @End_Sell_Time)"
        ' Bounds here compare against Sell_Time, not Sell_Date. With no start time the start is
        ' midnight of StartDate.
        If StarTime.ToString().Trim() <> ":" Then
            Scmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StarTime))
        Else
            Scmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " 00:00"))
        End If
        If EndTime.ToString().Trim() <> ":" Then
            Scmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            Scmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " 23:59:59"))
        End If
        ' SubCate -1 keeps every sub-category; any other value adds the filter and its parameter
        ' together.
        If SubCate <> -1 Then
            SSql &= " AND SlaveInv.Sub_Cat_ID = @Sub_Cat_ID"
            Scmd.Parameters.AddWithValue("@Sub_Cat_ID", SubCate)
        End If

        ' ORDER BY is appended only after the optional filter so that it ends the statement.
        SSql &= " order by SlaveInv.Ptoducts_Desc"
        Scmd.CommandText = SSql
        Scmd.CommandTimeout = 360
        SDA.SelectCommand = Scmd
        Dim DTa As New DataTable
        SDA.Fill(DTa)
        Scmd.Dispose()
        sCon.Dispose()
        SDA.Dispose()
        Return DTa
    End Function

    ''' <summary>
    ''' Returns the alternative-product lines sold between the bounds, with company logo, cashier
    ''' name, sub-category and product description. It can be narrowed to one point number and one
    ''' cashier.
    ''' </summary>
    Public Shared Function SelectGet_ReportOfBarcodAltrativ(ByVal StartDate, ByVal EndDate, ByVal CasherID, ByVal Point_Number, ByVal StarTime, ByVal EndTime) As DataTable
        Dim sCon As New SqlConnection(ConStr)
        Dim Scmd As New SqlCommand
        Dim SDA As New SqlDataAdapter
        Dim SSql As String
        Scmd.Connection = sCon
        ' Every join is INNER, so a line missing its company, cashier, sub-category or product row
        ' (matched by Barcod to P_ID) is left out. No ORDER BY is applied.
        SSql = " SELECT     MasterInvoice.Sell_Date, MasterInvoice.Invoice_No, SlaveAltrativProduct.Item_Cost, SlaveAltrativProduct.Tax_Per, SlaveAltrativProduct.Sell_Price,  " _
             & "     SlaveAltrativProduct.Sub_Cat_ID, SlaveAltrativProduct.Service_Per, SlaveAltrativProduct.Products_Desc, SlaveAltrativProduct.serial, SlaveAltrativProduct.Qty, " _
             & "     SlaveAltrativProduct.Unit_Price, SlaveAltrativProduct.Item_Barcode, Company_Informations.Comp_Logo, Users.User_Full_Name, SubCategories.Sub_Cat_ADesc, " _
             & "     SlaveAltrativProduct.Barcod, Products.P_ADesc " _
             & " FROM         MasterInvoice INNER JOIN " _
             & "        SlaveAltrativProduct ON SlaveAltrativProduct.Inv_No = MasterInvoice.Invoice_No INNER JOIN" _
             & "        Company_Informations ON MasterInvoice.Company_No = Company_Informations.Comp_ID INNER JOIN " _
             & "        Users ON MasterInvoice.Cashier_No = Users.Users_ID INNER JOIN " _
             & "        SubCategories ON SlaveAltrativProduct.Sub_Cat_ID = SubCategories.Sub_Cat_ID INNER JOIN" _
             & "        Products ON SlaveAltrativProduct.Barcod = Products.P_ID " _
             & " WHERE     (MasterInvoice.Sell_Time >= @Start_Sell_Time) AND (MasterInvoice.Sell_Time <= @End_Sell_Time) "
        If StarTime.ToString().Trim() <> ":" Then
            Scmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StarTime))
        Else
            Scmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " 00:00"))
        End If
        If EndTime.ToString().Trim() <> ":" Then
            Scmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            Scmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " 23:59:59"))
        End If
        ' Point_Number -1 means all points; otherwise only invoices from that point are kept.
        If Point_Number <> -1 Then
            SSql &= " AND (MasterInvoice.point_No = @point_No)   "
            Scmd.Parameters.AddWithValue("@point_No", Point_Number)
        End If
        ' Users_ID equals the invoice's Cashier_No through the join, so this keeps one cashier's
        ' sales. -1 skips the filter.
        If CasherID <> -1 Then
            SSql &= " AND (Users.Users_ID = @Users_ID)"
            Scmd.Parameters.AddWithValue("@Users_ID", CasherID)
        End If
        Scmd.CommandText = SSql
        Scmd.CommandTimeout = 360
        SDA.SelectCommand = Scmd
        Dim DTa As New DataTable
        SDA.Fill(DTa)
        Scmd.Dispose()
        sCon.Dispose()
        SDA.Dispose()
        Return DTa
    End Function
    ''' <summary>
    ''' Lists products whose current quantity has reached or dropped below their minimum, with stock
    ''' levels, prices and cost.
    ''' </summary>
    Public Shared Function getLessLimitOfRequestOfProduct() As DataTable
        Dim sCon As New SqlConnection(ConStr)
        Dim Scmd As New SqlCommand
        Dim SDA As New SqlDataAdapter
        Dim SSql As String
        Scmd.Connection = sCon
        ' Category text is built as 'main / sub' in both the A and E description columns.
        ' Tax_Value is scaled by 0.01, so a stored 16 becomes 0.16. Products without a matching
        ' sub-category, tax or main category are dropped by the inner joins.
        SSql = " SELECT      MainCategories.Cat_ADesc +' / '+ SubCategories.Sub_Cat_ADesc as Sub_Cat_ADesc ," _
            & "  MainCategories.Cat_EDesc +' / ' +  SubCategories.Sub_Cat_EDesc as Sub_Cat_EDesc, Products.P_ADesc, Products.P_EDesc ,Products.P_Barcode , Products.P_Price1, Products.P_Price2,  " _
             & "  Products.P_Current_Qnty, Products.P_Min_Qnty, Products.P_Max_Qnty, Products.P_Start_Qty, Products.P_Cost, Products.Product_Quantity, " _
             & "  Tax.Tax_Value * 0.01 AS Tax  " _
             & " FROM         SubCategories INNER JOIN " _
             & " Products ON SubCategories.Sub_Cat_ID = Products.P_SubCat_No INNER JOIN " _
             & " Tax ON Products.P_Tax = Tax.Tax_ID INNER JOIN  " _
             & "  MainCategories ON MainCategories.Cat_ID = SubCategories.Cat_No" _
             & " WHERE     (Products.P_Current_Qnty <= Products.P_Min_Qnty) order by MainCategories.Cat_EDesc"
        ' No CommandTimeout is set, so this query runs under the 30-second ADO.NET default.
        Scmd.CommandText = SSql
        SDA.SelectCommand = Scmd
        Dim DTa As New DataTable
        SDA.Fill(DTa)
        Scmd.Dispose()
        sCon.Dispose()
        SDA.Dispose()
        Return DTa
    End Function
End Class
