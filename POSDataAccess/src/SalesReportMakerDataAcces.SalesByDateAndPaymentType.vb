Imports System.Data.SqlClient

Partial Public Class SalesReportMakerDataAcces


    ''' <summary>
    ''' Returns one row per invoice whose number lies between Invoice_No and Invoice_No2, both
    ''' inclusive, for one company and branch. The FULL OUTER JOIN gives a row per SlaveInv line.
    ''' DISTINCT folds these back into one row because only invoice-level columns are selected.
    ''' SlaveInv rows with no matching invoice fail the WHERE, since their MasterInvoice columns are
    ''' NULL.
    ''' </summary>
    Public Shared Function dtMasterInvoicesInformationByInvoiceNumber(Invoice_No, Invoice_No2, CompID, BranchID) As DataTable
        ' Each call makes its own connection, command and adapter from ConStr and keeps nothing
        ' between calls. The connection is never opened here because the adapter's Fill opens and
        ' closes it around the query.
        Dim Con As New System.Data.SqlClient.SqlConnection(ConStr)
        Dim Com As New System.Data.SqlClient.SqlCommand
        Dim Adt As New System.Data.SqlClient.SqlDataAdapter
        Com.Connection = Con

        ' Style 8 in CONVERT turns Sell_Time into hh:mm:ss text. The Users join also has to match
        ' the invoice's company and branch, so an invoice whose cashier ID has no user row in that
        ' same company and branch is dropped. The Customers join drops invoices with no customer
        ' row.
        Com.CommandText = _
    "    Select DISTINCT   MasterInvoice.Invoice_No, MasterInvoice.Sell_Date," & _
            "CONVERT(nvarchar(15), MasterInvoice.Sell_Time, 8) AS Sell_Time, Users.User_Full_Name, Customers.Cust_Name, MasterInvoice.Paid_Value,MasterInvoice.point_No,CardType,payment_type_No" & _
        " FROM MasterInvoice " & vbCrLf & _
"INNER JOIN  Users ON MasterInvoice.Cashier_No = Users.Users_ID and MasterInvoice.Company_No =Users.CompID and MasterInvoice.Branch_No = Users.BranchID " & vbCrLf & _
"INNER JOIN  Customers ON MasterInvoice.Customer_No = Customers.Cust_ID " & vbCrLf & _
"FULL OUTER JOIN  SlaveInv ON MasterInvoice.Invoice_No = SlaveInv.Inv_No AND MasterInvoice.Branch_No = SlaveInv.BranchNo " & _
            " WHERE (MasterInvoice.Invoice_No >= @Invoice_No) AND (MasterInvoice.Invoice_No <= @Invoice_No2) and MasterInvoice.Company_No = @CompID and MasterInvoice.Branch_No = @BranchID"


        ' Both limits are inclusive. For example, Invoice_No 100 and Invoice_No2 105 give up to
        ' six invoices, and passing the same number twice gives just that invoice.
        Com.Parameters.AddWithValue("@Invoice_No", Invoice_No)
        Com.Parameters.AddWithValue("@Invoice_No2", Invoice_No2)
        Com.Parameters.AddWithValue("@CompID", CompID)
        Com.Parameters.AddWithValue("@BranchID", BranchID)
        ' 360 seconds is the limit used by every inline query in this class, against 45 for the
        ' stored procedure below.
        Com.CommandTimeout = 360
        Adt.SelectCommand = Com
        Dim Dt As New DataTable
        Try
            ' Any error is passed on to the caller.
            Adt.Fill(Dt)
            Return Dt
        Catch ex As Exception
            ' Throw with no argument rethrows the same exception and keeps its original stack
            ' trace.
            Throw
        Finally
            ' The Finally block runs after the Return value has been taken, so these Dispose calls
            ' run on both success and failure.
            Com.Dispose()
            Con.Dispose()
            Adt.Dispose()
            Dt.Dispose()
        End Try

    End Function


    ''' <summary>
    ''' Returns one row per invoice line in the time window, with TotalPrice, Price, TotalCost and
    ''' Profit worked out in SQL. CasherID and Point_Number of -1 add no filter, and BranchNo of -1
    ''' matches every branch. SlaveInv is matched on invoice, point and branch. The inner joins drop
    ''' any line whose user, customer, payment type, unit, company or product barcode has no
    ''' matching row.
    ''' </summary>
    Public Shared Function Get_ReportOfAllSalesByDate(StartDate, EndDate, CasherID, ByVal Point_Number, ByVal StarTime, ByVal EndTime, ByVal BranchNo) As DataTable

        Dim Cnn As New System.Data.SqlClient.SqlConnection(ConStr)
        Dim Cmd As New System.Data.SqlClient.SqlCommand
        Dim Adt As New System.Data.SqlClient.SqlDataAdapter
        Cmd.Connection = Cnn

        ' TotalPrice splits Qty into offer groups. For example, Qty 5, OfferQty 2, OfferPrice 15
        ' and Sell_Price 10 give 2 groups at 15 and 1 unit at 10, which is 40. Dividing by
        ' (1+Tax_Per) and then multiplying by (1+Tax_Per) cancel, so with service 0.1 and discount
        ' 0.05 the result is 40*1.1*0.95 = 41.8. A zero or NULL OfferQty divides by 1 and counts
        ' no groups, so every unit is priced at Sell_Price. Only rows 1 to 49 by Invoice_No carry
        ' Comp_Logo.
        Dim strSQL = "SELECT     MasterInvoice.Invoice_No, MasterInvoice.Sell_Date, " &
                     "CONVERT(nvarchar(30), MasterInvoice.Sell_Time, 8) AS Sell_Time, " &
                     "Users.User_Full_Name,  Customers.Cust_Name, " &
                     "MasterInvoice.Paid_Value, " &
                     "SlaveInv.Qty, SlaveInv.Item_Cost, " &
                     "SlaveInv.Discount_Per, " &
                     "SlaveInv.serial, SlaveInv.Ptoducts_Desc, " &
                     " PaymentsTypes.EDesc, PaymentsTypes.ADesc, Units.Unit_ADesc, " &
                     "SlaveInv.Tax_Per, SlaveInv.Service_Per, " &
                     "(((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE " &
                     "CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per)) * (1 + SlaveInv.Tax_Per)) AS TotalPrice, Units.Unit_EDesc, SlaveInv.Sell_Price, MasterInvoice.Print_copy,  " &
                     "Company_Informations.Comp_AName, Company_Informations.Comp_EName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address,  " &
                     "Company_Informations.Comp_Phone, Company_Informations.Comp_Fax, Company_Informations.Comp_Email, Company_Informations.Comp_Website,   " &
                     " CASE WHEN   ROW_NUMBER() OVER (ORDER BY Invoice_No) < 50  THEN Comp_Logo  ELSE '' END AS Comp_Logo, " &
                     "Company_Informations.Comp_UnderTax, Company_Informations.Tax_Number, Company_Informations.Report_Header,  Company_Informations.Report_Footer, " &
                     "Company_Informations.Service_Percent, ((SlaveInv.Sell_Price * (1 + SlaveInv.Service_Per)) * (1 + SlaveInv.Tax_Per)) " &
                     " * (1 - SlaveInv.Discount_Per) AS Price, " &
                     " Products.P_Current_Qnty , " &
                     " SlaveInv.Qty * SlaveInv.Item_Cost AS TotalCost," &
                     "(((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE " &
                     "CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per)) * (1 + SlaveInv.Tax_Per)) - SlaveInv.Qty * SlaveInv.Item_Cost AS Profit " &
                     " FROM         MasterInvoice " &
                     "INNER JOIN   Users ON MasterInvoice.Cashier_No = Users.Users_ID " &
                     "INNER JOIN  Customers ON MasterInvoice.Customer_No = Customers.Cust_ID " &
                     "INNER JOIN  SlaveInv ON MasterInvoice.Invoice_No = SlaveInv.Inv_No AND MasterInvoice.point_No = SlaveInv.POSNo AND MasterInvoice.Branch_No = SlaveInv.BranchNo " &
                     "INNER JOIN  PaymentsTypes ON MasterInvoice.payment_type_No = PaymentsTypes.Pymnt_Type_ID " &
                     "INNER JOIN  Units ON SlaveInv.Unit_Price = Units.Unit_ID " &
                      "INNER JOIN  Company_Informations ON MasterInvoice.Company_No = Company_Informations.Comp_ID " &
                     " INNER JOIN Products ON Products.P_Barcode = SlaveInv.Item_Barcode" &
                     " WHERE   MasterInvoice.Sell_Time BETWEEN @Start_Sell_Time " &
                     " AND  @End_Sell_Time  AND (MasterInvoice.Branch_No = @BranchNo or @BranchNo = -1 ) "

        ' Sell_Time holds a full date and time. A time whose trimmed text is only ":" counts as
        ' unset, so the start falls back to midnight of StartDate. Convert.ToDateTime parses with
        ' the current culture, so StartDate must be in that culture's format. A parse failure here
        ' throws to the caller.
        If Not StarTime.ToString.Trim = ":" Then
            ' A set time, for example "09:30", is joined to StartDate with a space and parsed as
            ' one value.
            Cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StarTime))
        Else
            Cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " 00:00"))
        End If

        If Not EndTime.ToString.Trim = ":" Then
            Cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            ' With no end time, the end is 23:59:59 of EndDate. BETWEEN includes both limits.
            Cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " 23:59:59"))
        End If

        ' -1 means all points of sale, and then no filter is appended.
        If Point_Number <> -1 Then
            ' The base WHERE ends with the branch condition, so every optional filter begins with
            ' AND.
            strSQL = strSQL & " AND (MasterInvoice.point_No = @point_No)   "
            Cmd.Parameters.AddWithValue("@point_No", Point_Number)
        End If

        ' The base WHERE always references @BranchNo, so it is always added; -1 means every
        ' branch.
        Cmd.Parameters.AddWithValue("@BranchNo", BranchNo)

        ' Users.Users_ID equals MasterInvoice.Cashier_No through the join, so this keeps only the
        ' invoices of that cashier.
        If CasherID <> -1 Then
            strSQL = strSQL & " AND (Users.Users_ID = @Users_ID)"
            Cmd.Parameters.AddWithValue("@Users_ID", CasherID)
        End If

        ' ORDER BY is appended last, after every optional AND filter.
        Cmd.CommandText = strSQL & " ORDER BY MasterInvoice.Invoice_No"
        ' The ORDER BY text above is built only after all the optional filters have been appended.
        Cmd.CommandTimeout = 360
        Adt.SelectCommand = Cmd
        Dim Dt As New DataTable
        ' There is no Try here, so a failing Fill throws straight to the caller and the Dispose
        ' calls below do not run.
        Adt.Fill(Dt)
        Cmd.Dispose()
        Cnn.Dispose()
        Adt.Dispose()
        Return Dt

    End Function
    ''' <summary>
    ''' Only the time window and BranchNo reach the stored procedure; the other arguments are not
    ''' sent.
    ''' </summary>
    Public Shared Function SP_Select_InvoicesItems(ByVal SalePriceType, CasherID, ByVal PointNumber, ByVal FromDate, ByVal ToDate, ByVal StarTime, ByVal EndTime, CompanyIncludeTax, BranchNo) As DataTable

        Try
            Dim Cnn As New System.Data.SqlClient.SqlConnection(ConStr)
            Dim Cmd As New System.Data.SqlClient.SqlCommand
            Dim Adt As New System.Data.SqlClient.SqlDataAdapter
            Cmd.Connection = Cnn
            ' With StoredProcedure, CommandText is taken as the procedure name, and the parameters
            ' below are bound by name.
            Cmd.CommandType = CommandType.StoredProcedure
            Cmd.CommandText = "SP_Select_InvoicesItems"

            ' The time handling is the same as in Get_ReportOfAllSalesByDate: ":" means unset,
            ' giving midnight at the start and 23:59:59 at the end.
            If Not StarTime.ToString.Trim = ":" Then
                Cmd.Parameters.AddWithValue("@StartTime", Convert.ToDateTime(FromDate & " " & StarTime))
            Else
                Cmd.Parameters.AddWithValue("@StartTime", Convert.ToDateTime(FromDate & " 00:00"))
            End If

            If Not EndTime.ToString.Trim = ":" Then
                Cmd.Parameters.AddWithValue("@EndTime", Convert.ToDateTime(ToDate & " " & EndTime))
            Else
                Cmd.Parameters.AddWithValue("@EndTime", Convert.ToDateTime(ToDate & " 23:59:59"))
            End If


            ' BranchNo is passed exactly as the caller gave it, with no -1 handling on this side.
            Cmd.Parameters.AddWithValue("@BranchNo", BranchNo)
            ' This call waits 45 seconds, while the inline queries wait 360.
            Cmd.CommandTimeout = 45

            Adt.SelectCommand = Cmd
            Dim Dt As New DataTable
            ' A failure here, or a time that fails to parse above, goes to the Catch. This differs
            ' from Get_ReportOfAllSalesByDate, where such a failure reaches the caller.
            Adt.Fill(Dt)
            Cmd.Dispose()
            Cnn.Dispose()
            Adt.Dispose()
            Return Dt
        Catch ex As Exception
            ' On failure the message goes to debug output and the function returns Nothing.
            Debug.Print(ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Returns one row per invoice with its whole Paid_Value under its payment type. CountOfInvoice
    ''' and CountTaxFree hold the invoice number and card number, not counts.
    ''' </summary>
    Public Shared Function Get_VlaueOfSaleByPaymentsType(ByVal StartDate As Object, EndDate As Object, CasherID As Object, ByVal Point_Number As Object, ByVal StartTime As Object, ByVal EndTime As Object, ByVal BranchNo As Object, Optional Multi As Object = False, Optional DriverID As Object = -1) As DataTable
        ' A cashier, point or driver of -1, or a Multi left False, adds no filter. The function
        ' returns Nothing if the query fails.
        Dim Cnn As New System.Data.SqlClient.SqlConnection(ConStr)
        Dim Cmd As New System.Data.SqlClient.SqlCommand
        Dim Adt As New System.Data.SqlClient.SqlDataAdapter

        Cmd.Connection = Cnn
        ' There is no GROUP BY, so summing PaymentsValue over rows that share EDesc gives that
        ' payment type's total. Both time limits are inclusive through >= and <=. Only rows 1 to
        ' 99 by Invoice_No carry Comp_Logo.
        Dim strSQL = " SELECT  " &
                     " MasterInvoice.Paid_Value AS PaymentsValue, PaymentsTypes.ADesc, PaymentsTypes.EDesc, " &
                     "MasterInvoice.Tax_free_Card_No AS CountTaxFree,                     " &
                     "MasterInvoice.Invoice_No AS CountOfInvoice, Company_Informations.Comp_AName, Company_Informations.Comp_EName, " &
                     "Company_Informations.Comp_Phone,                      " &
                     "Company_Informations.Comp_Address, Company_Informations.Comp_ShortName,Company_Informations.Tax_Number,  " &
                     "CASE WHEN   ROW_NUMBER() OVER (ORDER BY Invoice_No) < 100  " &
                     "THEN Comp_Logo  ELSE '' END AS Comp_Logo , Company_Informations.Report_Header   " &
                     "FROM         MasterInvoice " &
                     "INNER JOIN    PaymentsTypes ON MasterInvoice.payment_type_No = PaymentsTypes.Pymnt_Type_ID " &
                     "INNER JOIN                      Company_Informations ON MasterInvoice.Company_No = Company_Informations.Comp_ID" &
                     " WHERE     (MasterInvoice.Sell_Time >= @Start_Sell_Time) AND (MasterInvoice.Sell_Time <= @End_Sell_Time) " &
                     "and (MasterInvoice.Branch_No = @BranchNo or @BranchNo = -1) "

        ' If a date fails to parse, this block swallows the error and leaves the parameter
        ' unadded. The later Fill then fails, and the function returns Nothing.
        Try
            If Not StartTime.ToString.Trim = ":" Then
                Cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StartTime))
            Else
                Cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " 00:00"))
            End If

            If Not EndTime.ToString.Trim = ":" Then
                Cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
            Else
                Cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " 23:59:59"))
            End If
        Catch ex As Exception

        End Try

        ' @BranchNo is always added because the base WHERE names it. The SQL itself turns -1 into
        ' every branch.
        Cmd.Parameters.AddWithValue("@BranchNo", BranchNo)

        ' For CasherID, Point_Number and DriverID, -1 means no filter; any other value appends an
        ' AND condition and its parameter.
        If CasherID <> -1 Then
            ' This compares Cashier_No directly, since the query has no Users join.
            strSQL = strSQL & " AND (MasterInvoice.Cashier_No = @Users_ID)"
            Cmd.Parameters.AddWithValue("@Users_ID", CasherID)
        End If

        If Point_Number <> -1 Then
            strSQL = strSQL & " AND (MasterInvoice.point_No = @point_No) "
            Cmd.Parameters.AddWithValue("@point_No", Point_Number)
        End If

        ' With Multi = True, invoices with payment type 8 are left out.
        ' Get_VlaueOfSaleByPaymentsTypeMulti returns exactly those invoices, split into their
        ' MixPayment rows, so using both counts each invoice once.
        If Multi = True Then
            ' The 8 is literal text in the SQL, not a parameter. It has to stay equal to the type
            ' filter in Get_VlaueOfSaleByPaymentsTypeMulti, or invoices would be counted twice or
            ' missed.
            strSQL = strSQL & " AND (MasterInvoice.payment_type_No <>8) "
        End If

        ' DriverID defaults to -1, so the driver filter is applied only when a caller passes an
        ' ID.
        If DriverID <> -1 Then
            strSQL = strSQL & " AND (MasterInvoice.Delivery_Man_No = @DriverID) "
            Cmd.Parameters.AddWithValue("@DriverID", DriverID)
        End If

        Dim Dt As New DataTable
        Try
            Cmd.CommandText = strSQL
            Cmd.CommandTimeout = 360
            Adt.SelectCommand = Cmd
            ' If Fill fails, the empty Catch lets the function end without a Return, so the caller
            ' gets Nothing instead of an exception.
            Adt.Fill(Dt)
            Return Dt
        Catch ex As Exception


        Finally
            Cmd.Dispose()
            Cnn.Dispose()
            Adt.Dispose()
            Dt.Dispose()

        End Try
    End Function

    ''' <summary>
    ''' Takes only invoices with payment type 8 and returns one row per MixPayment row, so an
    ''' invoice appears once for each part payment. The value is Payment_Value, and the row takes
    ''' that part's payment type. The column names match Get_VlaueOfSaleByPaymentsType, so the two
    ''' tables line up.
    ''' </summary>
    Public Shared Function Get_VlaueOfSaleByPaymentsTypeMulti(ByVal StartDate As Object, EndDate As Object, CasherID As Object, ByVal Point_Number As Object, ByVal StartTime As Object, ByVal EndTime As Object, ByVal BranchNo As Object, Optional Multi As Object = False, Optional DriverID As Object = -1) As DataTable
        ' The Multi argument is accepted but never read here, because the type 8 restriction is
        ' always part of the SQL.
        Dim Cnn As New System.Data.SqlClient.SqlConnection(ConStr)
        Dim Cmd As New System.Data.SqlClient.SqlCommand
        Dim Adt As New System.Data.SqlClient.SqlDataAdapter
        'multiPayment


        Cmd.Connection = Cnn
        ' MixPayment is matched on invoice, company and branch, and PaymentsTypes is joined
        ' through MixPayment.Payment_Type, not the invoice's own type. For example, a type 8
        ' invoice with MixPayment rows of 30 and 70 under two types gives two rows, 30 and 70,
        ' both with the same CountOfInvoice. Only rows 1 to 99 carry Comp_Logo.
        Dim strSQL = " SELECT  MixPayment.Payment_Value AS PaymentsValue, PaymentsTypes.ADesc, PaymentsTypes.EDesc,  
                                        MasterInvoice.Tax_free_Card_No As CountTaxFree,  
                                        MasterInvoice.Invoice_No As CountOfInvoice, Company_Informations.Comp_AName, Company_Informations.Comp_EName, 
                                        Company_Informations.Comp_Phone,  
                                        Company_Informations.Comp_Address, Company_Informations.Comp_ShortName,Company_Informations.Tax_Number,  
                                       Case WHEN   ROW_NUMBER() OVER (ORDER BY Invoice_No) < 100  
                                        THEN Comp_Logo  ELSE '' END AS Comp_Logo , Company_Informations.Report_Header   
                                        FROM   MasterInvoice 
                                        INNER JOIN    Company_Informations ON MasterInvoice.Company_No = Company_Informations.Comp_ID  
                                        inner  Join  MixPayment on  MixPayment.Inv_No=MasterInvoice.Invoice_No  and masterinvoice.Company_No =MixPayment.CompID and masterinvoice.Branch_No = MixPayment.BranchID 
                                        INNER Join   PaymentsTypes ON MixPayment.Payment_Type = PaymentsTypes.Pymnt_Type_ID 
                                  WHERE(MasterInvoice.Sell_Time >= @Start_Sell_Time) And (MasterInvoice.Sell_Time <= @End_Sell_Time) And (MasterInvoice.Branch_No = @BranchNo or @BranchNo = -1)  AND (MasterInvoice.payment_type_No = 8) "

        ' A date that fails to parse leaves its parameter unadded, so the later Fill fails and the
        ' function returns Nothing.
        Try
            If Not StartTime.ToString.Trim = ":" Then
                Cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StartTime))
            Else
                Cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " 00:00"))
            End If

            If Not EndTime.ToString.Trim = ":" Then
                Cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
            Else
                Cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " 23:59:59"))
            End If
        Catch ex As Exception

        End Try

        Cmd.Parameters.AddWithValue("@BranchNo", BranchNo)

        ' The cashier, point and driver filters are the same as in Get_VlaueOfSaleByPaymentsType,
        ' so both tables cover the same set of invoices.
        If CasherID <> -1 Then
            strSQL = strSQL & " AND (MasterInvoice.Cashier_No = @Users_ID)"
            Cmd.Parameters.AddWithValue("@Users_ID", CasherID)
        End If

        If Point_Number <> -1 Then
            strSQL = strSQL & " AND (MasterInvoice.point_No = @point_No) "
            Cmd.Parameters.AddWithValue("@point_No", Point_Number)
        End If

        If DriverID <> -1 Then
            strSQL = strSQL & " AND (MasterInvoice.Delivery_Man_No = @DriverID) "
            Cmd.Parameters.AddWithValue("@DriverID", DriverID)
        End If

        Dim Dt As New DataTable
        Try
            Cmd.CommandText = strSQL
            Cmd.CommandTimeout = 360
            Adt.SelectCommand = Cmd
            Adt.Fill(Dt)
            ' As in the function above, a failing Fill falls into the empty Catch and the caller
            ' gets Nothing.
            Return Dt
        Catch ex As Exception


        Finally
            Cmd.Dispose()
            Cnn.Dispose()
            Adt.Dispose()
            Dt.Dispose()

        End Try
    End Function

    ''' <summary>
    ''' Returns card voids and returns as negative PaymentsValue rows under a fixed 'Return VISA'
    ''' label in both languages. Adding them to the payment-type totals therefore subtracts them.
    ''' There are no Comp_Logo or Report_Header columns here.
    ''' </summary>
    Public Shared Function Get_ReturnIntegration(ByVal StartDate As Object, EndDate As Object, CasherID As Object, ByVal Point_Number As Object, ByVal StartTime As Object, ByVal EndTime As Object, ByVal BranchNo As Object, Optional Multi As Object = False, Optional DriverID As Object = -1) As DataTable
        ' Multi is accepted but not read. Each void or return row is kept or dropped by the time,
        ' branch, cashier, point and driver of its original MasterInvoice row.
        Dim Cnn As New System.Data.SqlClient.SqlConnection(ConStr)
        Dim Cmd As New System.Data.SqlClient.SqlCommand
        Dim Adt As New System.Data.SqlClient.SqlDataAdapter

        Cmd.Connection = Cnn
        ' The integration row is matched on Invoice_No alone, and TransactionType has to be
        ' exactly 'Void' or 'Return'. For example, a TotalAmount of 50 comes back as PaymentsValue
        ' -50. The time window applies to the original invoice's Sell_Time, not to the time of the
        ' void or return.
        Dim strSQL = " SELECT   MasterInvoiceIntegration.TotalAmount * -1 AS PaymentsValue, 'Return VISA' as ADesc, 'Return VISA' as EDesc,     " &
                     "MasterInvoice.Tax_free_Card_No As CountTaxFree,     " &
                     "MasterInvoiceIntegration.Invoice_No As CountOfInvoice, Company_Informations.Comp_AName, Company_Informations.Comp_EName,     " &
                     "Company_Informations.Comp_Phone, Company_Informations.Comp_Address, Company_Informations.Comp_ShortName,     " &
                     "Company_Informations.Tax_Number     " &
                     "FROM  MasterInvoice INNER JOIN    MasterInvoiceIntegration On MasterInvoice.Invoice_No = MasterInvoiceIntegration.Invoice_No      " &
                     "INNER Join Company_Informations On MasterInvoice.Company_No = Company_Informations.Comp_ID     " &
                     "WHERE ( MasterInvoiceIntegration.TransactionType='Void' or MasterInvoiceIntegration.TransactionType='Return')  and      " &
                     "(MasterInvoice.Sell_Time >= @Start_Sell_Time) AND (MasterInvoice.Sell_Time <= @End_Sell_Time) and      " &
                     "(MasterInvoice.Branch_No = @BranchNo or @BranchNo = -1)    "

        ' A time or date that fails to parse leaves its parameter unset, so Fill fails and the
        ' function returns Nothing.
        Try
            If Not StartTime.ToString.Trim = ":" Then
                Cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StartTime))
            Else
                Cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " 00:00"))
            End If

            If Not EndTime.ToString.Trim = ":" Then
                Cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
            Else
                Cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " 23:59:59"))
            End If
        Catch ex As Exception

        End Try

        Cmd.Parameters.AddWithValue("@BranchNo", BranchNo)

        ' These filters test MasterInvoice columns, so a void or return follows its original
        ' invoice's cashier, point and driver, not whoever made the transaction.
        If CasherID <> -1 Then
            strSQL = strSQL & " AND (MasterInvoice.Cashier_No = @Users_ID)"
            Cmd.Parameters.AddWithValue("@Users_ID", CasherID)
        End If

        If Point_Number <> -1 Then
            strSQL = strSQL & " AND (MasterInvoice.point_No = @point_No) "
            Cmd.Parameters.AddWithValue("@point_No", Point_Number)
        End If


        If DriverID <> -1 Then
            strSQL = strSQL & " AND (MasterInvoice.Delivery_Man_No = @DriverID) "
            Cmd.Parameters.AddWithValue("@DriverID", DriverID)
        End If

        Dim Dt As New DataTable
        Try
            Cmd.CommandText = strSQL
            Cmd.CommandTimeout = 360
            Adt.SelectCommand = Cmd
            Adt.Fill(Dt)
            ' On failure the empty Catch ends the function with no Return, so Nothing is returned.
            Return Dt
        Catch ex As Exception


        Finally
            ' Finally runs after the Return value is taken, on success and failure alike.
            Cmd.Dispose()
            Cnn.Dispose()
            Adt.Dispose()
            Dt.Dispose()

        End Try
    End Function


End Class
