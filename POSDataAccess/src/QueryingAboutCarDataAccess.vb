' Builds and runs parameterised SQL Server queries for car-related sales reports and returns each
' result as a DataTable, or Nothing when the fill throws. Each function follows the same path: it
' creates a connection from ConStr, a command and an adapter, starts from a fixed SELECT, then
' appends optional AND clauses while adding the matching named parameters to the same command. For
' the optional filters a value of -1, or an empty car number, means the filter is left out. The
' PaymentsTypes enum lets Tax_Free swap the payment equality test for a different condition. The
' functions share no state, and each one disposes its own objects in Finally.
Imports POSBuissnes.General
Imports POSBuissnes.Busines
Imports POSBuissnes.Common
Imports System.Net.Http
Imports POSBuissnes
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions

''' <summary>
''' Holds only Shared members, so callers use it through the class name without creating an
''' instance.
''' </summary>
Public Class QueryingAboutCarDataAccess
    ''' <summary>
    ''' The members' numbers are compared with the payment_type_No argument in the filters below.
    ''' </summary>
    Public Enum PaymentsTypes
        Cash = 1
        Change = 2
        Visa = 3
        Master = 4
        Cheque = 5
        Gift = 6
        Credit = 7
        MoreThanOneWay = 8
        ''' <summary>
        ''' Tax_Free is the only member the queries treat specially: choosing it filters on a
        ''' tax-free card number instead of on payment_type_No.
        ''' </summary>
        Tax_Free = 9

    End Enum

    ''' <summary>
    ''' Returns one row per matching invoice for a search grid. The arguments are untyped Objects,
    ''' so each comparison below is late-bound, and -1 or "" turns a filter off. SortType is spliced
    ''' into ORDER BY as text, and the rows always come back in descending order.
    ''' </summary>
    Public Shared Function dtAllMasterInvoicesFullSearchReturns(ByVal StartDate, ByVal EndDate, ByVal StarTime, ByVal EndTime, ByVal Cashier_No, ByVal Customer_No, ByVal payment_type_No, ByVal Item_Barcode, ByVal Sub_Cat_ID, ByVal Point_Number, ByVal SortType, ByVal CarNumber) As DataTable

        Dim Con As SqlConnection = New SqlConnection(ConStr)
        Dim cmd As SqlCommand = New SqlCommand
        Dim DA As SqlDataAdapter = New SqlDataAdapter
        cmd.Connection = Con

        ' SlaveInv is joined so that the barcode and sub-category filters can test invoice lines.
        ' Only invoice-level columns are selected, so DISTINCT collapses the one-row-per-line join
        ' back to one row per invoice.
        Dim sSQL As String = "    Select DISTINCT   MasterInvoice.Invoice_No, MasterInvoice.Cust_CarNumber , " &
                                   "MasterInvoice.Sell_Date,CONVERT(nvarchar(15), MasterInvoice.Sell_Time, 8) AS Sell_Time, " &
                                    "Users.User_Full_Name, Customers.Cust_Name, MasterInvoice.Paid_Value,point_No ,MasterInvoice.CarOdometer" &
                                    " FROM         MasterInvoice INNER JOIN " &
                                                        " Users ON MasterInvoice.Cashier_No = Users.Users_ID INNER JOIN " &
                                                         " Customers ON MasterInvoice.Customer_No = Customers.Cust_ID FULL OUTER JOIN " &
                                                         " SlaveInv ON MasterInvoice.Invoice_No = SlaveInv.Inv_No AND MasterInvoice.point_No = SlaveInv.POSNo WHERE     (MasterInvoice.Sell_Time >= @Start_Sell_Time) AND " &
                                                      "(MasterInvoice.Sell_Time <= @End_Sell_Time)"


        ' A time that trims to ":" is treated as no time given. Otherwise StartDate and StarTime
        ' are joined with a space, for example StartDate & " 08:30", and parsed into one DateTime.
        If StarTime.ToString.Trim <> ":" Then
            cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StarTime))
        Else
            ' With no start time, the range starts at midnight of StartDate.
            cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " 00:00"))
        End If
        If EndTime.ToString.Trim <> ":" Then
            cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            ' With no end time, the range runs to 23:59:59 of EndDate, so the whole last day falls
            ' inside the inclusive <= bound.
            cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " 23:59:59"))
        End If


        ' AndAlso guarantees that the DBNull check runs before the numeric compare, so a DBNull
        ' argument never reaches the late-bound <> -1.
        If Not payment_type_No.Equals(DBNull.Value) AndAlso payment_type_No <> -1 Then


            ' For any real payment type other than Tax_Free, the invoice's payment_type_No must
            ' equal the argument. For example, 3 keeps only invoices stored with payment type 3.
            If payment_type_No <> PaymentsTypes.Tax_Free Then
                sSQL = sSQL & " AND (MasterInvoice.payment_type_No = @payment_type_No) "
                cmd.Parameters.AddWithValue("@payment_type_No", payment_type_No)
            Else
                ' For Tax_Free no parameter is added; an invoice qualifies when it has any
                ' tax-free card number.
                sSQL = sSQL & "AND (MasterInvoice.Tax_free_Card_No IS NOT NULL)"
            End If

        End If


        If CarNumber <> "" Then
            sSQL = sSQL & " AND (MasterInvoice.Cust_CarNumber = @Cust_CarNumber) "
            cmd.Parameters.AddWithValue("@Cust_CarNumber", CarNumber)
        End If

        ' Filters on SlaveInv columns keep an invoice only if at least one of its lines matches.
        If Sub_Cat_ID <> -1 Then
            sSQL = sSQL & " AND (SlaveInv.Sub_Cat_ID = @Sub_Cat_ID) "
            cmd.Parameters.AddWithValue("@Sub_Cat_ID", Sub_Cat_ID)
        End If

        If Item_Barcode <> -1 And Item_Barcode IsNot Nothing Then
            sSQL = sSQL & " AND (SlaveInv.Item_Barcode = @Item_Barcode)"
            cmd.Parameters.AddWithValue("@Item_Barcode", Item_Barcode)
        End If

        If Cashier_No <> -1 Then
            sSQL = sSQL & " AND (MasterInvoice.Cashier_No = @Cashier_No)"
            cmd.Parameters.AddWithValue("@Cashier_No", Cashier_No)
        End If

        If Customer_No <> -1 Then
            sSQL = sSQL & " AND (MasterInvoice.Customer_No= @Customer_No)"
            cmd.Parameters.AddWithValue("@Customer_No", Customer_No)
        End If

        If Point_Number <> -1 Then
            sSQL = sSQL & " AND (MasterInvoice.point_No = @point_No)"
            cmd.Parameters.AddWithValue("@point_No", Point_Number)
        End If

        ' ORDER BY cannot take a parameter, so SortType is checked against a whitelist first: word
        ' characters, dots, brackets, commas and spaces, for example "MasterInvoice.Sell_Date,
        ' Invoice_No". Any other text disposes the objects and returns Nothing before any query
        ' runs.
        If Not Regex.IsMatch(Convert.ToString(SortType), "^[\w\.\[\], ]+$") Then
            cmd.Dispose()
            Con.Dispose()
            DA.Dispose()
            Return Nothing
        End If

        ' " DESC" is added to the whole text, so with a comma list it applies only to the last
        ' column.
        cmd.CommandText = sSQL + " ORDER BY  " + SortType & " DESC"
        ' The timeout is in seconds, giving long report ranges up to six minutes.
        cmd.CommandTimeout = 360
        Dim DT As DataTable = New DataTable

        Try

            DA.SelectCommand = cmd
            ' Fill opens the closed connection itself and closes it again, so the code never calls
            ' Open.
            DA.Fill(DT)

            Return DT
        Catch ex As Exception
            ' Any failure, including a bad date or time string at fill time, reaches the caller
            ' only as Nothing, so callers must check for Nothing before using the table.
            Return Nothing
        Finally
            cmd.Dispose()
            Con.Dispose()
            DA.Dispose()
            DT.Dispose()
        End Try
    End Function


    ''' <summary>
    ''' Returns the line items of a single invoice at one point of sale for a printed report, with
    ''' computed totals and the company and customer header fields repeated on each row. Invoice_No
    ''' and point_No always restrict the query. The sub-category and barcode filters apply only when
    ''' Filter is true.
    ''' </summary>
    Public Shared Function dtGetSlaveInvInformationRpt(ByVal Invoice_No, ByVal sConditionItemBarcode, ByVal point_No, ByVal Sub_Cat_ID, ByVal Filter) As DataTable

        Dim Con As SqlConnection = New SqlConnection(ConStr)
        Dim cmd As SqlCommand = New SqlCommand
        Dim DA As SqlDataAdapter = New SqlDataAdapter
        cmd.Connection = Con

        ' TotalPrice splits Qty into offer bundles and single units. With Qty 5, OfferQty 2,
        ' Sell_Price 10, OfferPrice 15 and all percentages 0, the bundle count is CONVERT(INT,
        ' 5/2) = 2, so 5 - 2*2 = 1 unit at 10 plus 2 bundles at 15 gives 40. That figure is
        ' divided by 1 + Tax_Per and then scaled by service, discount and tax. With Item_Cost 6,
        ' Profit is 40 - 5*6 = 10. With no offer, the CASE expressions use divisor 1 and bundle
        ' count 0, so the result is Qty*Sell_Price.
        Dim sSQL As String = "SELECT  SlaveInv.Item_Barcode, SlaveInv.Ptoducts_Desc,(SlaveInv.Item_Cost) As Item_Cost, SlaveInv.Discount_Per, SlaveInv.Tax_Per," &
                              "SlaveInv.Sell_Price, SlaveInv.Qty,(SlaveInv.Qty* SlaveInv.Item_Cost) As TotalCost , (((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, " &
                              "SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) " &
                              "WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / " &
                              "(SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per)) * (1 + SlaveInv.Tax_Per)) AS TotalPrice,(((((SlaveInv.Qty - " &
                              "ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + " &
                              "((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) " &
                              "END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per)) * (1 + SlaveInv.Tax_Per))-(SlaveInv.Qty* SlaveInv.Item_Cost) AS Profit," &
                              "SlaveInv.serial, PaymentsTypes.EDesc, PaymentsTypes.ADesc, Units.Unit_ADesc, SlaveInv.Service_Per, Units.Unit_EDesc, MasterInvoice.Print_copy," &
                              "Company_Informations.Comp_AName, Company_Informations.Comp_EName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address," &
                              "Company_Informations.Comp_Phone, Company_Informations.Comp_Fax, Company_Informations.Comp_Email, Company_Informations.Comp_Website," &
                              "Company_Informations.Comp_Logo, Company_Informations.Comp_UnderTax,Company_Informations.Tax_Number, Company_Informations.Report_Header," &
                              "Company_Informations.Report_Footer, Company_Informations.Service_Percent, (((SlaveInv.Sell_Price) * (1 + SlaveInv.Service_Per))  * (1 + SlaveInv.Tax_Per)) * (1 - SlaveInv.Discount_Per) AS Price," &
                              " Customers.Cust_Phone, Customers.Cust_Address, MasterInvoice.Order_Type_No,SlaveInv.IndexRow" &
                              " FROM   MasterInvoice INNER JOIN " &
                              " Users ON MasterInvoice.Cashier_No = Users.Users_ID INNER JOIN " &
                              " Customers ON MasterInvoice.Customer_No = Customers.Cust_ID INNER JOIN " &
                              " SlaveInv ON MasterInvoice.Invoice_No = SlaveInv.Inv_No AND MasterInvoice.point_No = SlaveInv.POSNo INNER JOIN " &
                              " PaymentsTypes ON MasterInvoice.payment_type_No = PaymentsTypes.Pymnt_Type_ID INNER JOIN " &
                              " Units ON SlaveInv.Unit_Price = Units.Unit_ID INNER JOIN " &
                              " Company_Informations ON MasterInvoice.Company_No = Company_Informations.Comp_ID  WHERE   (MasterInvoice.Invoice_No = @Invoice_No) AND ( MasterInvoice.point_No = @point_No)  "


        ' Filter is evaluated as a Boolean, and only when it is true are the two optional line
        ' filters considered at all.
        If (Filter) Then
            If Sub_Cat_ID <> -1 Then
                sSQL = sSQL & " AND (SlaveInv.Sub_Cat_ID = @Sub_Cat_ID) "
                cmd.Parameters.AddWithValue("@Sub_Cat_ID", Sub_Cat_ID)
            End If

            If sConditionItemBarcode <> -1 Then
                sSQL = sSQL & "AND (SlaveInv.Item_Barcode = @Item_Barcode) "
                cmd.Parameters.AddWithValue("@Item_Barcode", sConditionItemBarcode)
            End If
        End If
        ' Parameters are matched by name, so adding the two required ones after the optional
        ' clauses still binds correctly.
        cmd.Parameters.AddWithValue("@Invoice_No", Invoice_No)
        cmd.Parameters.AddWithValue("@point_No", point_No)
        ' IndexRow DESC lists lines from the highest IndexRow down.
        cmd.CommandText = sSQL + " ORDER BY SlaveInv.IndexRow DESC"


        cmd.CommandTimeout = 360
        DA.SelectCommand = cmd
        Dim DT As DataTable = New DataTable
        Try

            DA.Fill(DT)

            Return DT
        Catch ex As Exception
            Return Nothing
        Finally
            cmd.Dispose()
            Con.Dispose()
            DA.Dispose()
            DT.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Returns invoice lines joined to customer, car, sub-category and cashier data for a car
    ''' report. It has no DISTINCT and no ORDER BY, so there is one row per line, in whatever order
    ''' the server returns. Only the date range, payment type, car number and point filters are
    ''' appended here.
    ''' </summary>
    Public Shared Function dtInformationsForCrystalReportCars(ByVal StartDate, ByVal EndDate, ByVal StarTime, ByVal EndTime, ByVal Cashier_No, ByVal Customer_No, ByVal payment_type_No, ByVal Item_Barcode, ByVal Sub_Cat_ID, ByVal Point_Number, ByVal CarNumber) As DataTable


        Dim Con As SqlConnection = New SqlConnection(ConStr)
        Dim cmd As SqlCommand = New SqlCommand
        Dim DA As SqlDataAdapter = New SqlDataAdapter
        cmd.Connection = Con

        ' CustomerCars is joined on the customer alone, so each invoice line repeats once for
        ' every car row stored for that customer. SlaveInv must match MasterInvoice on invoice,
        ' point and branch.
        Dim sSQL As String = " SELECT     MasterInvoice.Invoice_No, Users.User_Full_Name, Customers.Cust_Name, MasterInvoice.Sell_Time, MasterInvoice.Paid_Value," &
                             " MasterInvoice.Cust_CarNumber,    MasterInvoice.CarOdometer, SubCategories.Sub_Cat_ADesc, SubCategories.Sub_Cat_EDesc, SlaveInv.Ptoducts_Desc, SlaveInv.Qty, SlaveInv.Sell_Price,  " &
                             " SlaveInv.Unit_Price, SlaveInv.Tax_Per, SlaveInv.Service_Per, SlaveInv.Discount_Per, CustomerCars.CarImage, SlaveInv.IndexRow " &
                             " FROM         Customers INNER JOIN  " &
                             " MasterInvoice ON Customers.Cust_ID = MasterInvoice.Customer_No INNER JOIN " &
                             " SlaveInv ON MasterInvoice.Invoice_No = SlaveInv.Inv_No AND MasterInvoice.Invoice_No = SlaveInv.Inv_No AND MasterInvoice.point_No = SlaveInv.POSNo AND  " &
                             " MasterInvoice.point_No = SlaveInv.POSNo AND MasterInvoice.Branch_No = SlaveInv.BranchNo AND MasterInvoice.Branch_No = SlaveInv.BranchNo INNER JOIN " &
                             " CustomerCars ON Customers.Cust_ID = CustomerCars.Cust_ID INNER JOIN " &
                             " SubCategories ON SlaveInv.Sub_Cat_ID = SubCategories.Sub_Cat_ID INNER JOIN " &
                             " Users ON MasterInvoice.Cashier_No = Users.Users_ID" &
                             " WHERE     (MasterInvoice.Sell_Time >= @Start_Sell_Time) AND (MasterInvoice.Sell_Time <= @End_Sell_Time)"



        If StarTime.ToString.Trim <> ":" Then
            cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StarTime))
        Else
            cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " 00:00"))
        End If
        If EndTime.ToString.Trim <> ":" Then
            cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " 23:59:59"))
        End If


        If Not payment_type_No.Equals(DBNull.Value) AndAlso payment_type_No <> -1 Then


            If payment_type_No <> PaymentsTypes.Tax_Free Then
                sSQL = sSQL & " AND (MasterInvoice.payment_type_No = @payment_type_No) "
                cmd.Parameters.AddWithValue("@payment_type_No", payment_type_No)
            Else
                sSQL = sSQL & "AND (MasterInvoice.Tax_free_Card_No IS NOT NULL)"
            End If

        End If


        ' The car number is compared with "" only, so any non-empty value, including spaces,
        ' becomes an exact-match filter.
        If CarNumber <> "" Then
            sSQL = sSQL & " AND (MasterInvoice.Cust_CarNumber = @Cust_CarNumber) "
            cmd.Parameters.AddWithValue("@Cust_CarNumber", CarNumber)
        End If

        If Point_Number <> -1 Then
            sSQL = sSQL & " AND (MasterInvoice.point_No = @point_No)"
            cmd.Parameters.AddWithValue("@point_No", Point_Number)
        End If

        Dim DT As DataTable = New DataTable


        ' No sort is appended, so callers that need an order must sort the returned table
        ' themselves.
        cmd.CommandText = sSQL


        Try


            DA.SelectCommand = cmd
            DA.Fill(DT)


            Return DT

        Catch ex As Exception
            ' As in the other functions, a failed fill returns Nothing rather than an empty table.
            Return Nothing
        Finally
            cmd.Dispose()
            Con.Dispose()
            DA.Dispose()
            DT.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Runs the same line-level car report query as dtInformationsForCrystalReportCars, with
    ''' cashier and customer filters added. It has no barcode or sub-category filters and no
    ''' ordering.
    ''' </summary>
    Public Shared Function dtDataForReportCarsByDateAndCustAndCashierAndPointAndPaymentType(ByVal StartDate, ByVal EndDate, ByVal StarTime, ByVal EndTime, ByVal Cashier_No, ByVal Customer_No, ByVal payment_type_No, ByVal Point_Number, ByVal Cust_CarNumber) As DataTable


        Dim Con As SqlConnection = New SqlConnection(ConStr)
        Dim cmd As SqlCommand = New SqlCommand
        Dim DA As SqlDataAdapter = New SqlDataAdapter
        cmd.Connection = Con

        ' The SELECT and joins are identical to dtInformationsForCrystalReportCars, so a change to
        ' the report columns has to be made in both places.
        Dim sSQL As String = " SELECT     MasterInvoice.Invoice_No, Users.User_Full_Name, Customers.Cust_Name, MasterInvoice.Sell_Time, MasterInvoice.Paid_Value," &
                             " MasterInvoice.Cust_CarNumber,    MasterInvoice.CarOdometer, SubCategories.Sub_Cat_ADesc, SubCategories.Sub_Cat_EDesc, SlaveInv.Ptoducts_Desc, SlaveInv.Qty, SlaveInv.Sell_Price,  " &
                             " SlaveInv.Unit_Price, SlaveInv.Tax_Per, SlaveInv.Service_Per, SlaveInv.Discount_Per, CustomerCars.CarImage, SlaveInv.IndexRow " &
                             " FROM         Customers INNER JOIN  " &
                             " MasterInvoice ON Customers.Cust_ID = MasterInvoice.Customer_No INNER JOIN " &
                             " SlaveInv ON MasterInvoice.Invoice_No = SlaveInv.Inv_No AND MasterInvoice.Invoice_No = SlaveInv.Inv_No AND MasterInvoice.point_No = SlaveInv.POSNo AND  " &
                             " MasterInvoice.point_No = SlaveInv.POSNo AND MasterInvoice.Branch_No = SlaveInv.BranchNo AND MasterInvoice.Branch_No = SlaveInv.BranchNo INNER JOIN " &
                             " CustomerCars ON Customers.Cust_ID = CustomerCars.Cust_ID INNER JOIN " &
                             " SubCategories ON SlaveInv.Sub_Cat_ID = SubCategories.Sub_Cat_ID INNER JOIN " &
                             " Users ON MasterInvoice.Cashier_No = Users.Users_ID" &
                             " WHERE     (MasterInvoice.Sell_Time >= @Start_Sell_Time) AND (MasterInvoice.Sell_Time <= @End_Sell_Time)"

        If StarTime.ToString.Trim <> ":" Then
            cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StarTime))
        Else
            cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " 00:00"))
        End If
        If EndTime.ToString.Trim <> ":" Then
            cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " 23:59:59"))
        End If

        If Not payment_type_No.Equals(DBNull.Value) AndAlso payment_type_No <> -1 Then

            If payment_type_No <> PaymentsTypes.Tax_Free Then
                sSQL = sSQL & " AND (MasterInvoice.payment_type_No = @payment_type_No) "
                cmd.Parameters.AddWithValue("@payment_type_No", payment_type_No)
            Else
                sSQL = sSQL & "AND (MasterInvoice.Tax_free_Card_No IS NOT NULL)"
            End If

        End If
        ' The cashier and customer filters test MasterInvoice, so they remove whole invoices, with
        ' all their lines, rather than single lines.
        If Cashier_No <> -1 Then
            sSQL = sSQL & " AND (MasterInvoice.Cashier_No = @Cashier_No)"
            cmd.Parameters.AddWithValue("@Cashier_No", Cashier_No)
        End If

        ' The parameter here is Cust_CarNumber, but it behaves like CarNumber above: an empty
        ' string means every car.
        If Cust_CarNumber <> "" Then
            sSQL = sSQL & " AND (MasterInvoice.Cust_CarNumber = @Cust_CarNumber)"
            cmd.Parameters.AddWithValue("@Cust_CarNumber", Cust_CarNumber)
        End If

        If Customer_No <> -1 Then
            sSQL = sSQL & " AND (MasterInvoice.Customer_No= @Customer_No)"
            cmd.Parameters.AddWithValue("@Customer_No", Customer_No)
        End If

        If Point_Number <> -1 Then
            sSQL = sSQL & " AND (MasterInvoice.point_No = @point_No)"
            cmd.Parameters.AddWithValue("@point_No", Point_Number)
        End If

        Dim DT As DataTable = New DataTable


        cmd.CommandText = sSQL


        Try


            DA.SelectCommand = cmd
            DA.Fill(DT)

            Return DT
        Catch ex As Exception
            Return Nothing
        Finally
            cmd.Dispose()
            Con.Dispose()
            DA.Dispose()
            DT.Dispose()
        End Try
    End Function

End Class
