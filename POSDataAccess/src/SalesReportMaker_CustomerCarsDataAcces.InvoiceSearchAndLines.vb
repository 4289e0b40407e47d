' Builds parameterised SQL queries over the invoice header table MasterInvoice and its line table
' SlaveInv, runs them through a SqlDataAdapter and returns the rows as a DataTable. Optional
' filters are appended to the WHERE text only when their argument is not the sentinel -1, empty
' string, "Select All" or Nothing, and each appended clause binds a matching named parameter. Each
' function creates its own connection, command and adapter and disposes them in Finally. On a
' query error the exception is traced and the function ends without a Return, so the caller
' receives Nothing.
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports POSBuissnes
 
 
Partial Public Class SalesReportMaker_CustomerCarsDataAcces

    '========================================

    Public Shared Function dtAllMasterInvoicesFullSearch(ByVal StartDate, ByVal EndDate, ByVal StarTime, ByVal EndTime, ByVal Cashier_No, ByVal Customer_No, ByVal payment_type_No, ByVal Item_Barcode, ByVal Sub_Cat_ID, ByVal Tax_Per, ByVal StartDiscount_Per, ByVal EndDiscount_Per, ByVal Point_Number, ByVal Order_Type, ByVal SortType, ByVal CarNumber) As DataTable

        ' The connection is never opened here; SqlDataAdapter.Fill opens a closed connection
        ' itself and closes it again afterwards.
        Dim myConnection As New SqlConnection(ConStr)
        Dim myCommand As New SqlCommand
        Dim da As New SqlDataAdapter
        Dim dt As DataTable

        myCommand.Connection = myConnection
        '==========================================================================
        Dim strSQLStatment As String
        ' SlaveInv adds one row per invoice line, and DISTINCT folds these back to one row per
        ' invoice, since every selected column comes from the header, users or customers. The line
        ' join lets the discount, tax, sub-category and barcode filters below select invoices that
        ' have at least one matching line.
        strSQLStatment = "    Select DISTINCT   MasterInvoice.Invoice_No , MasterInvoice.Sell_Date,CONVERT(nvarchar(15), MasterInvoice.Sell_Time, 8) AS Sell_Time, Users.User_Full_Name, " & _
        "Customers.Cust_Name, MasterInvoice.Paid_Value,point_No,CardType,payment_type_No , MasterInvoice.Cust_CarNumber " & _
        " FROM         MasterInvoice INNER JOIN " & _
        " Users ON MasterInvoice.Cashier_No = Users.Users_ID INNER JOIN " & _
        " Customers ON MasterInvoice.Customer_No = Customers.Cust_ID FULL OUTER JOIN " & _
        " SlaveInv ON MasterInvoice.Invoice_No = SlaveInv.Inv_No " & _
        "WHERE     (MasterInvoice.Sell_Time >= @Start_Sell_Time) AND (MasterInvoice.Sell_Time <= @End_Sell_Time) "

        'Region "Start_Sell_Time"
        '====================================  Start_DateAndTime_Condition =============================
         
        If StarTime.ToString.Trim <> ":" Then


            ' A time of just ":" counts as no time chosen. Otherwise date and time are joined,
            ' e.g. date text plus " 08:30", and parsed with Convert.ToDateTime under the current
            ' culture. This runs before the Try, so an unparseable value throws to the caller
            ' instead of being traced.
            myCommand.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StarTime))
        Else
            ' With no start time the range starts at midnight of StartDate.
            myCommand.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " 00:00"))

        End If

        'Region "End_Sell_Time"

        If EndTime.ToString.Trim <> ":" Then

            myCommand.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))

        Else
            ' With no end time the range runs to 23:59:59 of EndDate, so the whole end day is
            ' included.
            myCommand.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " 23:59:59"))

        End If

        '==================================== Payment_Type_No Condition =============================

        If Not IsNothing(payment_type_No) Then
            ' -1 means any payment type. Nothing and DBNull also leave the payment filter off.
            If payment_type_No <> -1 Then
                If Not (payment_type_No.Equals(DBNull.Value)) Then
                    ' Tax-free sales are not matched by payment type number. They are matched by
                    ' having a tax-free card number on the header, and this branch binds no
                    ' parameter.
                    If payment_type_No <> PaymentsTypes.Tax_Free Then
                        strSQLStatment = strSQLStatment & " AND (MasterInvoice.payment_type_No = @payment_type_No) "
                        myCommand.Parameters.AddWithValue("@payment_type_No", payment_type_No)
                    Else
                        strSQLStatment = strSQLStatment & "AND (MasterInvoice.Tax_free_Card_No IS NOT NULL)"
                    End If
                End If
            End If
        End If

        '==================================== Quantity EndDiscount_Per Condition =============================
        'Region "Discount_Per_Condition"

        If EndDiscount_Per <> -1 And Not EndDiscount_Per <= 0 Then

            ' Discount bounds apply to line rows, so an invoice qualifies when any of its lines
            ' falls in range. A bound of -1, 0 or below adds no clause, so 0 cannot serve as an
            ' upper limit. Unlike Tax_Per, the value is bound unscaled.
            strSQLStatment = strSQLStatment & " AND (SlaveInv.Discount_Per <= @EndDiscount_Per)"
            myCommand.Parameters.AddWithValue("@EndDiscount_Per", EndDiscount_Per)
        End If
        '==================================== Quantity StartDiscount_Per Condition =============================
        If StartDiscount_Per <> -1 And Not StartDiscount_Per <= 0 Then


            strSQLStatment = strSQLStatment & " AND (SlaveInv.Discount_Per >= @StartDiscount_Per) "
            myCommand.Parameters.AddWithValue("@StartDiscount_Per", StartDiscount_Per)

        End If
        '==================================== CarNumber =============================
        If CarNumber <> "" Then


            ' An exact car number match; an empty string leaves it out.
            strSQLStatment = strSQLStatment & " AND (MasterInvoice.Cust_CarNumber = @Cust_CarNumber) "
            myCommand.Parameters.AddWithValue("@Cust_CarNumber", CarNumber)

        End If

        '==================================== Tax_per Condition =============================

        Try

            ' Any exception thrown inside this Try is swallowed, and the search then runs without
            ' this filter.
            If Tax_Per <> -1 Then

                strSQLStatment = strSQLStatment & " AND (SlaveInv.Tax_Per = @Tax_Per) "
                ' The percent is scaled to the fraction stored on the line, e.g. 15 becomes 0.15.
                myCommand.Parameters.AddWithValue("@Tax_Per", Tax_Per * 0.01)

            End If

        Catch ex As Exception
        End Try
        '==================================== Sub_Cat_ID Condition =============================
        If Sub_Cat_ID <> -1 Then

            strSQLStatment = strSQLStatment & " AND (SlaveInv.Sub_Cat_ID = @Sub_Cat_ID) "

            ' Matches line rows of one sub-category, so an invoice appears if any of its lines
            ' belongs to it.
            myCommand.Parameters.AddWithValue("@Sub_Cat_ID", Sub_Cat_ID)

        End If

        '==================================== Item_Barcode  Condition =============================
        If Item_Barcode <> -1 And Not Item_Barcode Is Nothing Then

            ' VB's And evaluates both sides. The barcode filter is skipped when the value is -1 or
            ' Nothing.
            strSQLStatment = strSQLStatment & " AND (SlaveInv.Item_Barcode = @Item_Barcode)"
            myCommand.Parameters.AddWithValue("@Item_Barcode", Item_Barcode)

        End If
        '==================================== Cashier_No  Condition =============================
        If Cashier_No <> -1 Then

            ' Cashier, customer, point and order type all filter header columns, so they do not
            ' depend on the line join.
            strSQLStatment = strSQLStatment & " AND (MasterInvoice.Cashier_No = @Cashier_No)"
            myCommand.Parameters.AddWithValue("@Cashier_No", Cashier_No)

        End If
        '==================================== Customer_No  Condition =============================
        If Customer_No <> -1 Then

            strSQLStatment = strSQLStatment & " AND (MasterInvoice.Customer_No= @Customer_No)"
            myCommand.Parameters.AddWithValue("@Customer_No", Customer_No)

        End If
        '==================================== Point_No  Condition =============================
        If Point_Number <> -1 Then

            strSQLStatment = strSQLStatment & " AND (MasterInvoice.point_No = @point_No)"
            myCommand.Parameters.AddWithValue("@point_No", Point_Number)

        End If
        '=======================================================================================
        If Order_Type <> -1 Then

            ' The Order_Type argument is compared with the Order_Type_No column.
            strSQLStatment = strSQLStatment & " AND (MasterInvoice.Order_Type_No= @Order_Type)"
            myCommand.Parameters.AddWithValue("@Order_Type", Order_Type)

        End If
        '======================================================================================

        Dim sortText As String = If(IsNothing(SortType), "", SortType.ToString)
        ' The sort text goes straight into ORDER BY, which cannot take a parameter. It is
        ' therefore limited to word characters, whitespace, dots, commas and square brackets, and
        ' anything else falls back to Invoice_No.
        If Not Regex.IsMatch(sortText, "^[\w\s\.,\[\]]*$") Then sortText = "Invoice_No"
        ' DESC attaches only to the last sort column. For example, "Sell_Date, Invoice_No" sorts
        ' Sell_Date ascending and Invoice_No descending.
        myCommand.CommandText = strSQLStatment + " ORDER BY  " + sortText & " DESC"
        ' Allows the query up to 360 seconds before it times out.
        myCommand.CommandTimeout = 360
        dt = New DataTable
        Try
            da.SelectCommand = myCommand
            da.Fill(dt)

            ' The Finally block still runs after this Return.
            Return dt

        Catch ex As Exception
            ' The error is only traced. Execution then leaves the function without a Return, so
            ' the result is Nothing.
            System.Diagnostics.Trace.TraceError(ex.ToString())


        Finally
            ' Command, connection and adapter are disposed whether the fill succeeded or failed.
            myCommand.Dispose()
            myConnection.Dispose()
            da.Dispose()
            dt.Dispose()
        End Try

    End Function
    '========================================

    Public Shared Function dtAllMasterInvoicesQuickSearch(ByVal StartDate, ByVal EndDate, ByVal StarTime, ByVal EndTime, ByVal Cashier_No, ByVal Customer_No, ByVal payment_type_No, ByVal Point_Number, ByVal Order_Type, ByVal SortType, ByVal CarNumber) As DataTable
        ' The quick variant reads only MasterInvoice, with no joins and no line-level filters.
        Dim myConnection As New SqlConnection(ConStr)
        Dim myCommand As New SqlCommand
        Dim da As New SqlDataAdapter

        myCommand.Connection = myConnection
        '==========================================================================
        Dim strSQLStatment As String
        ' The literal texts stand in for the user and customer names, so the result keeps the same
        ' column names as the full search.
        strSQLStatment = " SELECT     Invoice_No, Sell_Date, CONVERT(nvarchar(15), Sell_Time, 8) AS Sell_Time, 'Quick Searchi' AS User_Full_Name, 'QuickSearch' AS Cust_Name, Paid_Value,point_No,CardType,payment_type_No , Cust_CarNumber   FROM MasterInvoice " & _
      "WHERE     (Sell_Time >= @Start_Sell_Time) AND (Sell_Time <= @End_Sell_Time)"


        'Region "Start_Sell_Time"
        If StarTime.ToString.Trim <> ":" Then

            ' This follows the same ":"-means-no-time rule and the same midnight-to-23:59:59
            ' defaults as the full search.
            myCommand.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StarTime))

        Else
            myCommand.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " 00:00"))

        End If


        'Region "End_Sell_Time"

        If EndTime.ToString.Trim <> ":" Then

            myCommand.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))

        Else
            myCommand.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " 23:59:59"))

        End If
        '==================================== Cashier_No  Condition =============================
        If Cashier_No <> -1 Then

            ' The FROM clause is the bare MasterInvoice table, so the MasterInvoice-qualified
            ' column names below still resolve.
            strSQLStatment = strSQLStatment & " AND (MasterInvoice.Cashier_No = @Cashier_No)"
            myCommand.Parameters.AddWithValue("@Cashier_No", Cashier_No)

        End If
        '==================================== Customer_No  Condition =============================
        If Customer_No <> -1 Then

            strSQLStatment = strSQLStatment & " AND (MasterInvoice.Customer_No= @Customer_No)"
            myCommand.Parameters.AddWithValue("@Customer_No", Customer_No)

        End If
        '==================================== Point_No  Condition =============================
        If Point_Number <> -1 Then

            strSQLStatment = strSQLStatment & " AND (MasterInvoice.point_No = @point_No)"
            myCommand.Parameters.AddWithValue("@point_No", Point_Number)

        End If
        '=======================================================================================
        If Order_Type <> -1 Then

            strSQLStatment = strSQLStatment & " AND (MasterInvoice.Order_Type_No= @Order_Type)"
            myCommand.Parameters.AddWithValue("@Order_Type", Order_Type)

        End If
        '======================================================================================
        If CarNumber <> "" Then


            ' An exact car number match; an empty string leaves it out.
            strSQLStatment = strSQLStatment & " AND (MasterInvoice.Cust_CarNumber = @Cust_CarNumber) "
            myCommand.Parameters.AddWithValue("@Cust_CarNumber", CarNumber)

        End If

        Dim sortText As String = If(IsNothing(SortType), "", SortType.ToString)
        ' The sort text is checked against the same character set as in the full search, with the
        ' same fallback to Invoice_No.
        If Not Regex.IsMatch(sortText, "^[\w\s\.,\[\]]*$") Then sortText = "Invoice_No"
        ' No DESC is added here, so this search sorts ascending by default, unlike the full
        ' search.
        myCommand.CommandText = strSQLStatment + " ORDER BY  " + sortText
        myCommand.CommandTimeout = 360
        Dim dt As New DataTable
        Try
            da.SelectCommand = myCommand
            da.Fill(dt)

            Return dt

        Catch ex As Exception
            ' The error is traced and the caller gets Nothing.
            System.Diagnostics.Trace.TraceError(ex.ToString())


        Finally
            myCommand.Dispose()
            myConnection.Dispose()
            da.Dispose()
            dt.Dispose()
        End Try

    End Function
    '--  ==============================================================
    '--  Description:   استرجاع بيانات الفاتورة
    '--  ==============================================================
    Public Shared Function dtGetSlaveInvInformation(ByVal Invoice_No, ByVal sConditionTax, ByVal sConditionItemBarcode, ByVal cbxAllInvoiceStatus, ByVal point_No, ByVal PrinterName, ByVal ScreenNo, ByVal Sub_Cat_ID, ByVal CompID, ByVal BranchID) As DataTable

        ' Returns the line rows of one invoice, joined with the header, cashier, customer, payment
        ' type, unit, company and sub-category data needed for printing or display.
        Dim myConnection As New SqlConnection(ConStr)
        Dim myCommand As New SqlCommand
        Dim da As New SqlDataAdapter

        myCommand.Connection = myConnection
        '==========================================================================
        Dim strSQLStatment As String
        ' All joins are inner joins, so a line with no matching unit, sub-category, payment type,
        ' company, user or customer row is dropped. Lines match on both invoice number and POSNo.
        ' TotalPrice is Qty*Sell_Price*(1+Service_Per)*(1+Tax_Per)*(1-Discount_Per). For example,
        ' Qty 2, price 10, service 0.10, tax 0.15 and discount 0.05 give 20*1.1*1.15*0.95 =
        ' 24.035. With Item_Cost 6, TotalCost is 12 and Profit is 12.035. Price is the same
        ' formula for one unit, 12.0175.
        strSQLStatment = "SELECT     MasterInvoice.Invoice_No, MasterInvoice.Sell_Date, CONVERT(nvarchar(30), MasterInvoice.Sell_Time, 8) AS Sell_Time, Users.User_Full_Name, " & _
                         "   Customers.Cust_Name, MasterInvoice.Paid_Value, (SlaveInv.Item_Cost) As Item_Cost,SlaveInv.Qty, SlaveInv.Discount_Per, SlaveInv.serial, SlaveInv.Ptoducts_Desc, " & _
                         "  PaymentsTypes.EDesc, PaymentsTypes.ADesc, Units.Unit_ADesc, SlaveInv.Tax_Per, SlaveInv.Service_Per  , Units.Unit_EDesc, SlaveInv.Sell_Price, MasterInvoice.Print_copy, " & _
                         "     Company_Informations.Comp_AName, Company_Informations.Comp_EName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, " & _
                         "    Company_Informations.Comp_Phone, Company_Informations.Comp_Fax, Company_Informations.Comp_Email, Company_Informations.Comp_Website," & _
                         "(((SlaveInv.Qty * SlaveInv.Sell_Price) * (1 + SlaveInv.Service_Per)) * (1 + SlaveInv.Tax_Per)) * (1 - SlaveInv.Discount_Per)-(SlaveInv.Qty* SlaveInv.Item_Cost) AS Profit, " & _
                         "   Company_Informations.Comp_Logo, Company_Informations.Comp_UnderTax,(SlaveInv.Qty* SlaveInv.Item_Cost) As TotalCost , Company_Informations.Tax_Number, Company_Informations.Report_Header,  " & _
                         " Company_Informations.Report_Footer, Company_Informations.Service_Percent, (((SlaveInv.Sell_Price) * (1 + SlaveInv.Service_Per))  " & _
                         " * (1 + SlaveInv.Tax_Per)) * (1 - SlaveInv.Discount_Per) AS Price,SlaveInv.Item_Barcode, Customers.Cust_Phone, Customers.Cust_Address, " & _
                         "MasterInvoice.Order_Type_No,SlaveInv.IndexRow," & _
                         " (((SlaveInv.Qty * SlaveInv.Sell_Price)* (1 + SlaveInv.Service_Per)) * (1 + SlaveInv.Tax_Per)) * (1 - SlaveInv.Discount_Per) AS TotalPrice" & _
                         " FROM   MasterInvoice INNER JOIN " & _
                         " Users ON MasterInvoice.Cashier_No = Users.Users_ID INNER JOIN " & _
                         " Customers ON MasterInvoice.Customer_No = Customers.Cust_ID INNER JOIN " & _
                         " SlaveInv ON MasterInvoice.Invoice_No = SlaveInv.Inv_No AND MasterInvoice.point_No = SlaveInv.POSNo INNER JOIN " & _
                         " PaymentsTypes ON MasterInvoice.payment_type_No = PaymentsTypes.Pymnt_Type_ID INNER JOIN " & _
                         " Units ON SlaveInv.Unit_Price = Units.Unit_ID INNER JOIN " & _
                         " Company_Informations ON MasterInvoice.Company_No = Company_Informations.Comp_ID " & _
                         "INNER JOIN SubCategories ON SubCategories.Sub_Cat_ID = SlaveInv.Sub_Cat_ID " & _
                         " WHERE   (MasterInvoice.Invoice_No = @Invoice_No) "

        ' point_No only switches the filter on. The value bound is GetPos(CompID, BranchID), not
        ' point_No itself.
        If point_No <> -1 Then

            strSQLStatment = strSQLStatment & "AND (MasterInvoice.point_No = @point_No)"
            myCommand.Parameters.AddWithValue("@point_No", GetPos(CompID, BranchID))

        End If

        ' "Select All" skips the tax filter. Any other value is a percent and is scaled to the
        ' stored fraction, e.g. 15 becomes 0.15.
        If sConditionTax <> "Select All" Then

            strSQLStatment = strSQLStatment & "AND (SlaveInv.Tax_Per = @Tax_Per) "
            myCommand.Parameters.AddWithValue("@Tax_Per", sConditionTax * 0.01)

        End If
        ' The sub-category and barcode filters apply only when cbxAllInvoiceStatus is true;
        ' otherwise both arguments are ignored.
        If cbxAllInvoiceStatus Then

   
            If Sub_Cat_ID <> -1 Then

                strSQLStatment = strSQLStatment & " AND (SlaveInv.Sub_Cat_ID = @Sub_Cat_ID) "

                myCommand.Parameters.AddWithValue("@Sub_Cat_ID", Sub_Cat_ID)

            End If

            If sConditionItemBarcode <> -1 Then

                strSQLStatment = strSQLStatment & "AND (SlaveInv.Item_Barcode = @Item_Barcode) "
                myCommand.Parameters.AddWithValue("@Item_Barcode", sConditionItemBarcode)

            End If
        End If

        ' PrinterName takes precedence. ScreenNo is used only when PrinterName is empty, and it
        ' filters the sub-category's secondary printer instead of its main printer.
        If PrinterName <> "" Then

            strSQLStatment = strSQLStatment & "AND (SubCategories.Sub_Cat_Printer = @PrinterName) "
            myCommand.Parameters.AddWithValue("@PrinterName", PrinterName)
        ElseIf ScreenNo <> "" Then

            strSQLStatment = strSQLStatment & "AND (SubCategories.Secondary_Printer = @ScreenNo) "
            myCommand.Parameters.AddWithValue("@ScreenNo", ScreenNo)

        End If


        '======================================================================================
        myCommand.Parameters.AddWithValue("@Invoice_No", Invoice_No)

        ' Lines come back in descending IndexRow order.
        myCommand.CommandText = strSQLStatment & " ORDER BY SlaveInv.IndexRow DESC"
        myCommand.CommandTimeout = 360
        da.SelectCommand = myCommand
        Dim dt As New DataTable
        Try

            da.Fill(dt)

            Return dt

        Catch ex As Exception
            ' The error is traced and the caller gets Nothing.
            System.Diagnostics.Trace.TraceError(ex.ToString())


        Finally
            myCommand.Dispose()
            myConnection.Dispose()
            da.Dispose()
            dt.Dispose()
        End Try

    End Function
    ''' <summary>
    ''' Returns a one-row table whose sumQ column holds the total quantity across all lines of the
    ''' invoice.
    ''' </summary>
    Public Shared Function dtGetSlaveInvInformationItem(ByVal Invoice_No) As DataTable
        Dim myConnection As New SqlConnection(ConStr)
        Dim myCommand As New SqlCommand
        Dim da As New SqlDataAdapter

        myCommand.Connection = myConnection
        Dim str As String
        ' SUM over no rows gives NULL, and COALESCE turns that into 0, so an invoice with no lines
        ' yields sumQ = 0. The match is on Inv_No alone, with no POSNo condition.
        str = "SELECT  COALESCE(SUM(Qty),0) As sumQ FROM SlaveInv  WHERE     (Inv_No = @Invoice_No)"

        myCommand.Parameters.AddWithValue("@Invoice_No", Invoice_No)
        myCommand.CommandText = str

        myCommand.CommandTimeout = 360
        da.SelectCommand = myCommand
        Dim dt As New DataTable
        Try

            da.Fill(dt)
            Return dt

        Catch ex As Exception
            ' The error is traced and the caller gets Nothing.
            System.Diagnostics.Trace.TraceError(ex.ToString())


        Finally
            myCommand.Dispose()
            myConnection.Dispose()
            da.Dispose()
            dt.Dispose()
        End Try

    End Function

End Class
