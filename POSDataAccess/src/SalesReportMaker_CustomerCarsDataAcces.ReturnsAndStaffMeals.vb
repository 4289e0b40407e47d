' Builds report data for product returns and staff meals by running parameterised SQL Server
' queries. Each shared function opens its own connection from SharedModule.ConStr(False), adds
' optional filters, and either fills a DataTable or writes aggregate totals to ByRef arguments.
' Most functions share one convention: a filter value of -1 means no filtering, and a time text
' that is only ":" is replaced by the start or end of the day. The master functions list return or
' meal headers, and the slave functions fetch the lines of one header by its number and either its
' point or its user.
Imports System.Data.SqlClient

Partial Public Class SalesReportMaker_CustomerCarsDataAcces


    ''' <summary>
    ''' Sums all returned lines in the time window into four ByRef outputs: profit, value, value
    ''' with tax, and cost. Each output is set from the reader's text form or to 0 when the column
    ''' is DBNull. Example with Qty 2, Sell_Price 10, Service_Per 0.1, Tax_Per 0.15, Discount_Per
    ''' 0.05 and Item_Cost 6: 20*1.1*1.15*0.95 gives a value of 24.035, the cost is 12, and the
    ''' profit is 12.035.
    ''' </summary>
    Public Shared Function dtAllCostAndTotalValueOfReturnProduct(StartDate, EndDate, StarTime, EndTime, ByRef TotalRetuensProfit, ByRef TotalReturnsValue, ByRef TotalReturnsValueWithTax, ByRef TotalReturnCost, CashierID, WithTax, SalePriceType)
        ' CashierID = -1 'No Filtring
        Dim ConnectionS As New SqlConnection(SharedModule.ConStr(False))
        Dim SqlComm As New SqlCommand

        If WithTax = False Then
            ' When tax is not included, all three value columns carry the tax factor, so
            ' TotalReturnsValue and TotalReturnsValueWithTax come out equal.
            SqlComm.CommandText = "SELECT     SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))   * (1 - SlaveReturnsProduct.Discount_Per)) - SUM(SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty) AS TotalRetuensProfit,   SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))  * (1 - SlaveReturnsProduct.Discount_Per)) AS TotalReturnsValue,SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))  * (1 - SlaveReturnsProduct.Discount_Per)) AS TotalReturnsValueWithTax, SUM (SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty) AS TotalCost  FROM         MasterReturnsProduct INNER JOIN  SlaveReturnsProduct ON MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No  WHERE     (MasterReturnsProduct.Return_Time >= @StartTime) AND (MasterReturnsProduct.Return_Time <= @EndTime)"
        Else
            If SalePriceType = 1 Then
                ' For tax-inclusive companies with SalePriceType 1, the query text is the same as
                ' in the non-tax branch.
                SqlComm.CommandText = "SELECT     SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))   * (1 - SlaveReturnsProduct.Discount_Per)) - SUM(SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty) AS TotalRetuensProfit,   SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))  * (1 - SlaveReturnsProduct.Discount_Per)) AS TotalReturnsValue,SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))  * (1 - SlaveReturnsProduct.Discount_Per)) AS TotalReturnsValueWithTax, SUM (SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty) AS TotalCost  FROM         MasterReturnsProduct INNER JOIN  SlaveReturnsProduct ON MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No  WHERE     (MasterReturnsProduct.Return_Time >= @StartTime) AND (MasterReturnsProduct.Return_Time <= @EndTime)"
            Else
                ' For any other price type, the tax is dropped from the value and applied to the
                ' cost instead, but TotalReturnsValueWithTax still includes it. With the numbers
                ' above, the value is 20*1.1*0.95 = 20.9, the cost is 12*1.15 = 13.8, the profit
                ' is 7.1, and the value with tax stays 24.035.
                SqlComm.CommandText = "SELECT     SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) )   * (1 - SlaveReturnsProduct.Discount_Per)) - SUM(SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty * (1 + SlaveReturnsProduct.Tax_Per)) AS TotalRetuensProfit,   SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) )  * (1 - SlaveReturnsProduct.Discount_Per)) AS TotalReturnsValue,SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))  * (1 - SlaveReturnsProduct.Discount_Per)) AS TotalReturnsValueWithTax, SUM (SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty * (1 + SlaveReturnsProduct.Tax_Per) ) AS TotalCost  FROM         MasterReturnsProduct INNER JOIN  SlaveReturnsProduct ON MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No  WHERE     (MasterReturnsProduct.Return_Time >= @StartTime) AND (MasterReturnsProduct.Return_Time <= @EndTime)"
            End If
        End If

        ' A time text that trims to a lone ":" is treated as no time given, so the window starts
        ' at midnight of StartDate. Otherwise the date and time texts are joined and parsed, and
        ' Convert.ToDateTime throws if the result cannot be parsed.
        If StarTime.ToString.Trim <> ":" Then
            SqlComm.Parameters.AddWithValue("@StartTime", Convert.ToDateTime(StartDate & " " & StarTime))
        Else
            SqlComm.Parameters.AddWithValue("@StartTime", Convert.ToDateTime(StartDate & " 00:00"))
        End If
        ' With no end time, 23:59:59 is used so the whole EndDate is included; the comparison on
        ' Return_Time is inclusive (<=).
        If EndTime.ToString.Trim <> ":" Then
            SqlComm.Parameters.AddWithValue("@EndTime", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            SqlComm.Parameters.AddWithValue("@EndTime", Convert.ToDateTime(EndDate & " 23:59:59"))
        End If

        ' The cashier condition is appended after the WHERE clause, so it narrows the same
        ' aggregate. A CashierID of -1 leaves all cashiers included.
        If CashierID <> -1 Then
            SqlComm.CommandText &= " AND(MasterReturnsProduct.Cashier_No = @Cashier_No)"
            SqlComm.Parameters.AddWithValue("@Cashier_No", CashierID)
        End If

        Try
            SqlComm.Connection = ConnectionS
            ConnectionS.Open()
            Dim DR As SqlDataReader = SqlComm.ExecuteReader()
            ' An aggregate query without GROUP BY returns one row even when nothing matches, so
            ' the empty case normally arrives here as DBNull sums and is turned into 0 by the
            ' checks below.
            If DR.HasRows Then

                If DR.Read() Then
                    If Not IsDBNull(DR(0)) Then
                        ' The outputs are untyped ByRef arguments, so callers receive the SUM as
                        ' its string form, not as a number.
                        TotalRetuensProfit = DR(0).ToString
                    Else
                        TotalRetuensProfit = 0
                    End If
                    If Not IsDBNull(DR(1)) Then
                        TotalReturnsValue = DR(1).ToString
                    Else
                        TotalReturnsValue = 0
                    End If

                    If Not IsDBNull(DR(2)) Then
                        TotalReturnsValueWithTax = DR(2).ToString
                    Else
                        TotalReturnsValueWithTax = 0
                    End If


                    If Not IsDBNull(DR(3)) Then
                        TotalReturnCost = DR(3).ToString
                    Else
                        TotalReturnCost = 0
                    End If
                End If
            Else
                TotalRetuensProfit = 0
                TotalReturnsValue = 0
                TotalReturnCost = 0
            End If
        Catch ex As Exception
            ' Rethrowing keeps the original exception and stack for the caller, while Finally
            ' still releases the connection and command.
            Throw
        Finally
            ' Closing the connection also ends the open data reader.
            ConnectionS.Close()
            SqlComm.Dispose()
            ConnectionS.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Returns one row per staff-meal line in the date range, holding the user's full name,
    ''' quantity, description and the company logo for the report. Whole days are used: StartDat
    ''' from 00:00 and EndDat up to 23:59:59.
    ''' </summary>
    Public Shared Function StaffMealsInfoForReport(StartDat, EndDat, UserId, UserNames)
        Dim conn As New SqlConnection(SharedModule.ConStr(False))
        Dim com As New SqlCommand
        Dim Da As New SqlDataAdapter
        com.Connection = conn
        ' Slave lines are matched on both UserID and Master_No, so a meal's lines are only those
        ' recorded for the same user. The inner join to Company_Informations drops meals whose
        ' Company_No has no matching row.
        Dim StrSQL = "SELECT     Users.User_Full_Name, SlaveStaffMeals.Qty, SlaveStaffMeals.Ptoducts_Desc, Company_Informations.Comp_Logo  " & _
            "FROM         Users INNER JOIN  MasterStaffMeals ON MasterStaffMeals.UserID = Users.Users_ID INNER JOIN  SlaveStaffMeals ON MasterStaffMeals.UserID " & _
            "= SlaveStaffMeals.User_ID AND MasterStaffMeals.Master_No = SlaveStaffMeals.Master_No INNER JOIN  Company_Informations ON MasterStaffMeals.Company_No " & _
            "= Company_Informations.Comp_ID  WHERE     (MasterStaffMeals.Sell_Date >= @Start_Sell_Time) AND (MasterStaffMeals.Sell_Date <= @End_Sell_Time)  "
        com.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDat & " 00:00"))
        com.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDat & " 23:59:59"))

        ' A UserId of -1 returns meals for all users. Any other value restricts the lines to that
        ' user.
        If UserId <> -1 Then
            StrSQL &= " AND (SlaveStaffMeals.User_ID = @userID)"
            com.Parameters.AddWithValue("@userID", UserId)
        End If
        com.CommandText = StrSQL
        Da.SelectCommand = com
        Dim Table As New DataTable()
        ' Fill opens and closes the connection by itself, which is why no explicit Open is needed
        ' before the objects are disposed.
        Da.Fill(Table)
        com.Dispose()
        conn.Dispose()
        Da.Dispose()
        Return Table
    End Function

    ''' <summary>
    ''' Lists staff-meal headers in a date range, optionally for one point and one user, giving
    ''' callers the Master_No and UserID they pass to dtAllSlaveStaffMeals2.
    ''' </summary>
    Public Shared Function dtAllMasterStaffMeals(ByVal StartDate, ByVal EndDate, ByVal Point_ID, ByVal UserID) As DataTable
        Dim ConnectionS As New SqlConnection(SharedModule.ConStr(False))
        Dim SqlComm As New SqlCommand()
        Dim SqlDa As New SqlDataAdapter()
        SqlComm.Connection = ConnectionS
        ' Users_1 is joined on Cashier_No, so User_Login_Name and User_Full_Name describe the
        ' cashier. The subquery column sd gives the full name of the user the meal belongs to. The
        ' inner join to Points_Informations keeps only meals whose point exists.
        Dim str As String = " SELECT     MasterStaffMeals.Master_No, MasterStaffMeals.Sell_Date, CONVERT(nvarchar(15), MasterStaffMeals.Sell_Time, 8) AS Sell_Time, Users_1.User_Login_Name, " & _
                " Users_1.User_Full_Name, MasterStaffMeals.UserID,  " & _
                " (SELECT     User_Full_Name FROM         Users  WHERE     (Users_ID = MasterStaffMeals.UserID)) AS sd     " & _
                "FROM         MasterStaffMeals INNER JOIN  Users AS Users_1 ON Users_1.Users_ID = MasterStaffMeals.Cashier_No INNER JOIN   " & _
                " Points_Informations ON MasterStaffMeals.point_No = Points_Informations.Point_ID  " & _
                " WHERE     (MasterStaffMeals.Sell_Date >= @StartDate) AND (MasterStaffMeals.Sell_Date <= @EndDate) "
        ' Dates are converted as given with no time appended, so any time part in EndDate decides
        ' how much of the last day is included.
        SqlComm.Parameters.AddWithValue("@StartDate", Convert.ToDateTime(StartDate))
        SqlComm.Parameters.AddWithValue("@EndDate", Convert.ToDateTime(EndDate))

        ' Point_ID and UserID use -1 as "all"; each other value adds an AND condition and its
        ' parameter.
        If Point_ID <> -1 Then
            str &= " AND (MasterStaffMeals.point_No = @Point_ID) "
            SqlComm.Parameters.AddWithValue("@Point_ID", Point_ID)
        End If
        If UserID <> -1 Then
            str &= " AND (MasterStaffMeals.UserID = @UserID) "
            SqlComm.Parameters.AddWithValue("@UserID", UserID)
        End If

        ' Rows are sorted by date ascending, then by time descending within each date.
        str &= " ORDER BY MasterStaffMeals.Sell_Date, MasterStaffMeals.Sell_Time DESC"
        SqlComm.CommandText = str
        ' The timeout is 360 seconds, for large ranges; the same value is used by the other
        ' queries in this class that set one.
        SqlComm.CommandTimeout = 360
        SqlDa.SelectCommand = SqlComm
        Dim Rs As New DataTable()
        SqlDa.Fill(Rs)

        SqlComm.Dispose()
        ConnectionS.Dispose()
        SqlDa.Dispose()
        Return Rs
    End Function

    ''' <summary>
    ''' Fetches every line of one staff meal, identified by both its master number and user ID, as
    ''' dtAllMasterStaffMeals provides them.
    ''' </summary>
    Public Shared Function dtAllSlaveStaffMeals2(Master_No, UserID) As DataTable
        Dim conn As New SqlConnection(SharedModule.ConStr(False))
        Dim com As New SqlCommand
        Dim Da As New SqlDataAdapter
        com.Connection = conn
        Dim StrSQL = "SELECT     Master_No, Item_Barcode, Unit_Price, Qty, Item_Cost, Discount_Per, Tax_Per, serial, Ptoducts_Desc, Service_Per, Sub_Cat_ID, " & _
        "Sell_Price, IndexRow, User_ID FROM SlaveStaffMeals WHERE     (User_ID = @userID) AND (Master_No = @MasrerNo)"
        com.Parameters.AddWithValue("@MasrerNo", Master_No)
        com.Parameters.AddWithValue("@userID", UserID)
        com.CommandText = StrSQL
        com.CommandTimeout = 360
        Da.SelectCommand = com
        Dim Table As New DataTable()
        Da.Fill(Table)
        com.Dispose()
        conn.Dispose()
        Da.Dispose()
        Return Table
    End Function

    ''' <summary>
    ''' Lists return invoices with one row per return header and a TotalRetInv summed over its
    ''' lines, filtered by time window, point, cashier, sub-category and item. PointName and
    ''' CashName are compared with -1, so they hold IDs rather than names.
    ''' </summary>
    Public Shared Function dtAllMasterReturnProducts(ByVal StartDate, ByVal EndDate, ByVal PointName, ByVal CashName, ByVal StartTime, ByVal EndTime, ByVal GroupId, ByVal ItemId, CompanyIncludeTax, ByVal SalePriceType)
        Dim ConnectionS As New SqlConnection(SharedModule.ConStr(False))
        Dim SqlComm As New SqlCommand()
        Dim SqlDa As New SqlDataAdapter()
        SqlComm.Connection = ConnectionS
        Dim str As String
        If CompanyIncludeTax = False Then
            ' Lines are joined on both Master_No and point number (Slave_No and PosNo), so returns
            ' with the same number from different points stay separate.
            str = "SELECT MasterReturnsProduct.Master_No,MasterReturnsProduct.ReferanceInvoiceNo as InvoiceNo, MasterReturnsProduct.Return_Date, " & _
 "CONVERT(nvarchar(15), MasterReturnsProduct.Return_Time, 8) AS Return_Time,SUM(Qty * Sell_Price * (1-SlaveReturnsProduct.Discount_Per) * (1+SlaveReturnsProduct.Tax_Per) *(1+ SlaveReturnsProduct.Service_Per)) as TotalRetInv, Users.User_Full_Name,point_No " & _
 "FROM MasterReturnsProduct INNER JOIN SlaveReturnsProduct ON MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No AND MasterReturnsProduct.point_No = SlaveReturnsProduct.PosNo " & _
 "INNER JOIN Users ON MasterReturnsProduct.Cashier_No = Users.Users_ID  WHERE  (Return_Time >= @StartDate) AND (Return_Time <= @EndDate) "
        Else
            If SalePriceType = 1 Then
                str = "SELECT MasterReturnsProduct.Master_No,MasterReturnsProduct.ReferanceInvoiceNo as InvoiceNo, MasterReturnsProduct.Return_Date, " & _
"CONVERT(nvarchar(15), MasterReturnsProduct.Return_Time, 8) AS Return_Time,SUM(Qty * Sell_Price * (1-SlaveReturnsProduct.Discount_Per) * (1+SlaveReturnsProduct.Tax_Per) *(1+ SlaveReturnsProduct.Service_Per)) as TotalRetInv, Users.User_Full_Name,point_No " & _
"FROM MasterReturnsProduct INNER JOIN SlaveReturnsProduct ON MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No AND MasterReturnsProduct.point_No = SlaveReturnsProduct.PosNo " & _
"INNER JOIN Users ON MasterReturnsProduct.Cashier_No = Users.Users_ID  WHERE  (Return_Time >= @StartDate) AND (Return_Time <= @EndDate) "
            Else
                ' For tax-inclusive companies with a price type other than 1, TotalRetInv leaves
                ' out the (1+Tax_Per) factor. Example: Qty 2, price 10, discount 0.05 and service
                ' 0.1 give 20.9 instead of 24.035 with tax at 0.15.
                str = "SELECT MasterReturnsProduct.Master_No,MasterReturnsProduct.ReferanceInvoiceNo as InvoiceNo, MasterReturnsProduct.Return_Date, " & _
"CONVERT(nvarchar(15), MasterReturnsProduct.Return_Time, 8) AS Return_Time,SUM(Qty * Sell_Price * (1-SlaveReturnsProduct.Discount_Per) *(1+ SlaveReturnsProduct.Service_Per) ) as TotalRetInv, Users.User_Full_Name,point_No " & _
"FROM MasterReturnsProduct INNER JOIN SlaveReturnsProduct ON MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No AND MasterReturnsProduct.point_No = SlaveReturnsProduct.PosNo " & _
"INNER JOIN Users ON MasterReturnsProduct.Cashier_No = Users.Users_ID  WHERE  (Return_Time >= @StartDate) AND (Return_Time <= @EndDate) "
            End If

        End If
        ' The group and item filters apply only to values above 0, unlike the -1 convention. They
        ' are added before GROUP BY, so they filter lines and TotalRetInv then sums only the
        ' matching lines of each invoice.
        If GroupId > 0 Then
            str &= "AND (SlaveReturnsProduct.Sub_Cat_ID = @GroupId) "
            SqlComm.Parameters.AddWithValue("@GroupId", GroupId)
        End If
        If ItemId > 0 Then
            str &= "AND (SlaveReturnsProduct.Item_Barcode = @ItemId)"
            SqlComm.Parameters.AddWithValue("@ItemId", ItemId)
        End If

        ' The time handling matches dtAllCostAndTotalValueOfReturnProduct. The parameters are
        ' named @StartDate and @EndDate, but they bound Return_Time.
        If StartTime.ToString.Trim <> ":" Then
            SqlComm.Parameters.AddWithValue("@StartDate", Convert.ToDateTime(StartDate & " " & StartTime))
        Else
            SqlComm.Parameters.AddWithValue("@StartDate", Convert.ToDateTime(StartDate & " 00:00"))
        End If
        If EndTime.ToString.Trim <> ":" Then
            SqlComm.Parameters.AddWithValue("@EndDate", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            SqlComm.Parameters.AddWithValue("@EndDate", Convert.ToDateTime(EndDate & " 23:59:59"))
        End If

        If PointName <> -1 Then
            str &= " AND (point_No = @Point_ID) "
            SqlComm.Parameters.AddWithValue("@Point_ID", PointName)
        End If
        If CashName <> -1 Then
            str &= " AND (Cashier_No = @UserID) "
            SqlComm.Parameters.AddWithValue("@UserID", CashName)
        End If
        ' The grouping repeats the formatted time expression so it matches the selected
        ' Return_Time column, and every non-aggregate column in the select list must appear here.
        str = str & " GROUP BY MasterReturnsProduct.Master_No,MasterReturnsProduct.ReferanceInvoiceNo, MasterReturnsProduct.Return_Date, CONVERT(nvarchar(15), MasterReturnsProduct.Return_Time, 8), Users.User_Full_Name,point_No"
        str = str & " ORDER BY  Return_Date, Return_Time DESC"
        SqlComm.CommandText = str
        SqlComm.CommandTimeout = 360
        SqlDa.SelectCommand = SqlComm
        Dim Rs As New DataTable()
        SqlDa.Fill(Rs)

        SqlComm.Dispose()
        ConnectionS.Dispose()
        SqlDa.Dispose()
        Return Rs
    End Function

    ''' <summary>
    ''' Returns the lines of one return, matched by Slave_No and PosNo, with a display Sell_Price
    ''' and a TotalPrice for each line.
    ''' </summary>
    Public Shared Function dtAllSlaveReturnProducts(ByVal Master_No, point_No, CompanyIncludeTax, PriceType)
        Dim ConnectionS As New SqlConnection(SharedModule.ConStr(False))
        Dim SqlComm As New SqlCommand()
        Dim SqlDa As New SqlDataAdapter()
        SqlComm.Connection = ConnectionS
        Dim str As String
        If CompanyIncludeTax = False Then
            ' In the first two branches Sell_Price is shown with tax, and in the last branch it is
            ' shown as stored. TotalPrice includes tax in every branch: Qty 2, price 10, discount
            ' 0.05, service 0.1 and tax 0.15 give 24.035.
            str = "SELECT Ptoducts_Desc, Qty, Slave_No, Item_Barcode, Item_Cost, IndexRow, Sell_Price * (1+Tax_Per) As Sell_Price, Sub_Cat_ID, Service_Per, serial, Discount_Per," & _
        "Qty * Sell_Price * (1-Discount_Per) * (1+Service_Per) * (1+Tax_Per )AS TotalPrice FROM SlaveReturnsProduct   WHERE   (Slave_No = @Master_No) AND PosNo = @PosNo"
        Else
            If PriceType = 1 Then
                str = "SELECT Ptoducts_Desc, Qty, Slave_No, Item_Barcode, Item_Cost, IndexRow, Sell_Price * (1+Tax_Per) As Sell_Price, Sub_Cat_ID, Service_Per, serial, Discount_Per," & _
                "Qty * Sell_Price * (1-Discount_Per) * (1+Service_Per) * (1+Tax_Per )AS TotalPrice FROM SlaveReturnsProduct   WHERE   (Slave_No = @Master_No) AND PosNo = @PosNo"
            Else
                str = "SELECT Ptoducts_Desc, Qty, Slave_No, Item_Barcode, Item_Cost, IndexRow, Sell_Price, Sub_Cat_ID, Service_Per, serial, Discount_Per," & _
        "Qty * Sell_Price * (1-Discount_Per) * (1+Service_Per) * (1+Tax_Per )AS TotalPrice FROM SlaveReturnsProduct   WHERE   (Slave_No = @Master_No) AND PosNo = @PosNo"
            End If

        End If
        SqlComm.Parameters.AddWithValue("@Master_No", Master_No)
        SqlComm.Parameters.AddWithValue("@PosNo", point_No)

        ' The ORDER BY is appended after the branch choice, so it applies to whichever query text
        ' was selected.
        SqlComm.CommandText = str & " ORDER BY Slave_No DESC"
        SqlComm.CommandTimeout = 360
        SqlDa.SelectCommand = SqlComm
        Dim Rs As New DataTable()
        SqlDa.Fill(Rs)

        SqlComm.Dispose()
        ConnectionS.Dispose()
        SqlDa.Dispose()
        Return Rs
    End Function
    ''' <summary>
    ''' Returns one row per returned line in the time window, with the cashier's full name,
    ''' quantity, description, company logo and return time, optionally for one cashier.
    ''' </summary>
    Public Shared Function dtAllReturnProductsForReport(ByVal StartDate, ByVal EndDate, ByVal UseriD, ByVal StartTime, ByVal EndTime, ByVal UserNameP)

        Dim conn As New SqlConnection(SharedModule.ConStr(False))
        Dim com As New SqlCommand
        Dim Da As New SqlDataAdapter
        com.Connection = conn
        ' Here slave lines are joined on Master_No alone, unlike the list functions above, which
        ' also match the point number.
        Dim StrSQL As String = " SELECT     Users.User_Full_Name, SlaveReturnsProduct.Qty, SlaveReturnsProduct.Ptoducts_Desc, Company_Informations.Comp_Logo, " & _
       "CONVERT(nvarchar(15), MasterReturnsProduct.Return_Time, 8) AS Return_Time  FROM         Users INNER JOIN  MasterReturnsProduct ON MasterReturnsProduct.Cashier_No " & _
       "= Users.Users_ID INNER JOIN  SlaveReturnsProduct ON MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No INNER JOIN  Company_Informations ON MasterReturnsProduct.Company_No " & _
       "= Company_Informations.Comp_ID  WHERE     (MasterReturnsProduct.Return_Time >= @Start_Sell_Time) AND (MasterReturnsProduct.Return_Time <= @End_Sell_Time) "
        If StartTime.ToString.Trim <> ":" Then
            com.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StartTime))
        Else
            com.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " 00:00"))
        End If
        If EndTime.ToString.Trim <> ":" Then
            com.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            com.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " 23:59:59"))
        End If
        ' A UseriD of -1 returns lines for all cashiers. Any other value is compared with
        ' Cashier_No.
        If UseriD <> -1 Then
            StrSQL &= " AND (MasterReturnsProduct.Cashier_No = @userID)"
            com.Parameters.AddWithValue("@userID", UseriD)
        End If

        com.CommandText = StrSQL
        com.CommandTimeout = 360
        Da.SelectCommand = com
        Dim Table As New DataTable()
        Da.Fill(Table)
        com.Dispose()
        conn.Dispose()
        Da.Dispose()
        Return Table
    End Function
End Class
