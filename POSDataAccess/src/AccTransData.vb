Imports System.Data.SqlClient
Imports sqlH
''' <summary>
''' Reads unposted sale and return invoices as per-invoice totals, records postings in
''' Tbl_TransSale, and offers lookups over those postings. Each read function creates a
''' SqlConnection from ConStr, builds a SqlCommand and lets SqlDataAdapter.Fill run it into a new
''' DataSet. The single-branch readers pass BranchID -1 on to MultiBranch or ReturnMultiBranch,
''' which query branch 0 and then branches 1 to 5 and merge everything into one DataSet.
''' AddTransSale writes the rows that the cut-off subqueries and the LEFT JOIN filters read back, so
''' an invoice drops out of the unposted lists once a posting covers it. GetMaxInv, CheckInv,
''' CheckSale and CheckReturnSale return small lookup DataSets over the same tables.
''' </summary>
Public Class AccTransData
    ''' <summary>
    ''' Returns one row per unposted sale invoice of a branch with its totals, ordered by Inv_No.
    ''' BetweenDate adds an upper Sell_Date limit of ToDate.
    ''' </summary>
    Public Shared Function FillAccTransByDate(ByVal FromDate, ToDate, ByVal BetweenDate, BranchID) As DataSet
        ' ds stays empty until the Fill at the end; on the BranchID -1 path it is never filled,
        ' and the DataSet from MultiBranch is returned instead.
        Dim ds As New DataSet
        Dim con As New SqlConnection(ConStr)
        ' One command serves both single-branch queries. Only its text differs between them, and
        ' the parameters are added once after the text is chosen.
        Dim command As New SqlCommand
        command.Connection = con

        ' invoice Table 

        If BranchID = -1 Then
            ' A BranchID of -1 means every branch. The multi-branch path builds its own commands,
            ' so none of the parameters below are added.
            Return MultiBranch(FromDate, ToDate, BetweenDate, BranchID)
        Else
            ' In both queries below, an invoice counts as unposted only when its number is above
            ' the highest sale Invno recorded in Tbl_TransSale for this branch. ISNULL turns
            ' "nothing posted yet" into 0, so then every invoice of the branch qualifies. Any
            ' invoice numbered below that maximum is never returned, whether or not it has its own
            ' posting row.
            If BetweenDate Then
                ' Every total sums per-line values already rounded to 3 decimals, so it can differ
                ' from rounding the invoice sum once. For example, three lines of 0.0004 give
                ' 0.000, not 0.001. For a line with Qty * Sell_Price = 100, Discount_Per 0.1,
                ' Service_Per 0 and Tax_Per 0.05, Tax is 100 * 0.9 - 100 * 0.9 * 0.95 = 4.5 and
                ' Discount is 100 - 100 * 0.9 = 10.
                command.CommandText = "SELECT S.Inv_No, PT.ADesc AS PaymentType,PT.Pymnt_Type_ID AS PayID,Cust.Cust_Name , " & _
                                      "SUM( ROUND((S.Qty * S.Sell_Price),3) ) AS TotIWithoutTax , " & _
                                      "SUM(ROUND(((S.Qty * S.Sell_Price) *  (1 - S.Service_Per))- (S.Qty * S.Sell_Price),3)) AS Service, " & _
                                       "SUM(ROUND((S.Qty * S.Sell_Price) -((S.Qty * S.Sell_Price) *  (1 - S.Discount_Per)*(1 + S.Service_Per)) ,3)) AS Discount, " & _
                                       " MIN(M.Sell_Date)  AS FromDate ,MAX(M.Sell_Date)   AS ToDate, " & _
                                       " SUM(ROUND((S.Qty * S.Sell_Price)*(1 - S.Discount_Per) - ((S.Qty * S.Sell_Price) *  (1 - S.Discount_Per)*(1 + S.Service_Per)*(1 - S.Tax_Per)),3)) AS Tax, " & _
                                       "SUM(ROUND(((S.Qty * S.Sell_Price) *  (1 + S.Service_Per)*(1 + S.Tax_Per)),3) ) AS TotIWithTax, " & _
                                       "0 AS TaxPer  ,  M.Branch_No ,M.Sell_Date   " & vbNewLine & _
                                       "                    FROM SlaveInv S WITH(NOLOCK)  " & vbNewLine & _
                                       "                    INNER JOIN Masterinvoice M  ON  M.Invoice_No = S.Inv_No  " & _
                                       "and S.BranchNo = M.Branch_No INNER JOIN PaymentsTypes  PT ON PT.Pymnt_Type_ID = M.payment_type_No " & _
                                      "INNER JOIN Customers Cust ON Cust.Cust_ID = M.Customer_No " & _
                                      "INNER JOIN Products p  ON P.P_Barcode = S.Item_Barcode and S.BranchNo =p.BranchID " & _
                                      "WHERE  M.Branch_no = @BranchID" & " AND M.Invoice_No > " & "(SELECT ISNULL(MAX(Invno),0)FROM Tbl_TransSale WHERE BranchID = @BranchID" & "  and IsSale ='True'  ) " & "AND M.Sell_Date <=  @ToDate " & _
                                      " GROUP BY S.Inv_No,PT.ADesc ,PT.Pymnt_Type_ID ,Cust.Cust_Name  , M.Branch_No,M.Sell_Date  ORDER BY S.Inv_No "
            Else
                ' Same columns and cut-off as the query above but with no Sell_Date condition, so
                ' every invoice above the last posted number is returned, whatever its date.
                ' Grouping includes Sell_Date, so FromDate and ToDate in each row are that
                ' invoice's own sale date.
                command.CommandText = " SELECT S.Inv_No, PT.ADesc AS PaymentType,PT.Pymnt_Type_ID AS PayID,Cust.Cust_Name , " & _
                                      "SUM( ROUND((S.Qty * S.Sell_Price),3) ) AS TotIWithoutTax , " & vbNewLine & _
                                      "SUM(ROUND(((S.Qty * S.Sell_Price) *  (1 - S.Service_Per))- (S.Qty * S.Sell_Price),3)) AS Service, " & vbNewLine & _
                                      "SUM(ROUND((S.Qty * S.Sell_Price) -((S.Qty * S.Sell_Price) *  (1 - S.Discount_Per)*(1 + S.Service_Per)) ,3)) AS Discount, " & _
                                      " MIN(M.Sell_Date)  AS FromDate ,MAX(M.Sell_Date)   AS ToDate,  " & vbNewLine & _
                                      "          SUM(ROUND((S.Qty * S.Sell_Price)*(1 - S.Discount_Per) - ((S.Qty * S.Sell_Price) *  (1 - S.Discount_Per)*(1 + S.Service_Per)*(1 - S.Tax_Per)),3)) AS Tax," & vbNewLine & _
                                      "          SUM(ROUND(((S.Qty * S.Sell_Price) *  (1 + S.Service_Per)*(1 + S.Tax_Per)),3) ) AS TotIWithTax, " & _
                                      "0 AS TaxPer  , M.Branch_No, M.Sell_Date   " & vbNewLine & _
                                      "          FROM SlaveInv S WITH(NOLOCK) " & vbNewLine & _
                                      "          INNER JOIN Masterinvoice M  ON  M.Invoice_No = S.Inv_No  " & _
                                      "and S.BranchNo = M.Branch_No" & vbNewLine & _
                                      "          INNER JOIN PaymentsTypes PT ON PT.Pymnt_Type_ID = M.payment_type_No " & vbNewLine & _
                                      "          INNER JOIN Customers Cust ON Cust.Cust_ID = M.Customer_No  " & vbNewLine & _
                                      "          INNER JOIN Products p  ON P.P_Barcode = S.Item_Barcode  " & _
                                      "and S.BranchNo =p.BranchID" & vbNewLine & _
                                      "          WHERE  M.Branch_no = @BranchID" & _
                                      " AND M.Invoice_No > (SELECT ISNULL(MAX(Invno),0)FROM Tbl_TransSale WHERE BranchID = @BranchID" & "  and IsSale ='True' )" & vbNewLine & _
                                      "          GROUP BY S.Inv_No,PT.ADesc ,PT.Pymnt_Type_ID ,Cust.Cust_Name  , M.Branch_No,M.Sell_Date  ORDER BY S.Inv_No "
            End If
            command.Parameters.AddWithValue("@FromDate", FromDate)
            ' AddWithValue infers the SQL type from the runtime type of the value, and FromDate,
            ' ToDate and BranchID are untyped parameters. A DateTime sends a datetime value, while
            ' a string sends nvarchar that SQL Server must convert before comparing it with
            ' Sell_Date.
            command.Parameters.AddWithValue("@ToDate", ToDate)
            ' Both texts read @BranchID twice, once in the branch filter and once in the cut-off
            ' subquery, so one value sets both. With BranchID 3, branch 3 invoices are compared
            ' only with branch 3 sale postings.
            command.Parameters.AddWithValue("@BranchID", BranchID)
        End If
        ' Fill opens the closed connection for the query and closes it again, so it is never
        ' opened explicitly here.
        Dim Da As New SqlDataAdapter(command)
        ' Fill creates one table named Table. When no invoice qualifies, the table still exists
        ' with its columns but holds no rows.
        Da.Fill(ds)
        ' Each row is one invoice with payment type, customer, the five money totals, FromDate,
        ' ToDate, a constant TaxPer of 0, Branch_No and Sell_Date. Because Sell_Date is in the
        ' GROUP BY of both texts, FromDate and ToDate always come out equal.
        Return ds
    End Function
    ''' <summary>
    ''' Reads branch 0 first and then branches 1 to 5 one by one, merging each result into the first
    ''' DataSet. Invoices of branches numbered above 5 are never read.
    ''' </summary>
    Public Shared Function MultiBranch(ByVal FromDate, ToDate, ByVal BetweenDate, BranchID) As DataSet
        ' ds first receives the branch 0 rows and is then the target of every later Merge, so its
        ' Table sets the column layout of the result.
        Dim ds As New DataSet
        ' Every loop command below is also bound to this con. Each Fill opens it and closes it
        ' again, so the six queries run one after another on the same connection object.
        Dim con As New SqlConnection(ConStr)
        ' This command runs only the branch 0 query; branches 1 to 5 each get their own command2.
        Dim command As New SqlCommand
        With command
            .Connection = con
            ' BetweenDate chooses the exclusion rule, and the loop repeats the same choice for
            ' every branch, so all six branches in one call use one rule. Neither text selects or
            ' groups by Sell_Date, so these rows have no Sell_Date column, unlike the
            ' single-branch result.
            If BetweenDate Then
                ' Here an invoice is left out only when its number appears in Tbl_TransSale as a
                ' sale posted for the same branch. There is no comparison
                ' with the highest posted number.
                .CommandText = " SELECT S.Inv_No, PT.ADesc AS PaymentType,PT.Pymnt_Type_ID AS PayID,Cust.Cust_Name , " & _
                    "Sum( ROUND((S.Qty * S.Sell_Price),3) ) AS TotIWithoutTax ,SUM(ROUND(((S.Qty * S.Sell_Price) *  (1 - S.Service_Per))- (S.Qty * S.Sell_Price),3)) AS Service," & _
                    "SUM(ROUND((S.Qty * S.Sell_Price) -((S.Qty * S.Sell_Price) *  (1 - S.Discount_Per)*(1 + S.Service_Per)) ,3)) AS Discount,  " & _
                    " MIN(M.Sell_Date)  AS FromDate , MAX(M.Sell_Date) as ToDate,  " & _
                    "SUM(round((S.Qty * S.Sell_Price)*(1 - S.Discount_Per) - ((S.Qty * S.Sell_Price) *  (1 - S.Discount_Per)*(1 + S.Service_Per)*(1 - S.Tax_Per)),3)) AS Tax," & _
                    "SUM(ROUND(((S.Qty * S.Sell_Price) *  (1 + S.Service_Per)*(1 + S.Tax_Per)),3) ) AS TotIWithTax, " & _
                    "0 AS TaxPer  , M.Branch_No   " & _
                    "FROM SlaveInv S WITH(NOLOCK) " & _
                    "INNER JOIN Masterinvoice M  ON  M.Invoice_No = S.Inv_No and S.BranchNo = M.Branch_No  " & _
                    "INNER JOIN PaymentsTypes PT ON PT.Pymnt_Type_ID = M.payment_type_No " & _
                    "INNER JOIN Customers Cust ON Cust.Cust_ID = M.Customer_No  " & _
                    "INNER JOIN Products p  ON P.P_Barcode = S.Item_Barcode and S.BranchNo =p.BranchID " & _
                    "LEFT JOIN Tbl_TransSale ON Tbl_TransSale.Invno = M.Invoice_No AND Tbl_TransSale.BranchID = M.Branch_No AND Tbl_TransSale.IsSale = 'True' " & _
                    "WHERE M.Branch_no = " & 0 & _
                    " AND M.Sell_Date <= @ToDate  " & _
                    "AND ISNULL(Tbl_TransSale.Invno,0) <> M.Invoice_No " & _
                    "GROUP BY S.Inv_No,PT.ADesc ,PT.Pymnt_Type_ID  ,Cust.Cust_Name  , M.Branch_No ORDER BY S.Inv_No"
                ' @ToDate is added only on this path. The other text has no parameter markers at
                ' all, because its branch and cut-off values are written into the SQL.
                .Parameters.AddWithValue("@ToDate", ToDate)
            Else
                ' Without BetweenDate the cut-off is the highest sale Invno posted for branch 0.
                .CommandText = " SELECT S.Inv_No, PT.ADesc AS PaymentType,PT.Pymnt_Type_ID AS PayID,Cust.Cust_Name , " & _
                    "SUM( ROUND((S.Qty * S.Sell_Price),3) ) AS TotIWithoutTax , " & _
                    "SUM(ROUND(((S.Qty * S.Sell_Price) *  (1 - S.Service_Per))- (S.Qty * S.Sell_Price),3)) AS Service, " & _
                    "SUM(ROUND((S.Qty * S.Sell_Price) -((S.Qty * S.Sell_Price) *  (1 - S.Discount_Per)*(1 + S.Service_Per)) ,3)) AS Discount, " & _
                    " MIN(M.Sell_Date)  AS FromDate ,MAX(M.Sell_Date)   AS ToDate, " & _
                    " SUM(ROUND((S.Qty * S.Sell_Price)*(1 - S.Discount_Per) - ((S.Qty * S.Sell_Price) *  " & _
                    "(1 - S.Discount_Per)*(1 + S.Service_Per)*(1 - S.Tax_Per)),3)) AS Tax," & _
                    "SUM(ROUND(((S.Qty * S.Sell_Price) *  (1 + S.Service_Per)*(1 + S.Tax_Per)),3) ) AS TotIWithTax, " & _
                    "0 AS TaxPer   , M.Branch_No  " & _
                    "FROM SlaveInv S WITH(NOLOCK)  " & _
                    "INNER JOIN Masterinvoice M  ON  M.Invoice_No = S.Inv_No and S.BranchNo = M.Branch_No " & _
                    "INNER JOIN PaymentsTypes PT ON PT.Pymnt_Type_ID = M.payment_type_No " & _
                    "INNER JOIN Customers Cust ON Cust.Cust_ID = M.Customer_No  " & _
                    "INNER JOIN Products p  ON P.P_Barcode = S.Item_Barcode and S.BranchNo =p.BranchID  " & _
                    "WHERE  M.Branch_no = " & 0 & " AND M.Invoice_No > (SELECT ISNULL(MAX(Invno),0) FROM Tbl_TransSale WHERE BranchID=" & 0 & " and IsSale ='True' )" & _
                    " GROUP BY S.Inv_No,PT.ADesc ,PT.Pymnt_Type_ID ,Cust.Cust_Name  , M.Branch_No  ORDER BY S.Inv_No "
            End If
        End With

        ' Take invoice 17 in branch 0. With a posting row of Invno 17, BranchID 0 and IsSale
        ' 'True', ISNULL gives 17, 17 <> 17 fails and the invoice is dropped. With no posting row,
        ' ISNULL gives 0, 0 <> 17 holds and it is kept. An invoice numbered 0 is dropped either
        ' way.
        Dim Da As New SqlDataAdapter(command)
        ' This Fill opens con, runs the branch 0 query and closes con before the loop reuses the
        ' same connection object.
        Da.Fill(ds)
        ' Branch numbers 1 to 5 are fixed. Each pass writes the branch number into the SQL text
        ' and runs the same query.
        Dim i As Integer = 1
        While (i <= 5)
            ' A new DataSet on each pass keeps earlier branches' rows out of this pass. Merging a
            ' reused tempds would add the previous branch's rows to ds a second time.
            Dim tempds As New DataSet
            Dim con2 As New SqlConnection(ConStr)
            Dim command2 As New SqlCommand
            With command2
                ' command2 runs on con, the connection of the first query. Because each Fill
                ' closes what it opened, con is closed again at the start of each pass.
                .Connection = con
                If BetweenDate Then
                    ' i is an Integer concatenated into the text, so on the third pass the filter
                    ' reads M.Branch_no = 3. Service here equals base times (1 - Service_Per)
                    ' minus base, where base is Qty * Sell_Price. A line with base 100 and
                    ' Service_Per 0.1 gives 90 - 100 = -10.
                    .CommandText = " SELECT S.Inv_No, PT.ADesc AS PaymentType,PT.Pymnt_Type_ID AS PayID,Cust.Cust_Name , " & _
                        "SUM( ROUND((S.Qty * S.Sell_Price),3) ) AS TotIWithoutTax ," & _
                        "SUM(ROUND(((S.Qty * S.Sell_Price) *  (1 - S.Service_Per))- (S.Qty * S.Sell_Price),3)) AS Service," & _
                        "SUM(ROUND((S.Qty * S.Sell_Price) -((S.Qty * S.Sell_Price) *  (1 - S.Discount_Per)*(1 + S.Service_Per)) ,3)) as Discount,  " & _
                        " MIN(M.Sell_Date)  AS FromDate , MAX(M.Sell_Date) AS ToDate,  " & _
                        "SUM(ROUND((S.Qty * S.Sell_Price)*(1 - S.Discount_Per) - ((S.Qty * S.Sell_Price) *  (1 - S.Discount_Per)*(1 + S.Service_Per)*(1 - S.Tax_Per)),3)) AS Tax," & "SUM(ROUND(((S.Qty * S.Sell_Price) *  (1 + S.Service_Per)*(1 + S.Tax_Per)),3) ) AS TotIWithTax, " & "0 AS TaxPer  , M.Branch_No    " & _
                        "FROM SlaveInv S WITH(NOLOCK) " & _
                        "INNER JOIN Masterinvoice M  ON  M.Invoice_No = S.Inv_No and S.BranchNo = M.Branch_No " & _
                        "INNER JOIN PaymentsTypes PT ON PT.Pymnt_Type_ID = M.payment_type_No " & _
                        "INNER JOIN Customers Cust ON Cust.Cust_ID = M.Customer_No  " & _
                        "INNER JOIN Products p  ON P.P_Barcode = S.Item_Barcode and S.BranchNo =p.BranchID  " & _
                        "LEFT JOIN Tbl_TransSale ON Tbl_TransSale.Invno = M.Invoice_No AND Tbl_TransSale.BranchID = M.Branch_No AND Tbl_TransSale.IsSale = 'True' " & _
                        "WHERE M.Branch_no = " & i & _
                        " AND M.Sell_Date <= @ToDate  " & _
                        "AND ISNULL(Tbl_TransSale.Invno,0) <> M.Invoice_No " & _
                        "GROUP BY S.Inv_No,PT.ADesc ,PT.Pymnt_Type_ID  ,Cust.Cust_Name  , M.Branch_No  ORDER BY S.Inv_No"
                    ' Each pass builds a new SqlCommand with an empty parameter collection, so
                    ' @ToDate has to be added again every time.
                    .Parameters.AddWithValue("@ToDate", ToDate)
                Else
                    ' Here i appears in both the filter and the cut-off subquery, so each branch
                    ' is compared with its own highest posted sale. If branch 2 has postings 40
                    ' and 55, only branch 2 invoices above 55 are returned.
                    .CommandText = " SELECT S.Inv_No, PT.ADesc AS PaymentType,PT.Pymnt_Type_ID AS PayID,Cust.Cust_Name , " & _
                        "SUM( ROUND((S.Qty * S.Sell_Price),3) ) AS TotIWithoutTax , " & _
                        "SUM(ROUND(((S.Qty * S.Sell_Price) *  (1 - S.Service_Per))- (S.Qty * S.Sell_Price),3)) AS Service, " & _
                        "SUM(ROUND((S.Qty * S.Sell_Price) -((S.Qty * S.Sell_Price) *  (1 - S.Discount_Per)*(1 + S.Service_Per)) ,3)) AS Discount, " & _
                        " Min(M.Sell_Date) AS FromDate ,Max(M.Sell_Date)   AS ToDate, " & _
                        " SUM(ROUND((S.Qty * S.Sell_Price)*(1 - S.Discount_Per) - ((S.Qty * S.Sell_Price) *  " & _
                        "(1 - S.Discount_Per)*(1 + S.Service_Per)*(1 - S.Tax_Per)),3)) AS Tax," & _
                        "SUM(ROUND(((S.Qty * S.Sell_Price) *  (1 + S.Service_Per)*(1 + S.Tax_Per)),3) ) AS TotIWithTax, " & _
                        "0 AS TaxPer  , M.Branch_No    " & _
                        "FROM SlaveInv S WITH(NOLOCK)  " & _
                        "INNER JOIN Masterinvoice M  ON  M.Invoice_No = S.Inv_No and S.BranchNo = M.Branch_No " & _
                        "INNER JOIN PaymentsTypes PT ON PT.Pymnt_Type_ID = M.payment_type_No " & _
                        "INNER JOIN Customers Cust ON Cust.Cust_ID = M.Customer_No  " & _
                        "INNER JOIN Products p  ON P.P_Barcode = S.Item_Barcode and S.BranchNo =p.BranchID  " & _
                        "WHERE  M.Branch_no = " & i & _
                        " AND M.Invoice_No > (SELECT ISNULL(MAX(Invno),0) FROM Tbl_TransSale WHERE BranchID = " & i & " and IsSale ='True' )" & _
                        " GROUP BY S.Inv_No,PT.ADesc ,PT.Pymnt_Type_ID ,Cust.Cust_Name  , M.Branch_No ORDER BY S.Inv_No "
                End If
            End With
            ' A new adapter per pass wraps that pass's command2, so each Fill runs the SQL text
            ' for branch i.
            Dim Da2 As New SqlDataAdapter(command2)
            Da2.Fill(tempds)
            ' Each Fill creates one table named Table, and no primary key is set, so Merge appends
            ' rows. The result holds branch 0 first and then branches 1 to 5, each in Inv_No order
            ' but not sorted overall.
            ds.Merge(tempds)
            i = i + 1
        End While

        ' The single table holds rows from all six branches, and the Branch_No column in each row
        ' tells them apart.
        Return ds
    End Function
    ''' <summary>
    ''' Returns unposted return invoices of one branch. Slave_No is aliased to Inv_No so the rows
    ''' match the sales layout. A BranchID of -1 hands over to ReturnMultiBranch.
    ''' </summary>
    Public Shared Function FillReturnInvByDate(ByVal FromDate, ToDate, ByVal BetweenDate, BranchID) As DataSet
        ' ds is returned only from inside the Try below. On the -1 path the DataSet from
        ' ReturnMultiBranch is returned instead.
        Dim ds As New DataSet
        Dim con As New SqlConnection(ConStr)
        Dim command As New SqlCommand
        With command
            .Connection = con
            ' The -1 check sits inside the With block, so the command set up above is simply left
            ' unused on that path.
            If BranchID = -1 Then
                Return ReturnMultiBranch(FromDate, ToDate, BetweenDate, BranchID)
            Else
                ' Both texts group by M.Branch_no without selecting it, so these rows carry no
                ' branch column, unlike the sales results. TotIWithTax is base * (1 + Service_Per)
                ' * (1 + Tax_Per), so base 100 with Service_Per 0.1 and Tax_Per 0.05 gives 115.5,
                ' and Discount_Per does not enter it.
                If BetweenDate Then
                    ' PaymentsTypes is left-joined, so a return with no matching payment type
                    ' still appears, with PaymentType and PayID null. With BetweenDate, a return
                    ' is excluded only if its number is posted in Tbl_TransSale as a return of the
                    ' same branch.
                    .CommandText = " SELECT S.Slave_No  as Inv_No , PT.ADesc AS PaymentType,PT.Pymnt_Type_ID AS PayID,Cust.Cust_Name , " & _
                                       "SUM( ROUND((S.Qty * S.Sell_Price),3) ) AS TotIWithoutTax ," & _
                                       "SUM(ROUND(((S.Qty * S.Sell_Price) *  (1 - S.Service_Per))- (S.Qty * S.Sell_Price),3)) AS Service," & _
                                       "SUM(ROUND((S.Qty * S.Sell_Price) -((S.Qty * S.Sell_Price) *  (1 - S.Discount_Per)*(1 + S.Service_Per)) ,3)) AS Discount,  " & _
                                       " MIN(M.Return_Date)  AS FromDate , MAX(M.Return_Date) AS ToDate,  " & _
                                       "SUM(ROUND((S.Qty * S.Sell_Price)*(1 - S.Discount_Per) - ((S.Qty * S.Sell_Price) *  (1 - S.Discount_Per)*(1 + S.Service_Per)*(1 - S.Tax_Per)),3)) AS Tax," & "SUM(round(((S.Qty * S.Sell_Price) *  (1 + S.Service_Per)*(1 + S.Tax_Per)),3) ) AS TotIWithTax, " & "0 AS TaxPer  " & _
                                       "FROM slaveReturnsProduct S WITH(NOLOCK) " & _
                                       "INNER JOIN MasterReturnsProduct M  ON  M.Master_No = S.Slave_No and S.BranchNo = M.Branch_No " & _
                                       "LEFT OUTER JOIN PaymentsTypes PT ON PT.Pymnt_Type_ID = M.payType " & _
                                       "INNER JOIN Customers Cust ON Cust.Cust_ID = M.CustomerNo  " & _
                                       "INNER JOIN Products p  ON P.P_Barcode = S.Item_Barcode and M.Branch_no = p.BranchID " & _
                                       "LEFT JOIN Tbl_TransSale ON Tbl_TransSale.Invno = M.Master_No AND Tbl_TransSale.BranchID = M.Branch_No AND Tbl_TransSale.IsSale = 'False'  " & _
                                       "WHERE M.Branch_no = @BranchID" & _
                                       " AND M.Return_Date <= @ToDate  " & _
                                       "AND ISNULL(Tbl_TransSale.Invno,0) <> M.Master_No " & _
                                       "GROUP BY S.Slave_No,PT.ADesc ,PT.Pymnt_Type_ID  ,Cust.Cust_Name ,M.Branch_no ORDER BY S.Slave_No "
                Else
                    ' Without BetweenDate the cut-off is the highest return number (IsSale
                    ' 'False') posted for this branch, or 0 when none exists, so all of the
                    ' branch's returns qualify.
                    .CommandText = " SELECT S.Slave_No  as Inv_No , PT.ADesc AS PaymentType,PT.Pymnt_Type_ID AS PayID,Cust.Cust_Name , " & _
                        "SUM( ROUND((S.Qty * S.Sell_Price),3) ) AS TotIWithoutTax , " & _
                        "SUM(ROUND(((S.Qty * S.Sell_Price) *  (1 - S.Service_Per))- (S.Qty * S.Sell_Price),3)) AS Service, " & _
                        "SUM(ROUND((S.Qty * S.Sell_Price) -((S.Qty * S.Sell_Price) *  (1 - S.Discount_Per)*(1 + S.Service_Per)) ,3)) AS Discount, " & _
                        " MIN(M.Return_Date)  AS FromDate ,MAX(M.Return_Date)   AS ToDate, " & _
                        " SUM(ROUND((S.Qty * S.Sell_Price)*(1 - S.Discount_Per) - ((S.Qty * S.Sell_Price) *  " & _
                        "(1 - S.Discount_Per)*(1 + S.Service_Per)*(1 - S.Tax_Per)),3)) AS Tax," & "SUM(round(((S.Qty * S.Sell_Price) *  (1 + S.Service_Per)*(1 + S.Tax_Per)),3) ) AS TotIWithTax, " & "0 as TaxPer  " & _
                        "FROM slaveReturnsProduct S WITH(NOLOCK)  " & _
                        "INNER JOIN MasterReturnsProduct M  ON  M.Master_No = S.Slave_No and S.BranchNo = M.Branch_No " & _
                        "LEFT OUTER JOIN PaymentsTypes PT ON PT.Pymnt_Type_ID = M.payType " & _
                        "INNER JOIN Customers Cust ON Cust.Cust_ID = M.CustomerNo  " & _
                        "INNER JOIN Products p  ON P.P_Barcode = S.Item_Barcode and M.Branch_no = p.BranchID  " & _
                        "WHERE M.Branch_no = @BranchID" & _
                        " AND M.Master_No > (SELECT ISNULL(MAX(Invno),0)FROM Tbl_TransSale where IsSale = 'False' and BranchID = @BranchID" & " ) " & _
                       " GROUP BY S.Slave_No,PT.ADesc ,PT.Pymnt_Type_ID ,Cust.Cust_Name ,M.Branch_no  ORDER BY S.Slave_No  "
                End If
                ' The same three parameters are sent whichever text was chosen. @BranchID is read
                ' by the branch filter and, without BetweenDate, by the cut-off subquery as well.
                .Parameters.AddWithValue("@FromDate", FromDate)
                .Parameters.AddWithValue("@ToDate", ToDate)
                .Parameters.AddWithValue("@BranchID", BranchID)
                ' On any query error the exception is dropped and the function ends without a
                ' Return, so the caller gets Nothing instead of a DataSet and must check for it.
                Try
                    Dim Da As New SqlDataAdapter(command)
                    Da.Fill(ds)
                    Return ds
                Catch ex As Exception

                End Try
            End If
        End With
    End Function
    ''' <summary>
    ''' Same scheme as MultiBranch, for returns: branch 0, then branches 1 to 5 merged in. Rows
    ''' carry Slave_No rather than Inv_No. PaymentsTypes is inner-joined here, so returns without a
    ''' matching payment type are not listed.
    ''' </summary>
    Public Shared Function ReturnMultiBranch(ByVal FromDate, ToDate, ByVal BetweenDate, BranchID) As DataSet
        ' ds holds the branch 0 returns and then absorbs each merged branch in turn.
        Dim ds As New DataSet
        Dim con As New SqlConnection(ConStr)
        Dim command As New SqlCommand
        With command
            .Connection = con
            If BetweenDate Then
                ' Returns are matched only against postings with IsSale 'False'. A sale posting
                ' with the same number and branch therefore does not hide a return: return 8 of
                ' branch 0 is dropped only when a row with Invno 8, BranchID 0 and IsSale 'False'
                ' exists.
                .CommandText = " SELECT S.Slave_No, PT.ADesc AS PaymentType,PT.Pymnt_Type_ID AS PayID ,Cust.Cust_Name , " & _
                        "SUM( ROUND((S.Qty * S.Sell_Price),3) ) AS TotIWithoutTax ," & _
                        "SUM(ROUND(((S.Qty * S.Sell_Price) *  (1 - S.Service_Per))- (S.Qty * S.Sell_Price),3)) AS Service," & _
                        "SUM(ROUND((S.Qty * S.Sell_Price) -((S.Qty * S.Sell_Price) *  (1 - S.Discount_Per)*(1 + S.Service_Per)) ,3)) AS Discount,  " & _
                        " MIN(M.Return_Date)  AS FromDate , MAX(M.Return_Date) AS ToDate,  " & _
                        "SUM(ROUND((S.Qty * S.Sell_Price)*(1 - S.Discount_Per) - ((S.Qty * S.Sell_Price) *  (1 - S.Discount_Per)*(1 + S.Service_Per)*(1 - S.Tax_Per)),3)) AS Tax," & _
                        "SUM(ROUND(((S.Qty * S.Sell_Price) *  (1 + S.Service_Per)*(1 + S.Tax_Per)),3) ) AS TotIWithTax, " & _
                        "0 AS TaxPer  " & _
                        "FROM slaveReturnsProduct S WITH(NOLOCK) " & _
                        "INNER JOIN MasterReturnsProduct M  ON  M.Master_No = S.Slave_No and S.BranchNo = M.Branch_No " & _
                        "INNER JOIN PaymentsTypes PT ON PT.Pymnt_Type_ID = M.payType " & _
                        "INNER JOIN Customers Cust ON Cust.Cust_ID = M.CustomerNo  " & _
                        "INNER JOIN Products p  ON P.P_Barcode = S.Item_Barcode and M.Branch_no = p.BranchID  " & _
                        "LEFT JOIN Tbl_TransSale on Tbl_TransSale.Invno = M.Master_No AND Tbl_TransSale.BranchID = M.Branch_No AND Tbl_TransSale.IsSale = 'False'  " & _
                        "WHERE M.Branch_no = " & 0 & _
                        " AND M.Return_Date <= @ToDate  " & _
                        "AND ISNULL(Tbl_TransSale.Invno,0) <> M.Master_No " & _
                        "GROUP BY S.Slave_No,PT.ADesc ,PT.Pymnt_Type_ID  ,Cust.Cust_Name ,M.Branch_no ORDER BY S.Slave_No "
            Else
                ' The cut-off is the highest return number posted for the branch.
                .CommandText = " SELECT S.Slave_No, PT.ADesc AS PaymentType,PT.Pymnt_Type_ID AS PayID,Cust.Cust_Name , " & _
                               "SUM(ROUND((S.Qty * S.Sell_Price),3) ) AS TotIWithoutTax , " & _
                               "SUM(ROUND(((S.Qty * S.Sell_Price) *  (1 - S.Service_Per))- (S.Qty * S.Sell_Price),3)) AS Service, " & _
                               "SUM(ROUND((S.Qty * S.Sell_Price) -((S.Qty * S.Sell_Price) *  (1 - S.Discount_Per)*(1 + S.Service_Per)) ,3)) AS Discount, " & _
                               " MIN(M.Return_Date)  AS FromDate ,MAX(M.Return_Date)   AS ToDate, " & _
                               " SUM(ROUND((S.Qty * S.Sell_Price)*(1 - S.Discount_Per) - ((S.Qty * S.Sell_Price) *  " & _
                               "(1 - S.Discount_Per)*(1 + S.Service_Per)*(1 - S.Tax_Per)),3)) AS Tax," & _
                               "SUM(ROUND(((S.Qty * S.Sell_Price) * (1 + S.Service_Per)*(1 + S.Tax_Per)),3) ) AS TotIWithTax, " & _
                               "0 AS TaxPer  " & _
                               "FROM slaveReturnsProduct S WITH(NOLOCK)  " & _
                               "INNER JOIN MasterReturnsProduct M  ON  M.Master_No = S.Slave_No and S.BranchNo = M.Branch_No " & _
                               "INNER JOIN PaymentsTypes PT ON PT.Pymnt_Type_ID = M.payType " & _
                               "INNER JOIN Customers Cust ON Cust.Cust_ID = M.CustomerNo  " & _
                               "INNER JOIN Products p  ON P.P_Barcode = S.Item_Barcode and M.Branch_no = p.BranchID  " & _
                               "WHERE M.Branch_no = " & 0 & _
                               " AND M.Master_No > (SELECT ISNULL(MAX(Invno),0)FROM Tbl_TransSale WHERE IsSale = 'False' and BranchID = " & 0 & " ) " & _
                              " GROUP BY S.Slave_No,PT.ADesc ,PT.Pymnt_Type_ID ,Cust.Cust_Name ,M.Branch_no  ORDER BY S.Slave_No  "
            End If
            ' This sits after the If, unlike in MultiBranch, so the branch 0 command carries
            ' @ToDate on both paths.
            .Parameters.AddWithValue("@ToDate", ToDate)
        End With
        Dim Da As New SqlDataAdapter(command)
        ' Fill opens con for the branch 0 query and closes it, and the loop commands then reuse
        ' that same connection object.
        Da.Fill(ds)
        Dim i As Integer = 1
        ' Five passes cover branches 1 to 5, the same fixed range as MultiBranch, and are appended
        ' to ds in branch order.
        While (i <= 5)
            Dim tempds As New DataSet
            Dim con2 As New SqlConnection(ConStr)
            Dim command2 As New SqlCommand
            With command2
                .Connection = con
                If BetweenDate Then
                    ' This is the branch 0 BetweenDate text with i in place of 0 in the filter.
                    ' The LEFT JOIN still ties postings to the branch through M.Branch_No.
                    .CommandText = " SELECT S.Slave_No, PT.ADesc AS PaymentType,PT.Pymnt_Type_ID AS PayID,Cust.Cust_Name , " & _
                        "SUM(ROUND((S.Qty * S.Sell_Price),3) ) AS TotIWithoutTax ," & _
                        "SUM(ROUND(((S.Qty * S.Sell_Price) *  (1 - S.Service_Per))- (S.Qty * S.Sell_Price),3)) AS Service," & _
                        "SUM(ROUND((S.Qty * S.Sell_Price) -((S.Qty * S.Sell_Price) *  (1 - S.Discount_Per)*(1 + S.Service_Per)) ,3)) AS Discount,  " & _
                        " MIN(M.Return_Date)  AS FromDate , MAX(M.Return_Date) AS ToDate,  " & _
                        "SUM(ROUND((S.Qty * S.Sell_Price)*(1 - S.Discount_Per) - ((S.Qty * S.Sell_Price) *  (1 - S.Discount_Per)*(1 + S.Service_Per)*(1 - S.Tax_Per)),3)) AS Tax," & "SUM(ROUND(((S.Qty * S.Sell_Price) *  (1 + S.Service_Per)*(1 + S.Tax_Per)),3) ) AS TotIWithTax, " & "0 AS TaxPer  " & _
                        "FROM slaveReturnsProduct S WITH(NOLOCK) " & _
                        "INNER JOIN MasterReturnsProduct M  ON  M.Master_No = S.Slave_No and S.BranchNo = M.Branch_No " & _
                        "INNER JOIN PaymentsTypes PT ON PT.Pymnt_Type_ID = M.payType " & _
                        "INNER JOIN Customers Cust ON Cust.Cust_ID = M.CustomerNo  " & _
                        "INNER JOIN Products p  ON P.P_Barcode = S.Item_Barcode and M.Branch_no = p.BranchID  " & _
                        "LEFT JOIN Tbl_TransSale ON Tbl_TransSale.Invno = M.Master_No AND Tbl_TransSale.BranchID = M.Branch_No AND Tbl_TransSale.IsSale = 'False'  " & _
                        "WHERE M.Branch_no = " & i & _
                        " AND M.Return_Date <= @ToDate  " & _
                        "AND ISNULL(Tbl_TransSale.Invno,0) <> M.Master_No " & _
                        "GROUP BY S.Slave_No,PT.ADesc ,PT.Pymnt_Type_ID  ,Cust.Cust_Name ,M.Branch_no ORDER BY S.Slave_No "
                Else

                    ' Both the filter and the cut-off subquery embed i. On the second pass both
                    ' read branch 2, so only branch 2 returns above the highest branch 2 return
                    ' posting qualify.
                    .CommandText = " SELECT S.Slave_No, PT.ADesc AS PaymentType,PT.Pymnt_Type_ID AS PayID,Cust.Cust_Name , " & _
                        "SUM(ROUND((S.Qty * S.Sell_Price),3) ) AS TotIWithoutTax , " & _
                        "SUM(ROUND(((S.Qty * S.Sell_Price) *  (1 - S.Service_Per))- (S.Qty * S.Sell_Price),3)) AS Service, " & _
                        "SUM(ROUND((S.Qty * S.Sell_Price) -((S.Qty * S.Sell_Price) *  (1 - S.Discount_Per)*(1 + S.Service_Per)) ,3)) AS Discount, " & _
                        " MIN(M.Return_Date)  AS FromDate ,MAX(M.Return_Date)   AS ToDate, " & _
                        " SUM(ROUND((S.Qty * S.Sell_Price)*(1 - S.Discount_Per) - ((S.Qty * S.Sell_Price) *  " & _
                        "(1 - S.Discount_Per)*(1 + S.Service_Per)*(1 - S.Tax_Per)),3)) AS Tax," & "SUM(ROUND(((S.Qty * S.Sell_Price) *  (1 + S.Service_Per)*(1 + S.Tax_Per)),3) ) AS TotIWithTax, " & "0 AS TaxPer  " & _
                        "FROM slaveReturnsProduct S WITH(NOLOCK)  " & _
                        "INNER JOIN MasterReturnsProduct M  ON  M.Master_No = S.Slave_No and S.BranchNo = M.Branch_No " & _
                        "INNER JOIN PaymentsTypes PT ON PT.Pymnt_Type_ID = M.payType " & _
                        "INNER JOIN Customers Cust ON Cust.Cust_ID = M.CustomerNo  " & _
                        "INNER JOIN Products p  ON P.P_Barcode = S.Item_Barcode and M.Branch_no = p.BranchID  " & _
                        "WHERE M.Branch_no = " & i & _
                        " AND M.Master_No > (SELECT ISNULL(MAX(Invno),0)FROM Tbl_TransSale WHERE IsSale = 'False' and BranchID = " & i & " ) " & _
                      " GROUP BY S.Slave_No,PT.ADesc ,PT.Pymnt_Type_ID ,Cust.Cust_Name ,M.Branch_no  ORDER BY S.Slave_No  "
                End If
                ' A new command2 starts with no parameters, so @ToDate is added on every pass.
                .Parameters.AddWithValue("@ToDate", ToDate)
            End With
            Dim Da2 As New SqlDataAdapter(command2)
            Da2.Fill(tempds)
            ' Every text selects the same columns in the same order, so this branch's rows land in
            ' the existing Table of ds.
            ds.Merge(tempds)
            i = i + 1
        End While

        ' Rows run branch 0 first and then 1 to 5, each block in Slave_No order, with no overall
        ' sort.
        Return ds
    End Function
    ''' <summary>
    ''' Highest sold invoice number across all branches with Sell_Date in the inclusive range, or 0
    ''' when there is none. The single value sits in the first column of the first row.
    ''' </summary>
    Public Shared Function GetMaxInv(ByVal FromDate, ToDate) As DataSet
        ' An aggregate without GROUP BY always yields exactly one row, so the table holds one row
        ' with one column.
        Dim ds As New DataSet
        Dim con As New SqlConnection(ConStr)
        Dim command As New SqlCommand
        With command
            .Connection = con
            ' The join has no branch condition, so the maximum spans invoices of every branch. If
            ' sold invoices 90 and 120 fall in the range, the value is 120.
            .CommandText = "SELECT ISNULL( MAX (S.Inv_No),0) FROM SlaveInv S " & _
                "INNER JOIN Masterinvoice M  ON  M.Invoice_No = S.Inv_No " & _
                 " WHERE M.Sell_Date BETWEEN  @FromDate and @ToDate  "
            ' Both dates go in as sent, and AddWithValue takes the SQL type from each value's
            ' runtime type.
            .Parameters.AddWithValue("@FromDate", FromDate)
            .Parameters.AddWithValue("@ToDate", ToDate)
        End With
        Dim Da As New SqlDataAdapter(command)
        ' The column has no alias, so Fill names it Column1; read it by index or by that name.
        Da.Fill(ds)
        Return ds
    End Function
    ''' <summary>
    ''' Any row with this number counts, whatever its branch or IsSale flag. An empty table means
    ''' the number was never posted.
    ''' </summary>
    Public Shared Function CheckInv(ByVal InvNo) As DataSet
        Dim ds As New DataSet
        Dim con As New SqlConnection(ConStr)
        Dim command As New SqlCommand
        With command
            .Connection = con
            ' SELECT * returns every posting with this number, so a number posted by several
            ' branches, or as both a sale and a return, yields several rows.
            .CommandText = " SELECT * FROM  Tbl_TransSale  WHERE InvNo = @InvNo   "
            .Parameters.AddWithValue("@InvNo", InvNo)
        End With
        Dim Da As New SqlDataAdapter(command)
        ' Fill creates Table even when nothing matches, so Tables(0) always exists and its row
        ' count tells posted numbers from unposted ones.
        Da.Fill(ds)
        Return ds
    End Function
    ''' <summary>
    ''' Returns every distinct posted sale number from all branches and dates.
    ''' </summary>
    Public Shared Function CheckSale(ByVal FromDate, Todate) As DataSet
        Dim ds As New DataSet
        Dim con As New SqlConnection(ConStr)
        Dim command As New SqlCommand
        With command
            .Connection = con
            ' AddTransSale sends IsSale as a Boolean, which AddWithValue types as bit. SQL Server
            ' converts the string 'True' to 1 when it compares it with a bit column.
            .CommandText = "SELECT DISTINCT  InvNo FROM Tbl_TransSale  WHERE IsSale = 'True' "
            .Parameters.AddWithValue("@FromDate", FromDate)
            .Parameters.AddWithValue("@Todate", Todate)
        End With
        Dim Da As New SqlDataAdapter(command)
        ' DISTINCT collapses a number posted by several branches into one row, so this result
        ' cannot show which branch posted it.
        Da.Fill(ds)
        Return ds
    End Function
    ''' <summary>
    ''' Returns every distinct posted return number from all branches and dates.
    ''' </summary>
    Public Shared Function CheckReturnSale(ByVal FromDate, Todate) As DataSet
        Dim ds As New DataSet
        Dim con As New SqlConnection(ConStr)
        Dim command As New SqlCommand
        With command
            .Connection = con
            ' 'False' converts to bit 0, the value AddTransSale stores for a return posting.
            .CommandText = "SELECT DISTINCT  InvNo FROM Tbl_TransSale  WHERE IsSale = 'False' "
            .Parameters.AddWithValue("@FromDate", FromDate)
            .Parameters.AddWithValue("@Todate", Todate)
        End With
        Dim Da As New SqlDataAdapter(command)
        ' The result has one row per distinct return number, with no branch or date columns.
        Da.Fill(ds)
        Return ds
    End Function
    ''' <summary>
    ''' Records one posting. Returns 1 when the insert runs and 0 on any exception, which is
    ''' swallowed; the connection is closed in both cases. BranchPc is stored as BranchID, which the
    ''' single-branch cut-off subqueries read. IsSale decides whether the row counts toward the sale
    ''' cut-off or the return cut-off.
    ''' </summary>
    Public Shared Function AddTransSale(ByVal InvNo As Integer, FromDate As DateTime, Todate As DateTime, TranNumber As Integer, Vono As Integer, IsSale As Boolean, BranchPc As Integer) As Integer
        ' Unlike the readers, this code opens the connection itself, because ExecuteNonQuery needs
        ' an open connection; Finally closes it again.
        Dim con As New SqlConnection(ConStr)
        Dim command As New SqlCommand
        With command
            .Connection = con
            .CommandType = CommandType.Text
            ' The parameters are added in a different order from the column list (@IsSale before
            ' @Vono). SqlClient binds parameters by name, so the order does not matter.
            .CommandText = " INSERT INTO  Tbl_TransSale (InvNo,FromDate,Todate,TranNumber,Vono,IsSale,BranchID) VALUES (@InvNo,@FromDate,@Todate,@TranNumber,@Vono,@IsSale,@BranchID)  "

            ' The highest posted number per branch drives the cut-offs. After posting InvNo 55
            ' with IsSale True and BranchPc 2, the single-branch sale queries skip every branch 2
            ' invoice up to 55, but the BetweenDate path of MultiBranch skips only invoice 55.
            .Parameters.AddWithValue("@InvNo", InvNo)
            .Parameters.AddWithValue("@FromDate", FromDate)
            .Parameters.AddWithValue("@Todate", Todate)
            .Parameters.AddWithValue("@TranNumber", TranNumber)
            ' A Boolean maps to bit, so the row reads back as 1 or 0 against the 'True' and
            ' 'False' string filters in the reader queries.
            .Parameters.AddWithValue("@IsSale", IsSale)
            .Parameters.AddWithValue("@Vono", Vono)
            .Parameters.AddWithValue("@BranchID", BranchPc)

        End With

        Try
            con.Open()
            command.ExecuteNonQuery()
            ' Returning from inside Try still runs Finally, so the connection is closed before the
            ' caller sees 1.
            Return 1
        Catch ex As Exception
            ' A failed Open or a failed insert, such as a constraint violation, is reported only
            ' as 0, and the exception detail is lost.
            Return 0
        Finally
            ' Open may have failed and left the connection closed, so Close is called only when
            ' the connection actually reached the Open state.
            If (con.State = ConnectionState.Open) Then con.Close()
        End Try

    End Function

    ''' <summary>
    ''' Totals per invoice for one branch with Sell_Date from FromDate to ToDate inclusive, posted
    ''' or not. There is no Products join here, so every line counts even without a matching product
    ''' row.
    ''' </summary>
    Public Shared Function FillAccTransBetweenDate(ByVal FromDate, ToDate, ByVal BetweenDate, BranchID) As DataSet
        Dim ds As New DataSet
        Dim con As New SqlConnection(ConStr)
        Dim command As New SqlCommand
        command.Connection = con

        ' There is no Tbl_TransSale condition and no NOLOCK hint, and no Service or Discount
        ' column is returned. Tax is base*(1-Discount_Per) minus
        ' base*(1-Discount_Per)*(1+Service_Per)*(1-Tax_Per). With base 100, Discount_Per 0,
        ' Service_Per 0.1 and Tax_Per 0.05, that is 100 - 104.5 = -4.5.
        command.CommandText = " Select  S.Inv_No,  SUM(ROUND((S.Qty * S.Sell_Price), 3)) As TotIWithoutTax ," & _
                                       " SUM(ROUND((S.Qty * S.Sell_Price) * (1 - S.Discount_Per) - ((S.Qty * S.Sell_Price) * (1 - S.Discount_Per) * (1 + S.Service_Per) *" & _
                                       " (1 - S.Tax_Per)), 3)) As Tax," & _
                                       " SUM(ROUND(((S.Qty * S.Sell_Price) * (1 + S.Service_Per) * (1 + S.Tax_Per)), 3)) As TotIWithTax " & _
                                       " From SlaveInv S  " & _
                                       "INNER Join Masterinvoice M  On  M.Invoice_No = S.Inv_No  WHERE  M.Branch_no = @BranchID" & _
                                       " And M.Sell_Date >= @FromDate   And M.Sell_Date <=@ToDate " & _
                                       " GROUP BY S.Inv_No ORDER BY S.Inv_No "

        ' FromDate is a real lower limit here, unlike in the unposted readers, whose queries set
        ' no lower date bound.
        command.Parameters.AddWithValue("@FromDate", FromDate)
        command.Parameters.AddWithValue("@ToDate", ToDate)
        ' There is no -1 hand-over in this function; a BranchID of -1 is compared directly with
        ' Branch_no.
        command.Parameters.AddWithValue("@BranchID", BranchID)


        Dim Da As New SqlDataAdapter(command)
        ' This Fill creates one table named Table with one row per invoice in Inv_No order, or no
        ' rows when nothing matches.
        Da.Fill(ds)
        Return ds
    End Function

    ''' <summary>
    ''' Totals, with the same formulas, for one fixed invoice number in branch 1.
    ''' </summary>
    Public Shared Function FillAccTransError() As DataSet
        Dim ds As New DataSet
        Dim con As New SqlConnection(ConStr)
        Dim command As New SqlCommand
        command.Connection = con

        ' The branch and the invoice number are written into the text, so the command takes no
        ' parameters and always reads the same invoice. Grouping by Inv_No gives at most one row.
        command.CommandText = " Select  S.Inv_No,  SUM(ROUND((S.Qty * S.Sell_Price), 3)) As TotIWithoutTax ," & _
                               "  SUM(ROUND((S.Qty * S.Sell_Price) * (1 - S.Discount_Per) - ((S.Qty * S.Sell_Price) *  " & _
                               "(1 - S.Discount_Per) * (1 + S.Service_Per) * (1 - S.Tax_Per)), 3)) As Tax, " & _
                               " SUM(ROUND(((S.Qty * S.Sell_Price) * (1 + S.Service_Per) * (1 + S.Tax_Per)), 3)) As TotIWithTax  " & _
                               "  From SlaveInv S  INNER Join Masterinvoice M  On  M.Invoice_No = S.Inv_No " & _
                               " Where  M.Branch_no = 1 And M.Invoice_No =1224678  " & _
                               " Group By S.Inv_No Order By S.Inv_No "

        Dim Da As New SqlDataAdapter(command)
        ' Fill opens and closes the connection around this single query, as in the other readers.
        Da.Fill(ds)
        Return ds
    End Function

End Class
