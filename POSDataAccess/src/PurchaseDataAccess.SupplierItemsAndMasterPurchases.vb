Imports sqlH.DB
Imports sqlH.DB.Class.ConnectionClass
Partial Public Class PurchaseDataAccess
    ''' <summary>
    ''' Records supplier prices for an item grid inside the caller's transaction. The caller must
    ''' pass an open connection and must already have begun the class-level tra on it, because each
    ''' insert is enlisted in tra. The returned flag reflects only the last row of dt: rows with a
    ''' null or non-"False" IsReplP1P2 report True, and a flagged row reports True once its insert
    ''' loop finishes.
    ''' </summary>
    Public Shared Function AddSupplierItems(dt As DataTable, Supplier_No As String, ByRef oSqlConnection As SqlClient.SqlConnection) As Boolean
        Dim ret As Boolean
        For n As Integer = 0 To dt.Rows.Count - 1

            ' A null flag skips the row without touching the database and counts as success.
            If Not IsDBNull(dt.Rows(n)("IsReplP1P2")) Then
                ' The comparison is late-bound, so both the string "False" and a Boolean False in
                ' the column select the insert branch.
                If dt.Rows(n)("IsReplP1P2") = "False" Then
                    Dim cmd As New SqlClient.SqlCommand
                    ' ret is reset per flagged row, so an exception while building the command
                    ' leaves False only if this is the last such row.
                    ret = False
                    Try

                        cmd.Connection = oSqlConnection
                        ' tra must belong to oSqlConnection; a transaction from another
                        ' connection, or none while one is active, makes ExecuteNonQuery throw,
                        ' and that is swallowed by the inner Catch.
                        cmd.Transaction = tra
                        cmd.CommandText = "INSERT INTO SuppliersItems (ItemNo, SupplierNo, PurchasesDate, ItemCost)VALUES(@ItemNo, @SupplierNo, @PurchasesDate, @ItemCost)"
                        cmd.Parameters.Add("@ItemNo", SqlDbType.NVarChar, 50)
                        cmd.Parameters.Add("@SupplierNo", SqlDbType.Int)
                        cmd.Parameters.Add("@PurchasesDate", SqlDbType.DateTime)
                        cmd.Parameters.Add("@ItemCost", SqlDbType.Float)
                        ' The inner loop walks every row of dt and reuses the same four
                        ' parameters, only swapping their values per row.
                        For i = 0 To dt.Rows.Count - 1
                            Try

                                cmd.Parameters("@ItemNo").Value = dt.Rows(i)("Barcode")
                                cmd.Parameters("@SupplierNo").Value = Supplier_No
                                ' Only the date part is stored, so all prices written today share
                                ' a midnight timestamp.
                                cmd.Parameters("@PurchasesDate").Value = Now.Date
                                ' Val reads the leading numeric part of the text, so "12.5 SAR"
                                ' gives 12.5 and a non-numeric price gives 0.
                                cmd.Parameters("@ItemCost").Value = Val(dt.Rows(i)("SalePrice"))
                                cmd.ExecuteNonQuery()
                            Catch ex As Exception
                                ' A failed insert, such as a duplicate key, is only printed to the
                                ' debug output and the loop moves on to the next row.
                                Debug.Print(ex.Message)

                            End Try

                        Next


                        ret = True
                    Catch ex As Exception

                        ret = False
                    Finally

                    End Try
                Else
                    ret = True
                End If
            Else
                ret = True
            End If
        Next
        Return ret
    End Function

    ''' <summary>
    ''' Returns the highest purchase number recorded for one company and branch, which callers can
    ''' use as a base for the next number.
    ''' </summary>
    Public Shared Function GetMaxPurchasesNo(ByVal CompID As Object, ByVal BranchID As Object) As Integer
        Dim oSqlConnection As New SqlClient.SqlConnection(ConStr)
        Dim oSqlCommand As New SqlClient.SqlCommand
        Dim SDA As New SqlClient.SqlDataAdapter
        oSqlCommand.Connection = oSqlConnection
        ' ISNULL turns the NULL from MAX over no rows into 0, so a branch with no purchases yields
        ' 0 rather than a DBNull.
        oSqlCommand.CommandText = "SELECT ISNULL(Max(MasterPurchase.Purchase_No),0) FROM MasterPurchase  
                                    where Company_No = @CompID and  Branch_No = @BranchID"
        oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
        oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
        oSqlCommand.Connection = oSqlConnection
        Dim dt As New DataTable
        Try
            SDA.SelectCommand = oSqlCommand
            ' Fill opens and closes the connection itself, so no explicit Open is needed.
            SDA.Fill(dt)
        Catch ex As Exception
            ' A query error is swallowed here; dt then holds no rows.
            Exit Try
        Finally
            oSqlCommand.Dispose()
            oSqlConnection.Dispose()
            SDA.Dispose()
            dt.Dispose()
        End Try
        ' The scalar comes back as the single cell of the first row and is parsed through its
        ' string form.
        Return CInt(dt.Rows(0).Item(0).ToString())
    End Function

    ''' <summary>
    ''' Runs the SP_PrintPurchases stored procedure for one purchase within a company and branch and
    ''' returns its result set for printing.
    ''' </summary>
    Public Shared Function PrintPurchases(ByVal Purchase_No As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable

        Dim oSqlConnection As New SqlClient.SqlConnection(ConStr)
        Dim oSqlCommand As New SqlClient.SqlCommand
        Dim ds As New DataTable
        Dim SDA As New SqlClient.SqlDataAdapter
        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.CommandType = CommandType.StoredProcedure
        oSqlCommand.CommandText = "SP_PrintPurchases"
        oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
        oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
        oSqlCommand.Parameters.AddWithValue("@Purchase_No", Purchase_No)
        SDA.SelectCommand = oSqlCommand
        ' There is no Try here, so a database error propagates to the caller; Fill manages opening
        ' and closing the connection.
        SDA.Fill(ds)
        Return ds


    End Function
    ''' <summary>
    ''' Lists every purchase header of a branch, newest number first, with the cashier's full name
    ''' and the supplier name.
    ''' </summary>
    Public Shared Function dtAllMasterPurchasesFullSearch(ByVal Company_No, ByVal Branch_No) As DataTable
        Dim oSqlConnection As New SqlClient.SqlConnection(ConStr)
        Dim oSqlCommand As New SqlClient.SqlCommand
        Dim SDA As New SqlClient.SqlDataAdapter
        Dim dt As New DataTable
        oSqlCommand.Connection = oSqlConnection

        ' The inner join on Users keeps only purchases whose cashier exists in the same company
        ' and branch, while the left join keeps purchases with no supplier and leaves Sup_Name
        ' null.
        Dim str As String = "SELECT MasterPurchase.Purchase_No, MasterPurchase.Sell_Date,CONVERT(nvarchar(15),
MasterPurchase.Sell_Time, 8) AS Sell_Time, Users.User_Full_Name, Suppliers.Sup_Name, MasterPurchase.Paid_Value FROM MasterPurchase 
INNER JOIN Users ON MasterPurchase.Cashier_No = Users.Users_ID and MasterPurchase.Company_No=Users.CompID and MasterPurchase.Branch_No = Users.BranchID 
LEFT JOIN Suppliers ON MasterPurchase.Supplier_No = Suppliers.Sup_ID 
and MasterPurchase.Company_No=Suppliers.CompID 
where MasterPurchase.Company_No=@Company_No and MasterPurchase.Branch_No =@Branch_No "
        oSqlCommand.CommandText = str + " ORDER BY MasterPurchase.Purchase_No DESC "

        oSqlCommand.Parameters.AddWithValue("@Company_No", Company_No)

        oSqlCommand.Parameters.AddWithValue("@Branch_No", Branch_No)

        ' The long timeout of 360 seconds allows the unfiltered full history of a busy branch to
        ' load.
        oSqlCommand.CommandTimeout = 360
        Try

            SDA.SelectCommand = oSqlCommand
            SDA.Fill(dt)
            ' The table is captured as the return value before Finally runs; if Fill throws, the
            ' function falls through and returns Nothing.
            Return dt
        Catch ex As Exception

        Finally
            oSqlCommand.Dispose()
            oSqlConnection.Dispose()
            SDA.Dispose()
            dt.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Same header listing as the full search but without the cashier join, narrowed by
    ''' caller-supplied SQL.
    ''' </summary>
    Public Shared Function dtMasterPurchases(Cond As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Dim oSqlConnection As New SqlClient.SqlConnection(ConStr)
        Dim oSqlCommand As New SqlClient.SqlCommand
        Dim SDA As New SqlClient.SqlDataAdapter
        Dim dt As New DataTable
        oSqlCommand.Connection = oSqlConnection


        Dim str As String = "SELECT MasterPurchase.Purchase_No, MasterPurchase.Sell_Date,Suppliers.Sup_Name, 
MasterPurchase.Paid_Value 
FROM   MasterPurchase 
LEFT JOIN  Suppliers ON MasterPurchase.Supplier_No = Suppliers.Sup_ID 
and MasterPurchase.Company_No =Suppliers.CompID where  MasterPurchase.Company_No =@CompID and MasterPurchase.Branch_No=@BranchID "
        ' Cond is pasted right after the WHERE clause, so it must be empty or start with a
        ' connector, for example " AND MasterPurchase.Sell_Date >= '...'", and it is not
        ' parameterised.
        oSqlCommand.CommandText = str + Cond + " ORDER BY MasterPurchase.Purchase_No DESC "
        oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
        oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
        oSqlCommand.CommandTimeout = 360
        Try

            SDA.SelectCommand = oSqlCommand
            SDA.Fill(dt)
            ' On any exception the Catch is empty and the function returns Nothing.
            Return dt
        Catch ex As Exception

        Finally
            oSqlCommand.Dispose()
            oSqlConnection.Dispose()
            SDA.Dispose()
            dt.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Saves a purchase header and its line items in a single transaction. The header insert runs
    ''' first on the shared oSqlCommand and tra, then each row of dtInformation is passed to
    ''' AddNew_SalvePurchase2 on the same connection. Any exception rolls back everything, and the
    ''' function returns True only when the commit is reached.
    ''' </summary>
    Public Shared Function AddNew_MasterPurchase2(ByVal Cashier_No As Object, ByVal point_No As Object, ByVal Company_No As Object, ByVal Branch_No As Object, ByVal Store_No As Object, ByVal Supplier_No As Object, ByVal payment_type As Object, ByVal Purchase_type_No As Object, ByVal Purchase_Status_No As Object, ByVal Tax_free_Card_No As Object, ByVal Gift_Card_No As Object, ByVal Cheque_No As Object, ByVal Order_Type_No As Object, ByVal Paid_Value As Object, ByVal Change_Value As Object, ByVal SupplierInvoiceNumber As Object, ByVal Note As Object, ByVal InvoiceWithTax As Object, ByVal dtInformation As Object, ChangePI As Object, ByVal Purchase_No As Object, ByVal SalePriceType As Object, ByVal SalePriceWithTax As Object, ByVal Sell_Date As Object, CS As Object) As Boolean
        Dim oSqlConnection As New SqlClient.SqlConnection(ConStr)
        oSqlCommand = New SqlClient.SqlCommand

        oSqlCommand.CommandText = "INSERT INTO MasterPurchase "
        oSqlCommand.CommandText &= " (Purchase_No, Sell_Date, Sell_Time, Print_copy, Cashier_No, point_No, Company_No, Branch_No, Store_No, Supplier_No, Year, Purchase_type_No,  "
        oSqlCommand.CommandText &= " Purchase_Status_No, Tax_free_Card_No, Gift_Card_No, Cheque_No, Order_Type_No, Paid_Value, Change_Value,SupplierInvoiceNumber,Note,PurchaseTypeID,InvoiceWithTax) "
        oSqlCommand.CommandText &= " VALUES    "
        oSqlCommand.CommandText &= " (@Purchase_No, "
        oSqlCommand.CommandText &= " @Sell_Date,"
        ' Sell_Time is taken from the server clock and Print_copy starts at 0; Year below is also
        ' derived from the server date, not from Sell_Date.
        oSqlCommand.CommandText &= "GETDATE(), 0," '@Sell_Time,Print_copy
        oSqlCommand.CommandText &= "@Cashier_No,"   '@Cashier_No
        oSqlCommand.CommandText &= "@point_No," ' point_No
        oSqlCommand.CommandText &= "@Company_No," '@Company_No
        oSqlCommand.CommandText &= "@Branch_No," '@Branch_No
        oSqlCommand.CommandText &= "@Store_No," '@Store_No
        oSqlCommand.CommandText &= "@Supplier_No," '@Supplier_No
        oSqlCommand.CommandText &= "  YEAR(GETDATE()),"
        oSqlCommand.CommandText &= "@Purchase_type_No,"   '@Purchase_type_No, 
        oSqlCommand.CommandText &= "@Purchase_Status_No," '@Purchase_Status_No, 
        oSqlCommand.CommandText &= "@Tax_free_Card_No," '@Tax_free_Card_No, 
        oSqlCommand.CommandText &= "@Gift_Card_No,"  '@Gift_Card_No, 
        oSqlCommand.CommandText &= "@Cheque_No," '@Cheque_No, 
        oSqlCommand.CommandText &= "@Order_Type_No," '@Order_Type_No, 
        oSqlCommand.CommandText &= "@Paid_Value," '@Paid_Value, 
        oSqlCommand.CommandText &= "@Change_Value,"  '@Change_Value
        oSqlCommand.CommandText &= "@SupplierInvoiceNumber," '@SupplierInvoiceNumber, 
        oSqlCommand.CommandText &= "@Note," '@Note, 
        oSqlCommand.CommandText &= "@PurchaseTypeID,"
        oSqlCommand.CommandText &= "@InvoiceWithTax)"
        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.Parameters.AddWithValue("@Purchase_No", Store_No)
        oSqlCommand.Parameters.AddWithValue("@Sell_Date", Sell_Date)
        oSqlCommand.Parameters.AddWithValue("@Cashier_No", Cashier_No)
        oSqlCommand.Parameters.AddWithValue("@Company_No", Company_No)
        oSqlCommand.Parameters.AddWithValue("@Branch_No", Store_No)
        oSqlCommand.Parameters.AddWithValue("@Store_No", Store_No)
        Dim ChequIsOk As Boolean = True
        ' A supplier number of 0 means no supplier and is stored as NULL.
        If Supplier_No <> 0 Then
            oSqlCommand.Parameters.AddWithValue("@Supplier_No", Supplier_No)
        Else
            oSqlCommand.Parameters.AddWithValue("@Supplier_No", DBNull.Value)
        End If
        oSqlCommand.Parameters.AddWithValue("@SupplierInvoiceNumber", SupplierInvoiceNumber)
        oSqlCommand.Parameters.AddWithValue("@Purchase_type_No", Purchase_type_No)
        oSqlCommand.Parameters.AddWithValue("@Purchase_Status_No", Purchase_Status_No)
        oSqlCommand.Parameters.AddWithValue("@Order_Type_No", Order_Type_No)
        oSqlCommand.Parameters.AddWithValue("@PurchaseTypeID", Order_Type_No)
        oSqlCommand.Parameters.AddWithValue("@Paid_Value", Paid_Value)
        oSqlCommand.Parameters.AddWithValue("@Change_Value", Change_Value)
        ' For cheque, gift card, tax-free card and point numbers, -1 is the sentinel for "not
        ' used" and becomes NULL.
        If Cheque_No <> -1 Then
            oSqlCommand.Parameters.AddWithValue("@Cheque_No", Cheque_No)

        Else
            oSqlCommand.Parameters.AddWithValue("@Cheque_No", DBNull.Value)
        End If
        If Gift_Card_No <> -1 Then
            oSqlCommand.Parameters.AddWithValue("@Gift_Card_No", Gift_Card_No)

        Else
            oSqlCommand.Parameters.AddWithValue("@Gift_Card_No", DBNull.Value)
        End If
        If Tax_free_Card_No <> -1 Then
            oSqlCommand.Parameters.AddWithValue("@Tax_free_Card_No", Tax_free_Card_No)
        Else
            oSqlCommand.Parameters.AddWithValue("@Tax_free_Card_No", DBNull.Value)
        End If


        If point_No <> -1 Then
            ' The stored point number comes from PosFromTxt for the company and branch, not from
            ' the point_No argument, which only decides NULL versus a value.
            oSqlCommand.Parameters.AddWithValue("@point_No", PosFromTxt(Company_No, Branch_No))
        Else
            oSqlCommand.Parameters.AddWithValue("@point_No", DBNull.Value)
        End If
        oSqlCommand.Parameters.AddWithValue("@Note", Note)
        oSqlCommand.Parameters.AddWithValue("@InvoiceWithTax", InvoiceWithTax)
        Dim RValue As Integer = 0
        Try
            oSqlConnection.Open()
            ' The transaction is stored in the class-level tra so the line-item helper can enlist
            ' in it on the same connection.
            tra = oSqlConnection.BeginTransaction
            oSqlCommand.Transaction = tra

            oSqlCommand.ExecuteNonQuery()
            ' RValue marks success early but is reset in the Catch if a later step fails.
            RValue = 1

            ' With the percent fixed at 0 the divisor (0/100 + 1) is 1, so a P_Cost of 50 is
            ' passed on as 50; a percent of 15 would turn 115 into 100.
            Dim DataDisplayPercent As Double = 0

            Dim FullTax As Boolean = True


            For i = 0 To dtInformation.Rows.Count - 1
                Dim ValueForInsertToDB As Boolean = AddNew_SalvePurchase2(
              Purchase_No,
              dtInformation.Rows(i)("Barcode"),
               dtInformation.Rows(i)("ItemName"),
             dtInformation.Rows(i)("G_ID"),
             dtInformation.Rows(i)("Unit_No"),
             dtInformation.Rows(i)("Quantity"),
             dtInformation.Rows(i)("Services"),
            dtInformation.Rows(i)("P_Cost") / ((DataDisplayPercent / 100) + 1),
             dtInformation.Rows(i)("Discount"),
             DataDisplayPercent,
             True,
             dtInformation.Rows(i)("SalePrice") / ((DataDisplayPercent / 100) + 1),
             dtInformation.Rows(i)("IndexRow"),
            oSqlConnection,
            dtInformation.Rows(i)("ExpairyDate"),
              dtInformation.Rows(i)("Bouns"),
              Company_No, Branch_No)

                ' A False return from the line-item helper does not abort or roll back the save;
                ' only an exception does.
                If Not ValueForInsertToDB Then FullTax = False
            Next

            ' Commit happens only after the header and every line item have been written.
            tra.Commit()

        Catch ex As Exception
            RValue = 0
            ' The rollback undoes the header and any line items already inserted under tra.
            tra.Rollback()
        Finally
            oSqlCommand.Dispose()
            If oSqlConnection.State <> ConnectionState.Closed Then
                oSqlConnection.Close()
            End If
            oSqlConnection.Dispose()
            ' tra is disposed here, so any later use of the shared field needs a new
            ' BeginTransaction.
            tra.Dispose()
        End Try
        ' The Integer 1 or 0 is converted to the Boolean result True or False.
        Return RValue
    End Function

End Class
