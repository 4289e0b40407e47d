#Region "Imports"
Imports System.Web
Imports System.Data
Imports System.Math
Imports System.Object
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Net.Mail
Imports System.IO.Compression
Imports System.Net.Http
Imports POSBuissnes.SharedClass

#End Region

Partial Public Class SalesReportMakerDataAcces

#Region "Reports"

    ''' <summary>
    ''' Returns one row per grouped sales line for till Pno between the start and end moments. The
    ''' net amount is split into tax-rate columns. A Capten_No of -1 means every cashier.
    ''' </summary>
    Public Shared Function printZ2report(StartDate, EndDate, StartTime, EndTime, Capten_No, Pno)

        ' Each call builds its own connection from the shared ConStr, so concurrent report calls
        ' share no connection object. It stays closed here and is opened only while Fill runs.
        Dim cn As New SqlConnection(ConStr)
        ' The command starts with no text or parameters. The SQL is assembled in SqlStr first and
        ' copied into CommandText only after every conditional piece has been appended.
        Dim cmd As New SqlCommand
        ' The adapter only runs the SELECT. It gets the command just before Fill and builds no
        ' insert, update or delete commands, so the returned table cannot be written back through
        ' it.
        Dim da As New SqlDataAdapter
        ' The connection must be bound before Fill. A command with no connection makes Fill throw
        ' an InvalidOperationException before any SQL is sent.
        cmd.Connection = cn


        ' Offer pricing: CONVERT(INT, Qty / OfferQty) is the number of full bundles, each charged
        ' OfferPrice, and the remaining units are charged Sell_Price. The CASE turns a null or
        ' zero OfferQty into divisor 1 with zero bundles, so the division never hits zero.
        Dim SqlStr As String = " SELECT SlaveInv.Inv_No,SlaveInv.Sell_Price, Users.User_Full_Name, " _
            & "MasterInvoice.Sell_Date,MasterInvoice.point_No,MasterInvoice.Cashier_No, " _
             & "SUM((((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price " _
           & "+ ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) " _
            & "* (1 - SlaveInv.Discount_Per))) " _
            & ") AS TotalSellPrice, " _
             & "SUM(CASE tax_per WHEN 0.04 THEN ((((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price " _
             & "+ ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) " _
             & "* (1 - SlaveInv.Discount_Per))) * 0.04) ELSE 0 END) AS 'Tax 4', " _
            & "SUM(CASE tax_per WHEN 0.16 THEN ((((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price " _
             & "+ ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) " _
             & "* (1 - SlaveInv.Discount_Per))) * 0.16) ELSE 0 END) AS ' Tax 16', " _
             & "SUM(CASE tax_per WHEN 0.08 THEN ((((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price " _
             & "+ ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) " _
             & "* (1 - SlaveInv.Discount_Per))) * 0.08) ELSE 0 END) AS ' Tax 8', " _
             & "SUM(CASE tax_per WHEN 0 THEN ((((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price " _
             & "+ ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) " _
             & "* (1 - SlaveInv.Discount_Per)))) ELSE 0 END) AS ' Tax 0', " _
              & "Company_Informations.Comp_AName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone, Company_Informations.Tax_Number, " _
            & "Company_Informations.Tax_Date, Company_Informations.Start_WorkDate " _
            & "FROM SlaveInv INNER JOIN MasterInvoice ON SlaveInv.Inv_No = MasterInvoice.Invoice_No AND MasterInvoice.point_No = SlaveInv.POSNo and MasterInvoice.Company_No=SlaveInv.CompID and MasterInvoice.Branch_No =SlaveInv.BranchNo INNER JOIN Users ON MasterInvoice.Cashier_No = Users.Users_ID and MasterInvoice.Company_No=Users.CompID and MasterInvoice.Branch_No =Users.BranchID INNER JOIN Company_Informations ON Company_Informations.Comp_ID = MasterInvoice.Company_No " _
            & "WHERE (MasterInvoice.Sell_Time >= @StartDate) AND (MasterInvoice.Sell_Time <= @EndDate) " _
            & " AND (MasterInvoice.point_No=@point_No) "

        ' The parameter is added only when the filter text is appended, so the query never names
        ' an unbound @Capten_No.
        If Capten_No <> -1 Then
            ' Appending here, before the Group by text, keeps the cashier test inside the WHERE
            ' clause, and the leading "AND" relies on the previous fragment ending in a space.
            ' Capten_No has no declared type, so the comparison with -1 is resolved at run time
            ' from whatever value the caller passes.
            SqlStr += "AND (MasterInvoice.Cashier_No=@Capten_No) "
            ' AddWithValue takes the parameter's SQL type from the run-time type of Capten_No, so
            ' the value is sent with whatever type the caller supplied.
            cmd.Parameters.AddWithValue("@Capten_No", Capten_No)
        End If

        ' Every column used in the SELECT list outside the SUMs must appear here or SQL Server
        ' rejects the query. Source lines that match in all of these columns come out as a
        ' single row whose amounts are summed.
        SqlStr += " Group by Discount_Per,Service_Per,SlaveInv.Inv_No,SlaveInv.Sell_Price, Users.User_Full_Name, " _
                & "MasterInvoice.Sell_Date,MasterInvoice.point_No,MasterInvoice.Cashier_No,SlaveInv.OfferQty,SlaveInv.Qty," _
                & "SlaveInv.OfferPrice,SlaveInv.Sell_Price,SlaveInv.Tax_Per,Company_Informations.Comp_AName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone, Company_Informations.Tax_Number, " _
                & "Company_Informations.Tax_Date, Company_Informations.Start_WorkDate"

        ' The till filter is unconditional: Pno has no -1 wildcard, so one report covers exactly
        ' one point of sale. Because @point_No appears in the WHERE text in every case, this
        ' parameter must always be added.
        cmd.Parameters.AddWithValue("@point_No", Pno)
        ' A time that trims to ":" counts as no time. The start then falls back to midnight and
        ' the end to 23:59:59, so the whole end date is included.
        If StartTime.ToString.Trim <> ":" Then
            ' Convert.ToDateTime parses with the current culture, so the date and time must arrive
            ' in that culture's format. A string it cannot parse throws before the query runs.
            cmd.Parameters.AddWithValue("@StartDate", Convert.ToDateTime(StartDate & " " & StartTime))
        Else
            ' StartDate is joined to the time as text, so it must become a date string that
            ' Convert.ToDateTime can still read with a time appended. Example: a StartTime of " :
            ' " trims to ":" and lands here, so the range opens at 00:00:00 of StartDate.
            cmd.Parameters.AddWithValue("@StartDate", Convert.ToDateTime(StartDate & " " & "00:00"))
        End If

        ' EndTime is tested separately from StartTime, so one bound can carry a time while the
        ' other falls back to the day edge. For example, StartTime "08:00" with an EndTime of ":"
        ' runs from 08:00 on StartDate to 23:59:59 on EndDate.
        If EndTime.ToString.Trim <> ":" Then
            ' The bound is inclusive and has only the seconds the text gives. Example: EndTime
            ' "18:30" parses to 18:30:00, so a sale stamped 18:30:00 is included but one stamped
            ' 18:30:20 is not.
            cmd.Parameters.AddWithValue("@EndDate", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            ' With both times empty and StartDate equal to EndDate, the range is that single day
            ' from 00:00:00 to 23:59:59.
            cmd.Parameters.AddWithValue("@EndDate", Convert.ToDateTime(EndDate & " " & "23:59:59"))
        End If

        ' CommandText receives the string as it stands at this point, and later changes to SqlStr
        ' would not reach the command. All text must therefore be appended before this line.
        cmd.CommandText = SqlStr
        ' In seconds, so a range may run for up to six minutes before the command is abandoned.
        cmd.CommandTimeout = 360
        ' Despite its name, ds is a DataTable. Fill names its columns from the SELECT aliases
        ' exactly as written, including the leading space in ' Tax 16', ' Tax 8' and ' Tax 0'
        ' ('Tax 4' has none), so callers must look those columns up with the space.
        Dim ds As New DataTable
        ' The Try does not change which exceptions escape; it only wraps the adapter setup and the
        ' Fill call.
        Try

            da.SelectCommand = cmd
            ' Fill opens the closed connection itself and closes it again afterwards, so no
            ' explicit Open is needed.
            da.Fill(ds)
        Catch ex As Exception
            ' A bare Throw rethrows the same exception object with its original stack trace, so
            ' the caller still sees where inside Fill the failure happened.
            Throw
        End Try

        ' Disposal comes after Fill has copied every row into the table, which needs no open
        ' connection, so the returned data stays usable.
        cmd.Dispose()
        ' Fill has already closed the connection it opened, so disposing it here does not
        ' interrupt any work in progress.
        cn.Dispose()
        da.Dispose()
        ' The function declares no return type, so callers receive an Object and must cast it to
        ' DataTable. When no lines match, the table still has its columns but no rows.
        Return ds
    End Function
    ''' <summary>
    ''' Lists purchase lines between the start and end moments. Status 1 rows count positive and
    ''' status 5 rows come out negated, so they subtract when the columns are summed. Here Tax_Per
    ''' is a whole percent (4, 8, 10, 13, 16, 20, 0), unlike the fractions used in printZ2report.
    ''' </summary>
    Public Shared Function printPurTax(StartDate, EndDate, StartTime, EndTime)
        ' This uses the same per-call connection pattern as printZ2report. The query filters only
        ' on purchase status and Sell_Date, with no company, branch or cashier condition, so
        ' purchases of every company in the range are returned, each joined to its own
        ' Company_Informations row.
        Dim cn As New SqlConnection(ConStr)
        ' As in printZ2report, the command text is assigned only once the full UNION ALL string
        ' has been built.
        Dim cmd As New SqlCommand
        Dim da As New SqlDataAdapter
        cmd.Connection = cn
        ' TotalSellPrice includes the service charge but the tax columns are computed without it.
        ' Discount_Per is a fraction. Example: Sell_Price 10, Qty 2, Service_Per 0.10,
        ' Discount_Per 0.05, Tax_Per 16 gives TotalSellPrice 20 * 1.10 * 0.95 = 20.90 and 'Tax 16'
        ' 10 * 0.95 * 2 * 0.16 = 3.04.
        Dim SqlStr As String = "SELECT SlavePurchase.Purchase_No, Users.User_Full_Name, MasterPurchase.Sell_Date, ((SlavePurchase.Sell_Price * SlavePurchase.Qty) * (1 + SlavePurchase.Service_Per)) * (1 - SlavePurchase.Discount_Per) AS TotalSellPrice,  " _
             & "  CASE tax_per WHEN 10 THEN ((sell_price * SlavePurchase.Qty * (1 - SlavePurchase.Discount_Per)) * 0.10) ELSE 0 END AS 'Tax 10' , " _
              & "CASE tax_per WHEN 13 THEN ((sell_price * SlavePurchase.Qty * (1 - SlavePurchase.Discount_Per)) * 0.13) ELSE 0 END AS 'Tax 13' , " _
               & "CASE tax_per WHEN 20 THEN ((sell_price * SlavePurchase.Qty * (1 - SlavePurchase.Discount_Per)) * 0.20) ELSE 0 END AS 'Tax 20' ," _
             & "CASE tax_per WHEN 4 THEN ((sell_price * SlavePurchase.Qty * (1 - SlavePurchase.Discount_Per)) * 0.04) ELSE 0 END AS 'Tax 4', " _
             & "CASE tax_per WHEN 16 THEN ((sell_price * (1 - SlavePurchase.Discount_Per)) * SlavePurchase.Qty * 0.16) ELSE 0 END AS ' Tax 16', " _
             & "CASE tax_per WHEN 8 THEN ((sell_price * (1 - SlavePurchase.Discount_Per)) * SlavePurchase.Qty * 0.08) ELSE 0 END AS ' Tax 8', " _
             & "CASE tax_per WHEN 0 THEN ((sell_price * (1 - SlavePurchase.Discount_Per)) * SlavePurchase.Qty ) ELSE 0 END AS ' Tax 0',  " _
            & "Company_Informations.Comp_AName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone, Company_Informations.Tax_Number, " _
             & "Company_Informations.Tax_Date, Company_Informations.Start_WorkDate " _
             & "FROM SlavePurchase INNER JOIN " _
             & "MasterPurchase ON SlavePurchase.Purchase_No = MasterPurchase.Purchase_No INNER JOIN " _
             & "Users ON MasterPurchase.Cashier_No = Users.Users_ID INNER JOIN " _
             & "Company_Informations ON Company_Informations.Comp_ID = MasterPurchase.Company_No " _
             & "WHERE (MasterPurchase.Purchase_Status_No = 1) " _
             & "AND (MasterPurchase.Sell_Date >= @StartDate) AND " _
             & "(MasterPurchase.Sell_Date <= @EndDate) " _
             & "GROUP BY SlavePurchase.IndexRow, MasterPurchase.Purchase_No, MasterPurchase.Sell_Date, SlavePurchase.Sub_Cat_ID, " _
             & "MasterPurchase.Sell_Date, SlavePurchase.Purchase_No, SlavePurchase.Products_Desc, SlavePurchase.Qty, SlavePurchase.Service_Per, " _
             & "SlavePurchase.Tax_Per, SlavePurchase.Sell_Price, SlavePurchase.Discount_Per, Users.User_Full_Name, Company_Informations.Comp_ID, " _
              & "MasterPurchase.Company_No, Company_Informations.Comp_AName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone, Company_Informations.Tax_Number, " _
             & "Company_Informations.Tax_Date, Company_Informations.Start_WorkDate " _
             & "UNION ALL SELECT SlavePurchase.Purchase_No, Users.User_Full_Name, MasterPurchase.Sell_Date, ((SlavePurchase.Sell_Price * SlavePurchase.Qty) * (1 + SlavePurchase.Service_Per)) * (1 - SlavePurchase.Discount_Per) * -1 AS TotalSellPrice, " _
            & "CASE tax_per WHEN 10 THEN ((sell_price * SlavePurchase.Qty * (1 - SlavePurchase.Discount_Per)) * 0.10) * -1 ELSE 0 END AS 'Tax 10', " _
            & "CASE tax_per WHEN 13 THEN ((sell_price * SlavePurchase.Qty * (1 - SlavePurchase.Discount_Per)) * 0.13) * -1 ELSE 0 END AS 'Tax 13', " _
            & "CASE tax_per WHEN 20 THEN ((sell_price * SlavePurchase.Qty * (1 - SlavePurchase.Discount_Per)) * 0.20) * -1 ELSE 0 END AS 'Tax 20', " _
            & "CASE tax_per WHEN 4 THEN ((sell_price * SlavePurchase.Qty * (1 - SlavePurchase.Discount_Per)) * 0.04) * -1 ELSE 0 END AS 'Tax 4', " _
             & "CASE tax_per WHEN 16 THEN ((sell_price * (1 - SlavePurchase.Discount_Per)) * SlavePurchase.Qty * 0.16) * -1 ELSE 0 END AS ' Tax 16', " _
             & "CASE tax_per WHEN 8 THEN ((sell_price * (1 - SlavePurchase.Discount_Per)) * SlavePurchase.Qty * 0.08) * -1 ELSE 0 END AS ' Tax 8', " _
             & "CASE tax_per WHEN 0 THEN ((sell_price * (1 - SlavePurchase.Discount_Per)) * SlavePurchase.Qty * 0.00) * -1 ELSE 0 END AS ' Tax 0',  " _
             & "Company_Informations.Comp_AName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone, Company_Informations.Tax_Number, " _
             & "Company_Informations.Tax_Date, Company_Informations.Start_WorkDate " _
             & "FROM SlavePurchase INNER JOIN " _
             & "MasterPurchase ON SlavePurchase.Purchase_No = MasterPurchase.Purchase_No INNER JOIN " _
             & "Users ON MasterPurchase.Cashier_No = Users.Users_ID INNER JOIN " _
             & "Company_Informations ON Company_Informations.Comp_ID = MasterPurchase.Company_No " _
             & "WHERE (MasterPurchase.Purchase_Status_No = 5) " _
             & "AND (MasterPurchase.Sell_Date >= @StartDate) AND " _
             & "(MasterPurchase.Sell_Date <= @EndDate) " _
             & "GROUP BY SlavePurchase.IndexRow, MasterPurchase.Purchase_No, MasterPurchase.Sell_Date, SlavePurchase.Sub_Cat_ID, " _
             & "MasterPurchase.Sell_Date, SlavePurchase.Purchase_No, SlavePurchase.Products_Desc, SlavePurchase.Qty, SlavePurchase.Service_Per, " _
             & "SlavePurchase.Tax_Per, SlavePurchase.Sell_Price, SlavePurchase.Discount_Per, Users.User_Full_Name, Company_Informations.Comp_ID, " _
             & "MasterPurchase.Company_No, Company_Informations.Comp_AName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone, Company_Informations.Tax_Number, " _
             & "Company_Informations.Tax_Date, Company_Informations.Start_WorkDate"

        ' Same fallback as printZ2report: ":" means no time, giving midnight for the start and
        ' 23:59:59 for the end.
        If StartTime.ToString.Trim <> ":" Then
            ' Here the bounds are compared with MasterPurchase.Sell_Date, not Sell_Time, so a
            ' start time narrows the range only as far as Sell_Date stores a time of day.
            cmd.Parameters.AddWithValue("@StartDate", Convert.ToDateTime(StartDate & " " & StartTime))
        Else
            ' With no start time the range opens at 00:00 of StartDate, so a Sell_Date on that day
            ' holding only a date is included.
            cmd.Parameters.AddWithValue("@StartDate", Convert.ToDateTime(StartDate & " " & "00:00"))
        End If

        ' EndTime falls back on its own, independently of StartTime, just as in printZ2report.
        If EndTime.ToString.Trim <> ":" Then
            cmd.Parameters.AddWithValue("@EndDate", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            ' With the day-end fallback, any Sell_Date on EndDate from midnight up to 23:59:59
            ' falls inside the range.
            cmd.Parameters.AddWithValue("@EndDate", Convert.ToDateTime(EndDate & " " & "23:59:59"))
        End If

        ' Only @StartDate and @EndDate appear in SqlStr, and each If above binds one of them on
        ' both of its branches, so the command never runs with an unbound parameter. The same two
        ' parameters serve both halves of the UNION ALL.
        cmd.CommandText = SqlStr
        cmd.CommandTimeout = 360
        da.SelectCommand = cmd
        ' The table's column names and order come from the first SELECT of the UNION ALL. The
        ' status 5 half lines up with it by position, so a column added to one half must be added
        ' at the same position in the other.
        Dim ds As New DataTable
        ' No Try block wraps this call, so query and connection errors reach the caller.
        da.Fill(ds)

        ' Disposal runs only after Fill has returned, and by then the DataTable holds its own copy
        ' of every row.
        cmd.Dispose()
        cn.Dispose()
        da.Dispose()
        ' The parentheses around ds have no effect. As in printZ2report, the declared return type
        ' is Object, so callers cast the result to DataTable.
        Return (ds)
    End Function
    ''' <summary>
    ''' Like printPurTax, but amounts come from ITEM_COST and Discount_Per is a whole percent
    ''' divided by 100. Only status 1 purchases are read, in both branches.
    ''' </summary>
    Public Shared Function printPurTaxByInv(StartDate, EndDate, StartTime, EndTime)
        ' This uses the same per-call connection pattern. Only status 1 purchases in the date
        ' range are read, with no company or branch filter, so every company's lines can appear.
        Dim cn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim Whereclause As String = ""

        Dim da As New SqlDataAdapter
        cmd.Connection = cn

        ' Example: ITEM_COST 10, Qty 3, Discount_Per 5, Service_Per 0, Tax_Per 16 gives
        ' TotalSellPrice 10 * 0.95 * 3 = 28.50 and ' Tax 16' 28.50 * 0.16 = 4.56. ' Tax 0' holds
        ' the net amount, not a tax.
        Dim SqlStr As String = "SELECT SlavePurchase.Purchase_No, Users.User_Full_Name, MasterPurchase.Sell_Date, (SlavePurchase.ITEM_COST * (1 + SlavePurchase.Service_Per) * (1 - (SlavePurchase.Discount_Per/ 100))) *" _
             & " SlavePurchase.Qty  AS TotalSellPrice,  " _
            & "   CASE tax_per WHEN 4 THEN ((ITEM_COST * (1 - (SlavePurchase.Discount_Per/100))) * SlavePurchase.Qty * 0.04) ELSE 0 END AS 'Tax 4', " _
             & "   CASE tax_per WHEN 16 THEN ((ITEM_COST * (1 - (SlavePurchase.Discount_Per/ 100 ))) * SlavePurchase.Qty * 0.16) ELSE 0 END AS ' Tax 16', " _
              & "    CASE tax_per WHEN 8 THEN ((ITEM_COST * (1 -  (SlavePurchase.Discount_Per/ 100 ))) * SlavePurchase.Qty * 0.08) ELSE 0 END AS ' Tax 8', " _
              & "   CASE tax_per WHEN 0 THEN ((ITEM_COST * (1 -  (SlavePurchase.Discount_Per/ 100 ))) * SlavePurchase.Qty ) ELSE 0 END AS ' Tax 0',  " _
             & "  CASE tax_per WHEN  10 THEN ((ITEM_COST * (1 -(SlavePurchase.Discount_Per/ 100 ))) * SlavePurchase.Qty * 0.10) ELSE 0 END AS ' Tax 10', " _
            & "  CASE tax_per WHEN  13 THEN ((ITEM_COST * (1 -(SlavePurchase.Discount_Per/ 100 ))) * SlavePurchase.Qty * 0.13) ELSE 0 END AS ' Tax 13', " _
            & "  CASE tax_per WHEN  20 THEN ((ITEM_COST * (1 -(SlavePurchase.Discount_Per/ 100 ))) * SlavePurchase.Qty * 0.20) ELSE 0 END AS ' Tax 20', " _
              & "  Company_Informations.Comp_AName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone, Company_Informations.Tax_Number,  " _
             & "   Company_Informations.Tax_Date, Company_Informations.Start_WorkDate " _
             & "FROM SlavePurchase INNER JOIN " _
             & "MasterPurchase ON SlavePurchase.Purchase_No = MasterPurchase.Purchase_No INNER JOIN " _
             & "    Users ON MasterPurchase.Cashier_No = Users.Users_ID INNER JOIN " _
             & "Company_Informations ON Company_Informations.Comp_ID = MasterPurchase.Company_No " _
             & "    WHERE (MasterPurchase.Purchase_Status_No =1) AND (MasterPurchase.Sell_Date >= @StartDate) AND " _
             & "(MasterPurchase.Sell_Date <= @EndDate)   " _
             & " GROUP BY SlavePurchase.IndexRow, MasterPurchase.Purchase_No, MasterPurchase.Sell_Date, SlavePurchase.Sub_Cat_ID, " _
             & "MasterPurchase.Sell_Date, SlavePurchase.Purchase_No, SlavePurchase.Products_Desc, SlavePurchase.Qty, " _
             & "   SlavePurchase.Service_Per, SlavePurchase.Tax_Per, SlavePurchase.ITEM_COST, SlavePurchase.Discount_Per, Users.User_Full_Name, Company_Informations.Comp_ID, " _
            & "MasterPurchase.Company_No,     Company_Informations.Comp_AName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone, Company_Informations.Tax_Number, " _
            & "Company_Informations.Tax_Date,     Company_Informations.Start_WorkDate " _
            & "UNION ALL SELECT SlavePurchase.Purchase_No, Users.User_Full_Name, MasterPurchase.Sell_Date, " _
            & "((SlavePurchase.ITEM_COST) * (1 + SlavePurchase.Service_Per) *     (1 - (SlavePurchase.Discount_Per/ 100)))  " _
            & " * SlavePurchase.Qty * 0 AS TotalSellPrice,  " _
           & "  CASE tax_per WHEN 4 THEN ((ITEM_COST  * (1 - (SlavePurchase.Discount_Per/ 100 ))) * SlavePurchase.Qty * 0.04) * 0 ELSE 0 END AS 'Tax 4', " _
           & "  CASE tax_per WHEN 0 THEN ((ITEM_COST * (1 - (SlavePurchase.Discount_Per/ 100 ))) * SlavePurchase.Qty * 0.00) * 0 ELSE 0 END AS ' Tax 0',  " _
            & "    CASE tax_per WHEN 16 THEN ((ITEM_COST * (1 - (SlavePurchase.Discount_Per/ 100 ))) * SlavePurchase.Qty * 0.16) * 0 ELSE 0 END AS ' Tax 16', " _
           & "   CASE tax_per  WHEN 8 THEN ((ITEM_COST * (1 - (SlavePurchase.Discount_Per/ 100 ))) * SlavePurchase.Qty * 0.08) * 0 ELSE 0 END AS ' Tax 8', " _
             & "  CASE tax_per WHEN 10 THEN ((ITEM_COST * (1 - (SlavePurchase.Discount_Per/ 100 ))) * SlavePurchase.Qty * 0.10) * 0 ELSE 0 END AS ' Tax 10', " _
              & "  CASE tax_per WHEN  13 THEN ((ITEM_COST * (1 - (SlavePurchase.Discount_Per/ 100 ))) * SlavePurchase.Qty * 0.13)* 0 ELSE 0 END AS ' Tax 13', " _
              & "  CASE tax_per WHEN  20 THEN ((ITEM_COST * (1 - (SlavePurchase.Discount_Per/ 100 ))) * SlavePurchase.Qty * 0.20)* 0 ELSE 0 END AS ' Tax 20', " _
           & "  Company_Informations.Comp_AName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone, Company_Informations.Tax_Number, " _
             & "Company_Informations.Tax_Date, Company_Informations.Start_WorkDate " _
             & "FROM SlavePurchase INNER JOIN " _
             & "    MasterPurchase ON SlavePurchase.Purchase_No = MasterPurchase.Purchase_No INNER JOIN " _
             & "Users ON MasterPurchase.Cashier_No = Users.Users_ID INNER JOIN " _
             & "Company_Informations ON     Company_Informations.Comp_ID = MasterPurchase.Company_No " _
             & "WHERE (MasterPurchase.Purchase_Status_No =1) AND (MasterPurchase.Sell_Date >= @StartDate) AND " _
             & "(MasterPurchase.Sell_Date <= @EndDate)     " _
             & "GROUP BY SlavePurchase.IndexRow, MasterPurchase.Purchase_No, MasterPurchase.Sell_Date, SlavePurchase.Sub_Cat_ID, " _
             & "MasterPurchase.Sell_Date, SlavePurchase.Purchase_No, SlavePurchase.Products_Desc, SlavePurchase.Qty,     " _
             & "SlavePurchase.Service_Per, SlavePurchase.Tax_Per, SlavePurchase.ITEM_COST, SlavePurchase.Discount_Per, Users.User_Full_Name, Company_Informations.Comp_ID, " _
              & "MasterPurchase.Company_No,    Company_Informations.Comp_AName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone, Company_Informations.Tax_Number, " _
             & "Company_Informations.Tax_Date, Company_Informations.Start_WorkDate "
        ' Same fallback as printZ2report: ":" means no time, giving midnight for the start and
        ' 23:59:59 for the end.
        If StartTime.ToString.Trim <> ":" Then
            ' Both halves of the UNION ALL use the same status test and these two parameters, so a
            ' line qualifies for the second half exactly when it qualifies for the first.
            cmd.Parameters.AddWithValue("@StartDate", Convert.ToDateTime(StartDate & " " & StartTime))
        Else
            cmd.Parameters.AddWithValue("@StartDate", Convert.ToDateTime(StartDate & " " & "00:00"))
        End If

        If EndTime.ToString.Trim <> ":" Then
            cmd.Parameters.AddWithValue("@EndDate", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            cmd.Parameters.AddWithValue("@EndDate", Convert.ToDateTime(EndDate & " " & "23:59:59"))
        End If

        ' The query text holds no caller input. The parsed dates reach the server as typed
        ' DateTime parameters, so the culture matters only when parsing here on the client.
        cmd.CommandText = SqlStr
        ' 360 seconds is twelve times the 30-second default, allowing long date ranges to finish.
        cmd.CommandTimeout = 360
        da.SelectCommand = cmd
        ' The second half of the UNION ALL multiplies every amount by 0, so its rows add nothing
        ' to any column total. The column names come from the first half.
        Dim ds As New DataTable
        ' Errors from Fill are not caught here and propagate to the caller.
        da.Fill(ds)

        ' As in the other reports, disposal follows Fill, and the rows already copied into the
        ' table are not affected.
        cmd.Dispose()
        cn.Dispose()
        da.Dispose()
        ' The result is returned as an Object holding a DataTable whose amount columns, with ' Tax
        ' 0' holding the net value, are summed by whatever consumes it.
        Return (ds)
    End Function
#End Region


End Class
