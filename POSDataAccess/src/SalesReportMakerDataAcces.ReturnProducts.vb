' Reads point-of-sale return data and daily sales totals from SQL Server into DataTables for
' reports. Each shared function builds its SELECT text, sometimes choosing among fixed variants
' and appending optional AND filters. It binds each value through named parameters and fills a new
' DataTable through a SqlDataAdapter on a new connection from ConStr(). dtAllMasterReturnProducts
' lists return headers with their totals, and dtAllSlaveReturnProducts lists the lines of one
' header, found by its Master_No and point number, so a caller can go from a header row to its
' detail rows. dtAllReturnProductsForReport gives flat line rows for a printed report, and
' GetSalesByDate nets returns out of per-day sales, cost and profit. The functions keep only local
' state between calls.
Imports System.Data.SqlClient
Imports POSBuissnes.SharedSubs
Imports sqlH
Partial Public Class SalesReportMakerDataAcces

    ''' <summary>
    ''' Returns one row per return header in the date-time window for company CompID, with
    ''' TotalRetInv summed from the header's lines. The parameters are untyped, so the comparisons
    ''' below rely on late binding. A BranchID of -1 means every branch. PointName and CashName use
    ''' -1 for no filter, while Customer, GroupId and ItemId filter only when greater than zero.
    ''' </summary>
    Public Shared Function dtAllMasterReturnProducts(ByVal StartDate, ByVal EndDate, ByVal PointName, ByVal CashName, ByVal StartTime, ByVal EndTime, ByVal GroupId, ByVal ItemId, ByVal CompanyIncludeTax, ByVal SalePriceType, ByVal Customer, ByVal CompID, ByVal BranchID)
        Dim MyConnection As New System.Data.SqlClient.SqlConnection(ConStr())
        Dim SqlCommand As New System.Data.SqlClient.SqlCommand
        Dim SqlDa As New System.Data.SqlClient.SqlDataAdapter
        SqlCommand.Connection = MyConnection
        Dim CmdStrSelect As String
        ' When the company does not include tax, the query also returns IPAddress and DBName from
        ' Branchs; with BranchID -1 the TOP 1 subqueries take the first branch row the server
        ' returns. The other two variants return the same columns without those two and compute
        ' the same total, only multiplying the factors in a different order.
        If CompanyIncludeTax = False Then
            ' TotalRetInv sums Qty × price × (1 − discount) × (1 + tax) × (1 + service) per line;
            ' for example 2 units at 10 with 10% discount, 15% tax and no service give 2 × 10 ×
            ' 0.9 × 1.15 = 20.7. The joins tie lines to their header by number, point and branch,
            ' and tie the cashier user by company and branch as well.
            CmdStrSelect = "SELECT ISNULL((SELECT EDesc FROM PaymentsTypes where PaymentsTypes.Pymnt_Type_ID = PayType ),'') as PaymentType ,
ISNULL ((SELECT Cust_Name FROM Customers where Cust_ID = MasterReturnsProduct.Customerno and Customers.CompID =MasterReturnsProduct.Company_No and Customers.BranchID = MasterReturnsProduct.Branch_No ),'') as CustomerName ,
MasterReturnsProduct.Master_No,MasterReturnsProduct.ReferanceInvoiceNo as InvoiceNo, MasterReturnsProduct.Return_Date, CONVERT(nvarchar(15), MasterReturnsProduct.Return_Time, 8) AS Return_Time, MasterReturnsProduct.QR_Code,SUM(Qty * Sell_Price * (1-SlaveReturnsProduct.Discount_Per) * (1+SlaveReturnsProduct.Tax_Per) *(1+ SlaveReturnsProduct.Service_Per)) as TotalRetInv, 
Users.User_Full_Name,point_No , 
ISNULL((SELECT Top 1  IPAdress  FROM  [Branchs] where (Branchs.BranchNo =  @BranchID or @BranchID =-1) ),'')  as IPAddress ,
ISNULL((SELECT Top 1  DBName  FROM  [Branchs] where (Branchs.BranchNo =  @BranchID  or @BranchID =-1)   ),'')  as DBName  
FROM MasterReturnsProduct 
INNER JOIN SlaveReturnsProduct ON MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No
AND MasterReturnsProduct.point_No = SlaveReturnsProduct.PosNo  
and SlaveReturnsProduct.BranchNo = MasterReturnsProduct.Branch_No   INNER JOIN Users ON MasterReturnsProduct.Cashier_No = Users.Users_ID  
and Users.CompID = MasterReturnsProduct.Company_No and Users.BranchID = MasterReturnsProduct.Branch_No   WHERE  (Return_Time >= @StartDate) AND (Return_Time <= @EndDate)
and  MasterReturnsProduct.Company_No = @CompID and (MasterReturnsProduct.Branch_No =@BranchID or @BranchID =-1 )  "

        ElseIf SalePriceType = 1 Then

            CmdStrSelect = "SELECT ISNULL((SELECT EDesc FROM PaymentsTypes where PaymentsTypes.Pymnt_Type_ID = PayType ),'') as PaymentType , 
ISNULL ((SELECT Cust_Name FROM Customers where Cust_ID = MasterReturnsProduct.Customerno and Customers.CompID =MasterReturnsProduct.Company_No and Customers.BranchID = MasterReturnsProduct.Branch_No ),'') as CustomerName ,
MasterReturnsProduct.Master_No,MasterReturnsProduct.ReferanceInvoiceNo as InvoiceNo, MasterReturnsProduct.Return_Date,
CONVERT(nvarchar(15), MasterReturnsProduct.Return_Time, 8) AS Return_Time, MasterReturnsProduct.QR_Code,SUM(Qty * Sell_Price * (1-SlaveReturnsProduct.Discount_Per) * (1+SlaveReturnsProduct.Tax_Per) *(1+ SlaveReturnsProduct.Service_Per)) as TotalRetInv,
Users.User_Full_Name,point_No FROM MasterReturnsProduct 
INNER JOIN SlaveReturnsProduct ON MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No 
AND MasterReturnsProduct.point_No = SlaveReturnsProduct.PosNo  
and SlaveReturnsProduct.BranchNo = MasterReturnsProduct.Branch_No 
INNER JOIN Users ON MasterReturnsProduct.Cashier_No = Users.Users_ID 
and Users.CompID = MasterReturnsProduct.Company_No and Users.BranchID = MasterReturnsProduct.Branch_No  
 WHERE  (Return_Time >= @StartDate) AND (Return_Time <= @EndDate)
and  MasterReturnsProduct.Company_No = @CompID and ( MasterReturnsProduct.Branch_No =@BranchID or @BranchID =-1 )  "

        Else
            CmdStrSelect = "SELECT ISNULL((SELECT EDesc FROM PaymentsTypes where PaymentsTypes.Pymnt_Type_ID = PayType ),'') as PaymentType , 
ISNULL ((SELECT Cust_Name FROM Customers where Cust_ID = MasterReturnsProduct.Customerno and Customers.CompID =MasterReturnsProduct.Company_No and Customers.BranchID = MasterReturnsProduct.Branch_No ),'') as CustomerName ,
MasterReturnsProduct.Master_No,MasterReturnsProduct.ReferanceInvoiceNo as InvoiceNo, MasterReturnsProduct.Return_Date,
CONVERT(nvarchar(15), MasterReturnsProduct.Return_Time, 8) AS Return_Time, MasterReturnsProduct.QR_Code,SUM(Qty * Sell_Price * (1-SlaveReturnsProduct.Discount_Per) *(1+ SlaveReturnsProduct.Service_Per)*(1 + dbo.SlaveReturnsProduct.Tax_Per) ) as TotalRetInv,
 Users.User_Full_Name,point_No 
 FROM MasterReturnsProduct 
INNER JOIN SlaveReturnsProduct ON MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No 
 AND MasterReturnsProduct.point_No = SlaveReturnsProduct.PosNo 
 and SlaveReturnsProduct.BranchNo = MasterReturnsProduct.Branch_No INNER JOIN Users ON MasterReturnsProduct.Cashier_No = Users.Users_ID  
and Users.CompID = MasterReturnsProduct.Company_No and Users.BranchID = MasterReturnsProduct.Branch_No  WHERE  (Return_Time >= @StartDate) AND (Return_Time <= @EndDate) 
and  MasterReturnsProduct.Company_No = @CompID and (MasterReturnsProduct.Branch_No =@BranchID or @BranchID =-1 )   "
        End If

        ' Every variant compares against @CompID and @BranchID, so both are always bound. Each
        ' variant's text ends in spaces, so the filters appended next can begin directly with AND.
        SqlCommand.Parameters.AddWithValue("@CompID", CompID)
        SqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
        ' IsNothing guards the late-bound > comparison; a Customer of 0 or below leaves all
        ' customers in.
        If IsNothing(Customer) = False AndAlso Customer > 0 Then
            CmdStrSelect += "AND MasterReturnsProduct.Customerno = @Customerno  "
            SqlCommand.Parameters.AddWithValue("@Customerno", Customer)
        End If
        ' Group and item filters act on the detail rows before SUM, so a matching header keeps
        ' only the total of its matching lines, and a header with no matching line drops out of
        ' the result.
        If IsNothing(GroupId) = False AndAlso GroupId > 0 Then
            CmdStrSelect += "AND (SlaveReturnsProduct.Sub_Cat_ID = @GroupId) "
            SqlCommand.Parameters.AddWithValue("@GroupId", GroupId)
        End If

        ' ItemId is compared with Item_Barcode, so the value passed must be the barcode.
        If IsNothing(ItemId) = False AndAlso ItemId > 0 Then
            CmdStrSelect += "AND (SlaveReturnsProduct.Item_Barcode = @ItemId)"
            SqlCommand.Parameters.AddWithValue("@ItemId", ItemId)
        End If
        ' A time of ":" after trimming marks no time, and the start falls back to midnight.
        ' Otherwise the time text is appended to the date text, so a time of 09:30 gives that date
        ' at 09:30. Convert.ToDateTime parses with the current culture and throws if the combined
        ' text is not a valid date.
        If StartTime.ToString.Trim <> ":" Then
            SqlCommand.Parameters.AddWithValue("@StartDate", Convert.ToDateTime(StartDate & " " & StartTime))
        Else
            SqlCommand.Parameters.AddWithValue("@StartDate", Convert.ToDateTime(StartDate & " 00:00"))
        End If
        ' With no end time the bound is 23:59:59 on EndDate, and since the WHERE uses <=, returns
        ' up to that second on the end day are included.
        If EndTime.ToString.Trim <> ":" Then
            SqlCommand.Parameters.AddWithValue("@EndDate", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            SqlCommand.Parameters.AddWithValue("@EndDate", Convert.ToDateTime(EndDate & " 23:59:59"))
        End If
        ' PointName is compared with point_No, so it carries a point number; -1 or Nothing means
        ' every point.
        If IsNothing(PointName) = False AndAlso PointName <> -1 Then
            CmdStrSelect += " AND (point_No = @Point_ID) "
            SqlCommand.Parameters.AddWithValue("@Point_ID", PointName)
        End If
        ' CashName is matched against Cashier_No, so it carries a user id; -1 or Nothing means
        ' every cashier.
        If IsNothing(CashName) = False AndAlso CashName <> -1 Then
            CmdStrSelect += " AND (Cashier_No = @UserID) "
            SqlCommand.Parameters.AddWithValue("@UserID", CashName)
        End If
        ' The grouping lists each non-aggregated column plus Customerno, PayType, Company_No and
        ' Branch_No, which the correlated payment-type and customer subqueries read; SQL Server
        ' rejects the query if any of them is left out.
        CmdStrSelect += " GROUP BY MasterReturnsProduct.Customerno,
MasterReturnsProduct.Master_No,MasterReturnsProduct.ReferanceInvoiceNo, MasterReturnsProduct.Return_Date, 
CONVERT(nvarchar(15), MasterReturnsProduct.Return_Time, 8),  MasterReturnsProduct.QR_Code,Users.User_Full_Name,
point_No,PayType,MasterReturnsProduct.Company_No,MasterReturnsProduct.Branch_No "

        ' DESC applies only to Return_Time, so dates sort ascending and, within a date, the latest
        ' time comes first.
        CmdStrSelect += " ORDER BY  Return_Date, Return_Time DESC"
        SqlCommand.CommandText = CmdStrSelect
        ' The 360-second timeout replaces the SqlCommand default of 30 seconds.
        SqlCommand.CommandTimeout = 360
        SqlDa.SelectCommand = SqlCommand
        Dim dt As New DataTable
        ' Fill opens the closed connection, runs the query and closes it again, so no explicit
        ' Open is needed; a SQL error propagates out of Fill before the Dispose calls below.
        SqlDa.Fill(dt)

        SqlCommand.Dispose()
        MyConnection.Dispose()
        SqlDa.Dispose()

        Return dt

    End Function

    ''' <summary>
    ''' Returns the lines of one return, matched by Slave_No = Master_No and PosNo = point_No within
    ''' one branch, each with its supplier id and name. BranchID is compared directly here, so -1 is
    ''' treated as a literal branch number rather than as every branch.
    ''' </summary>
    Public Shared Function dtAllSlaveReturnProducts(ByVal Master_No, ByVal point_No, ByVal CompanyIncludeTax, ByVal PriceType, ByVal CompID, ByVal BranchID)
        Dim MyConnection As New System.Data.SqlClient.SqlConnection(ConStr())
        Dim SqlCommand As New System.Data.SqlClient.SqlCommand
        Dim SqlDa As New System.Data.SqlClient.SqlDataAdapter
        SqlCommand.Connection = MyConnection
        Dim CMD_STR As String
        ' Lines join Products on barcode and branch with an inner join, so a return line whose
        ' barcode has no product row in that branch is left out. Suppliers is a left join, so
        ' lines without a supplier still appear with null SID and Name.
        If CompanyIncludeTax = False Then
            ' In this variant and the PriceType 1 variant, Sell_Price is shown with tax, so 10 at
            ' 15% tax shows as 11.5. TotalPrice uses the same line-total formula in all three
            ' variants.
            CMD_STR = "SELECT srp.Ptoducts_Desc, srp.Qty, srp.Slave_No, srp.Item_Barcode, srp.Item_Cost, srp.IndexRow, srp.Sell_Price * (1 + srp.Tax_Per) AS Sell_Price, srp.Sub_Cat_ID, srp.Service_Per, srp.serial, srp.Discount_Per, srp.Qty * srp.Sell_Price * (1 - srp.Discount_Per) * (1 + srp.Service_Per) * (1 + srp.Tax_Per) AS TotalPrice, P.SupplierNo AS SID, S.Sup_Name AS Name FROM SlaveReturnsProduct srp INNER JOIN Products P ON srp.Item_Barcode = P.P_Barcode and srp.BranchNo= P.BranchID LEFT JOIN Suppliers S ON P.SupplierNo = S.Sup_ID  WHERE srp.Slave_No = @Master_No AND PosNo = @PosNo 
                              and P.CompID = @CompID  and P.BranchID = @BranchID  and srp.BranchNo =@BranchID "
        Else
            If PriceType = 1 Then
                CMD_STR = "SELECT Ptoducts_Desc, Qty, Slave_No, srp.Item_Barcode, Item_Cost, IndexRow, Sell_Price * (1+Tax_Per) As Sell_Price, 
Sub_Cat_ID, Service_Per, serial, Discount_Per,Qty * Sell_Price * (1-Discount_Per) * (1+Service_Per) * (1+Tax_Per )AS TotalPrice ,
P.SupplierNo as 'SID' , S.Sup_Name As 'Name' 
FROM SlaveReturnsProduct  srp  inner join Products P on srp.Item_Barcode = P.P_Barcode  and srp.BranchNo= P.BranchID
left join Suppliers S on P.SupplierNo  = S.Sup_ID    WHERE   (Slave_No = @Master_No) AND PosNo = @PosNo 
and P.CompID = @CompID   
and P.BranchID = @BranchID  
and srp.BranchNo =@BranchID "
            Else
                ' Here Sell_Price is returned as stored, without tax, while TotalPrice still
                ' includes tax.
                CMD_STR = "SELECT Ptoducts_Desc, Qty, Slave_No, srp.Item_Barcode, Item_Cost, IndexRow, Sell_Price, Sub_Cat_ID, Service_Per,
serial, Discount_Per,Qty * Sell_Price * (1-Discount_Per) * (1+Service_Per) * (1+Tax_Per )AS TotalPrice ,P.SupplierNo as 'SID' , S.Sup_Name As 'Name' 
FROM SlaveReturnsProduct srp inner join Products P on srp.Item_Barcode = P.P_Barcode 
and srp.BranchNo= P.BranchID  
left join Suppliers S on P.SupplierNo  = S.Sup_ID    WHERE   (Slave_No = @Master_No) AND PosNo = @PosNo
and P.CompID = @CompID   
and P.BranchID = @BranchID  
and srp.BranchNo =@BranchID
"
            End If
        End If
        ' Master_No and point_No together pick the one return; the same number can occur on other
        ' points.
        SqlCommand.Parameters.AddWithValue("@CompID", CompID)
        SqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
        SqlCommand.Parameters.AddWithValue("@Master_No", Master_No)
        SqlCommand.Parameters.AddWithValue("@PosNo", point_No)
        ' Every returned row shares the same Slave_No, so this ORDER BY leaves the order of lines
        ' to the server.
        SqlCommand.CommandText = CMD_STR & " ORDER BY Slave_No DESC"
        SqlCommand.CommandTimeout = 360
        SqlDa.SelectCommand = SqlCommand

        Dim dt As New DataTable
        SqlDa.Fill(dt)

        SqlCommand.Dispose()
        MyConnection.Dispose()
        SqlDa.Dispose()
        Return dt
    End Function

    ''' <summary>
    ''' Returns flat rows of cashier name, quantity, description, company logo and return time, with
    ''' no company or branch filter. A UseriD of -1 means all cashiers. CurrentReturnInv defaults to
    ''' -1, and any other value narrows the rows to that return number.
    ''' </summary>
    Public Shared Function dtAllReturnProductsForReport(ByVal StartDate, ByVal EndDate, ByVal UseriD, ByVal StartTime, ByVal EndTime, ByVal UserNameP, Optional CurrentReturnInv = -1)
        Dim MyConnection As New System.Data.SqlClient.SqlConnection(ConStr())
        Dim SqlCommand As New System.Data.SqlClient.SqlCommand
        Dim SqlDa As New System.Data.SqlClient.SqlDataAdapter
        SqlCommand.Connection = MyConnection
        ' Company_Informations is joined on the header's company number so each row carries the
        ' logo; a header whose company has no Company_Informations row is dropped by the inner
        ' join.
        Dim CMD_STR As String = " SELECT     Users.User_Full_Name, SlaveReturnsProduct.Qty, " _
                             & "SlaveReturnsProduct.Ptoducts_Desc, Company_Informations.Comp_Logo, " _
                             & "CONVERT(nvarchar(15), MasterReturnsProduct.Return_Time, 8) AS Return_Time " _
                             & " FROM         Users INNER JOIN " _
                             & " MasterReturnsProduct ON MasterReturnsProduct.Cashier_No = Users.Users_ID AND Users.CompID = MasterReturnsProduct.Company_No AND Users.BranchID = MasterReturnsProduct.Branch_No INNER JOIN " _
                             & " SlaveReturnsProduct ON MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No AND MasterReturnsProduct.point_No = SlaveReturnsProduct.PosNo AND SlaveReturnsProduct.BranchNo = MasterReturnsProduct.Branch_No INNER JOIN " _
                             & " Company_Informations ON MasterReturnsProduct.Company_No = Company_Informations.Comp_ID " _
                             & " WHERE     (MasterReturnsProduct.Return_Time >= @Start_Sell_Time) AND (MasterReturnsProduct.Return_Time <= @End_Sell_Time) "
        ' Same ":" no-time rule as in dtAllMasterReturnProducts, with midnight and 23:59:59 as the
        ' defaults.
        If StartTime.ToString.Trim <> ":" Then
            SqlCommand.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StartTime))
        Else
            SqlCommand.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " 00:00"))
        End If
        If EndTime.ToString.Trim <> ":" Then
            SqlCommand.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))

        Else
            SqlCommand.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " 23:59:59"))
        End If
        ' -1 keeps every cashier; any other value filters on Cashier_No.
        If UseriD <> -1 Then
            CMD_STR += " AND (MasterReturnsProduct.Cashier_No = @userID)"
            SqlCommand.Parameters.AddWithValue("@userID", UseriD)
        End If
        ' Only Master_No is compared here, with point and branch left open, so every header in the
        ' window with that number matches.
        If CurrentReturnInv <> -1 Then
            CMD_STR += " And (MasterReturnsProduct.Master_No=@CurrentReturnInv)"
            SqlCommand.Parameters.AddWithValue("@CurrentReturnInv", CurrentReturnInv)
        End If


        SqlCommand.CommandText = CMD_STR
        SqlCommand.CommandTimeout = 360
        SqlDa.SelectCommand = SqlCommand
        Dim dt As New DataTable
        SqlDa.Fill(dt)

        SqlCommand.Dispose()
        MyConnection.Dispose()
        SqlDa.Dispose()

        Return dt
    End Function

    ''' <summary>
    ''' Returns one row per sale date in the inclusive range, with Total Sales, Total Cost and Total
    ''' Profit, each net of returns dated the same day across all companies and branches. Only dates
    ''' with at least one invoice line produce a row, so returns on a day without sales appear in no
    ''' row.
    ''' </summary>
    Public Shared Function GetSalesByDate(ByVal StartDate, ByVal EndDate) As DataTable
        Dim MyConnection As New System.Data.SqlClient.SqlConnection(ConStr())
        Dim SqlCommand As New System.Data.SqlClient.SqlCommand
        Dim SqlDa As New System.Data.SqlClient.SqlDataAdapter
        SqlCommand.Connection = MyConnection

        ' Each sale line applies its bundle offer: bundles = whole part of Qty / OfferQty (0 when
        ' OfferQty is null or 0), regular units = Qty − OfferQty × bundles, amount = regular units
        ' × Sell_Price + bundles × OfferPrice. The amount is then divided by and multiplied back
        ' by (1 + tax), and scaled by (1 + service) and (1 − discount). With no tax, service or
        ' discount, Qty 7, OfferQty 3, OfferPrice 25 and Sell_Price 10 give 2 bundles, 1 regular
        ' unit and 10 + 50 = 60.
        Dim CmdStrSelect As String = "SELECT MasterInvoice.Sell_Date, " &
                                                 "SUM(((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / " &
                                                 "CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * " &
                                                 "SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, " &
                                                 "(SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty " &
                                                 "END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * " &
                                                 "(1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per)) * (1 + SlaveInv.Tax_Per)) " &
                                                 "- (SELECT ISNULL(SUM(SlaveReturnsProduct.Qty *(1- SlaveReturnsProduct.Discount_Per)*(1+SlaveReturnsProduct.Tax_Per )*(1+SlaveReturnsProduct.Service_Per)* SlaveReturnsProduct.Sell_Price) ,0)" &
                                                 "FROM  MasterReturnsProduct INNER JOIN SlaveReturnsProduct ON MasterReturnsProduct.Master_No " &
                                                  " = SlaveReturnsProduct.Slave_No AND MasterReturnsProduct.Master_No " &
                                                 " =  SlaveReturnsProduct.Slave_No  AND MasterReturnsProduct.point_No = SlaveReturnsProduct.POSNo AND MasterReturnsProduct.point_No = SlaveReturnsProduct.POSNo AND " &
                                                 " MasterReturnsProduct.Branch_No = SlaveReturnsProduct.BranchNo AND MasterReturnsProduct.Branch_No = SlaveReturnsProduct.BranchNo " &
                                                 " WHERE MasterReturnsProduct.Return_Date = MasterInvoice.Sell_Date) AS [Total Sales], " &
                                                 "SUM(SlaveInv.Qty * SlaveInv.Item_Cost) - (SELECT ISNULL(SUM(SlaveReturnsProduct.Qty * SlaveReturnsProduct.Item_Cost),0) FROM " &
                                                 " MasterReturnsProduct INNER JOIN SlaveReturnsProduct ON MasterReturnsProduct.Master_No " &
                                                 " = SlaveReturnsProduct.Slave_No AND MasterReturnsProduct.Master_No " &
                                                 " = SlaveReturnsProduct.Slave_No  AND  MasterReturnsProduct.point_No = SlaveReturnsProduct.POSNo AND MasterReturnsProduct.point_No = SlaveReturnsProduct.POSNo AND" &
                                                 " MasterReturnsProduct.Branch_No = SlaveReturnsProduct.BranchNo AND  MasterReturnsProduct.Branch_No = SlaveReturnsProduct.BranchNo" &
                                                 " WHERE MasterReturnsProduct.Return_Date = MasterInvoice.Sell_Date) AS [Total Cost]," &
                                                 "SUM(((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / " &
                                                 "CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price " &
                                                 "+ ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / " &
                                                 "CASE ISNULL(SlaveInv.OfferQty, 0) " &
                                                 "WHEN 0 THEN 1 " &
                                                 "ELSE SlaveInv.OfferQty END)" &
                                                 ") END) *" &
                                                 " ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * " &
                                                 "(1 - SlaveInv.Discount_Per)) * (1 + SlaveInv.Tax_Per))" &
                                                 " - SUM(SlaveInv.Qty * SlaveInv.Item_Cost) - (SELECT" &
                                                 " ISNULL(SUM(SlaveReturnsProduct.Qty *(1- SlaveReturnsProduct.Discount_Per)*(1+SlaveReturnsProduct.Tax_Per )*(1+SlaveReturnsProduct.Service_Per)*  SlaveReturnsProduct.Sell_Price) - SUM(SlaveReturnsProduct.Qty * SlaveReturnsProduct.Item_Cost),0)" &
                                                 " FROM MasterReturnsProduct INNER JOIN SlaveReturnsProduct ON" &
                                                 " MasterReturnsProduct.Master_No " &
                                                 " = SlaveReturnsProduct.Slave_No AND MasterReturnsProduct.Master_No " &
                                                 " = SlaveReturnsProduct.Slave_No " &
                                                 " AND MasterReturnsProduct.point_No = SlaveReturnsProduct.POSNo AND MasterReturnsProduct.point_No" &
                                                 " =  SlaveReturnsProduct.POSNo" &
                                                 " AND MasterReturnsProduct.Branch_No = SlaveReturnsProduct.BranchNo AND MasterReturnsProduct.Branch_No = SlaveReturnsProduct.BranchNo" &
                                                 " WHERE MasterReturnsProduct.Return_Date = " &
                                                 " MasterInvoice.Sell_Date) AS [Total Profit]" &
                                                 " FROM MasterInvoice INNER JOIN SlaveInv ON" &
                                                 " MasterInvoice.Invoice_No = SlaveInv.Inv_No AND MasterInvoice.point_No = " &
                                                 " SlaveInv.POSNo AND MasterInvoice.point_No = SlaveInv.POSNo AND MasterInvoice.Branch_No = SlaveInv.BranchNo AND MasterInvoice.Branch_No = SlaveInv.BranchNo" &
                                                 " WHERE     (MasterInvoice.Sell_Date >= @StartDate) AND (MasterInvoice.Sell_Date <= @EndDate)"

        ' Sell_Date is compared with the CDate values directly, both bounds inclusive, with no
        ' time-of-day default; CDate throws if either value cannot be converted.
        SqlCommand.Parameters.AddWithValue("@StartDate", CDate(StartDate))

        SqlCommand.Parameters.AddWithValue("@EndDate", CDate(EndDate))

        ' Grouping by Sell_Date makes the correlated returns subqueries evaluate per day. They sit
        ' outside SUM, so each day's returned value and cost are subtracted once from that day's
        ' totals. ISNULL turns a day without returns into a subtraction of 0.
        SqlCommand.CommandText = CmdStrSelect & " GROUP BY MasterInvoice.Sell_Date ORDER BY MasterInvoice.Sell_Date"

        SqlCommand.CommandTimeout = 360
        SqlDa.SelectCommand = SqlCommand
        Dim dt As New DataTable
        ' Fill opens and closes the connection itself around the query.
        SqlDa.Fill(dt)
        Return dt
    End Function


End Class
