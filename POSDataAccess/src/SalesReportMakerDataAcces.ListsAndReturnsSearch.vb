' Builds lookup tables and a filtered invoice search from the SQL Server database. Each function
' opens its own SqlConnection from ConStr, runs one SELECT through a SqlDataAdapter and returns a
' filled DataTable. The list functions return key and description columns for cashiers, staff,
' customers, tax rates, payment types, products and points. dtAllMasterInvoicesFullSearchReturns
' builds its WHERE clause step by step, adding one condition and one parameter for each filter
' whose value is not -1, empty or zero, and orders by column names bracketed through
' QuoteSortColumns. It also reads BarcodeInfo and CustInfo, which are declared outside the method,
' and clears CustInfo once it has been applied.
Imports System.Data.SqlClient
Imports POSBuissnes

Partial Public Class SalesReportMakerDataAcces

#Region ""


    ''' <summary>
    ''' Returns users in group 1 or group 2 for one company and branch. The join to UserGroups
    ''' matches on group ID only, while the company and branch filter applies to Users.
    ''' </summary>
    Public Shared Function dtAllCashiersInformation(ByVal CompID As Short, ByVal BranchID As Short) As DataTable
        Dim conn As New SqlConnection(ConStr) : Dim comm As New SqlCommand : Dim sdp As New SqlDataAdapter
        comm.Connection = conn

        comm.CommandText = "SELECT Users.User_Full_Name, UserGroups.UserGroup_EDesc, UserGroups.UserGroup_ADesc, " & _
                           "Users.Users_ID " & _
                           "FROM Users INNER JOIN UserGroups ON " & _
                           "Users.User_Group_No = UserGroups.UserGroup_ID" & _
                           "  WHERE  (   (Users.User_Group_No = @User_Group_No_Admin) OR " & _
                           "(Users.User_Group_No = @User_Group_No_Cashier)) and Users.CompID=@CompID and Users.BranchID=@BranchID "
        ' The group numbers are fixed here and are not taken from the caller. Parameter order does
        ' not matter because SqlClient binds parameters by name.
        comm.Parameters.AddWithValue("@User_Group_No_Cashier", 2)
        comm.Parameters.AddWithValue("@User_Group_No_Admin", 1)
        comm.Parameters.AddWithValue("@CompID", CompID)
        comm.Parameters.AddWithValue("@BranchID", BranchID)
        ' CommandTimeout is in seconds, so a slow query may run for up to six minutes before it
        ' fails.
        comm.CommandTimeout = 360
        sdp.SelectCommand = comm
        Dim dt As New DataTable
        sdp.Fill(dt)
        ' Fill opens the closed connection and closes it again, so disposing the objects
        ' afterwards releases them without an explicit Close.
        comm.Dispose() : conn.Dispose() : sdp.Dispose()
        Return dt
    End Function

    ''' <summary>
    ''' The parameters have no declared type, so the values are bound late. If any step throws, the
    ''' Catch block swallows the exception and the function returns Nothing instead of a table.
    ''' </summary>
    Public Shared Function dtAllEmplyInformation(ByVal CompID, ByVal BranchID) As DataTable
        Dim conn As New SqlConnection(ConStr) : Dim comm As New SqlCommand : Dim sdp As New SqlDataAdapter
        Try
            comm.Connection = conn

            ' Unlike the cashier query, this join also matches UserGroups on company and branch.
            ' Only users whose Phone_No column is exactly 'w' or 'd' are returned.
            comm.CommandText = "SELECT Users.User_Full_Name, UserGroups.UserGroup_EDesc, UserGroups.UserGroup_ADesc, " & _
                               "Users.Users_ID " & _
                               " FROM Users " & vbNewLine & _
                               "INNER JOIN UserGroups ON Users.User_Group_No = UserGroups.UserGroup_ID and UserGroups.CompID = Users.CompID and UserGroups.BranchID = Users.BranchID" & vbNewLine & _
                               "WHERE    ((Users.User_Group_No = @User_Group_No_Admin) " & vbNewLine & _
                               "OR (Users.User_Group_No = @User_Group_No_Cashier)) AND ((Users.Phone_No = N'w') or (Users.Phone_No = N'd')) and " & _
                               " Users.CompID = @CompID  and Users.BranchID =@BranchID  "

            ' These group numbers (2 and 5) differ from the pair used in dtAllCashiersInformation.
            comm.Parameters.AddWithValue("@User_Group_No_Cashier", 5)
            comm.Parameters.AddWithValue("@User_Group_No_Admin", 2)
            comm.Parameters.AddWithValue("@CompID", CompID)
            comm.Parameters.AddWithValue("@BranchID", BranchID)
            comm.CommandTimeout = 360
            sdp.SelectCommand = comm
            Dim dt As New DataTable
            sdp.Fill(dt)
            comm.Dispose() : conn.Dispose() : sdp.Dispose()
            Return dt
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Returns every customer's ID and name with no company or branch filter.
    ''' </summary>
    Public Shared Function dtAllCustomersInformation() As DataTable
        Dim conn As New SqlConnection(ConStr) : Dim comm As New SqlCommand : Dim sdp As New SqlDataAdapter
        comm.Connection = conn

        comm.CommandText = "SELECT     Cust_ID, Cust_Name FROM   Customers"
        comm.CommandTimeout = 360
        sdp.SelectCommand = comm
        Dim dt As New DataTable
        sdp.Fill(dt)
        comm.Dispose() : conn.Dispose() : sdp.Dispose()
        Return dt
    End Function

    Public Shared Function dtAllTaxInformation() As DataTable
        Dim conn As New SqlConnection(ConStr) : Dim comm As New SqlCommand : Dim sdp As New SqlDataAdapter
        comm.Connection = conn

        ' Tax_Value is converted to nvarchar(30), so a bound list shows the rate as text while
        ' Tax_ID stays the real key.
        comm.CommandText = "SELECT CONVERT(nvarchar(30), Tax_Value) AS Tax_Value, Tax_ID " & _
         "FROM Tax"

        comm.CommandTimeout = 360
        sdp.SelectCommand = comm
        Dim dt As New DataTable
        sdp.Fill(dt)
        comm.Dispose() : conn.Dispose() : sdp.Dispose()
        Return dt
    End Function

    Public Shared Function dtAllTaxValueInformation() As DataTable
        Dim conn As New SqlConnection(ConStr) : Dim comm As New SqlCommand : Dim sdp As New SqlDataAdapter
        comm.Connection = conn

        ' Both columns carry the rate as text, so a list bound to this table yields the rate
        ' itself as the selected value. Only rows with NORSANIAActive=1 are returned.
        comm.CommandText = "SELECT CONVERT(nvarchar(30), Tax_Value) AS Tax_Value,CONVERT(nvarchar(30), Tax_Value) AS Tax_ID" & " " & _
         "FROM Tax where NORSANIAActive=1"
        comm.CommandTimeout = 360
        sdp.SelectCommand = comm
        Dim dt As New DataTable
        sdp.Fill(dt)
        comm.Dispose() : conn.Dispose() : sdp.Dispose()
        Return dt
    End Function

    ''' <summary>
    ''' Runs the same query as dtAllTaxValueInformation and returns the same rows.
    ''' </summary>
    Public Shared Function dtAllActiveTaxValueInformation() As DataTable
        Dim conn As New SqlConnection(ConStr) : Dim comm As New SqlCommand : Dim sdp As New SqlDataAdapter
        comm.Connection = conn

        comm.CommandText = "SELECT CONVERT(nvarchar(30), Tax_Value) AS Tax_Value,CONVERT(nvarchar(30), Tax_Value) AS Tax_ID" & " " & _
         "FROM Tax where  NORSANIAActive=1"
        comm.CommandTimeout = 360
        sdp.SelectCommand = comm
        Dim dt As New DataTable
        sdp.Fill(dt)
        comm.Dispose() : conn.Dispose() : sdp.Dispose()
        Return dt
    End Function

    Public Shared Function dtAllPaymentsTypesInformation() As DataTable
        Dim conn As New SqlConnection(ConStr) : Dim comm As New SqlCommand : Dim sdp As New SqlDataAdapter
        comm.Connection = conn


        ' Returns every payment type with both description columns, so the caller can choose which
        ' one to display.
        comm.CommandText = "select Pymnt_Type_ID ,EDesc,ADesc from  PaymentsTypes"
        comm.CommandTimeout = 360
        sdp.SelectCommand = comm
        Dim dt As New DataTable
        sdp.Fill(dt)
        comm.Dispose() : conn.Dispose() : sdp.Dispose()
        Return dt
    End Function

    Public Shared Function dtAllProductsInformation(ByVal CompID As Integer, ByVal BranchID As Integer, ByVal GroupID As Integer) As DataTable
        Dim conn As New SqlConnection(ConStr) : Dim comm As New SqlCommand : Dim sdp As New SqlDataAdapter
        comm.Connection = conn

        ' A GroupID of -1 means all subcategories. Any other value restricts the results to
        ' products whose P_SubCat_No equals it.
        If GroupID = -1 Then
            comm.CommandText = "SELECT P_Barcode, P_ADesc, P_EDesc FROM   Products where  CompID = @CompID and  BranchID = @BranchID"
        Else
            comm.CommandText = "SELECT P_Barcode, P_ADesc, P_EDesc FROM   Products WHERE     (P_SubCat_No = @P_SubCat_No) and  CompID = @CompID and  BranchID = @BranchID "
            comm.Parameters.AddWithValue("@P_SubCat_No", GroupID)
        End If
        comm.CommandTimeout = 360
        comm.Parameters.AddWithValue("@CompID", CompID)
        comm.Parameters.AddWithValue("@BranchID", BranchID)
        sdp.SelectCommand = comm
        Dim dt As New DataTable
        sdp.Fill(dt)
        comm.Dispose() : conn.Dispose() : sdp.Dispose()
        Return dt
    End Function
    Public Shared Function dtAllProductsInformation2(ByVal CompID As Integer, ByVal BranchID As Integer, ByVal GroupID As Integer, Optional ByVal P_ID As String = "") As DataTable
        Dim conn As New SqlConnection(ConStr) : Dim comm As New SqlCommand : Dim sdp As New SqlDataAdapter
        comm.Connection = conn

        If GroupID = -1 Then
            ' TOP 200 limits the result to at most 200 rows in either branch.
            comm.CommandText = "SELECT top 200 P_Barcode, P_ADesc, P_EDesc FROM   Products where  CompID = @CompID and  BranchID = @BranchID"
        Else
            comm.CommandText = "SELECT top 200 P_Barcode, P_ADesc, P_EDesc FROM   Products WHERE     (P_SubCat_No = @P_SubCat_No) and  CompID = @CompID and  BranchID = @BranchID "
            comm.Parameters.AddWithValue("@P_SubCat_No", GroupID)
        End If
        ' A non-empty P_ID replaces the text chosen above, so it overrides GroupID. @P_SubCat_No
        ' may still be added, but the new text never references it.
        If P_ID <> "" Then
            comm.CommandText = "SELECT top 200 P_Barcode, P_ADesc, P_EDesc FROM   Products WHERE (P_ID = @P_ID) and  CompID = @CompID and  BranchID = @BranchID "
            comm.Parameters.AddWithValue("@P_ID", P_ID)
        End If
        comm.CommandTimeout = 360
        comm.Parameters.AddWithValue("@CompID", CompID)
        comm.Parameters.AddWithValue("@BranchID", BranchID)
        sdp.SelectCommand = comm
        Dim dt As New DataTable
        sdp.Fill(dt)
        comm.Dispose() : conn.Dispose() : sdp.Dispose()
        Return dt
    End Function

    Public Shared Function dtAllPointInformation(ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Dim conn As New SqlConnection(ConStr) : Dim comm As New SqlCommand : Dim sdp As New SqlDataAdapter
        comm.Connection = conn

        ' The table's column is BranchNo, and it is compared with the @BranchID parameter.
        comm.CommandText = "SELECT Point_ID, Point_AName, Point_EName " & vbNewLine & _
                           "FROM         Points_Informations where CompID =@CompID and BranchNo = @BranchID"

        comm.CommandTimeout = 360
        comm.Parameters.AddWithValue("@CompID", CompID)
        comm.Parameters.AddWithValue("@BranchID", BranchID)
        sdp.SelectCommand = comm
        Dim dt As New DataTable
        sdp.Fill(dt)
        comm.Dispose() : conn.Dispose() : sdp.Dispose()
        Return dt
    End Function

    ''' <summary>
    ''' The parameters are untyped Objects, so each comparison such as "&lt;&gt; -1" is evaluated by
    ''' late binding. In each filter, -1 means "no filter". BranchNo defaults to -1, which searches
    ''' all branches.
    ''' </summary>
    Public Shared Function dtAllMasterInvoicesFullSearchReturns(ByVal StartDate, ByVal EndDate, ByVal StarTime, ByVal EndTime _
                                                    , ByVal Cashier_No, ByVal Emply_No, ByVal Customer_No _
                                                    , ByVal payment_type_No, ByVal Item_Barcode, ByVal Sub_Cat_ID, ByVal Tax_Per _
                                                    , ByVal StartDiscount_Per, ByVal EndDiscount_Per, ByVal Point_Number _
                                                    , ByVal Order_Type, ByVal SortType, ByVal CarNumber _
                                                    , ByVal sup_ID, ByVal CustomerGroups, ByVal CustomerID, Optional ByVal BranchNo = -1) As DataTable
        Dim conn As New SqlConnection(ConStr) : Dim comm As New SqlCommand : Dim sdp As New SqlDataAdapter
        comm.Connection = conn

        ' DISTINCT is needed because joining SlaveInv produces one row per invoice line. Return1
        ' is 1 when any MasterReturnsProduct row references the invoice in the same company and
        ' branch, and 0 otherwise. Store_No falls back to 0 when it is null.
        Dim Str As String = " Select DISTINCT  MasterInvoice.Invoice_No, MasterInvoice.Sell_Date," & _
        "CONVERT(nvarchar(15), MasterInvoice.Sell_Time, 8) AS Sell_Time, Users.User_Full_Name, Customers.Cust_Name, MasterInvoice.Paid_Value,MasterInvoice.point_No,MasterInvoice.CardType,MasterInvoice.payment_type_No  ,case when   MasterReturnsProduct.ReferanceInvoiceNo is null  then 0 else 1 end as return1 ,isnull (MasterInvoice.Store_No ,0) As Store_No " + vbNewLine +
                        "                                        FROM MasterInvoice " + vbNewLine +
                        "                                        INNER JOIN    Users ON MasterInvoice.Cashier_No = Users.Users_ID " + vbNewLine +
                        "                                        and MasterInvoice.Company_No =Users.CompID " + vbNewLine +
                        "                                        and  MasterInvoice.Branch_No =Users.BranchID " + vbNewLine +
                        "                                        INNER JOIN  Customers ON MasterInvoice.Customer_No = Customers.Cust_ID " + vbNewLine +
                        "                                        and MasterInvoice.Company_No =Customers.CompID " + vbNewLine +
                        "                                        FULL OUTER JOIN  SlaveInv ON MasterInvoice.Invoice_No = SlaveInv.Inv_No " + vbNewLine +
                        "                                        AND MasterInvoice.Branch_No = SlaveInv.BranchNo " + vbNewLine +
                        "                                        left join MasterReturnsProduct on " + vbNewLine +
                        "                                        MasterReturnsProduct.ReferanceInvoiceNo = MasterInvoice.Invoice_No " + vbNewLine +
                        "                                        and MasterReturnsProduct.Company_No =MasterInvoice.Company_No " + vbNewLine +
                        "                                        and  MasterInvoice.Branch_No =MasterReturnsProduct.Branch_No  WHERE (MasterInvoice.Sell_Time >= @Start_Sell_Time) " + vbNewLine +
                        "                                            AND (MasterInvoice.Sell_Time <= @End_Sell_Time) " + vbNewLine +
                        "                                               "

        ' BarcodeInfo is a comma-separated list that is matched by wrapping it in commas. For
        ' example, "A1,B2" becomes ",A1,B2," and a line with barcode B2 matches '%,B2,%'. Because
        ' of this wrapping, the list must not contain spaces around the commas.
        If BarcodeInfo <> "" Then
            Str = Str + " AND (',' + @BarcodeInfo + ',' LIKE '%,' + CAST(SlaveInv.item_Barcode AS NVARCHAR(50)) + ',%')"
            comm.Parameters.AddWithValue("@BarcodeInfo", BarcodeInfo)
        End If

        ' A time that trims to ":" means both parts were left blank, so the range starts at 00:00
        ' of StartDate. Otherwise, a date D and a StarTime of "08:30" give D 08:30.
        If (StarTime.ToString.Trim <> ":") Then
            comm.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime((StartDate & " ") & StarTime))
        Else
            comm.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " 00:00"))
        End If


        If (EndTime.ToString.Trim <> ":") Then
            comm.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime((EndDate & " ") & EndTime))
        Else
            ' A blank end time extends the range to 23:59:59 of EndDate, so the whole last day is
            ' included. Both bounds are compared against Sell_Time, not Sell_Date.
            comm.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " 23:59:59"))
        End If

        If CustInfo <> "" Then


            ' The customer name and phone use a contains match ("%text%"). The invoice number is
            ' compared with LIKE without added wildcards, so it matches exactly unless the text
            ' itself contains wildcards.
            Str = Str + " And( (Customers.Cust_Name Like @CustInfoLike)  OR  (Customers.Cust_Phone  Like   @CustInfoLike) OR (MasterInvoice.Invoice_no like @CustInfo ))"
            comm.Parameters.AddWithValue("@CustInfoLike", "%" + CustInfo + "%")
            comm.Parameters.AddWithValue("@CustInfo", CustInfo)
            ' Clearing CustInfo means it filters only this one search. The next call runs without
            ' it unless the value is set again.
            CustInfo = ""

        End If

        ' A payment type equal to Tax_Free is not matched by its number. Instead, it selects
        ' invoices that have a Tax_free_Card_No.
        If payment_type_No IsNot DBNull.Value AndAlso payment_type_No <> -1 Then
            If payment_type_No.Equals(DBNull.Value) = False Then
                If payment_type_No <> SalesReportMaker_CustomerCarsDataAcces.PaymentsTypes.Tax_Free Then
                    Str = Str + " AND (MasterInvoice.payment_type_No = @payment_type_No) "
                    comm.Parameters.AddWithValue("@payment_type_No", payment_type_No)
                Else
                    Str = Str + "AND (MasterInvoice.Tax_free_Card_No IS NOT NULL)"
                End If
            End If

        End If

        ' Only positive bounds apply, because both -1 and zero or below skip the filter. For
        ' example, an EndDiscount_Per of 15 keeps lines with Discount_Per <= 15.
        If EndDiscount_Per <> -1 And Not (EndDiscount_Per <= 0) Then
            Str = Str + " AND (SlaveInv.Discount_Per <= @EndDiscount_Per)"
            comm.Parameters.AddWithValue("@EndDiscount_Per", EndDiscount_Per)
        End If

        If StartDiscount_Per <> -1 And Not (StartDiscount_Per <= 0) Then
            Str = Str + " AND (SlaveInv.Discount_Per >= @StartDiscount_Per) "

            comm.Parameters.AddWithValue("@StartDiscount_Per", StartDiscount_Per)
        End If


        If CarNumber <> "" Then
            Str = Str + " AND (SlaveInv.Cust_CarNumber = @Cust_CarNumber) "
            comm.Parameters.AddWithValue("@Cust_CarNumber", CarNumber)
        End If

        ' A nonzero supplier keeps invoices with a line whose barcode belongs to that supplier's
        ' products. The subquery is tied to each invoice's own company and branch.
        If sup_ID <> 0 Then
            Str = Str + " And (SlaveInv.Item_Barcode In (Select Products.P_Barcode FROM Products WHERE Products.SupplierNo = @SupplierNo And Products.CompID = MasterInvoice.Company_No And Products.BranchID = MasterInvoice.Branch_No)) "
            comm.Parameters.AddWithValue("@SupplierNo", sup_ID)

        End If

        ' Any error while comparing or scaling Tax_Per is swallowed, and the search continues.
        Try
            If Tax_Per <> -1 Then
                Str = Str + " And (SlaveInv.Tax_Per = @Tax_Per) "
                ' The rate is stored as a fraction, so a Tax_Per of 15 is compared as 0.15.
                comm.Parameters.AddWithValue("@Tax_Per", Tax_Per * 0.01)
            End If
        Catch ex As Exception

        End Try

        If Sub_Cat_ID <> -1 Then
            Str = Str + " And (SlaveInv.Sub_Cat_ID = @Sub_Cat_ID) "
            comm.Parameters.AddWithValue("@Sub_Cat_ID", Sub_Cat_ID)
        End If

        If Item_Barcode <> -1 And Item_Barcode IsNot Nothing Then
            Str = Str + " And (SlaveInv.Item_Barcode = @Item_Barcode)"
            comm.Parameters.AddWithValue("@Item_Barcode", Item_Barcode)
        End If

        If Cashier_No <> -1 Then
            Str = Str + " And (MasterInvoice.Cashier_No = @Cashier_No)"
            comm.Parameters.AddWithValue("@Cashier_No", Cashier_No)
        End If

        ' The employee filter is applied to the waterID column.
        If Emply_No <> -1 Then
            Str = Str + " And (MasterInvoice.waterID = @Emply_No)"
            comm.Parameters.AddWithValue("@Emply_No", Emply_No)

        End If
        If Customer_No <> -1 Then
            Str = Str + " And (MasterInvoice.Customer_No= @Customer_No)"
            comm.Parameters.AddWithValue("@Customer_No", Customer_No)
        End If
        If Point_Number <> -1 Then
            Str = Str + " And (MasterInvoice.point_No = @point_No)"
            comm.Parameters.AddWithValue("@point_No", Point_Number)
        End If

        If Order_Type <> -1 Then
            Str = Str + " And (MasterInvoice.Order_Type_No= @Order_Type)"
            comm.Parameters.AddWithValue("@Order_Type", Order_Type)
        End If

        ' CustomerID and Customer_No filter the same column. When both are set, an invoice must
        ' satisfy both.
        If CustomerID <> -1 Then
            Str = Str + " And (MasterInvoice.Customer_No = @CustomerID) "
            comm.Parameters.AddWithValue("@CustomerID", CustomerID)
        End If

        ' The customer group is resolved through Cust_Grp_No. This subquery does not filter on
        ' company.
        If CustomerGroups <> -1 Then
            Str = Str + " And (MasterInvoice.Customer_No In (Select Customers.Cust_ID FROM Customers INNER JOIN CustomersGroups On Customers.Cust_Grp_No = CustomersGroups.Cust_Group_ID WHERE (CustomersGroups.Cust_Group_ID = @Cust_Group_ID)))"
            comm.Parameters.AddWithValue("@Cust_Group_ID", CustomerGroups)
        End If
        If BranchNo <> -1 Then
            Str = Str + " And (MasterInvoice.Branch_No =@BranchNo)"
            comm.Parameters.AddWithValue("@BranchNo", BranchNo)
        End If


        ' DESC follows only the last sort column, so in SQL any earlier columns sort ascending.
        comm.CommandText = (Str + " ORDER BY  " + QuoteSortColumns(SortType)) & " DESC"


        comm.CommandTimeout = 360
        Dim dt As New DataTable
        ' If the fill fails, the error is swallowed and the function returns Nothing. The Finally
        ' block runs in either case.
        Try
            sdp.SelectCommand = comm

            sdp.Fill(dt)
            dtAllMasterInvoicesFullSearchReturns = dt

        Catch ex As Exception

        Finally
            comm.Dispose() : conn.Dispose() : sdp.Dispose() : dt.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Turns a comma-separated list of column names, which may be dotted, into bracket-quoted
    ''' identifiers. For example, "MasterInvoice.Sell_Date, [Invoice_No]" becomes
    ''' "[MasterInvoice].[Sell_Date], [Invoice_No]".
    ''' </summary>
    Private Shared Function QuoteSortColumns(ByVal SortType As Object) As String
        ' Each entry must be a bare column name. A direction word such as "DESC" would end up
        ' inside the quoted name.
        Dim columns As String() = Convert.ToString(SortType).Split(","c)
        For i As Integer = 0 To columns.Length - 1
            Dim parts As String() = columns(i).Trim().Split("."c)
            For j As Integer = 0 To parts.Length - 1
                Dim part As String = parts(j).Trim()
                ' A part that is already bracketed is unwrapped and its "]]" is unescaped first,
                ' so quoting it again does not double the brackets.
                If part.Length >= 2 AndAlso part.StartsWith("[") AndAlso part.EndsWith("]") Then
                    part = part.Substring(1, part.Length - 2).Replace("]]", "]")
                End If
                ' Any "]" inside a name is doubled, so the name cannot close the identifier early.
                ' For example, a]b becomes [a]]b].
                parts(j) = "[" & part.Replace("]", "]]") & "]"
            Next
            columns(i) = String.Join(".", parts)
        Next
        ' The entries are joined with ", " to form the ORDER BY list that
        ' dtAllMasterInvoicesFullSearchReturns appends.
        Return String.Join(", ", columns)
    End Function

#End Region
End Class
