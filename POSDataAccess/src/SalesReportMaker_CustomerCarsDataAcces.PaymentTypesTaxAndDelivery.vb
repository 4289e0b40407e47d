' Builds the SQL Server queries behind sales reports: invoice totals by payment type, a summed
' cash figure, line-level tax detail, a count of invoices of one order type, and one per-point
' setting value. Each shared function creates its own connection from ConStr. The report functions
' take a date range plus optional times as loosely typed Objects and turn them into
' @Start_Sell_Time and @End_Sell_Time bounds on MasterInvoice.Sell_Time. Cashier and point filters
' are appended only when their argument is not -1. Tables are filled through a SqlDataAdapter, and
' single figures come from ExecuteScalar or a data reader. No state is kept between calls, so the
' functions can be called in any order.
Imports System.Data.SqlClient
Partial Public Class SalesReportMaker_CustomerCarsDataAcces

    ''' <summary>
    ''' Returns one row per invoice in the time window, joined to its payment type and company;
    ''' inner joins drop invoices with no matching payment type or company row. The query does no
    ''' grouping: CountTaxFree and CountOfInvoice hold each invoice's raw card and invoice numbers
    ''' under count-style aliases.
    ''' </summary>
    Public Shared Function Get_VlaueOfSaleByPaymentsType(StartDate As Object, EndDate As Object, CasherID As Object, Point_Number As Object, StartTime As Object, EndTime As Object) As DataTable

        Dim Con As New SqlConnection(ConStr), Cmd As New SqlCommand, DA As New SqlDataAdapter
        Dim SelectStat As String
        Cmd.Connection = Con


        ' ROW_NUMBER over Invoice_No keeps Comp_Logo only while the row number is below 100 and
        ' gives '' after that, so a 500-row result carries the logo only in rows 1 to 99.
        SelectStat = " SELECT     MasterInvoice.Paid_Value AS PaymentsValue, PaymentsTypes.ADesc, PaymentsTypes.EDesc, MasterInvoice.Tax_free_Card_No AS CountTaxFree,                     " &
                     "MasterInvoice.Invoice_No AS CountOfInvoice, Company_Informations.Comp_AName, Company_Informations.Comp_EName, Company_Informations.Comp_Phone,                      " &
                     "Company_Informations.Comp_Address, Company_Informations.Comp_ShortName,Company_Informations.Tax_Number,  CASE WHEN   ROW_NUMBER() OVER (ORDER BY Invoice_No) < 100  THEN Comp_Logo  ELSE '' END AS Comp_Logo " &
                     ", Company_Informations.Report_Header   FROM         MasterInvoice INNER JOIN    " &
                     "PaymentsTypes ON MasterInvoice.payment_type_No = PaymentsTypes.Pymnt_Type_ID INNER JOIN                      " &
                     "Company_Informations ON MasterInvoice.Company_No = Company_Informations.Comp_ID " &
                     "WHERE     (MasterInvoice.Sell_Time >= @Start_Sell_Time) AND (MasterInvoice.Sell_Time <= @End_Sell_Time)"

        ' A trimmed time of ":" counts as no time entered, and the day then starts at 00:00. For
        ' example, StartTime "08:30" gives StartDate & " 08:30". The combined text must parse
        ' under Convert.ToDateTime's current culture, or a FormatException is raised before any
        ' query runs.
        If (StartTime.ToString.Trim() <> ":") Then
            Cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StartTime))
        Else
            Cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " 00:00"))
        End If
        ' Without an end time the window runs to 23:59:59 on EndDate; both bounds are compared
        ' inclusively.
        If (EndTime.ToString.Trim() <> ":") Then
            Cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            Cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " 23:59:59"))
        End If

        ' -1 means no cashier filter; any other value is matched against Cashier_No. The
        ' comparison is made on an Object, so it depends on late binding.
        If CasherID <> -1 Then
            SelectStat = SelectStat & " AND (MasterInvoice.Cashier_No = @Users_ID)"
            Cmd.Parameters.AddWithValue("@Users_ID", CasherID)
        End If

        If (Point_Number <> -1) Then
            SelectStat = SelectStat & " AND (MasterInvoice.point_No = @point_No) "
            Cmd.Parameters.AddWithValue("@point_No", Point_Number)
        End If

        ' Fill opens the closed connection itself and restores it to closed afterwards, which is
        ' why this method never calls Con.Open.
        Dim MasterInvDT As New DataTable
        Try
            Cmd.CommandText = SelectStat
            ' 360 seconds instead of the default 30, because the query scans a whole date range of
            ' invoices.
            Cmd.CommandTimeout = 360
            DA.SelectCommand = Cmd
            DA.Fill(MasterInvDT)

            Return MasterInvDT
        Catch ex As Exception
            ' Throw rethrows with the original stack trace; the Finally block still disposes the
            ' command, connection and adapter.
            Throw

        Finally
            Cmd.Dispose()
            Con.Dispose()
            DA.Dispose()
            MasterInvDT.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Sums Paid_Value over invoices whose payment_type_No is 1 or 2 inside the window, optionally
    ''' limited to one point and one cashier, and returns 0 when nothing matches.
    ''' </summary>
    Public Shared Function GetCashInDrawer(StartDate As Object, EndDate As Object, CasherID As Object, Point_Number As Object,
                                       StarTime As Object, EndTime As Object) As Double
        Dim Cmd As New SqlCommand, Con As New SqlConnection(ConStr)
        ' The two payment types are wrapped in parentheses so that the date conditions and the
        ' filters appended later apply to both of them.
        Dim SelectStat As String = "SELECT     SUM(Paid_Value) AS CashInDrawer   FROM MasterInvoice  WHERE     " &
            "(payment_type_No = 1 OR payment_type_No = 2) AND (MasterInvoice.Sell_Time >= @Start_Sell_Time) AND (MasterInvoice.Sell_Time <= @End_Sell_Time)"
        If (StarTime.ToString.Trim() <> ":") Then
            Cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StarTime))
        Else
            Cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " 00:00"))
        End If
        If (EndTime.ToString.Trim() <> ":") Then
            Cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            Cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " 23:59:59"))
        End If
        Cmd.Connection = Con

        ' Filters are added after the base WHERE. Their order does not matter, because parameters
        ' are bound by name.
        If (Point_Number <> -1) Then
            SelectStat = SelectStat & " AND (MasterInvoice.point_No = @point_No) "
            Cmd.Parameters.AddWithValue("@point_No", Point_Number)
        End If
        If CasherID <> -1 Then
            SelectStat = SelectStat & " AND (Cashier_No = @Users_ID)"
            Cmd.Parameters.AddWithValue("@Users_ID", CasherID)
        End If
        Try
            Cmd.CommandText = SelectStat
            Cmd.CommandTimeout = 360
            ' ExecuteScalar, unlike Fill, needs an already open connection; the Finally block
            ' closes it even when the query fails.
            Con.Open()
            Dim CashRep As Double

            ' SUM always returns exactly one row, which is DBNull when no invoice matches, and
            ' that case maps to 0. Otherwise the query is executed a second time to read the
            ' value.
            If IsDBNull((Cmd.ExecuteScalar())) Then
                CashRep = 0
            Else
                CashRep = CDbl(Cmd.ExecuteScalar())
            End If

            Return CashRep
        Finally
            Con.Close()
        End Try

    End Function

    ''' <summary>
    ''' Returns one row per SlaveInv line, with price, tax, discount and service figures, joined to
    ''' cashier, customer, company and payment type. The start, end and invoice filters are each
    ''' optional; when none applies, every line in the table is returned with no ORDER BY.
    ''' </summary>
    Public Shared Function GetAllInformationAboutTax(InvoiceID As Object, StartDate As Object, EndDate As Object, StarTime As Object, EndTime As Object,
                                                     point_No As Object, CompanyIncludeTax As Object) As DataTable
        Dim Con As New SqlConnection(ConStr), Cmd As New SqlCommand, DA As New SqlDataAdapter
        Dim WHere As String = "", SelectStat As String
        Cmd.Connection = Con
        ' CompanyIncludeTax = False picks the first query text. The two texts differ only in
        ' TotalDiscount: this branch values regular units at Sell_Price * (1 + Tax_Per), and the
        ' other branch values them at Sell_Price.
        If CompanyIncludeTax = False Then
            ' Offer pricing: CONVERT(INT, Qty / OfferQty) complete bundles are priced at
            ' OfferPrice / (1 + Tax_Per), and the leftover Qty at Sell_Price. A NULL or 0 OfferQty
            ' divides by 1 and adds no bundles, leaving Qty * Sell_Price. Example: Qty 7, OfferQty
            ' 3, Sell_Price 10, OfferPrice 22 and Tax_Per 0.1 give 2 bundles and 1 unit, so 10 + 2
            ' * 22 / 1.1 = 50 is TotalPriceBeforeOperation.
            SelectStat = " SELECT MasterInvoice.Invoice_No, MasterInvoice.Sell_Date, CONVERT(nvarchar(30), " &
                "MasterInvoice.Sell_Time, 8) AS Sell_Time, Users.User_Full_Name, " &
                "Customers.Cust_Name, MasterInvoice.Paid_Value, SlaveInv.Item_Cost, SlaveInv.Discount_Per, SlaveInv.Tax_Per, " &
                "SlaveInv.Service_Per, SlaveInv.Sell_Price, ((SlaveInv.Sell_Price * (1 + SlaveInv.Service_Per)) * (1 + SlaveInv.Tax_Per)) * (1 - SlaveInv.Discount_Per) AS Price, SlaveInv.Qty, " &
                "((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT,SlaveInv.Qty / Case ISNULL(SlaveInv.OfferQty,0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + (CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE " &
                "CONVERT(INT, (SlaveInv.Qty / Case ISNULL(SlaveInv.OfferQty,0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0) / (Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per)) " &
            "* (1 + SlaveInv.Tax_Per) AS TotalPrice, (((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT,SlaveInv.Qty / Case ISNULL(SlaveInv.OfferQty,0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + " &
            "(CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / Case ISNULL(SlaveInv.OfferQty,0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0) / (Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) " &
            "* (1 - SlaveInv.Discount_Per) AS TotalPriceWithOutTax, ((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT,SlaveInv.Qty / Case ISNULL(SlaveInv.OfferQty,0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + (CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE " &
            "CONVERT(INT, (SlaveInv.Qty / Case ISNULL(SlaveInv.OfferQty,0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0) / (Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per)) " &
            "* (1 + SlaveInv.Tax_Per) - (((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT,SlaveInv.Qty / Case ISNULL(SlaveInv.OfferQty,0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + (CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 " &
            "ELSE CONVERT(INT, (SlaveInv.Qty / Case ISNULL(SlaveInv.OfferQty,0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0) / (Tax_Per + 1)) * " &
            "(1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per) AS TotalTax, ((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT,SlaveInv.Qty / Case ISNULL(SlaveInv.OfferQty,0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * (SlaveInv.Sell_Price * " &
            "(SlaveInv.Tax_Per + 1)) + (CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / Case ISNULL(SlaveInv.OfferQty,0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0) / " &
            "(Tax_Per + 1)) * SlaveInv.Discount_Per AS TotalDiscount, (SlaveInv.Qty * SlaveInv.Service_Per) * (SlaveInv.Sell_Price - SlaveInv.Sell_Price * SlaveInv.Discount_Per) AS TotalServices, " &
            "SlaveInv.Ptoducts_Desc, Company_Informations.Comp_EName, Company_Informations.Comp_AName, Company_Informations.Comp_Address, (SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT,SlaveInv.Qty / Case ISNULL(SlaveInv.OfferQty,0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + " &
            "(CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / Case ISNULL(SlaveInv.OfferQty,0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0) / (Tax_Per + 1) AS TotalPriceBeforeOperation, " &
            "Company_Informations.Comp_Phone, Company_Informations.Comp_Website, MasterInvoice.Payment_Value, Company_Informations.Comp_ShortName, Company_Informations.Comp_Email, " &
            "Company_Informations.Tax_Number, Company_Informations.Report_Header, Company_Informations.Report_Footer, " &
            "Company_Informations.Service_Percent AS Service_PercentOfComp, PaymentsTypes.EDesc AS PaymentType_EDesc, PaymentsTypes.ADesc AS PaymentType_ADesc, MasterInvoice.point_No, " &
            "((SlaveInv.Sell_Price * (1 + SlaveInv.Service_Per)) * (1 + SlaveInv.Tax_Per)) * (1 - SlaveInv.Discount_Per) AS Price, " &
            "SlaveInv.Item_Barcode, Customers.Cust_Phone, Customers.Cust_Address, MasterInvoice.Order_Type_No, SlaveInv.IndexRow, " &
            "Company_Informations.Comp_Logo, Company_Informations.Comp_UnderTax, dbo.MasterInvoice.Customer_No, dbo.MasterInvoice.payment_type_No FROM " &
            "MasterInvoice INNER JOIN Users ON MasterInvoice.Cashier_No = Users.Users_ID INNER JOIN SlaveInv ON MasterInvoice.Invoice_No = SlaveInv.Inv_No INNER JOIN " &
            "Customers ON MasterInvoice.Customer_No = Customers.Cust_ID INNER JOIN Company_Informations ON MasterInvoice.Company_No = Company_Informations.Comp_ID INNER JOIN " &
            "PaymentsTypes ON MasterInvoice.payment_type_No = PaymentsTypes.Pymnt_Type_ID "
        Else
            ' In both texts the columns chain from that base. TotalPriceWithOutTax is base * (1 +
            ' Service_Per) * (1 - Discount_Per), TotalPrice is that times (1 + Tax_Per), and
            ' TotalTax is their difference. With base 50, Service_Per 0 and Discount_Per 0.1 this
            ' gives 45, 49.5 and 4.5. TotalServices ignores offers and uses Qty * Service_Per *
            ' the discounted Sell_Price.
            SelectStat = " SELECT MasterInvoice.Invoice_No, MasterInvoice.Sell_Date, CONVERT(nvarchar(30), " &
                "MasterInvoice.Sell_Time, 8) AS Sell_Time, Users.User_Full_Name, " &
                "Customers.Cust_Name, MasterInvoice.Paid_Value, SlaveInv.Item_Cost, SlaveInv.Discount_Per, SlaveInv.Tax_Per, " &
                "SlaveInv.Service_Per, SlaveInv.Sell_Price, ((SlaveInv.Sell_Price * (1 + SlaveInv.Service_Per)) * (1 + SlaveInv.Tax_Per)) * (1 - SlaveInv.Discount_Per) AS Price, SlaveInv.Qty, " &
                "((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT,SlaveInv.Qty / Case ISNULL(SlaveInv.OfferQty,0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + (CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE " &
                "CONVERT(INT, (SlaveInv.Qty / Case ISNULL(SlaveInv.OfferQty,0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0) / (Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per)) " &
            "* (1 + SlaveInv.Tax_Per) AS TotalPrice, (((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT,SlaveInv.Qty / Case ISNULL(SlaveInv.OfferQty,0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + " &
            "(CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / Case ISNULL(SlaveInv.OfferQty,0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0) / (Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) " &
            "* (1 - SlaveInv.Discount_Per) AS TotalPriceWithOutTax, ((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT,SlaveInv.Qty / Case ISNULL(SlaveInv.OfferQty,0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + (CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE " &
            "CONVERT(INT, (SlaveInv.Qty / Case ISNULL(SlaveInv.OfferQty,0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0) / (Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per)) " &
            "* (1 + SlaveInv.Tax_Per) - (((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT,SlaveInv.Qty / Case ISNULL(SlaveInv.OfferQty,0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + (CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 " &
            "ELSE CONVERT(INT, (SlaveInv.Qty / Case ISNULL(SlaveInv.OfferQty,0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0) / (Tax_Per + 1)) * " &
            "(1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per) AS TotalTax, ((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT,SlaveInv.Qty / Case ISNULL(SlaveInv.OfferQty,0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + (CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / Case ISNULL(SlaveInv.OfferQty,0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0) / " &
            "(Tax_Per + 1)) * SlaveInv.Discount_Per AS TotalDiscount, (SlaveInv.Qty * SlaveInv.Service_Per) * (SlaveInv.Sell_Price - SlaveInv.Sell_Price * SlaveInv.Discount_Per) AS TotalServices, " &
            "SlaveInv.Ptoducts_Desc, Company_Informations.Comp_EName, Company_Informations.Comp_AName, Company_Informations.Comp_Address, (SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT,SlaveInv.Qty / Case ISNULL(SlaveInv.OfferQty,0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + " &
            "(CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / Case ISNULL(SlaveInv.OfferQty,0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0) / (Tax_Per + 1) AS TotalPriceBeforeOperation, " &
            "Company_Informations.Comp_Phone, Company_Informations.Comp_Website, MasterInvoice.Payment_Value, Company_Informations.Comp_ShortName, Company_Informations.Comp_Email, " &
            "Company_Informations.Tax_Number, Company_Informations.Report_Header, Company_Informations.Report_Footer, " &
            "Company_Informations.Service_Percent AS Service_PercentOfComp, PaymentsTypes.EDesc AS PaymentType_EDesc, PaymentsTypes.ADesc AS PaymentType_ADesc, MasterInvoice.point_No, " &
            "((SlaveInv.Sell_Price * (1 + SlaveInv.Service_Per)) * (1 + SlaveInv.Tax_Per)) * (1 - SlaveInv.Discount_Per) AS Price, " &
            "SlaveInv.Item_Barcode, Customers.Cust_Phone, Customers.Cust_Address, MasterInvoice.Order_Type_No, SlaveInv.IndexRow, " &
            "Company_Informations.Comp_Logo, Company_Informations.Comp_UnderTax, dbo.MasterInvoice.Customer_No, dbo.MasterInvoice.payment_type_No FROM " &
            "MasterInvoice INNER JOIN Users ON MasterInvoice.Cashier_No = Users.Users_ID INNER JOIN SlaveInv ON MasterInvoice.Invoice_No = SlaveInv.Inv_No INNER JOIN " &
            "Customers ON MasterInvoice.Customer_No = Customers.Cust_ID INNER JOIN Company_Informations ON MasterInvoice.Company_No = Company_Informations.Comp_ID INNER JOIN " &
            "PaymentsTypes ON MasterInvoice.payment_type_No = PaymentsTypes.Pymnt_Type_ID "
        End If
        ' A StartDate of three characters or fewer, including empty, means no lower bound, and no
        ' clause is added. Here an empty StarTime is treated like ":" as well.
        If StartDate.ToString.Length > 3 Then
            WHere = WHere & "(MasterInvoice.Sell_Time >= @Start_Sell_Time) "
            If StarTime.ToString.Trim <> ":" AndAlso StarTime.ToString.Trim <> "" Then
                Cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StarTime))
            Else
                Cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " 00:00"))
            End If
        End If
        If EndDate.ToString.Length > 3 Then
            ' WHere.Length > 2 tells whether an earlier clause exists, so AND is prefixed only
            ' when something precedes it.
            If WHere.Length > 2 Then
                WHere = WHere & "AND (MasterInvoice.Sell_Time <= @End_Sell_Time)  "
            Else
                WHere = WHere & " (MasterInvoice.Sell_Time <= @End_Sell_Time)"
            End If

            If EndTime.ToString.Trim <> ":" AndAlso EndTime.ToString.Trim <> "" Then
                Cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
            Else
                Cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " 23:59:59"))
            End If
        End If

        ' Filtering by invoice also requires MasterInvoice.point_No to match. The point_No
        ' argument is bound only in this branch and is otherwise unused.
        If InvoiceID <> -1 Then
            If WHere.Length > 2 Then
                WHere = WHere & "AND (MasterInvoice.Invoice_No = @Invoice_No) AND MasterInvoice.point_No = @point_No "
            Else
                WHere = WHere & "(MasterInvoice.Invoice_No = @Invoice_No) AND MasterInvoice.point_No = @point_No "
            End If
            Cmd.Parameters.AddWithValue("@Invoice_No", InvoiceID)
            Cmd.Parameters.AddWithValue("@point_No", point_No)
        End If

        ' ORDER BY IndexRow DESC is added only together with a WHERE clause. With no filters, the
        ' unfiltered query runs and the server decides the row order.
        If WHere.Length > 3 Then
            Cmd.CommandText = SelectStat & " WHERE " & WHere & " ORDER BY SlaveInv.IndexRow DESC"
        Else
            Cmd.CommandText = SelectStat
        End If

        Cmd.CommandTimeout = 360
        DA.SelectCommand = Cmd
        Dim GetInvoiceDT As New DataTable
        Try
            DA.Fill(GetInvoiceDT)
            Return GetInvoiceDT
        Catch ex As Exception
            Throw

        Finally
            Cmd.Dispose()
            Con.Dispose()
            DA.Dispose()
            GetInvoiceDT.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Counts invoices with Order_Type_No 2 inside the window, optionally limited to one cashier
    ''' and one point.
    ''' </summary>
    Public Shared Function CountOfDeliveryOrder(StartDate As Object, EndDate As Object, CasherID As Object,
                                          Point_Number As Object, StartTime As Object, EndTime As Object) As Integer
        Dim Con As New SqlConnection(ConStr), Cmd As New SqlCommand, DA As New SqlDataAdapter
        Cmd.Connection = Con

        ' The base text already contains WHERE, so every later filter starts with AND.
        Dim SelectStat As String = "   SELECT     COUNT(Invoice_No) AS CountOfDelivary  FROM MasterInvoice  Where     " &
            "(Order_Type_No = 2) AND  (Sell_Time >= @Start_Sell_Time) AND (Sell_Time <= @End_Sell_Time)"
        If (StartTime.ToString.Trim() <> ":") Then
            Cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StartTime))
        Else
            Cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " 00:00"))
        End If
        If (EndTime.ToString.Trim() <> ":") Then
            Cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            Cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " 23:59:59"))
        End If

        If CasherID <> -1 Then
            SelectStat = SelectStat & " AND (Cashier_No = @Users_ID)"
            Cmd.Parameters.AddWithValue("@Users_ID", CasherID)
        End If

        If (Point_Number <> -1) Then
            SelectStat = SelectStat & " AND (point_No = @point_No) "
            Cmd.Parameters.AddWithValue("@point_No", Point_Number)
        End If

        ' GROUP BY is appended last, after all filters, because a condition placed after it would
        ' make the SQL invalid. Since Order_Type_No is fixed to 2, the query yields at most one
        ' row.
        Cmd.CommandText = SelectStat & "  GROUP BY Order_Type_No "
        Cmd.CommandTimeout = 360
        Try
            Con.Open()

            Dim countInv As Integer = 0
            ' When nothing matches there is no row, and ExecuteScalar returns Nothing rather than
            ' DBNull. IsDBNull is then False, and CInt(Nothing) still gives 0.
            If IsDBNull(Cmd.ExecuteScalar) Then
                countInv = 0
            Else
                countInv = CInt(Cmd.ExecuteScalar)
            End If
            Return countInv
        Catch
            Throw

        Finally
            Con.Close()
            Cmd.Dispose()
            Con.Dispose()
            DA.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Reads the Status column of the SettingsProgram row with ID 37 for the given point and
    ''' returns it as a Double, or 0.0 when no row matches.
    ''' </summary>
    Public Shared Function GetTheCostOfDelivery(pointNo As Object) As Double
        Dim CMD As New SqlCommand, reader As SqlDataReader = Nothing, returnValue As Double = 0.0, con As New SqlConnection(ConStr)
        CMD.CommandText = "SELECT    Status FROM SettingsProgram  WHERE  PointNumber = @PointNumber AND ID = 37 ORDER BY ID "
        CMD.Parameters.AddWithValue("@PointNumber", pointNo)
        CMD.Connection = con
        con.Open()
        Try
            reader = CMD.ExecuteReader
            If reader.HasRows Then
                While reader.Read
                    ' If several rows match, the last one read wins. The string is converted to
                    ' Double implicitly, so a non-numeric Status raises InvalidCastException.
                    returnValue = reader("Status").ToString()
                End While
            End If
        Finally
            ' The Nothing check covers the case where ExecuteReader failed before a reader
            ' existed; the reader is closed before its connection.
            If reader IsNot Nothing Then reader.Close()
            con.Close()
        End Try
        Return returnValue
    End Function


End Class
