Imports System.Data.SqlClient

Partial Public Class SalesReportMaker_CustomerCarsDataAcces

    ''' <summary>
    ''' Returns one row per line of the pre-invoices (PreMasterInvoice joined to SlavInvPre), with
    ''' computed price, tax, discount and service totals and the cashier, customer, company and
    ''' payment type details. One of three SELECT texts is chosen by the two flags. Start date, end
    ''' date and invoice number are each optional filters. No offer-quantity pricing is applied
    ''' here, so every unit is charged at Sell_Price.
    ''' </summary>
    Public Shared Function PreGetAllInformationAboutTax(InvoiceID As Object, StartDate As Object, EndDate As Object, StarTime As Object, EndTime As Object, CompanyIcludeTax As Object, CustomerTaxFree As Object) As DataTable

        Dim ConnectionPOS As SqlClient.SqlConnection = New SqlClient.SqlConnection(ConStr)
        Dim CommandPOS As SqlClient.SqlCommand = New SqlClient.SqlCommand
        Dim DataAdapterPOS As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter
        CommandPOS.Connection = ConnectionPOS
        Dim PWheraClous As String = ""
        Dim PSelectStatment As String
        ' CustomerTaxFree is tested first, so it wins over CompanyIcludeTax. In this variant Price
        ' and TotalPrice leave out the tax factor, so TotalPrice equals TotalPriceWithOutTax and
        ' TotalTax is always 0. Example: Qty 2, Sell_Price 10, Service_Per 0.1 and Discount_Per
        ' 0.05 give 2 * 10 * 1.1 * 0.95 = 20.9 for both, and a tax of 0.
        If CustomerTaxFree = True Then
            PSelectStatment = " SELECT     PreMasterInvoice.Invoice_No, PreMasterInvoice.Sell_Date, CONVERT(nvarchar(30), PreMasterInvoice.Sell_Time, 8) AS Sell_Time, Users.User_Full_Name, " &
              " Customers.Cust_Name, PreMasterInvoice.Paid_Value, SlavInvPre.Item_Cost, SlavInvPre.Discount_Per, SlavInvPre.Tax_Per, SlavInvPre.Service_Per, " &
              " SlavInvPre.Sell_Price, ((SlavInvPre.Sell_Price * (1 + SlavInvPre.Service_Per)) ) * (1 - SlavInvPre.Discount_Per) AS Price, SlavInvPre.Qty, " &
              " (((SlavInvPre.Qty * SlavInvPre.Sell_Price) * (1 + SlavInvPre.Service_Per)) * (1 - SlavInvPre.Discount_Per))  AS TotalPrice, " &
              " ((SlavInvPre.Qty * SlavInvPre.Sell_Price) * (1 + SlavInvPre.Service_Per)) * (1 - SlavInvPre.Discount_Per) AS TotalPriceWithOutTax, " &
              " (((SlavInvPre.Qty * SlavInvPre.Sell_Price) * (1 + SlavInvPre.Service_Per)) * (1 - SlavInvPre.Discount_Per))  " &
              " - ((SlavInvPre.Qty * SlavInvPre.Sell_Price) * (1 + SlavInvPre.Service_Per)) * (1 - SlavInvPre.Discount_Per) AS TotalTax, " &
              " SlavInvPre.Qty * SlavInvPre.Sell_Price * SlavInvPre.Discount_Per AS TotalDiscount, (SlavInvPre.Qty * SlavInvPre.Service_Per)  " &
              " * (SlavInvPre.Sell_Price - SlavInvPre.Sell_Price * SlavInvPre.Discount_Per) AS TotalServices, SlavInvPre.Ptoducts_Desc, Company_Informations.Comp_EName, " &
              " Company_Informations.Comp_AName, Company_Informations.Comp_Address, SlavInvPre.Qty * SlavInvPre.Sell_Price AS TotalPriceBeforeOperation, " &
              " Company_Informations.Comp_Phone, Company_Informations.Comp_Website, PreMasterInvoice.Payment_Value, Company_Informations.Comp_ShortName, " &
              " Company_Informations.Comp_Email, Company_Informations.Tax_Number, Company_Informations.Report_Header, Company_Informations.Report_Footer,  " &
              " Company_Informations.Service_Percent AS Service_PercentOfComp, PaymentsTypes.EDesc AS PaymentType_EDesc,  " &
              " PaymentsTypes.ADesc AS PaymentType_ADesc, PreMasterInvoice.point_No, ((SlavInvPre.Sell_Price * (1 + SlavInvPre.Service_Per)) )  " &
              " * (1 - SlavInvPre.Discount_Per) AS Price, SlavInvPre.Item_Barcode, Customers.Cust_Phone, Customers.Cust_Address, PreMasterInvoice.Order_Type_No,  " &
              " SlavInvPre.IndexRow, Company_Informations.Comp_Logo, Company_Informations.Comp_UnderTax " &
              " FROM         PreMasterInvoice INNER JOIN  " &
              " Users ON PreMasterInvoice.Cashier_No = Users.Users_ID INNER JOIN " &
              " SlavInvPre ON PreMasterInvoice.Invoice_No = SlavInvPre.Inv_No INNER JOIN " &
              " Customers ON PreMasterInvoice.Customer_No = Customers.Cust_ID INNER JOIN " &
              " Company_Informations ON PreMasterInvoice.Company_No = Company_Informations.Comp_ID INNER JOIN " &
              " PaymentsTypes ON PreMasterInvoice.payment_type_No = PaymentsTypes.Pymnt_Type_ID "
        ElseIf CompanyIcludeTax = True Then
            ' Here tax is added on top of the serviced and discounted amount. With the numbers
            ' above and Tax_Per 0.15, TotalPrice is 20.9 * 1.15 = 24.035 and TotalTax is 24.035 -
            ' 20.9 = 3.135. TotalDiscount is Qty * Sell_Price * Discount_Per = 2 * 10 * 0.05 = 1,
            ' and TotalPriceBeforeOperation is 20.
            PSelectStatment = " SELECT     PreMasterInvoice.Invoice_No, PreMasterInvoice.Sell_Date, CONVERT(nvarchar(30), PreMasterInvoice.Sell_Time, 8) AS Sell_Time, Users.User_Full_Name, " &
              " Customers.Cust_Name, PreMasterInvoice.Paid_Value, SlavInvPre.Item_Cost, SlavInvPre.Discount_Per, SlavInvPre.Tax_Per, SlavInvPre.Service_Per, " &
              " SlavInvPre.Sell_Price, ((SlavInvPre.Sell_Price * (1 + SlavInvPre.Service_Per)) * (1 + SlavInvPre.Tax_Per)) * (1 - SlavInvPre.Discount_Per) AS Price, SlavInvPre.Qty, " &
              " (((SlavInvPre.Qty * SlavInvPre.Sell_Price) * (1 + SlavInvPre.Service_Per)) * (1 - SlavInvPre.Discount_Per)) * (1 + SlavInvPre.Tax_Per) AS TotalPrice, " &
              " ((SlavInvPre.Qty * SlavInvPre.Sell_Price) * (1 + SlavInvPre.Service_Per)) * (1 - SlavInvPre.Discount_Per) AS TotalPriceWithOutTax, " &
              " (((SlavInvPre.Qty * SlavInvPre.Sell_Price) * (1 + SlavInvPre.Service_Per)) * (1 - SlavInvPre.Discount_Per)) * (1 + SlavInvPre.Tax_Per) " &
              " - ((SlavInvPre.Qty * SlavInvPre.Sell_Price) * (1 + SlavInvPre.Service_Per)) * (1 - SlavInvPre.Discount_Per) AS TotalTax, " &
              " SlavInvPre.Qty * SlavInvPre.Sell_Price * SlavInvPre.Discount_Per AS TotalDiscount, (SlavInvPre.Qty * SlavInvPre.Service_Per)  " &
              " * (SlavInvPre.Sell_Price - SlavInvPre.Sell_Price * SlavInvPre.Discount_Per) AS TotalServices, SlavInvPre.Ptoducts_Desc, Company_Informations.Comp_EName, " &
              " Company_Informations.Comp_AName, Company_Informations.Comp_Address, SlavInvPre.Qty * SlavInvPre.Sell_Price AS TotalPriceBeforeOperation, " &
              " Company_Informations.Comp_Phone, Company_Informations.Comp_Website, PreMasterInvoice.Payment_Value, Company_Informations.Comp_ShortName, " &
              " Company_Informations.Comp_Email, Company_Informations.Tax_Number, Company_Informations.Report_Header, Company_Informations.Report_Footer,  " &
              " Company_Informations.Service_Percent AS Service_PercentOfComp, PaymentsTypes.EDesc AS PaymentType_EDesc,  " &
              " PaymentsTypes.ADesc AS PaymentType_ADesc, PreMasterInvoice.point_No, ((SlavInvPre.Sell_Price * (1 + SlavInvPre.Service_Per)) * (1 + SlavInvPre.Tax_Per))  " &
              " * (1 - SlavInvPre.Discount_Per) AS Price, SlavInvPre.Item_Barcode, Customers.Cust_Phone, Customers.Cust_Address, PreMasterInvoice.Order_Type_No,  " &
              " SlavInvPre.IndexRow, Company_Informations.Comp_Logo, Company_Informations.Comp_UnderTax " &
              " FROM         PreMasterInvoice INNER JOIN  " &
              " Users ON PreMasterInvoice.Cashier_No = Users.Users_ID INNER JOIN " &
              " SlavInvPre ON PreMasterInvoice.Invoice_No = SlavInvPre.Inv_No INNER JOIN " &
              " Customers ON PreMasterInvoice.Customer_No = Customers.Cust_ID INNER JOIN " &
              " Company_Informations ON PreMasterInvoice.Company_No = Company_Informations.Comp_ID INNER JOIN " &
              " PaymentsTypes ON PreMasterInvoice.payment_type_No = PaymentsTypes.Pymnt_Type_ID "
        Else
            ' This text differs from the one above only in TotalDiscount and
            ' TotalPriceBeforeOperation, which both use Sell_Price * (Tax_Per + 1) as the unit
            ' base. With the same numbers, TotalPriceBeforeOperation is 2 * 10 * 1.15 = 23 and
            ' TotalDiscount is 23 * 0.05 = 1.15. Price, TotalPrice and TotalTax are unchanged.
            PSelectStatment = " SELECT     PreMasterInvoice.Invoice_No, PreMasterInvoice.Sell_Date, CONVERT(nvarchar(30), PreMasterInvoice.Sell_Time, 8) AS Sell_Time, Users.User_Full_Name, " &
              " Customers.Cust_Name, PreMasterInvoice.Paid_Value, SlavInvPre.Item_Cost, SlavInvPre.Discount_Per, SlavInvPre.Tax_Per, SlavInvPre.Service_Per, " &
              " SlavInvPre.Sell_Price, ((SlavInvPre.Sell_Price * (1 + SlavInvPre.Service_Per)) * (1 + SlavInvPre.Tax_Per)) * (1 - SlavInvPre.Discount_Per) AS Price, SlavInvPre.Qty, " &
              " (((SlavInvPre.Qty * SlavInvPre.Sell_Price) * (1 + SlavInvPre.Service_Per)) * (1 - SlavInvPre.Discount_Per)) * (1 + SlavInvPre.Tax_Per) AS TotalPrice, " &
              " ((SlavInvPre.Qty * SlavInvPre.Sell_Price) * (1 + SlavInvPre.Service_Per)) * (1 - SlavInvPre.Discount_Per) AS TotalPriceWithOutTax, " &
              " (((SlavInvPre.Qty * SlavInvPre.Sell_Price) * (1 + SlavInvPre.Service_Per)) * (1 - SlavInvPre.Discount_Per)) * (1 + SlavInvPre.Tax_Per) " &
              " - ((SlavInvPre.Qty * SlavInvPre.Sell_Price) * (1 + SlavInvPre.Service_Per)) * (1 - SlavInvPre.Discount_Per) AS TotalTax, " &
              " SlavInvPre.Qty * (SlavInvPre.Sell_Price * (SlavInvPre.Tax_Per + 1 ) ) * SlavInvPre.Discount_Per AS TotalDiscount, (SlavInvPre.Qty * SlavInvPre.Service_Per)  " &
              " * (SlavInvPre.Sell_Price - SlavInvPre.Sell_Price * SlavInvPre.Discount_Per) AS TotalServices, SlavInvPre.Ptoducts_Desc, Company_Informations.Comp_EName, " &
              " Company_Informations.Comp_AName, Company_Informations.Comp_Address, SlavInvPre.Qty * (SlavInvPre.Sell_Price * (SlavInvPre.Tax_Per + 1 ) ) AS TotalPriceBeforeOperation, " &
              " Company_Informations.Comp_Phone, Company_Informations.Comp_Website, PreMasterInvoice.Payment_Value, Company_Informations.Comp_ShortName, " &
              " Company_Informations.Comp_Email, Company_Informations.Tax_Number, Company_Informations.Report_Header, Company_Informations.Report_Footer,  " &
              " Company_Informations.Service_Percent AS Service_PercentOfComp, PaymentsTypes.EDesc AS PaymentType_EDesc,  " &
              " PaymentsTypes.ADesc AS PaymentType_ADesc, PreMasterInvoice.point_No, ((SlavInvPre.Sell_Price * (1 + SlavInvPre.Service_Per)) * (1 + SlavInvPre.Tax_Per))  " &
              " * (1 - SlavInvPre.Discount_Per) AS Price, SlavInvPre.Item_Barcode, Customers.Cust_Phone, Customers.Cust_Address, PreMasterInvoice.Order_Type_No,  " &
              " SlavInvPre.IndexRow, Company_Informations.Comp_Logo, Company_Informations.Comp_UnderTax " &
              " FROM         PreMasterInvoice INNER JOIN  " &
              " Users ON PreMasterInvoice.Cashier_No = Users.Users_ID INNER JOIN " &
              " SlavInvPre ON PreMasterInvoice.Invoice_No = SlavInvPre.Inv_No INNER JOIN " &
              " Customers ON PreMasterInvoice.Customer_No = Customers.Cust_ID INNER JOIN " &
              " Company_Informations ON PreMasterInvoice.Company_No = Company_Informations.Comp_ID INNER JOIN " &
              " PaymentsTypes ON PreMasterInvoice.payment_type_No = PaymentsTypes.Pymnt_Type_ID "

        End If


        ' The length of the string form decides whether a lower bound is used, so a StartDate of 3
        ' characters or fewer adds no condition. A time that is ":" or blank starts the range at
        ' midnight of StartDate.
        If StartDate.ToString.Length > 3 Then
            PWheraClous += "(PreMasterInvoice.Sell_Time >= @Start_Sell_Time) "

            If StarTime.ToString.Trim <> ":" AndAlso StarTime.ToString.Trim <> "" Then
                CommandPOS.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StarTime))
            Else
                CommandPOS.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & "00:00"))
            End If
        End If
        If EndDate.ToString.Length > 3 Then

            ' Any condition added before makes the clause longer than 2 characters, so AND is
            ' needed only in that case.
            If PWheraClous.Length > 2 Then
                PWheraClous += "AND (PreMasterInvoice.Sell_Time <= @End_Sell_Time)  "
            Else
                PWheraClous += " (PreMasterInvoice.Sell_Time <= @End_Sell_Time)"
            End If
            ' With no end time the bound is 23:59:59 of EndDate. The date and time strings are
            ' joined and parsed with Convert.ToDateTime under the current culture, so an
            ' unparsable value throws here, before the query runs.
            If EndTime.ToString.Trim <> ":" AndAlso EndTime.ToString.Trim <> "" Then
                CommandPOS.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
            Else
                CommandPOS.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & "23:59:59"))
            End If

        End If

        ' -1 means any invoice. Only the invoice number is matched, with no till condition, so
        ' equal invoice numbers on different point_No values are all returned.
        If InvoiceID <> -1 Then

            If PWheraClous.Length > 2 Then
                PWheraClous += "AND (PreMasterInvoice.Invoice_No = @Invoice_No)"
            Else
                PWheraClous += "(PreMasterInvoice.Invoice_No = @Invoice_No)"
            End If

            CommandPOS.Parameters.AddWithValue("@Invoice_No", InvoiceID)

        End If
        ' WHERE and ORDER BY are added only when at least one filter was built. With no filters
        ' every joined row is returned, in no set order.
        If PWheraClous.Length > 3 Then

            CommandPOS.CommandText = PSelectStatment & " WHERE " & PWheraClous & " ORDER BY SlavInvPre.IndexRow DESC"

        Else
            CommandPOS.CommandText = PSelectStatment
        End If
        CommandPOS.CommandTimeout = 360
        DataAdapterPOS.SelectCommand = CommandPOS
        Dim ResultTable As New DataTable
        Try
            ' Fill opens the closed connection itself and closes it again afterwards.
            DataAdapterPOS.Fill(ResultTable)
            Return ResultTable
        Catch ex As Exception
            Throw
        Finally
            CommandPOS.Dispose()
            ConnectionPOS.Dispose()
            DataAdapterPOS.Dispose()
            ResultTable.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Lists each product whose quantity sold between StartDate and EndDate is at most Quantity,
    ''' smallest first. The LEFT JOINs keep products that have no sale lines at all, and ISNULL
    ''' turns their empty sum into 0.
    ''' </summary>
    Public Shared Function SelectGet_ReportOfProduct(StartDate As Object, EndDate As Object, Quantity As Object) As DataTable

        Dim ConnectionPOS As SqlClient.SqlConnection = New SqlClient.SqlConnection(ConStr)
        Dim CommandPOS As SqlClient.SqlCommand = New SqlClient.SqlCommand
        Dim DataAdapterPOS As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter
        CommandPOS.Connection = ConnectionPOS

        ' The date range sits in the ON clause of the MasterInvoice join, not in a WHERE. A sale
        ' line outside the range still joins to its product but gets a NULL invoice, and the CASE
        ' counts it as 0. Example: lines of 3 inside and 5 outside the range sum to 3, so the
        ' product is listed when Quantity is 3 or more.
        Dim PSelectStatment As String = " SELECT     ISNULL(SUM(CASE WHEN MasterInvoice.Invoice_No IS NOT NULL THEN SlaveInv.Qty ELSE 0 END), 0) AS Quantity , Products.P_Barcode, Products.P_ADesc, Products.P_Current_Qnty  " &
            " FROM         Products LEFT OUTER JOIN  " &
            " SlaveInv ON SlaveInv.Item_Barcode = Products.P_Barcode LEFT OUTER JOIN    " &
            " MasterInvoice ON SlaveInv.Inv_No = MasterInvoice.Invoice_No AND MasterInvoice.Sell_Time >= @Start_Sell_Time AND     " &
            " MasterInvoice.Sell_Time <= @End_Sell_Time " &
            " GROUP BY Products.P_Barcode, Products.P_ADesc, Products.P_Current_Qnty  " &
            " HAVING      (ISNULL(SUM(CASE WHEN MasterInvoice.Invoice_No IS NOT NULL THEN SlaveInv.Qty ELSE 0 END), 0) <= @Qty) " &
            " ORDER BY Quantity "

        ' Only whole days are used here: the range runs from 00:00 on StartDate to 23:59:59 on
        ' EndDate.
        CommandPOS.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & "00:00"))
        CommandPOS.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & "23:59:59"))
        CommandPOS.Parameters.AddWithValue("@Qty", Quantity)

        ' No CommandTimeout is set, so the SqlCommand default of 30 seconds applies, unlike the
        ' 360 used by the other queries.
        CommandPOS.CommandText = PSelectStatment
        DataAdapterPOS.SelectCommand = CommandPOS
        Dim ResultTable As New DataTable

        DataAdapterPOS.Fill(ResultTable)
        CommandPOS.Dispose()
        ConnectionPOS.Dispose()
        DataAdapterPOS.Dispose()
        Return ResultTable

    End Function

    ''' <summary>
    ''' Reads every row of ActionDate, with its five listed columns and no filter, into a new
    ''' DataTable.
    ''' </summary>
    Public Shared Function dtGetDifferantPrice() As DataTable
        Dim Dt As New DataTable
        Dim Con As SqlClient.SqlConnection = New SqlClient.SqlConnection(ConStr)
        Dim Comm As SqlClient.SqlCommand = New SqlClient.SqlCommand
        Dim adpt As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(Comm)
        Try
            Comm.Connection = Con
            Comm.CommandText = "SELECT Auto_Id, ThisNumber, ThisNumber2, ThisString, ThisDate FROM ActionDate"
            Comm.CommandType = CommandType.Text
            adpt.Fill(Dt)
        Catch ex As Exception

            Throw ex
        Finally
            Comm.Dispose()
            ' State is a ConnectionState flag value. Closed is 0, so any other state converts to
            ' True and the connection is closed before it is disposed.
            If Con.State Then Con.Close()
            Con.Dispose()
        End Try

        Return Dt
    End Function
    ''' <summary>
    ''' Searches invoice headers in a time range with many optional filters. For each numeric
    ''' filter, -1 means no filter. Each filter adds its SQL condition and its parameter together,
    ''' so the names in the text and the parameter list always match.
    ''' </summary>
    Public Shared Function FillMasterInvoicesFullSearch(TopInvoice As Object, StartDate As Object, EndDate As Object, StarTime As Object, EndTime As Object,
                                             Cashier_No As Object, Customer_No As Object, payment_type_No As Object, Item_Barcode As Object, Sub_Cat_ID As Object, Tax_Per As Object,
                                             StartDiscount_Per As Object, EndDiscount_Per As Object, Point_Number As Object, Order_Type As Object, SortType As Object) As DataTable
        Dim ConnectionPOS As SqlClient.SqlConnection = New SqlClient.SqlConnection(ConStr)
        Dim CommandPOS As SqlClient.SqlCommand = New SqlClient.SqlCommand
        Dim DataAdapterPOS As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter
        CommandPOS.Connection = ConnectionPOS
        ' TopInvoice is put into the SQL text as it stands, right after DISTINCT. The FULL OUTER
        ' JOIN to SlaveInv gives one row per invoice line, and DISTINCT over the header-only
        ' column list folds them back to one row per invoice. So a line-level filter keeps an
        ' invoice when any one of its lines matches.
        Dim PWheraClous As String = "    Select DISTINCT " & TopInvoice & "  MasterInvoice.Invoice_No, MasterInvoice.Sell_Date,CONVERT(nvarchar(15), MasterInvoice.Sell_Time, 8) AS Sell_Time, Users.User_Full_Name, Customers.Cust_Name, MasterInvoice.Paid_Value,point_No,CardType,payment_type_No " &
            "FROM         MasterInvoice INNER JOIN " &
            " Users ON MasterInvoice.Cashier_No = Users.Users_ID INNER JOIN " &
            " Customers ON MasterInvoice.Customer_No = Customers.Cust_ID FULL OUTER JOIN " &
            " SlaveInv ON MasterInvoice.Invoice_No = SlaveInv.Inv_No " &
            "WHERE     (MasterInvoice.Sell_Time >= @Start_Sell_Time) AND (MasterInvoice.Sell_Time <= @End_Sell_Time)"

        ' Only ":" counts as no time here, and the range then starts at midnight. A blank time is
        ' not treated that way, as it is in PreGetAllInformationAboutTax.
        If StarTime.ToString.Trim <> ":" Then
            CommandPOS.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StarTime))
        Else
            CommandPOS.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & "00:00"))
        End If
        If EndTime.ToString.Trim <> ":" Then
            CommandPOS.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            CommandPOS.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & "23:59:59"))
        End If
        ' AndAlso stops a DBNull payment type before the -1 comparison is reached. The Tax_Free
        ' value of PaymentsTypes does not match on payment_type_No. Instead it selects invoices
        ' that have a Tax_free_Card_No.
        If Not IsDBNull(payment_type_No) AndAlso payment_type_No <> -1 Then
            If payment_type_No <> PaymentsTypes.Tax_Free Then
                PWheraClous &= " AND (MasterInvoice.payment_type_No = @payment_type_No) "
                CommandPOS.Parameters.AddWithValue("@payment_type_No", payment_type_No)
            Else
                PWheraClous &= "AND (MasterInvoice.Tax_free_Card_No IS NOT NULL)"
            End If
        End If

        ' -1 or any value of 0 or less adds no bound. And evaluates both tests. The value is
        ' passed as given, with no scaling. Example: EndDiscount_Per 0.2 keeps invoices that have
        ' a line with Discount_Per <= 0.2.
        If EndDiscount_Per <> -1 And (Not EndDiscount_Per <= 0) Then
            PWheraClous &= " AND (SlaveInv.Discount_Per <= @EndDiscount_Per)"
            CommandPOS.Parameters.AddWithValue("@EndDiscount_Per", EndDiscount_Per)
        End If
        If StartDiscount_Per <> -1 And (Not StartDiscount_Per <= 0) Then
            PWheraClous &= " AND (SlaveInv.Discount_Per >= @StartDiscount_Per) "
            CommandPOS.Parameters.AddWithValue("@StartDiscount_Per", StartDiscount_Per)
        End If

        ' Tax_Per is either the text "Select All" or a percentage. It is scaled by 0.01 so that 15
        ' matches a stored Tax_Per of 0.15.
        If Tax_Per <> "Select All" Then
            PWheraClous &= " AND (SlaveInv.Tax_Per = @Tax_Per) "
            CommandPOS.Parameters.AddWithValue("@Tax_Per", Tax_Per * 0.01)
        End If

        If Sub_Cat_ID <> -1 Then
            PWheraClous &= " AND (SlaveInv.Sub_Cat_ID = @Sub_Cat_ID) "
            CommandPOS.Parameters.AddWithValue("@Sub_Cat_ID", Sub_Cat_ID)
        End If

        ' And evaluates both sides. A barcode of Nothing fails the second test, so no barcode
        ' filter is added.
        If Item_Barcode <> -1 And Item_Barcode IsNot Nothing Then
            PWheraClous &= " AND (SlaveInv.Item_Barcode = @Item_Barcode)"
            CommandPOS.Parameters.AddWithValue("@Item_Barcode", Item_Barcode)
        End If

        If Cashier_No <> -1 Then
            PWheraClous &= " AND (MasterInvoice.Cashier_No = @Cashier_No)"
            CommandPOS.Parameters.AddWithValue("@Cashier_No", Cashier_No)
        End If

        If Customer_No <> -1 Then
            PWheraClous &= " AND (MasterInvoice.Customer_No= @Customer_No)"
            CommandPOS.Parameters.AddWithValue("@Customer_No", Customer_No)
        End If

        If Point_Number <> -1 Then
            PWheraClous &= " AND (MasterInvoice.point_No = @point_No)"
            CommandPOS.Parameters.AddWithValue("@point_No", Point_Number)
        End If

        If Order_Type <> -1 Then
            PWheraClous &= " AND (MasterInvoice.Order_Type_No= @Order_Type)"
            CommandPOS.Parameters.AddWithValue("@Order_Type", Order_Type)
        End If

        ' SortType is appended as raw ORDER BY text. With SELECT DISTINCT, SQL Server requires
        ' each ORDER BY item to appear in the select list, so it must name one of the selected
        ' columns.
        CommandPOS.CommandText = PWheraClous + " ORDER BY  " + SortType

        ' The query may run for up to 360 seconds. Fill opens and closes the connection itself.
        CommandPOS.CommandTimeout = 360
        Dim ResultTable As New DataTable
        Try
            DataAdapterPOS.SelectCommand = CommandPOS
            DataAdapterPOS.Fill(ResultTable)
            Return ResultTable
        Catch ex As Exception
            Throw
        Finally
            CommandPOS.Dispose()
            ConnectionPOS.Dispose()
            DataAdapterPOS.Dispose()
            ResultTable.Dispose()
        End Try


    End Function

End Class
