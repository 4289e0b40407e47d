Imports System.Data.SqlClient
Imports POSBuissnes.SharedModule

Partial Public Class SalesReportMakerDataAcces

    ''' <summary>
    ''' The parameters and result are late-bound Object values. Callers get a DataTable back.
    ''' </summary>
    Public Shared Function printNetTaxReport(ByVal StartDate, ByVal EndDate)
        ' Builds one row per line item from four sources joined by UNION ALL and bounds them by
        ' the caller's two values as an inclusive date range. No part of the query filters by
        ' company or branch, so rows for every company reached through Company_Informations
        ' appear. TotalSellPrice is Sell_Price * Qty * (1 + Service_Per) * (1 - Discount_Per):
        ' price 10, Qty 2, service 0.1 and discount 0.05 give 20 * 1.1 = 22, then 22 * 0.95 =
        ' 20.9. That value is negated in the returns part and in the status 1 purchase part.
        Dim sqlConn As New SqlConnection(ConStr)
        ' Each tax column is price * (1 - Discount_Per) * Qty * rate, so service is left out of
        ' the base. Price 10, discount 0.05 and Qty 2 at rate 0.16 give 9.5 * 2 * 0.16 = 3.04 in '
        ' Tax 16' and 0 in the other two tax columns. A line whose rate matches none of the three
        ' cases adds nothing to any tax column but still adds its TotalSellPrice.
        Dim sqlCmd As New SqlCommand
        ' In the sales and return parts tax_per is matched against 0.04, 0.16 and 0.08, while the
        ' purchase parts match it against 4, 16 and 8. All four parts multiply by the fractional
        ' rate, so a purchase line reaches a tax column only when its stored tax_per equals one of
        ' those whole numbers.
        Dim sqlDa As New SqlDataAdapter
        ' The sales and return parts filter dates in HAVING on grouped columns, and the purchase
        ' parts filter in WHERE before grouping. Both keep rows whose date lies between the two
        ' parameters, ends included.
        sqlCmd.Connection = sqlConn
        ' The four UNION ALL parts are sales (positive), returns (negated), purchases with status
        ' 1 (negated) and purchases with status 5 (positive). Column names come from the first
        ' SELECT, including the leading space in ' Tax 16' and ' Tax 8', so readers of the table
        ' must use those exact names.
        Dim sql As String = " SELECT     SlaveInv.Inv_No, Users.User_Full_Name, MasterInvoice.Sell_Date, " &
                            "((SlaveInv.Sell_Price * SlaveInv.Qty) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per) " &
                            "                  AS TotalSellPrice, CASE tax_per WHEN 0.04 THEN ((sell_price * SlaveInv.Qty *" &
                            " (1 - SlaveInv.Discount_Per)) * 0.04) ELSE 0 END AS 'Tax 4',  " &
                            "                   CASE tax_per WHEN 0.16 THEN ((sell_price * (1 - SlaveInv.Discount_Per)) *" &
                            " SlaveInv.Qty * 0.16) ELSE 0 END AS ' Tax 16',CASE tax_per WHEN 0.08 THEN ((sell_price * (1 - " &
                            "SlaveInv.Discount_Per)) * SlaveInv.Qty * 0.08) ELSE 0 END AS ' Tax 8', Company_Informations.Comp_AName, " &
                            "                    Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, " &
                            "Company_Informations.Comp_Phone, Company_Informations.Tax_Number,  " &
                            "                    Company_Informations.Tax_Date, Company_Informations.Start_WorkDate   FROM         " &
                            "SlaveInv INNER JOIN  " &
                            "                  MasterInvoice ON SlaveInv.Inv_No = MasterInvoice.Invoice_No INNER JOIN  " &
                            "                    Users ON MasterInvoice.Cashier_No = Users.Users_ID INNER JOIN  " &
                            "                    Company_Informations ON Company_Informations.Comp_ID = MasterInvoice.Company_No  " &
                            " GROUP BY SlaveInv.IndexRow, MasterInvoice.Invoice_No,MasterInvoice.Sell_Date, SlaveInv.Sub_Cat_ID, MasterInvoice.Sell_Date, " &
                            "SlaveInv.Inv_No, SlaveInv.Ptoducts_Desc, SlaveInv.Qty, SlaveInv.Service_Per,  " &
                            "                    SlaveInv.Tax_Per, SlaveInv.Sell_Price, SlaveInv.Discount_Per, " &
                            "Users.User_Full_Name, Company_Informations.Comp_ID, MasterInvoice.Company_No,  " &
                            "                    Company_Informations.Comp_AName, Company_Informations.Comp_ShortName, " &
                            "Company_Informations.Comp_Address, Company_Informations.Comp_Phone,  " &
                            "                    Company_Informations.Tax_Number, Company_Informations.Tax_Date, " &
                            "Company_Informations.Start_WorkDate HAVING      (MasterInvoice.Sell_Date >= @StartDate) AND " &
                            "(MasterInvoice.Sell_Date <= @EndDate) UNION ALL" &
                            " SELECT SlaveReturnsProduct.Slave_No , Users.User_Full_Name, MasterReturnsProduct.Return_Date , " &
                            "((SlaveReturnsProduct.Sell_Price * SlaveReturnsProduct.Qty) * (1 + SlaveReturnsProduct.Service_Per)) * " &
                            "(1 - SlaveReturnsProduct.Discount_Per) * -1 AS TotalSellPrice, CASE tax_per" &
                            " WHEN 0.04 THEN ((sell_price * SlaveReturnsProduct.Qty * (1 - SlaveReturnsProduct.Discount_Per)) * " &
                            "0.04) * -1 ELSE 0 END AS 'Tax 4', CASE tax_per WHEN 0.16 THEN ((sell_price * (1 - SlaveReturnsProduct." &
                            "Discount_Per)) * SlaveReturnsProduct.Qty * 0.16) * -1 ELSE 0 END AS ' Tax 16', CASE tax_per WHEN 0.08 " &
                            "THEN ((sell_price * (1 - SlaveReturnsProduct.Discount_Per)) * SlaveReturnsProduct.Qty * 0.08) * -1 ELSE " &
                            "0 END AS ' Tax 8', Company_Informations.Comp_AName, Company_Informations.Comp_ShortName, " &
                            "Company_Informations.Comp_Address, Company_Informations.Comp_Phone, Company_Informations.Tax_Number, " &
                            "Company_Informations.Tax_Date, Company_Informations.Start_WorkDate" &
                            " FROM SlaveReturnsProduct INNER JOIN MasterReturnsProduct  ON SlaveReturnsProduct.Slave_No =" &
                            " MasterReturnsProduct.Master_No INNER JOIN Users ON MasterReturnsProduct.Cashier_No = Users.Users_ID " &
                            "INNER JOIN Company_Informations ON Company_Informations.Comp_ID = MasterReturnsProduct.Company_No " &
                            "GROUP BY SlaveReturnsProduct.IndexRow, MasterReturnsProduct.Master_No, MasterReturnsProduct.Return_Date, SlaveReturnsProduct.Sub_Cat_ID" &
                            ", MasterReturnsProduct.Return_Date, SlaveReturnsProduct.Slave_No , SlaveReturnsProduct.Ptoducts_Desc, " &
                            "SlaveReturnsProduct.Qty, SlaveReturnsProduct.Service_Per, SlaveReturnsProduct.Tax_Per, SlaveReturnsProduct." &
                            "Sell_Price, SlaveReturnsProduct.Discount_Per, Users.User_Full_Name, Company_Informations.Comp_ID, " &
                            "MasterReturnsProduct.Company_No, Company_Informations.Comp_AName, Company_Informations.Comp_ShortName," &
                            " Company_Informations.Comp_Address, Company_Informations.Comp_Phone, Company_Informations.Tax_Number," &
                            " Company_Informations.Tax_Date, Company_Informations.Start_WorkDate" &
                            " HAVING (MasterReturnsProduct.Return_Date >= @StartDate) AND" &
                            " (MasterReturnsProduct.Return_Date <= @EndDate) UNION ALL" &
                            " SELECT SlavePurchase.Purchase_No, Users.User_Full_Name, MasterPurchase.Sell_Date, ((SlavePurchase.Sell_Price * " &
                            "SlavePurchase.Qty) * (1 + SlavePurchase.Service_Per)) * (1 - SlavePurchase.Discount_Per) * -1 AS TotalSellPrice," &
                            " CASE tax_per WHEN 4 THEN ((sell_price * SlavePurchase.Qty * (1 - SlavePurchase.Discount_Per)) * 0.04) * -1 ELSE 0" &
                            " END AS 'Tax 4', CASE tax_per WHEN 16 THEN ((sell_price * (1 - SlavePurchase.Discount_Per)) * SlavePurchase.Qty * " &
                            "0.16) * -1 ELSE 0 END AS ' Tax 16', CASE tax_per WHEN 8 THEN ((sell_price * (1 - SlavePurchase.Discount_Per)) " &
                            "* SlavePurchase.Qty * 0.08) * -1 ELSE 0 END AS ' Tax 8', Company_Informations.Comp_AName, " &
                            "Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone, " &
                            "Company_Informations.Tax_Number, Company_Informations.Tax_Date, Company_Informations.Start_WorkDate" &
                            " FROM SlavePurchase INNER JOIN MasterPurchase ON SlavePurchase.Purchase_No = MasterPurchase.Purchase_No INNER" &
                            " JOIN Users ON MasterPurchase.Cashier_No = Users.Users_ID INNER JOIN Company_Informations ON Company_Informations." &
                            "Comp_ID = MasterPurchase.Company_No" &
                            " WHERE (MasterPurchase.Purchase_Status_No = 1) AND (MasterPurchase.Sell_Date >= @StartDate)" &
                            " AND (MasterPurchase.Sell_Date <= @EndDate)" &
                            " GROUP BY SlavePurchase.IndexRow, MasterPurchase.Purchase_No, MasterPurchase.Sell_Date, SlavePurchase.Sub_Cat_ID, MasterPurchase.Sell_Date," &
                            " SlavePurchase.Purchase_No, SlavePurchase.Products_Desc, SlavePurchase.Qty, SlavePurchase.Service_Per," &
                            " SlavePurchase.Tax_Per, SlavePurchase.Sell_Price, SlavePurchase.Discount_Per, Users.User_Full_Name, " &
                            "Company_Informations.Comp_ID, MasterPurchase.Company_No, Company_Informations.Comp_AName," &
                            " Company_Informations.Comp_ShortName, Company_Informations.Comp_Address," &
                            " Company_Informations.Comp_Phone, Company_Informations.Tax_Number, Company_Informations.Tax_Date," &
                            " Company_Informations.Start_WorkDate" &
                            " UNION ALL SELECT SlavePurchase.Purchase_No, Users.User_Full_Name, MasterPurchase.Sell_Date, ((SlavePurchase.Sell_Price *" &
                            " SlavePurchase.Qty) * (1 + SlavePurchase.Service_Per)) * (1 - SlavePurchase.Discount_Per)  AS TotalSellPrice, " &
                            "CASE tax_per WHEN 4 THEN ((sell_price * SlavePurchase.Qty * (1 - SlavePurchase.Discount_Per)) * 0.04)  ELSE 0 " &
                            "END AS 'Tax 4', CASE tax_per WHEN 16 THEN ((sell_price * (1 - SlavePurchase.Discount_Per)) * SlavePurchase.Qty * " &
                            "0.16)  ELSE 0 END AS ' Tax 16', CASE tax_per WHEN 8 THEN ((sell_price * (1 - SlavePurchase.Discount_Per)) * " &
                            "SlavePurchase.Qty * 0.08)  ELSE 0 END AS ' Tax 8', Company_Informations.Comp_AName, Company_Informations." &
                            "Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone, Company_Informations." &
                            "Tax_Number, Company_Informations.Tax_Date, Company_Informations.Start_WorkDate FROM SlavePurchase INNER JOIN " &
                            "MasterPurchase ON SlavePurchase.Purchase_No = MasterPurchase.Purchase_No INNER JOIN Users ON MasterPurchase.Cashier_No = " &
                            "Users.Users_ID INNER JOIN Company_Informations ON Company_Informations.Comp_ID = MasterPurchase.Company_No" &
                            " WHERE (MasterPurchase.Purchase_Status_No = 5) AND (MasterPurchase.Sell_Date >= @StartDate)" &
                            " AND (MasterPurchase.Sell_Date <= @EndDate)" &
                            " GROUP BY SlavePurchase.IndexRow, MasterPurchase.Purchase_No, MasterPurchase.Sell_Date, SlavePurchase.Sub_Cat_ID," &
                            " MasterPurchase.Sell_Date, SlavePurchase.Purchase_No, SlavePurchase.Products_Desc, SlavePurchase.Qty," &
                            " SlavePurchase.Service_Per, SlavePurchase.Tax_Per, SlavePurchase.Sell_Price, SlavePurchase.Discount_Per," &
                            " Users.User_Full_Name, Company_Informations.Comp_ID, MasterPurchase.Company_No, Company_Informations.Comp_AName," &
                            " Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone," &
                            " Company_Informations.Tax_Number, Company_Informations.Tax_Date, Company_Informations.Start_WorkDate"


        ' CDate throws if either argument cannot be read as a date, before any query runs.
        sqlCmd.Parameters.AddWithValue("@StartDate", CDate(StartDate))
        ' CDate keeps any time the text carries, and a bare date becomes midnight. With a
        ' date-only EndDate, a Sell_Date later that same day falls outside the range if the column
        ' stores times.
        sqlCmd.Parameters.AddWithValue("@EndDate", CDate(EndDate))
        ' Adding the parameters before setting the text does not matter, because parameters are
        ' matched by name when the command runs.
        sqlCmd.CommandText = sql
        ' This is in seconds, so the query may run for up to six minutes before it times out.
        sqlCmd.CommandTimeout = 360
        ' The adapter is given only this select command, so it reads rows but has no commands to
        ' write changes back.
        sqlDa.SelectCommand = sqlCmd
        ' Fill adds one column per name in the first SELECT's list. The rows come in no set order,
        ' because the query has no ORDER BY.
        Dim dt As New DataTable
        ' Fill opens the closed connection itself and closes it again when done.
        sqlDa.Fill(dt)


        ' These disposals run only after Fill returns. If Fill throws, the exception goes to the
        ' caller and they are skipped.
        sqlCmd.Dispose()
        sqlConn.Dispose()
        sqlDa.Dispose()
        ' The caller owns the returned DataTable, which holds its rows independently of the
        ' command, connection and adapter disposed above.
        Return dt

    End Function


    ''' <summary>
    ''' Returns P_ADesc, P_Current_Qnty, P_EDesc and P_ID for products of the given company and
    ''' branch whose P_ID and P_Barcode both equal a Barcod_Altrat in Altratv_item_of_prodact for
    ''' that company and branch. The subquery is compared with "=", so SQL Server raises an error if
    ''' it yields more than one row for a product. If it yields none, the comparison is NULL and the
    ''' product is left out.
    ''' </summary>
    Public Shared Function PrintAlternativeItema(ByVal CompID, ByVal BranchID) As DataTable
        Dim SqlConn As New SqlConnection(ConStr)
        Dim SqlCmd As New SqlCommand
        Dim Isrepeated As Boolean = False
        ' The table is filled outside the Try and handed back as is, so an empty table means no
        ' product matched.
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter
        ' The connection stays closed here. Fill opens it for the query and closes it afterwards,
        ' because it was closed when Fill began.
        SqlCmd.Connection = SqlConn
        ' The product row must have both P_ID and P_Barcode equal to a Barcod_Altrat of the same
        ' company and branch. DISTINCT drops repeated product rows.
        SqlCmd.CommandText = "SELECT DISTINCT P_ADesc, P_Current_Qnty, P_EDesc, P_ID" &
                    " FROM Products WHERE  CompID=@CompID and BranchID = @BranchID and   (P_ID =(SELECT     Barcod_Altrat  FROM Altratv_item_of_prodact WHERE  " &
                             "Altratv_item_of_prodact.CompID =@CompID AND BranchID = @BranchID AND  (Products.P_Barcode = Barcod_Altrat))) "
        ' The same @CompID and @BranchID values drive the outer filter on Products and the filter
        ' inside the subquery, so a product and its matching alternate row always share one
        ' company and branch.
        SqlCmd.Parameters.AddWithValue("@CompID", CompID)
        SqlCmd.Parameters.AddWithValue("@BranchID", BranchID)
        da.SelectCommand = SqlCmd
        ' Fill runs outside the Try, so a query failure reaches the caller and the Finally does
        ' not run for it.
        da.Fill(dt)
        Try

            ' Return fixes the result before the Finally runs, so the Finally cannot change what
            ' the caller receives.
            Return dt


        Catch ex As Exception

        Finally
            ' The state check lets the Finally close the connection only if something left it
            ' open. After a normal Fill it is already closed, and nothing happens.
            If SqlConn.State = ConnectionState.Open Then
                SqlConn.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' The time arguments may be ":" to mean no time.
    ''' </summary>
    Public Shared Function dtAllInformationForSolleLix(ByVal StartDate, ByVal EndDate, ByVal StartTime, ByVal EndTime,
                                                         ByVal CompID, ByVal BranchID)
        ' Returns one row per invoice line of the given company and branch in the range, and
        ' splits the line's value into category columns by Sub_Cat_ID and description prefix.
        ' Sub_Cat_ID 1 to 4 go to Pretzel, 5 and 6 to Drinks, 7 to DIPS, and 8 or a *C prefix to
        ' Others. Each has a WithDiscount twin for lines matching 'DA_%' or '*D_%'. A line with
        ' any other Sub_Cat_ID and no *C prefix fills none of these columns.
        Dim sqlConn As New SqlConnection(ConStr)
        ' The plain Pretzel, Drinks and DIPS values are Qty * Sell_Price with no discount applied,
        ' while Others and every WithDiscount column multiply by (1 - Discount_Per). Example: a
        ' Sub_Cat_ID 5 line whose description starts with DA plus one more character, with Qty 3,
        ' price 2 and discount 0.25, puts 6 * 0.75 = 4.5 in Drinks_WithDiscount and 6 * 0.25 = 1.5
        ' into DISCOUNT.
        Dim sqlCmd As New SqlCommand
        ' On the first row of each Sell_Date and Item_Barcode pair, ordered by invoice number,
        ' DISCOUNT also adds the summed value of returns of that barcode in the branch whose
        ' Return_Date equals the Sell_Date exactly. That return value is Qty * Sell_Price * (1 +
        ' Service_Per) * (1 - Discount_Per), without tax. Later rows of the pair get only their
        ' own discount amount, so each day's returns for a barcode count once. ROW_NUMBER is
        ' worked out after HAVING, so only rows of the chosen company, branch and range take part
        ' in the numbering.
        Dim sqlDa As New SqlDataAdapter
        ' The tax columns use the same base as the net tax report, price * (1 - Discount_Per) *
        ' Qty * rate, but only for rates 0.04 and 0.16. This query has no 8 percent column.
        sqlCmd.Connection = sqlConn
        ' In these LIKE patterns the underscore is a one-character wildcard, so 'DA_%' matches any
        ' description starting with DA and followed by at least one character, and '*D_%' does the
        ' same after *D. Such lines count as discounted. A description starting with *C moves the
        ' line to Others whatever its Sub_Cat_ID.
        Dim sql As String = "SELECT     MasterInvoice.Sell_Date, CASE WHEN (SlaveInv.Ptoducts_Desc NOT LIKE '*C%') AND (SlaveInv.Ptoducts_Desc NOT LIKE 'DA_%') AND " &
                  "  (SlaveInv.Ptoducts_Desc NOT LIKE '*D_%') AND (SlaveInv.Sub_Cat_ID = 1 OR  " &
                  " SlaveInv.Sub_Cat_ID = 2 OR  " &
                  " SlaveInv.Sub_Cat_ID = 3 OR  " &
                  " SlaveInv.Sub_Cat_ID = 4) THEN (SlaveInv.Qty * SlaveInv.Sell_Price) ELSE 0 END AS 'Pretzel', CASE " &
                  "WHEN (SlaveInv.Ptoducts_Desc NOT LIKE '*C%') AND  " &
                  " ((SlaveInv.Ptoducts_Desc LIKE 'DA_%') OR  " &
                  " (SlaveInv.Ptoducts_Desc LIKE '*D_%')) AND (SlaveInv.Sub_Cat_ID = 1 OR  " &
                  " SlaveInv.Sub_Cat_ID = 2 OR  " &
                  " SlaveInv.Sub_Cat_ID = 3 OR  " &
                  " SlaveInv.Sub_Cat_ID = 4) THEN ((SlaveInv.Qty * SlaveInv.Sell_Price) * (1 - SlaveInv.Discount_Per)) ELSE 0 END AS 'Pretzel_WithDisscount',   " &
                  " CASE WHEN (SlaveInv.Sub_Cat_ID = 5 OR  " &
                  " SlaveInv.Sub_Cat_ID = 6) AND (SlaveInv.Ptoducts_Desc NOT LIKE '*C%') AND (SlaveInv.Ptoducts_Desc NOT LIKE 'DA_%') AND  " &
                  " (SlaveInv.Ptoducts_Desc NOT LIKE '*D_%') THEN (SlaveInv.Qty * SlaveInv.Sell_Price) ELSE 0 END AS 'Drinks', CASE " &
                  "WHEN (SlaveInv.Sub_Cat_ID = 5 OR  " &
                  " SlaveInv.Sub_Cat_ID = 6) AND (SlaveInv.Ptoducts_Desc NOT LIKE '*C%') AND ((SlaveInv.Ptoducts_Desc LIKE 'DA_%') OR  " &
                  " (SlaveInv.Ptoducts_Desc LIKE '*D_%')) THEN ((SlaveInv.Qty * SlaveInv.Sell_Price) * (1 - SlaveInv.Discount_Per)) ELSE 0 END AS 'Drinks_WithDiscount',   " &
                  " CASE WHEN SlaveInv.Sub_Cat_ID = 7 AND (SlaveInv.Ptoducts_Desc NOT LIKE '*C%') AND (SlaveInv.Ptoducts_Desc NOT LIKE 'DA_%') AND  " &
                  " (SlaveInv.Ptoducts_Desc NOT LIKE '*D_%') THEN (SlaveInv.Qty * SlaveInv.Sell_Price) ELSE 0 END AS 'DIPS', CASE " &
                  "WHEN SlaveInv.Sub_Cat_ID = 7 AND  " &
                  " (SlaveInv.Ptoducts_Desc NOT LIKE '*C%') AND (SlaveInv.Ptoducts_Desc LIKE 'DA_%' OR  " &
                  " SlaveInv.Ptoducts_Desc LIKE '*D_%') THEN ((SlaveInv.Qty * SlaveInv.Sell_Price) * (1 - SlaveInv.Discount_Per)) ELSE 0 END AS 'DIPS_WithDiscount',  " &
                  " CASE WHEN (SlaveInv.Ptoducts_Desc NOT LIKE 'DA_%') AND (SlaveInv.Ptoducts_Desc NOT LIKE '*D_%') AND (SlaveInv.Sub_Cat_ID = 8 OR  " &
                  " SlaveInv.Ptoducts_Desc LIKE '*C%') THEN ((SlaveInv.Qty * SlaveInv.Sell_Price) * (1 - SlaveInv.Discount_Per)) ELSE 0 END AS 'Others',  " &
                  " CASE WHEN ((SlaveInv.Ptoducts_Desc LIKE 'DA_%') OR  " &
                  " (SlaveInv.Ptoducts_Desc LIKE '*D_%')) AND (SlaveInv.Sub_Cat_ID = 8 OR  " &
                  " SlaveInv.Ptoducts_Desc LIKE '*C%') THEN ((SlaveInv.Qty * SlaveInv.Sell_Price) * (1 - SlaveInv.Discount_Per)) ELSE 0 END AS 'Others_WithDiscount',   " &
                  " CASE WHEN (SlaveInv.Ptoducts_Desc LIKE 'DA_%' OR  " &
                  " SlaveInv.Ptoducts_Desc LIKE '*D_%') AND (SlaveInv.Ptoducts_Desc NOT LIKE '*C%') THEN ((SlaveInv.Qty * SlaveInv.Sell_Price) * (SlaveInv.Discount_Per))   " &
                  "ELSE 0 END + CASE WHEN ROW_NUMBER() OVER (PARTITION BY MasterInvoice.Sell_Date, SlaveInv.Item_Barcode ORDER BY MasterInvoice.Invoice_No) = 1 THEN " &
                  " ISNULL((SELECT     SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)))  " &
                  "                    * (1 - SlaveReturnsProduct.Discount_Per)) AS TotalReturnsValue " &
                  "                    FROM SlaveReturnsProduct " & vbCrLf &
                  "  INNER JOIN  MasterReturnsProduct ON SlaveReturnsProduct.Slave_No = MasterReturnsProduct.Master_No and SlaveReturnsProduct.BranchNo = MasterReturnsProduct.Branch_No  " &
                  "                  WHERE (MasterReturnsProduct.Return_Date >= @StartDate) and   MasterReturnsProduct.Branch_No =@BranchID" & vbCrLf &
                  "   AND (MasterReturnsProduct.Return_Date <= @EndDate) " & vbCrLf &
                  "   AND (MasterReturnsProduct.Return_Date = MasterInvoice.Sell_Date ) " & vbCrLf &
                  "   AND (SlaveReturnsProduct.Item_Barcode  = SlaveInv.Item_Barcode )" &
                  "                    GROUP BY MasterReturnsProduct.Return_Date),0) ELSE 0 END" &
                  "  AS 'DISCOUNT', SlaveInv.Ptoducts_Desc, SlaveInv.Qty, SlaveInv.Tax_Per, SlaveInv.Discount_Per, SlaveInv.Sell_Price, SlaveInv.Service_Per,  " &
                  "  CASE tax_per WHEN 0.04 THEN ((sell_price * SlaveInv.Qty * (1 - SlaveInv.Discount_Per)) * 0.04) ELSE 0 END AS 'Tax 4',  " &
                  "  CASE tax_per WHEN 0.16 THEN ((sell_price * (1 - SlaveInv.Discount_Per)) * SlaveInv.Qty * 0.16) ELSE 0 END AS ' Tax 16', SlaveInv.Inv_No " &
                  " FROM SlaveInv " & vbCrLf &
                  "INNER JOIN  MasterInvoice ON SlaveInv.Inv_No = MasterInvoice.Invoice_No and MasterInvoice.Company_No =SlaveInv.CompID  and MasterInvoice.Branch_No = SlaveInv.BranchNo  " &
                  "GROUP BY SlaveInv.IndexRow, MasterInvoice.Invoice_No, SlaveInv.Sub_Cat_ID, MasterInvoice.Sell_Date, SlaveInv.Inv_No, SlaveInv.Ptoducts_Desc, SlaveInv.Qty, SlaveInv.Service_Per,  " &
                  " SlaveInv.Tax_Per, SlaveInv.Sell_Price, SlaveInv.Discount_Per ,SlaveInv.Item_Barcode HAVING      (MasterInvoice.Sell_Date >= @StartDate) AND (MasterInvoice.Sell_Date <= @EndDate) and MasterInvoice.Company_No = @CompID " &
                  " and MasterInvoice.Branch_No = @BranchID  ORDER BY MasterInvoice.Invoice_No"
        ' Both parameters are used in the main query and again in the returns subquery.
        sqlCmd.Parameters.AddWithValue("@CompID", CompID)
        ' The returns subquery filters on Branch_No only and has no company condition, so returns
        ' with that branch number are summed whatever their company.
        sqlCmd.Parameters.AddWithValue("@BranchID", BranchID)
        ' After trimming, a time of ":" counts as no time entered, so the start falls back to
        ' midnight of StartDate.
        If StartTime.ToString.Trim <> ":" Then
            ' The date and time are joined as text and parsed with the current culture, so both
            ' parts must be in a form that culture accepts, or Convert.ToDateTime throws.
            sqlCmd.Parameters.AddWithValue("@StartDate", Convert.ToDateTime(StartDate & " " & StartTime))
        Else
            ' @StartDate and @EndDate here carry both date and time, and the same values bound the
            ' returns subquery. Returns outside the time window are therefore left out of
            ' DISCOUNT, even on the invoice's own day.
            sqlCmd.Parameters.AddWithValue("@StartDate", Convert.ToDateTime(StartDate & " 00:00:00"))
        End If

        ' Without an end time, the range stops at 23:59:59 of EndDate.
        If EndTime.ToString.Trim <> ":" Then
            ' A given end time is used as entered, and the comparison is inclusive, so an end time
            ' of 18:00 keeps a sale stamped exactly at 18:00.
            sqlCmd.Parameters.AddWithValue("@EndDate", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            sqlCmd.Parameters.AddWithValue("@EndDate", Convert.ToDateTime(EndDate & " 23:59:59"))
        End If

        sqlCmd.CommandText = sql
        sqlCmd.CommandTimeout = 360
        sqlDa.SelectCommand = sqlCmd
        Dim dt As New DataTable
        ' Rows come back ordered by Invoice_No only. Lines of one invoice therefore sit together,
        ' but their order within the invoice is not fixed.
        sqlDa.Fill(dt)


        ' As in the net tax report, these run only when Fill succeeds. A failure in Fill, or in
        ' the date conversions above, goes straight to the caller.
        sqlCmd.Dispose()
        sqlConn.Dispose()
        sqlDa.Dispose()
        Return dt
    End Function


End Class
