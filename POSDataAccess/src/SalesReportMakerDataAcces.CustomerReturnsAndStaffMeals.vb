' Reads customer-return totals and staff-meal records from SQL Server for sales reports. Each
' shared function builds a parameterized query and passes it to a SqlDataAdapter, whose Fill opens
' and closes the connection itself, so no explicit Open is needed. The four return-total functions
' apply the same per-line price formula over MasterReturnsProduct joined to SlaveReturnsProduct,
' differ only in their filters, and return one aggregate column from the single result row. The
' staff-meal functions form a master/detail pair: a master row's Master_No and UserID together
' select its detail lines in SlaveStaffMeals.
Imports System.Data.SqlClient
Imports POSBuissnes

Partial Public Class SalesReportMakerDataAcces

    ''' <summary>
    ''' Totals returned-line value for one customer, or every customer when CustomerNo is -1, within
    ''' one company and branch, counting only lines whose product has a nonzero P_Points. The
    ''' product join also matches on branch, so a barcode is looked up in the return's own branch.
    ''' </summary>
    Public Shared Function dtAllCostAndTotalValueOfReturnProductFoCustomersFromProducts(CustomerNo, CompID, BranchID) As Double
        Dim TotalValue As Double
        Try
            Dim Con As New SqlConnection(ConStr)
            Dim Com As New SqlCommand
            Dim DA As New SqlDataAdapter
            Com.Connection = Con
            ' Each line is priced as Qty * Sell_Price * (1 + Service_Per) * (1 + Tax_Per) * (1 -
            ' Discount_Per). For example, Qty 2, Sell_Price 10, Service_Per 0.1, Tax_Per 0.14 and
            ' Discount_Per 0.05 give 20 * 1.1 * 1.14 * 0.95 = 23.826. ISNULL turns an empty match
            ' into 0 instead of NULL.
            Dim S As String = "SELECT isnull(SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))   * (1 - SlaveReturnsProduct.Discount_Per)) - SUM(SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty),0) AS TotalRetuensProfit,isnull(SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))  * (1 - SlaveReturnsProduct.Discount_Per)),0) AS TotalReturnsValue,isnull(SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))  * (1 - SlaveReturnsProduct.Discount_Per)),0) AS TotalReturnsValueWithTax, isnull(SUM (SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty),0) AS TotalCost   FROM MasterReturnsProduct 
INNER JOIN  SlaveReturnsProduct ON MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No and MasterReturnsProduct.Branch_No =SlaveReturnsProduct.BranchNo
inner join products pro on pro.P_ID = SlaveReturnsProduct.Item_Barcode and MasterReturnsProduct.Branch_No =pro.BranchID
WHERE ( MasterReturnsProduct.CustomerNo = @CustomerNo or @CustomerNo  = -1) and pro.P_Points <> 0  and MasterReturnsProduct.Company_No= @CompID and MasterReturnsProduct.Branch_No = @BranchID "

            ' AddWithValue infers each SQL type from the runtime type of the untyped argument.
            Com.Parameters.AddWithValue("@CustomerNo", CustomerNo)
            Com.Parameters.AddWithValue("@CompID", CompID)
            Com.Parameters.AddWithValue("@BranchID", BranchID)
            Com.CommandText = S
            Com.CommandTimeout = 360
            DA.SelectCommand = Com
            Dim DT As New DataTable
            DA.Fill(DT)
            Com.Dispose()
            Con.Dispose()
            DA.Dispose()
            DT.Dispose()
            ' An aggregate query without GROUP BY always returns exactly one row, so row 0 exists
            ' even when no returns match.
            TotalValue = DT.Rows(0)("TotalReturnsValue")
        Catch ex As Exception
        Finally

        End Try
        ' Any exception in the Try block is swallowed, so callers get 0 both for no returns and
        ' for a failed query.
        Return TotalValue
    End Function

    ''' <summary>
    ''' Returns every SlaveInv column for the lines of one invoice within a company and branch. When
    ''' an exception occurs, its message goes to debug output and the function returns Nothing, so
    ''' callers must check for it.
    ''' </summary>
    Public Shared Function Get_SlaveInvoiceInfo(InvoiceNO, CompID, BranchID) As DataTable
        Try
            Dim Con As New SqlConnection(ConStr)
            Dim Com As New SqlCommand
            Dim DA As New SqlDataAdapter
            Com.Connection = Con
            Dim S As String = "SELECT * FROM SlaveInv WHERE Inv_No = @InvoiceNo and CompID = @CompID and BranchNo = @BranchID "

            Com.Parameters.AddWithValue("@InvoiceNo", InvoiceNO)
            Com.Parameters.AddWithValue("@CompID", CompID)
            Com.Parameters.AddWithValue("@BranchID", BranchID)
            Com.CommandText = S
            Com.CommandTimeout = 360
            DA.SelectCommand = Com
            Dim DT As New DataTable
            DA.Fill(DT)
            Com.Dispose()
            Con.Dispose()
            DA.Dispose()
            DT.Dispose()
            Return DT
        Catch ex As Exception
            Debug.Print(ex.Message)
        Finally

        End Try

    End Function

    ''' <summary>
    ''' Matches the first returns total but without the products join, so every returned line
    ''' counts, whatever its product's P_Points.
    ''' </summary>
    Public Shared Function dtAllCostAndTotalValueOfReturnProductFoCustomers(CustomerNo, CompID, BranchID) As Double
        Dim TotalValue As Double
        Try
            Dim Con As New SqlConnection(ConStr)
            Dim Com As New SqlCommand
            Dim DA As New SqlDataAdapter
            Com.Connection = Con
            Dim S As String = "Select isnull(SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))   * (1 - SlaveReturnsProduct.Discount_Per)) - SUM(SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty),0) As TotalRetuensProfit,isnull(SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))  * (1 - SlaveReturnsProduct.Discount_Per)),0) As TotalReturnsValue,isnull(SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))  * (1 - SlaveReturnsProduct.Discount_Per)),0) As TotalReturnsValueWithTax, isnull(SUM (SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty),0) As TotalCost   FROM MasterReturnsProduct 
INNER JOIN  SlaveReturnsProduct On MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No and MasterReturnsProduct.Branch_No = SlaveReturnsProduct.BranchNo 
WHERE ( MasterReturnsProduct.CustomerNo = @CustomerNo Or @CustomerNo  = -1)  and MasterReturnsProduct.Company_No = @CompID and MasterReturnsProduct.Branch_No = @BranchID  "

            Com.Parameters.AddWithValue("@CustomerNo", CustomerNo)
            Com.Parameters.AddWithValue("@CompID", CompID)
            Com.Parameters.AddWithValue("@BranchID", BranchID)
            Com.CommandText = S
            Com.CommandTimeout = 360
            DA.SelectCommand = Com
            Dim DT As New DataTable
            DA.Fill(DT)
            Com.Dispose()
            Con.Dispose()
            DA.Dispose()
            DT.Dispose()
            TotalValue = DT.Rows(0)("TotalReturnsValue")
        Catch ex As Exception
        Finally

        End Try
        Return TotalValue
    End Function

    ''' <summary>
    ''' CustomerNo is the only parameter, and -1 again selects every customer.
    ''' </summary>
    Public Shared Function TotalValueOfReturnProductForCustomerWithoutTax(CustomerNo) As Double
        Dim TotalValue As Double
        Try
            Dim Con As New SqlConnection(ConStr)
            Dim Com As New SqlCommand
            Dim DA As New SqlDataAdapter
            Com.Connection = Con
            ' Here TotalReturnsValue leaves out the (1 + Tax_Per) factor, while
            ' TotalReturnsValueWithTax keeps it. No company or branch filter applies, and the join
            ' matches on Master_No and branch.
            Dim S As String = "Select     isnull(SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))   * (1 - SlaveReturnsProduct.Discount_Per)) - SUM(SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty),0) As TotalRetuensProfit,isnull(SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) )  * (1 - SlaveReturnsProduct.Discount_Per)),0) As TotalReturnsValue,isnull(SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))  * (1 - SlaveReturnsProduct.Discount_Per)),0) As TotalReturnsValueWithTax, isnull(SUM (SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty),0) As TotalCost   FROM MasterReturnsProduct INNER JOIN  SlaveReturnsProduct On MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No and MasterReturnsProduct.Branch_No = SlaveReturnsProduct.BranchNo WHERE ( MasterReturnsProduct.CustomerNo = @CustomerNo Or @CustomerNo  = -1)  "

            Com.Parameters.AddWithValue("@CustomerNo", CustomerNo)
            Com.CommandText = S
            Com.CommandTimeout = 360
            DA.SelectCommand = Com
            Dim DT As New DataTable
            DA.Fill(DT)
            Com.Dispose()
            Con.Dispose()
            DA.Dispose()
            DT.Dispose()
            ' Reading TotalReturnsValue gives the amount before tax; for the earlier example line
            ' it is 20 * 1.1 * 0.95 = 20.9.
            TotalValue = DT.Rows(0)("TotalReturnsValue")
        Catch ex As Exception
        Finally

        End Try
        Return TotalValue
    End Function

    ''' <summary>
    ''' Totals returns for a customer, or all customers when CustNo is -1, whose Return_Time lies
    ''' inside an inclusive window built from separate date and time arguments. No company or branch
    ''' filter applies.
    ''' </summary>
    Public Shared Function dtAllCostAndTotalValueOfReturnProductFoCustomersByDatetime(CustNo, StartDate, EndDate, StarTime, EndTime) As Double
        Dim TotalValue As Double
        Try
            Dim Con As New SqlConnection(ConStr)
            Dim Com As New SqlCommand
            Dim DA As New SqlDataAdapter
            Com.Connection = Con
            Dim S As String = "Select     isnull(SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))   * (1 - SlaveReturnsProduct.Discount_Per)) - SUM(SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty),0) As TotalRetuensProfit,isnull(SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))  * (1 - SlaveReturnsProduct.Discount_Per)),0) As TotalReturnsValue,isnull(SUM((((SlaveReturnsProduct.Qty * SlaveReturnsProduct.Sell_Price) * (1 + SlaveReturnsProduct.Service_Per)) * (1 + SlaveReturnsProduct.Tax_Per))  * (1 - SlaveReturnsProduct.Discount_Per)),0) As TotalReturnsValueWithTax, isnull(SUM (SlaveReturnsProduct.Item_Cost * SlaveReturnsProduct.Qty),0) As TotalCost   FROM MasterReturnsProduct INNER JOIN  SlaveReturnsProduct On MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No and MasterReturnsProduct.Branch_No = SlaveReturnsProduct.BranchNo WHERE ( MasterReturnsProduct.CustomerNo = @CustomerNo Or @CustomerNo  = -1) And ( MasterReturnsProduct.Return_Time  > = @StartTime ) And (MasterReturnsProduct.Return_Time <= @EndTime ) "

            Com.Parameters.AddWithValue("@CustomerNo", CustNo)
            ' A StarTime that trims to just ":" counts as no time, and the window starts at 00:00
            ' of StartDate. Otherwise, StartDate & " " & "14:30" is parsed as that date at 14:30.
            If StarTime.ToString.Trim <> ":" Then
                Com.Parameters.AddWithValue("@StartTime", Convert.ToDateTime(StartDate & " " & StarTime))
            Else
                Com.Parameters.AddWithValue("@StartTime", Convert.ToDateTime(StartDate & " " & "00:00"))
            End If
            ' With no end time, the window closes at 23:59:59 of EndDate, so a return stamped
            ' later within that last second is not counted. A date or time that Convert.ToDateTime
            ' cannot parse throws inside the Try, and the function returns 0.
            If EndTime.ToString.Trim <> ":" Then
                Com.Parameters.AddWithValue("@EndTime", Convert.ToDateTime(EndDate & " " & EndTime))
            Else
                Com.Parameters.AddWithValue("@EndTime", Convert.ToDateTime(EndDate & " " & "23:59:59"))
            End If
            Com.CommandText = S
            Com.CommandTimeout = 360
            DA.SelectCommand = Com
            Dim DT As New DataTable
            DA.Fill(DT)
            Com.Dispose()
            Con.Dispose()
            DA.Dispose()
            DT.Dispose()
            TotalValue = DT.Rows(0)("TotalReturnsValue")
        Catch ex As Exception
        Finally

        End Try
        Return TotalValue
    End Function

    ''' <summary>
    ''' Lists staff-meal lines with the staff member's full name, quantity, item description and the
    ''' company logo, for meals whose Sell_Date falls between the start of StartDat and 23:59:59 of
    ''' EndDat. The function has no declared return type, but it returns the filled DataTable.
    ''' </summary>
    Public Shared Function StaffMealsInfoForReport(StartDat, EndDat, UserId, UserNames)
        Dim Con As New SqlConnection(ConStr)
        Dim Com As New SqlCommand
        Dim DA As New SqlDataAdapter
        Com.Connection = Con
        ' The SlaveStaffMeals join matches on both UserID and Master_No, so a master number only
        ' identifies a meal together with its user.
        Dim S As String = "SELECT     Users.User_Full_Name, SlaveStaffMeals.Qty, SlaveStaffMeals.Ptoducts_Desc, Company_Informations.Comp_Logo  FROM         Users INNER JOIN  MasterStaffMeals ON MasterStaffMeals.UserID = Users.Users_ID INNER JOIN  SlaveStaffMeals ON MasterStaffMeals.UserID = SlaveStaffMeals.User_ID AND MasterStaffMeals.Master_No = SlaveStaffMeals.Master_No INNER JOIN  Company_Informations ON MasterStaffMeals.Company_No = Company_Informations.Comp_ID  WHERE     (MasterStaffMeals.Sell_Date >= @Start_Sell_Time) AND (MasterStaffMeals.Sell_Date <= @End_Sell_Time)  "
        Com.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDat & " " & "00:00"))
        Com.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDat & " " & "23:59:59"))

        ' -1 means every user. Any other value adds the user filter and its parameter together, so
        ' the SQL text and the parameter list stay in step.
        If UserId <> -1 Then
            S = S + " AND (SlaveStaffMeals.User_ID = @userID)"
            Com.Parameters.AddWithValue("@userID", UserId)
        End If
        Com.CommandText = S

        DA.SelectCommand = Com
        Dim DT As New DataTable
        ' No Try block surrounds this call, so database or conversion errors propagate to the
        ' caller, unlike the return-total functions.
        DA.Fill(DT)
        Com.Dispose()
        Con.Dispose()
        DA.Dispose()
        Return DT
    End Function

    ''' <summary>
    ''' Lists staff-meal headers between two dates, optionally narrowed to one point and one user.
    ''' User_Full_Name is the cashier's name (joined through Cashier_No), while the subquery column
    ''' sd holds the full name of the user the meal belongs to.
    ''' </summary>
    Public Shared Function dtAllMasterStaffMeals(StartDate, EndDate, Point_ID, UserID) As DataTable
        Dim Con As New SqlConnection(ConStr)
        Dim Com As New SqlCommand
        Dim DA As New SqlDataAdapter
        Com.Connection = Con
        ' The inner join with Points_Informations drops any meal whose point_No has no matching
        ' point. Style 8 renders Sell_Time as hh:mi:ss text.
        Dim S As String = " SELECT     MasterStaffMeals.Master_No, MasterStaffMeals.Sell_Date, CONVERT(nvarchar(15), MasterStaffMeals.Sell_Time, 8) AS Sell_Time, Users_1.User_Login_Name,  Users_1.User_Full_Name, MasterStaffMeals.UserID,   (SELECT     User_Full_Name FROM         Users  WHERE     (Users_ID = MasterStaffMeals.UserID)) AS sd     FROM         MasterStaffMeals INNER JOIN  Users AS Users_1 ON Users_1.Users_ID = MasterStaffMeals.Cashier_No INNER JOIN    Points_Informations ON MasterStaffMeals.point_No = Points_Informations.Point_ID   WHERE     (MasterStaffMeals.Sell_Date >= @StartDate) AND (MasterStaffMeals.Sell_Date <= @EndDate) "
        ' The dates are converted exactly as passed, with no time appended. If Sell_Date carries a
        ' time, an EndDate without one excludes meals later that day.
        Com.Parameters.AddWithValue("@StartDate", Convert.ToDateTime(StartDate))
        Com.Parameters.AddWithValue("@EndDate", Convert.ToDateTime(EndDate))

        ' Each optional filter uses -1 to mean all. When a filter is used, its parameter is added
        ' alongside its SQL text.
        If Point_ID <> -1 Then
            S = S + " AND (MasterStaffMeals.point_No = @Point_ID) "
            Com.Parameters.AddWithValue("@Point_ID", Point_ID)
        End If
        If UserID <> -1 Then
            S = S + " AND (MasterStaffMeals.UserID = @UserID) "
            Com.Parameters.AddWithValue("@UserID", UserID)
        End If
        ' The ORDER BY is appended after all filters so that it ends the statement. Days are
        ' sorted ascending, and times within a day are sorted newest first.
        S = S + " ORDER BY MasterStaffMeals.Sell_Date, MasterStaffMeals.Sell_Time DESC"
        Com.CommandText = S
        Com.CommandTimeout = 360
        DA.SelectCommand = Com
        Dim DT As New DataTable
        DA.Fill(DT)
        Com.Dispose()
        Con.Dispose()
        DA.Dispose()
        Return DT
    End Function

    ''' <summary>
    ''' Returns the detail lines of one staff meal, keyed by the Master_No and UserID pair from a
    ''' row of dtAllMasterStaffMeals. Both values are needed, because the same master number can
    ''' appear for different users.
    ''' </summary>
    Public Shared Function dtAllSlaveStaffMeals2(Master_No, UserID) As DataTable
        Dim Con As New SqlConnection(ConStr)
        Dim Com As New SqlCommand
        Dim DA As New SqlDataAdapter
        Com.Connection = Con
        Dim S As String = "SELECT     Master_No, Item_Barcode, Unit_Price, Qty, Item_Cost, Discount_Per, Tax_Per, serial, Ptoducts_Desc, Service_Per, Sub_Cat_ID, Sell_Price, IndexRow, User_ID FROM SlaveStaffMeals WHERE     (User_ID = @userID) AND (Master_No = @MasrerNo)"
        Com.Parameters.AddWithValue("@MasrerNo", Master_No)
        Com.Parameters.AddWithValue("@userID", UserID)
        Com.CommandText = S
        Com.CommandTimeout = 360
        DA.SelectCommand = Com
        Dim DT As New DataTable
        DA.Fill(DT)
        Com.Dispose()
        Con.Dispose()
        DA.Dispose()
        Return DT
    End Function

End Class
