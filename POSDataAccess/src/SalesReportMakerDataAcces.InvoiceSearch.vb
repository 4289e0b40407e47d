' Two shared functions fetch invoice headers for a sales report. The full search joins each
' invoice to its cashier, customer, lines and products, while the quick search reads MasterInvoice
' alone and uses subqueries for line-level filters. Both turn a date pair and an optional time
' pair into a Sell_Time range. They then append one AND clause and one parameter for each filter
' whose argument is not its "any" value: mostly -1, and 0 for supplier and invoice number. The
' sort column goes through QuoteSortColumn before ORDER BY, and each call opens its own connection
' from ConStr(False) and fills a new DataTable.
Imports POSBuissnes
Imports System.Data.SqlClient
Imports System.Transactions
Imports System.Net.Mail

Partial Public Class SalesReportMakerDataAcces
    ''' <summary>
    ''' Filters on line-level columns (supplier, discount, car, tax, sub category, barcode) keep an
    ''' invoice when at least one of its lines matches, because the lines are joined and then
    ''' collapsed by DISTINCT. Because of the inner joins to Users and Customers, an invoice whose
    ''' cashier or customer is not found for the same company or branch never appears.
    ''' </summary>
    Public Shared Function dtAllMasterInvoicesFullSearch(ByVal StartDate As Object, ByVal EndDate As Object, ByVal StarTime As Object, ByVal EndTime As Object, ByVal Cashier_No As Object, ByVal Emply_No As Object, ByVal Customer_No As Object, ByVal payment_type_No As Object, ByVal Item_Barcode As Object, ByVal Sub_Cat_ID As Object, ByVal Tax_Per As Object, ByVal StartDiscount_Per As Object, ByVal EndDiscount_Per As Object, ByVal Point_Number As Object, ByVal Order_Type As Object, ByVal SortType As Object, ByVal CarNumber As Object, ByVal Driver As Object, ByVal DriverEmp As Object, ByVal Sup_ID As Object, ByVal CustomerGroups As Object, ByVal BranchID As Object, ByVal CatGroup As Object, ByVal Bypass As Object, Optional ByVal InvNo As Object = 0) As DataTable
        Dim ConnectionString As String = ConStr(False)
        Dim Cn As New SqlConnection(ConnectionString)
        Dim Cmd As New SqlCommand
        Dim Da As New SqlDataAdapter
        Dim Dt As DataTable
        ' The adapter opens and closes the connection itself during Fill, so there is no explicit
        ' Open here.
        Cmd.Connection = Cn

        ' SlaveInv and Products add one row per line item. DISTINCT collapses these back to one
        ' row per invoice. IPAddress and DBName come from the Branchs row of the invoice's own
        ' branch.
        Cmd.CommandText = "  Select DISTINCT MasterInvoice.Branch_No, MasterInvoice.Invoice_No,   MasterInvoice.Sell_Date,MasterInvoice.QR_Code,CONVERT(nvarchar(15), MasterInvoice.Sell_Time, 8) As Sell_Time, Users.User_Full_Name, 
                                        Customers.Cust_Name, MasterInvoice.Paid_Value,point_No,CardType,payment_type_No , 
                                        ISNULL((SELECT Top 1  IPAdress  FROM  [Branchs]  where Branchs.BranchNo = MasterInvoice.Branch_No),'')  as IPAddress , 
                                        ISNULL((SELECT Top 1  DBName  FROM  [Branchs] where Branchs.BranchNo = MasterInvoice.Branch_No  ),'')  as DBName   ,ISNULL((SELECT EDesc FROM PaymentsTypes where PaymentsTypes.Pymnt_Type_ID = payment_type_No ),'') as PaymentType 
                                        FROM MasterInvoice 
                                        INNER JOIN  Users On MasterInvoice.Cashier_No = Users.Users_ID and MasterInvoice.Company_No =Users.CompID and  MasterInvoice.Branch_No =Users.BranchID  
                                        INNER JOIN  Customers On MasterInvoice.Customer_No = Customers.Cust_ID and MasterInvoice.Company_No =Customers.CompID   
                                        INNER JOIN  SlaveInv On MasterInvoice.Invoice_No = SlaveInv.Inv_No And MasterInvoice.point_No = SlaveInv.POSNo And MasterInvoice.Branch_No = SlaveInv.BranchNo 
                                        INNER JOIN Products ON Products.P_Barcode =SlaveInv.Item_Barcode AND Products.BranchID =SlaveInv.BranchNo     WHERE  MasterInvoice.Sell_Time  >=  @Start_Sell_Time  And    MasterInvoice.Sell_Time  <=  @End_Sell_Time   "

        ' StartDate and StarTime are joined as text and parsed by CDate under the current culture.
        ' An empty time, or the empty mask ":", means the start of StartDate.
        If StarTime.ToString.Trim(" "c, ":"c) = "" Then
            Cmd.Parameters.AddWithValue("@Start_Sell_Time", CDate(StartDate & " " & "00:00"))
        Else
            Cmd.Parameters.AddWithValue("@Start_Sell_Time", CDate(StartDate & " " & StarTime))
        End If


        ' An empty end time becomes 23:59:59 of EndDate.
        If EndTime.ToString.Trim(" "c, ":"c) = "" Then
            Cmd.Parameters.AddWithValue("@End_Sell_Time", CDate(EndDate & " " & "23:59:59"))
        Else
            Cmd.Parameters.AddWithValue("@End_Sell_Time", CDate(EndDate & " " & EndTime))
        End If

        ' A supplier number of 0 means any supplier; any other value keeps invoices that have at
        ' least one product from that supplier.
        If Not Sup_ID = 0 Then
            Cmd.CommandText &= " And Products.SupplierNo = @Sup_ID"
            Cmd.Parameters.AddWithValue("@Sup_ID", Sup_ID)
        End If

        ' The optional InvNo defaults to 0, which leaves the invoice number unfiltered.
        If Not InvNo = 0 Then
            Cmd.CommandText &= " And MasterInvoice.Invoice_No = @InvNo"
            Cmd.Parameters.AddWithValue("@InvNo", InvNo)
        End If

        ' Nothing, DBNull and -1 all mean any payment type. Tax-free sales are not matched by
        ' their payment type number; an invoice counts as tax-free when it has a tax-free card
        ' number.
        If Not IsNothing(payment_type_No) Then
            If Not payment_type_No.Equals(DBNull.Value) AndAlso Not payment_type_No = -1 Then
                If Not payment_type_No = SalesReportMaker_CustomerCarsDataAcces.PaymentsTypes.Tax_Free Then
                    Cmd.CommandText &= " And (MasterInvoice.payment_type_No = @payment_type_No) "
                    Cmd.Parameters.AddWithValue("@payment_type_No", payment_type_No)
                Else
                    Cmd.CommandText &= " And (MasterInvoice.Tax_free_Card_No Is Not NULL)"
                End If
            End If
        End If

        ' Only a positive bound filters: -1, 0 and negative values all leave that side open. For
        ' example, Start 10 and End 20 keep invoices with a line discounted between 10 and 20
        ' inclusive.
        If EndDiscount_Per <> -1 And Not EndDiscount_Per <= 0 Then
            Cmd.CommandText &= " And (SlaveInv.Discount_Per <= @EndDiscount_Per)"
            Cmd.Parameters.AddWithValue("@EndDiscount_Per", EndDiscount_Per)
        End If

        If StartDiscount_Per <> -1 And Not StartDiscount_Per <= 0 Then
            Cmd.CommandText &= " And (SlaveInv.Discount_Per >= @StartDiscount_Per) "
            Cmd.Parameters.AddWithValue("@StartDiscount_Per", StartDiscount_Per)
        End If

        ' Both an empty string and "-1" mean any car.
        If Not CarNumber.Equals("") AndAlso Not CarNumber = "-1" Then
            Cmd.CommandText &= " And (SlaveInv.Cust_CarNumber = @Cust_CarNumber) "
            Cmd.Parameters.AddWithValue("@Cust_CarNumber", CarNumber)
        End If

        ' Here both -1 and 0 mean any group; the quick search treats only -1 that way.
        If CustomerGroups <> -1 And CustomerGroups <> 0 Then
            Cmd.CommandText &= " And (MasterInvoice.Customer_No IN (SELECT Customers.Cust_ID FROM Customers 
INNER JOIN CustomersGroups ON Customers.Cust_Grp_No = CustomersGroups.Cust_Group_ID WHERE (CustomersGroups.Cust_Group_ID = @Cust_Group_ID)))"
            Cmd.Parameters.AddWithValue("@Cust_Group_ID", CustomerGroups)
        End If

        Try
            ' The caller passes a whole percentage, but SlaveInv.Tax_Per is compared as a
            ' fraction. For example, 15 becomes 0.15.
            If Not Tax_Per = -1 Then
                Cmd.CommandText &= " And (SlaveInv.Tax_Per = @Tax_Per) "
                Cmd.Parameters.AddWithValue("@Tax_Per", Tax_Per * 0.01)
            End If
        Catch ex As Exception

        End Try

        If Not Sub_Cat_ID = -1 Then
            Cmd.CommandText &= " And (SlaveInv.Sub_Cat_ID = @Sub_Cat_ID) "
            Cmd.Parameters.AddWithValue("@Sub_Cat_ID", Sub_Cat_ID)
        End If

        ' "-1" means any item.
        If Not Item_Barcode = "-1" And Item_Barcode IsNot Nothing Then
            Cmd.CommandText &= " And (SlaveInv.Item_Barcode = @Item_Barcode)"
            Cmd.Parameters.AddWithValue("@Item_Barcode", Item_Barcode)
        End If

        If Not Cashier_No = -1 Then
            Cmd.CommandText &= " And (MasterInvoice.Cashier_No = @Cashier_No)"
            Cmd.Parameters.AddWithValue("@Cashier_No", Cashier_No)
        End If

        ' The employee filter applies only when Driver is 0, and the delivery-man filter only when
        ' Driver is 1 with a real DriverEmp. Any other Driver value adds neither filter.
        If Not Emply_No = -1 And Driver = 0 Then
            Cmd.CommandText &= " And (MasterInvoice.waterID = @Emply_No)"
            Cmd.Parameters.AddWithValue("@Emply_No", Emply_No)
        End If

        If Driver = 1 And Not DriverEmp = -1 Then
            Cmd.CommandText &= " And  (MasterInvoice.Delivery_Man_No=@Delivery)"
            Cmd.Parameters.AddWithValue("@Delivery", DriverEmp)
        End If

        If Not Customer_No = -1 Then
            Cmd.CommandText &= " And (MasterInvoice.Customer_No= @Customer_No)"
            Cmd.Parameters.AddWithValue("@Customer_No", Customer_No)
        End If

        If Not Point_Number = -1 Then
            Cmd.CommandText &= " And (MasterInvoice.point_No = @point_No)"
            Cmd.Parameters.AddWithValue("@point_No", Point_Number)
        End If

        If Not Order_Type = -1 Then
            Cmd.CommandText &= " And (MasterInvoice.Order_Type_No= @Order_Type)"
            Cmd.Parameters.AddWithValue("@Order_Type", Order_Type)
        End If

        ' This is always appended, so the @BranchID parameter exists even for all branches (-1).
        Cmd.CommandText &= " And (MasterInvoice.Branch_No= @BranchID or @BranchID =-1 )"
        Cmd.Parameters.AddWithValue("@BranchID", BranchID)

        ' Only True adds a filter; False does not limit the result to non-bypassed invoices, and
        ' neither does -1, the callers' "any" (the cash box of frmReceiptCash).
        If TypeOf Bypass Is Boolean AndAlso Bypass Then
            Cmd.CommandText &= " And (MasterInvoice.Bypass= @Bypass)"
            Cmd.Parameters.AddWithValue("@Bypass", Bypass)
        End If

        ' ORDER BY cannot take a parameter, so the column name is bracket-quoted instead. The full
        ' search lists newest or largest values first.
        Cmd.CommandText &= " ORDER BY  " + QuoteSortColumn(SortType) & " DESC"

        ' The timeout is in seconds; long date ranges over the joined lines can run well past the
        ' default.
        Cmd.CommandTimeout = 360
        Dt = New DataTable

        ' Exceptions are rethrown unchanged. The Finally still releases the command, connection
        ' and adapter whether Fill succeeds or not.
        Try
            Da.SelectCommand = Cmd
            Da.Fill(Dt)
            Return Dt

        Catch ex As Exception
            Throw
        Finally
            Cmd.Dispose()
            Cn.Dispose()
            Da.Dispose()
            Dt.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' User_Full_Name and Cust_Name are filled with fixed text, so the result has the same column
    ''' names as the full search without its joins. BranchNo and InvNo default to their "any"
    ''' values.
    ''' </summary>
    Public Shared Function dtAllMasterInvoicesQuickSearch(ByVal StartDate As Object, ByVal EndDate As Object, ByVal StarTime As Object, ByVal EndTime As Object, ByVal Cashier_No As Object, ByVal Customer_No As Object, ByVal payment_type_No As Object, ByVal Point_Number As Object, ByVal Order_Type As Object, ByVal SortType As Object, ByVal CarNumber As Object, ByVal Sup_ID As Object, ByVal CustomerGroups As Object, ByVal CustomerID As Object, Optional ByVal BranchNo As Object = -1, Optional ByVal InvNo As Object = 0) As DataTable
        Dim ConnectionString As String = ConStr(False)
        Dim Cn As New SqlConnection(ConnectionString)
        Dim Cmd As New SqlCommand
        Dim Da As New SqlDataAdapter
        Cmd.Connection = Cn

        ' Without joins, each invoice header appears once, so no DISTINCT is needed.
        Dim StrSQL As String = " SELECT ISNULL((SELECT EDesc FROM PaymentsTypes where PaymentsTypes.Pymnt_Type_ID = payment_type_No ),'') as PaymentType , 
Invoice_No, Sell_Date,QR_Code, CONVERT(nvarchar(15), Sell_Time, 8) AS Sell_Time, 'Quick Searchi' AS User_Full_Name, 'QuickSearch' AS Cust_Name, Paid_Value,
point_No,CardType,payment_type_No ,Branch_No  FROM MasterInvoice  WHERE (Sell_Time >= @Start_Sell_Time) AND (Sell_Time <= @End_Sell_Time)"

        ' Only the exact mask ":" selects midnight here. Any other text, even an empty one, is
        ' appended to the date and parsed by CDate.
        If StarTime.ToString.Trim <> ":" Then
            Cmd.Parameters.AddWithValue("@Start_Sell_Time", CDate(StartDate & " " & StarTime))
        Else
            Cmd.Parameters.AddWithValue("@Start_Sell_Time", CDate(StartDate & " " & "00:00"))
        End If

        ' The ":" mask selects 23:59:59 of EndDate, so the whole last day is included.
        If EndTime.ToString.Trim <> ":" Then
            Cmd.Parameters.AddWithValue("@End_Sell_Time", CDate(EndDate & " " & EndTime))
        Else
            Cmd.Parameters.AddWithValue("@End_Sell_Time", CDate(EndDate & " " & "23:59:59"))
        End If

        If Not Cashier_No = -1 Then
            StrSQL &= " AND (MasterInvoice.Cashier_No = @Cashier_No)"
            Cmd.Parameters.AddWithValue("@Cashier_No", Cashier_No)
        End If

        If Not Customer_No = -1 Then
            StrSQL &= " AND (MasterInvoice.Customer_No= @Customer_No)"
            Cmd.Parameters.AddWithValue("@Customer_No", Customer_No)
        End If

        ' As in the full search: Nothing, DBNull and -1 mean any payment type, and tax-free
        ' invoices are picked by their card number.
        If Not IsNothing(payment_type_No) Then
            If Not payment_type_No.Equals(DBNull.Value) AndAlso Not payment_type_No = -1 Then
                If Not payment_type_No = SalesReportMaker_CustomerCarsDataAcces.PaymentsTypes.Tax_Free Then
                    StrSQL &= " AND (MasterInvoice.payment_type_No = @payment_type_No)"
                    Cmd.Parameters.AddWithValue("@payment_type_No", payment_type_No)
                Else
                    StrSQL &= " AND (MasterInvoice.Tax_free_Card_No Is Not NULL)"
                End If
            End If
        End If

        If Not Point_Number = -1 Then
            StrSQL &= " AND (MasterInvoice.point_No = @point_No)"
            Cmd.Parameters.AddWithValue("@point_No", Point_Number)
        End If

        If Not Order_Type = -1 Then
            StrSQL &= " AND (MasterInvoice.Order_Type_No= @Order_Type)"
            Cmd.Parameters.AddWithValue("@Order_Type", Order_Type)
        End If

        ' An empty string means any car. "-1" is not treated as "any" here, unlike the full
        ' search. EXISTS tests the lines without multiplying the header rows.
        If Not CarNumber = "" Then
            StrSQL &= " AND EXISTS (SELECT 1 FROM SlaveInv WHERE SlaveInv.Inv_No = MasterInvoice.Invoice_No AND SlaveInv.POSNo = MasterInvoice.point_No AND SlaveInv.BranchNo = MasterInvoice.Branch_No AND SlaveInv.Cust_CarNumber = @Cust_CarNumber) "
            Cmd.Parameters.AddWithValue("@Cust_CarNumber", CarNumber)
        End If

        If Not CustomerID = -1 Then
            StrSQL &= " AND (MasterInvoice.Customer_No = @CustomerID) "
            Cmd.Parameters.AddWithValue("@CustomerID", CustomerID)
        End If

        ' With no Products join here, the supplier is matched through the invoice's lines: an
        ' invoice with at least one of his items is kept.
        If Not Sup_ID = 0 Then
            StrSQL &= " AND EXISTS (SELECT 1 FROM SlaveInv INNER JOIN Products ON Products.P_Barcode = SlaveInv.Item_Barcode AND Products.BranchID = SlaveInv.BranchNo WHERE SlaveInv.Inv_No = MasterInvoice.Invoice_No AND SlaveInv.POSNo = MasterInvoice.point_No AND SlaveInv.BranchNo = MasterInvoice.Branch_No AND Products.SupplierNo = @Sup_ID) "
            Cmd.Parameters.AddWithValue("@Sup_ID", Sup_ID)
        End If

        ' Unlike the full search, 0 here still adds a group filter.
        If Not CustomerGroups = -1 Then
            StrSQL &= " AND (MasterInvoice.Customer_No IN (SELECT Customers.Cust_ID FROM Customers INNER JOIN CustomersGroups ON Customers.Cust_Grp_No = CustomersGroups.Cust_Group_ID WHERE (CustomersGroups.Cust_Group_ID = @Cust_Group_ID)))"
            Cmd.Parameters.AddWithValue("@Cust_Group_ID", CustomerGroups)
        End If


        ' The branch clause is added only for a real branch number, so @BranchNo exists only then.
        If Not BranchNo = -1 Then
            StrSQL &= " And (MasterInvoice.Branch_No =@BranchNo)"
            Cmd.Parameters.AddWithValue("@BranchNo", BranchNo)
        End If

        If Not InvNo = 0 Then
            StrSQL &= " And (MasterInvoice.Invoice_No =@InvNo)"
            Cmd.Parameters.AddWithValue("@InvNo", InvNo)
        End If
        ' No direction is given, so the quick search sorts ascending, the reverse of the full
        ' search.
        Cmd.CommandText = StrSQL & " ORDER BY  " + QuoteSortColumn(SortType)

        Cmd.CommandTimeout = 360
        Dim Dt As New DataTable

        Try
            Da.SelectCommand = Cmd
            Da.Fill(Dt)
            Return Dt

        Catch ex As Exception
            Throw
        Finally
            Cmd.Dispose()
            Cn.Dispose()
            Da.Dispose()
            Dt.Dispose()

        End Try
    End Function

    ''' <summary>
    ''' Builds an ORDER BY column from caller text by quoting each part as an identifier, so the
    ''' text cannot add SQL of its own. For example, "MasterInvoice.Sell_Date" becomes
    ''' "[MasterInvoice].[Sell_Date]".
    ''' </summary>
    Private Shared Function QuoteSortColumn(ByVal SortType As Object) As String
        Using Builder As New SqlCommandBuilder()
            ' Convert.ToString turns Nothing into an empty string. The text is split on dots into
            ' schema, table and column parts.
            Dim Parts As String() = Convert.ToString(SortType).Split("."c)
            For i As Integer = 0 To Parts.Length - 1
                Dim Part As String = Parts(i).Trim()
                ' A part that is already bracketed is unquoted first, so "[Sell_Time]" stays
                ' "[Sell_Time]" and is not wrapped twice.
                If Part.Length >= 2 AndAlso Part.StartsWith("[") AndAlso Part.EndsWith("]") Then
                    Part = Builder.UnquoteIdentifier(Part)
                End If
                ' QuoteIdentifier wraps the part in brackets and doubles any closing bracket
                ' inside it, so the part is read only as a name.
                Parts(i) = Builder.QuoteIdentifier(Part)
            Next
            ' The quoted parts are rejoined with dots in their original order.
            Return String.Join(".", Parts)
        End Using
    End Function

End Class
