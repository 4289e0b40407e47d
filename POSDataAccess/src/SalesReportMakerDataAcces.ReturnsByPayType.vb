' Runs three read-only report queries against SQL Server: counts of product returns by payment
' type, a per-line tax breakdown of returns, and a list of mixed-payment invoices with their split
' amounts. Each method makes its own SqlConnection from SharedModule.ConStr, plus its own command
' and adapter, and disposes them before it finishes. Each method combines the date arguments with
' optional time strings into an inclusive datetime window. The SqlDataAdapter.Fill call opens and
' closes the connection itself. The first method reports its counts through ByRef arguments, while
' the other two hand back a filled DataTable.
Imports POSDataAccess.ModuleFunctions
Imports POSDataAccess.SharedModule
Imports System.Data.SqlClient
Imports System.Math
Imports POSBuissnes
Partial Public Class SalesReportMakerDataAcces

    ''' <summary>
    ''' Counts how many distinct referenced invoices had returns in each payment-type group within
    ''' the time window. It writes the counts into the four ByRef arguments rather than into a
    ''' return value, so callers must pass variables. It runs four grouped queries in sequence on
    ''' one command and one connection string. Only the CommandText changes between the queries.
    ''' </summary>
    Public Shared Function dtAllReturnsByPayType(ByVal StartDate, ByVal EndDate, ByVal StarTime, ByVal EndTime, ByRef Nocash, ByRef NoVisa, ByRef NoMaster, ByRef NoAmerica)
        Dim MyCon As SqlConnection = New SqlConnection(SharedModule.ConStr)
        Dim MyCmd As SqlCommand = New SqlCommand
        Dim MyAdp As SqlDataAdapter = New SqlDataAdapter

        MyCmd.Connection = MyCon
        Try
            ' Rows are grouped by ReferanceInvoiceNo, so each invoice yields one row however many
            ' return records it has. PayType 1 and PayType 2 are merged into the same count. For
            ' example, three PayType 1 rows and one PayType 2 row, all for one invoice, make a
            ' single row, and Nocash becomes 1.
            MyCmd.CommandText = " select count(PayType) as cc ,ReferanceInvoiceNo  from MasterReturnsProduct    where (PayType=1 or PayType=2)and  (MasterReturnsProduct.Return_Time >= @StartTime) AND    (MasterReturnsProduct.Return_Time <= @EndTime)   group by ReferanceInvoiceNo "

            ' A time that trims to exactly ":" means no time was given, so the window starts at
            ' midnight of StartDate. Otherwise the date and time strings are joined with a space
            ' and parsed by Convert.ToDateTime using the current culture. A string it cannot parse
            ' throws a FormatException inside this Try.
            If Not StarTime.ToString.Trim = ":" Then
                MyCmd.Parameters.AddWithValue("@StartTime", Convert.ToDateTime(StartDate & " " & StarTime))
            Else
                MyCmd.Parameters.AddWithValue("@StartTime", Convert.ToDateTime(StartDate & " 00:00"))
            End If

            ' With no end time, the upper bound is 23:59:59 on EndDate. Because the comparison is
            ' <=, the last full second of that day is included.
            If Not EndTime.ToString.Trim = ":" Then
                MyCmd.Parameters.AddWithValue("@EndTime", Convert.ToDateTime(EndDate & " " & EndTime))
            Else
                MyCmd.Parameters.AddWithValue("@EndTime", Convert.ToDateTime(EndDate & " 23:59:59"))
            End If

            ' The timeout is in seconds, so each of the four queries may run for up to six
            ' minutes.
            MyCmd.CommandTimeout = 360
            MyAdp.SelectCommand = MyCmd
            Dim My_DataTable As DataTable = New DataTable
            MyAdp.Fill(My_DataTable)

            ' The count of result rows, not the cc column, is the number of distinct invoices. The
            ' per-invoice cc values are read by nothing here.
            Nocash = My_DataTable.Rows().Count
            My_DataTable.Dispose()

            ' The @StartTime and @EndTime parameters added above remain on MyCmd and serve this
            ' query and the next two. Only the CommandText is replaced, so the parameters must not
            ' be added again.
            MyCmd.CommandText = " select count(PayType) as cc ,ReferanceInvoiceNo  from MasterReturnsProduct    where (PayType=3)and  (MasterReturnsProduct.Return_Time >= @StartTime) AND    (MasterReturnsProduct.Return_Time <= @EndTime)   group by ReferanceInvoiceNo "
            MyCmd.CommandTimeout = 360
            MyAdp.SelectCommand = MyCmd
            My_DataTable = New DataTable
            MyAdp.Fill(My_DataTable)

            NoVisa = My_DataTable.Rows().Count
            My_DataTable.Dispose()


            MyCmd.CommandText = " select count(PayType) as cc ,ReferanceInvoiceNo  from MasterReturnsProduct    where (PayType=4)and  (MasterReturnsProduct.Return_Time >= @StartTime) AND    (MasterReturnsProduct.Return_Time <= @EndTime)   group by ReferanceInvoiceNo "
            MyCmd.CommandTimeout = 360
            MyAdp.SelectCommand = MyCmd
            My_DataTable = New DataTable
            MyAdp.Fill(My_DataTable)

            NoMaster = My_DataTable.Rows().Count
            My_DataTable.Dispose()

            MyCmd.CommandText = " select count(PayType) as cc ,ReferanceInvoiceNo  from MasterReturnsProduct    where (PayType=10)and  (MasterReturnsProduct.Return_Time >= @StartTime) AND    (MasterReturnsProduct.Return_Time <= @EndTime)   group by ReferanceInvoiceNo "
            MyCmd.CommandTimeout = 360
            MyAdp.SelectCommand = MyCmd
            My_DataTable = New DataTable
            MyAdp.Fill(My_DataTable)

            NoAmerica = My_DataTable.Rows().Count
            My_DataTable.Dispose()

        Catch ex As Exception
            MyCmd.Dispose()
            MyCon.Dispose()
            MyAdp.Dispose()

            ' Any exception, whether from parsing the dates or from the database, resets all four
            ' counts to zero. A failed query therefore looks the same to the caller as a period
            ' with no returns.
            Nocash = 0
            NoVisa = 0
            NoMaster = 0
            NoAmerica = 0
        Finally
            ' This block runs on both the success path and the failure path, so the command,
            ' connection and adapter are released either way.
            MyCmd.Dispose()
            MyCon.Dispose()
            MyAdp.Dispose()
        End Try
    End Function


    ''' <summary>
    ''' Returns one row per returned line, in the branch and datetime window, joined with the
    ''' cashier's name and the company details for a tax report. A BranchNo of -1 matches every
    ''' branch. There is no Try here, so parse errors and database errors reach the caller directly.
    ''' </summary>
    Public Shared Function printtaxreportReturn(ByVal StartDate, ByVal EndDate, ByVal StartTime, ByVal EndTime, ByVal BranchNo)


        Dim MyCon As SqlConnection = New SqlConnection(SharedModule.ConStr)
        Dim MyCmd As SqlCommand = New SqlCommand
        Dim MyAdp As SqlDataAdapter = New SqlDataAdapter

        MyCmd.Connection = MyCon
        ' The tax columns are named 'Tax 4', ' Tax 16', ' Tax 8', ' Tax 0', ' Tax 10', ' Tax 20'
        ' and ' Tax 13'. Every name except 'Tax 4' begins with a space, and anything that binds to
        ' these columns must use the exact names.
        Dim cmd As String



        ' The line total is worked out in steps. First, full offer groups are CONVERT(INT,
        ' Qty/OfferQty), with OfferQty 0 or null treated as 1 and giving no groups. Units outside
        ' the groups are priced at Sell_Price and the groups at OfferPrice. The tax is then
        ' removed by dividing by 1+Tax_Per, service is added and the discount applied. Example:
        ' Qty 7, OfferQty 3, OfferPrice 20, Sell_Price 10, Tax_Per 0.16 gives 2 groups and 1 loose
        ' unit, so 1*10+2*20=50, and 50/1.16≈43.10. ' Tax 16' is then ≈6.90 and the other tax
        ' columns are 0. A rate outside the listed values is counted in TotalSellPrice but in no
        ' tax column.
        cmd = " SELECT SlaveReturnsProduct.Slave_No, Users.User_Full_Name, MasterReturnsProduct.Return_Date as Sell_Date, " &
            " (((((SlaveReturnsProduct.Qty - ISNULL(SlaveReturnsProduct.OfferQty, 0) * CONVERT(INT, SlaveReturnsProduct.Qty / CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) " &
            " WHEN 0 THEN 1 ELSE SlaveReturnsProduct.OfferQty END)) * SlaveReturnsProduct.Sell_Price + ((CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) " &
            " WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveReturnsProduct.Qty / CASE ISNULL(SlaveReturnsProduct.OfferQty, 0)  WHEN 0 THEN 1 ELSE SlaveReturnsProduct.OfferQty END)) END)" &
            " * ISNULL(SlaveReturnsProduct.OfferPrice, 0)) /  (SlaveReturnsProduct.Tax_Per + 1)) * (1 + SlaveReturnsProduct.Service_Per)) * (1 - SlaveReturnsProduct.Discount_Per))) AS TotalSellPrice, " &
            " CASE tax_per WHEN 0.04 THEN ((((((SlaveReturnsProduct.Qty - ISNULL(SlaveReturnsProduct.OfferQty, 0) * CONVERT(INT, SlaveReturnsProduct.Qty / " &
            " CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveReturnsProduct.OfferQty END)) * SlaveReturnsProduct.Sell_Price + " &
            " ((CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveReturnsProduct.Qty / CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) " &
            " WHEN 0 THEN 1 ELSE SlaveReturnsProduct.OfferQty END)) END) * ISNULL(SlaveReturnsProduct.OfferPrice, 0)) / (SlaveReturnsProduct.Tax_Per + 1)) * " &
            " (1 + SlaveReturnsProduct.Service_Per)) * (1 - SlaveReturnsProduct.Discount_Per))) * 0.04) ELSE 0 END AS 'Tax 4', CASE tax_per " &
            " WHEN 0.16 THEN ((((((SlaveReturnsProduct.Qty - ISNULL(SlaveReturnsProduct.OfferQty, 0) * CONVERT(INT, SlaveReturnsProduct.Qty / " &
            " CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveReturnsProduct.OfferQty END)) * SlaveReturnsProduct.Sell_Price + " &
            " ((CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveReturnsProduct.Qty / CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) " &
            " WHEN 0 THEN 1 ELSE SlaveReturnsProduct.OfferQty END)) END) * ISNULL(SlaveReturnsProduct.OfferPrice, 0)) / (SlaveReturnsProduct.Tax_Per + 1)) * " &
            " (1 + SlaveReturnsProduct.Service_Per)) * (1 - SlaveReturnsProduct.Discount_Per))) * 0.16) ELSE 0 END AS ' Tax 16', CASE tax_per " &
            " WHEN 0.08 THEN ((((((SlaveReturnsProduct.Qty - ISNULL(SlaveReturnsProduct.OfferQty, 0) * CONVERT(INT, SlaveReturnsProduct.Qty / " &
            "  CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveReturnsProduct.OfferQty END)) * SlaveReturnsProduct.Sell_Price + " &
            " ((CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveReturnsProduct.Qty / " &
            "  CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveReturnsProduct.OfferQty END)) END) * " &
            " ISNULL(SlaveReturnsProduct.OfferPrice, 0)) / (SlaveReturnsProduct.Tax_Per + 1)) * (1 + SlaveReturnsProduct.Service_Per)) *" &
            " (1 - SlaveReturnsProduct.Discount_Per))) * 0.08) ELSE 0 END AS ' Tax 8'  , CASE tax_per WHEN 0 THEN ((((((SlaveReturnsProduct.Qty -" &
            " ISNULL(SlaveReturnsProduct.OfferQty, 0) * CONVERT(INT, SlaveReturnsProduct.Qty /    CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveReturnsProduct.OfferQty END)) * SlaveReturnsProduct.Sell_Price + " &
            "   ((CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveReturnsProduct.Qty / " &
            "CASE ISNULL(SlaveReturnsProduct.OfferQty, 0)   WHEN 0 THEN 1 ELSE SlaveReturnsProduct.OfferQty END)) END) *" &
            " ISNULL(SlaveReturnsProduct.OfferPrice, 0)) / (SlaveReturnsProduct.Tax_Per + 1)) *    (1 + SlaveReturnsProduct.Service_Per)) * (1 - SlaveReturnsProduct.Discount_Per)))) ELSE 0" &
            " END AS ' Tax 0', Company_Informations.Comp_AName, " &
            " Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone, " &
            " Company_Informations.Tax_Number, Company_Informations.Tax_Date, Company_Informations.Start_WorkDate," &
            "CASE tax_per " &
            " WHEN 0.1 THEN ((((((SlaveReturnsProduct.Qty - ISNULL(SlaveReturnsProduct.OfferQty, 0) * CONVERT(INT, SlaveReturnsProduct.Qty /" &
            " CASE ISNULL(SlaveReturnsProduct.OfferQty, 0)   WHEN 0 THEN 1 ELSE SlaveReturnsProduct.OfferQty END))* SlaveReturnsProduct.Sell_Price +" &
            " ((CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 0 ELSE " &
            " CONVERT(INT, (SlaveReturnsProduct.Qty / CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveReturnsProduct.OfferQty END)) END)*" &
            " ISNULL(SlaveReturnsProduct.OfferPrice, 0)) / (SlaveReturnsProduct.Tax_Per + 1)) * (1 + SlaveReturnsProduct.Service_Per)) *" &
            " (1 - SlaveReturnsProduct.Discount_Per))) * 0.10) ELSE 0 END AS ' Tax 10', CASE tax_per WHEN 0.2 THEN ((((((SlaveReturnsProduct.Qty -" &
            " ISNULL(SlaveReturnsProduct.OfferQty, 0) * CONVERT(INT, SlaveReturnsProduct.Qty / CASE ISNULL(SlaveReturnsProduct.OfferQty, 0)" &
            " WHEN 0 THEN 1 ELSE   SlaveReturnsProduct.OfferQty END))* SlaveReturnsProduct.Sell_Price + ((CASE ISNULL(SlaveReturnsProduct.OfferQty, 0)  " &
            " WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveReturnsProduct.Qty / CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 1 ELSE" &
            " SlaveReturnsProduct.OfferQty END)) END)* ISNULL(SlaveReturnsProduct.OfferPrice, 0)) / (SlaveReturnsProduct.Tax_Per + 1)) *" &
            " (1 + SlaveReturnsProduct.Service_Per)) * (1 - SlaveReturnsProduct.Discount_Per))) * 0.20) ELSE 0 END AS ' Tax 20' , " &
            " CASE tax_per WHEN 0.13 THEN ((((((SlaveReturnsProduct.Qty - ISNULL(SlaveReturnsProduct.OfferQty, 0) * CONVERT(INT, SlaveReturnsProduct.Qty /" &
            " CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveReturnsProduct.OfferQty END))* SlaveReturnsProduct.Sell_Price +" &
            " ((CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 0 ELSE" &
            " CONVERT(INT, (SlaveReturnsProduct.Qty / CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveReturnsProduct.OfferQty" &
            " END)) END)* ISNULL(SlaveReturnsProduct.OfferPrice, 0)) / (SlaveReturnsProduct.Tax_Per + 1)) * (1 + SlaveReturnsProduct.Service_Per)) *" &
            " (1 - SlaveReturnsProduct.Discount_Per))) * 0.13) ELSE 0 END AS ' Tax 13'  " &
            " FROM SlaveReturnsProduct INNER JOIN" &
            " MasterReturnsProduct ON SlaveReturnsProduct.Slave_No = MasterReturnsProduct.Master_No AND MasterReturnsProduct.point_No = SlaveReturnsProduct.POSNo INNER JOIN" &
            " Users ON MasterReturnsProduct.Cashier_No = Users.Users_ID INNER JOIN" &
            " Company_Informations ON  Company_Informations.Comp_ID = MasterReturnsProduct.Company_No WHERE (MasterReturnsProduct.Return_Date >=@StartDate)    AND (MasterReturnsProduct.Return_Date <= @EndDate) AND (MasterReturnsProduct.Branch_No = @BranchNo or @BranchNo = -1)"

        ' The parameters are named @StartDate and @EndDate, but they carry a full datetime, time
        ' included. They are compared against Return_Date.
        If Not StartTime.ToString.Trim = ":" Then
            MyCmd.Parameters.AddWithValue("@StartDate", Convert.ToDateTime(StartDate & " " & StartTime))
        Else
            MyCmd.Parameters.AddWithValue("@StartDate", Convert.ToDateTime(StartDate & " 00:00"))
        End If

        If Not EndTime.ToString.Trim = ":" Then
            MyCmd.Parameters.AddWithValue("@EndDate", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            MyCmd.Parameters.AddWithValue("@EndDate", Convert.ToDateTime(EndDate & " 23:59:59"))
        End If

        ' In the query, "@BranchNo = -1" makes the branch condition true for every row, so -1
        ' turns off branch filtering.
        MyCmd.Parameters.AddWithValue("@BranchNo", BranchNo)

        MyCmd.CommandText = cmd
        MyCmd.CommandTimeout = 360
        MyAdp.SelectCommand = MyCmd
        Dim My_DataTable As DataTable = New DataTable
        MyAdp.Fill(My_DataTable)

        ' The adapter has already copied the rows into My_DataTable, so the table stays usable
        ' after the connection is disposed.
        MyCmd.Dispose()
        MyCon.Dispose()
        MyAdp.Dispose()

        Return My_DataTable


    End Function
    ''' <summary>
    ''' Lists invoices whose payment type is 8, each joined with its MixPayments row by invoice
    ''' number and branch, showing the amount taken by each payment method. The date and time window
    ''' and the branch are always applied. Cashier, customer, payment type and point of sale are
    ''' each optional filters, turned off by passing -1. Errors are rethrown to the caller after
    ''' cleanup.
    ''' </summary>
    Public Shared Function Get_dtAllAnformationAboutMulti(ByVal StartDate As Object, ByVal EndDate As Object, ByVal CasherID As Object, ByVal Point_Number As Object, ByVal StartTime As Object, ByVal EndTime As Object, ByVal BranchNo As Object, fINV As Object, LINV As Object, Customers As Object, PaymentType As Object) As DataTable


        Dim MyCon As SqlConnection = New SqlConnection(SharedModule.ConStr)
        Dim MyCmd As SqlCommand = New SqlCommand
        Dim MyAdp As SqlDataAdapter = New SqlDataAdapter
        MyCmd.Connection = MyCon
        Dim cmd As String

        ' ROW_NUMBER() ordered by Invoice_No gives the logo only to rows 1 through 99, so no more
        ' than 99 rows carry the logo data. For each payment method, the Arabic and English
        ' descriptions (ADesc/EDesc) are filled in only when that method's amount is non-zero. For
        ' example, an invoice with only Cash_Value and Visa_Value set gets ACash, AVisa, ECash and
        ' EVisa, and empty literals everywhere else. Only DiscoverdCard and FoodStamp are wrapped
        ' in ISNULL.
        cmd = "SELECT MasterInvoice.Tax_free_Card_No AS CountTaxFree, MasterInvoice.Invoice_No AS CountOfInvoice, Company_Informations.Comp_AName, Company_Informations.Comp_EName, " &
             " Company_Informations.Comp_Phone, dbo.Company_Informations.Comp_Address, dbo.Company_Informations.Comp_ShortName, dbo.Company_Informations.Tax_Number, " &
             " Company_Informations.Report_Header, dbo.MixPayments.Cash_Value, dbo.MixPayments.Visa_Value, dbo.MixPayments.Master_Value, dbo.MixPayments.Cheque_Value, " &
             " MixPayments.Credit_Value, dbo.MixPayments.Gift_Voucher_Value, dbo.MixPayments.AmericanExpress_value as AmericanExpress_value ,isnull(dbo.MixPayments.DiscoverdCard,0) as DiscoverdCard ,isnull(dbo.MixPayments.FoodStamp,0) as FoodStamp, " &
             " CASE WHEN   ROW_NUMBER() OVER (ORDER BY Invoice_No) < 100  THEN Comp_Logo " &
             " ELSE " & "'" & "" & "'" &
             " END AS Comp_Logo, CASE WHEN Cash_Value <> 0 THEN (SELECT ADesc FROM PaymentsTypes WHERE  Pymnt_Type_ID = 2) ELSE " & "'" & "" & "'" & " END AS ACash," &
             " CASE WHEN Visa_Value <> 0 THEN (SELECT ADesc FROM PaymentsTypes WHERE  Pymnt_Type_ID = 3) ELSE " & "'" & "" & "'" & " END AS AVisa, " &
             " CASE WHEN Master_Value <> 0 THEN  (SELECT  ADesc FROM PaymentsTypes WHERE  Pymnt_Type_ID = 4) ELSE " & "'" & "" & "'" & " END AS AMaster, CASE WHEN Cheque_Value <> 0 THEN " &
             " (SELECT ADesc FROM PaymentsTypes WHERE  Pymnt_Type_ID = 5) ELSE " & "'" & "" & "'" & " END AS ACheque, " &
             " CASE WHEN Gift_Voucher_Value <> 0 THEN (SELECT ADesc FROM PaymentsTypes WHERE Pymnt_Type_ID = 6) ELSE " & "'" & "" & "'" & " END AS AGift, " &
             " CASE WHEN Credit_Value <> 0 THEN  (SELECT ADesc FROM PaymentsTypes WHERE  Pymnt_Type_ID = 7) ELSE " & "'" & "" & "'" & " END AS ACredit, " &
             " CASE WHEN AmericanExpress_value <> 0 THEN (SELECT ADesc FROM PaymentsTypes WHERE Pymnt_Type_ID = 10) ELSE " & "'" & "" & "'" & " END AS AAmericanExpress, " &
             " CASE WHEN FoodStamp <> 0 THEN (SELECT ADesc FROM PaymentsTypes WHERE Pymnt_Type_ID = 11) ELSE " & "'" & "" & "'" & " END AS AFoodStamp, " &
             " CASE WHEN DiscoverdCard <> 0 THEN (SELECT ADesc FROM PaymentsTypes WHERE Pymnt_Type_ID = 12) ELSE " & "'" & "" & "'" & " END AS ADiscoverdCard, " &
             " CASE WHEN Cash_Value <> 0 THEN (SELECT EDesc FROM PaymentsTypes WHERE  Pymnt_Type_ID = 2) ELSE " & "'" & "" & "'" & " END AS ECash, CASE WHEN Visa_Value <> 0 THEN (SELECT EDesc FROM PaymentsTypes WHERE  Pymnt_Type_ID = 3) ELSE " & "'" & "" & "'" & " END AS EVisa, " &
             " CASE WHEN Master_Value <> 0 THEN  (SELECT  EDesc FROM PaymentsTypes WHERE  Pymnt_Type_ID = 4) ELSE " & "'" & "" & "'" & " END AS EMaster, CASE WHEN Cheque_Value <> 0 THEN " &
             " (SELECT EDesc FROM PaymentsTypes WHERE  Pymnt_Type_ID = 5) ELSE " & "'" & "" & "'" & " END AS ECheque, " &
             " CASE WHEN Gift_Voucher_Value <> 0 THEN (SELECT EDesc FROM PaymentsTypes WHERE Pymnt_Type_ID = 6) ELSE " & "'" & "" & "'" & " END AS EGift, " &
             " CASE WHEN Credit_Value <> 0 THEN  (SELECT EDesc FROM PaymentsTypes WHERE  Pymnt_Type_ID = 7) ELSE " & "'" & "" & "'" & " END AS ECredit, " &
             " CASE WHEN AmericanExpress_value <> 0 THEN (SELECT EDesc FROM PaymentsTypes WHERE Pymnt_Type_ID = 10) ELSE " & "'" & "" & "'" & " END AS EAmericanExpress, " &
             " CASE WHEN FoodStamp <> 0 THEN (SELECT EDesc FROM PaymentsTypes WHERE Pymnt_Type_ID = 11) ELSE " & "'" & "" & "'" & " END AS EFoodStamp, " &
             " CASE WHEN DiscoverdCard <> 0 THEN (SELECT EDesc FROM PaymentsTypes WHERE Pymnt_Type_ID =12) ELSE " & "'" & "" & "'" & " END AS EDiscoverdCard " &
             " FROM MasterInvoice INNER JOIN " &
             " PaymentsTypes ON MasterInvoice.payment_type_No = PaymentsTypes.Pymnt_Type_ID INNER JOIN " &
             " Company_Informations ON dbo.MasterInvoice.Company_No = dbo.Company_Informations.Comp_ID 
                INNER JOIN " &
             " MixPayments ON MasterInvoice.Invoice_No = MixPayments.Inv_No  and  MixPayments.BranchID = MasterInvoice.Branch_No " &
               "  WHERE(MasterInvoice.payment_type_No = 8)and(MasterInvoice.Sell_Time >= @Start_Sell_Time) AND (MasterInvoice.Sell_Time <= @End_Sell_Time) and (MasterInvoice.Branch_No = @BranchNo or @BranchNo = -1)  "

        ' This uses the same time fallback as the other two methods. A time of ":" widens the
        ' window to the whole of StartDate and EndDate, from 00:00 to 23:59:59.
        If Not StartTime.ToString.Trim = ":" Then
            MyCmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StartTime))
        Else
            MyCmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " 00:00"))
        End If

        If Not EndTime.ToString.Trim = ":" Then
            MyCmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            MyCmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " 23:59:59"))
        End If

        MyCmd.Parameters.AddWithValue("@BranchNo", BranchNo)

        ' Each optional condition begins with AND, so it must be appended after the fixed WHERE
        ' clause. The value -1 skips the condition. The base WHERE already requires
        ' payment_type_No = 8, so a PaymentType other than -1 or 8 returns no rows.
        If CasherID <> -1 Then
            cmd = cmd & " AND (MasterInvoice.Cashier_No = @Users_ID)"
            MyCmd.Parameters.AddWithValue("@Users_ID", CasherID)
        End If

        If Customers <> -1 Then
            cmd = cmd & " AND (MasterInvoice.Customer_No =@Customers)"
            MyCmd.Parameters.AddWithValue("@Customers", Customers)
        End If

        If PaymentType <> -1 Then
            cmd = cmd & " AND (MasterInvoice.payment_type_No =@PaymentType)"
            MyCmd.Parameters.AddWithValue("@PaymentType", PaymentType)
        End If


        MyCmd.Parameters.AddWithValue("@fINV", fINV)
        MyCmd.Parameters.AddWithValue("@LINV", LINV)


        ' With Point_Number set to -1, invoices from every point of sale are included.
        If Point_Number <> -1 Then

            cmd = cmd & " AND (MasterInvoice.point_No = @point_No) "


            MyCmd.Parameters.AddWithValue("@point_No", Point_Number)

        End If

        Dim My_DataTable As DataTable = New DataTable

        ' If anything fails, the Catch passes the exception on to the caller.
        Try
            ' The CommandText is assigned only here because cmd may still be extended by the
            ' optional filters above. Assigning it earlier would drop those filters.
            MyCmd.CommandText = cmd
            MyCmd.CommandTimeout = 360
            MyAdp.SelectCommand = MyCmd
            MyAdp.Fill(My_DataTable)
            Return My_DataTable

        Catch ex As Exception
            Throw
        Finally
            MyCmd.Dispose()
            MyCon.Dispose()
            MyAdp.Dispose()
            My_DataTable.Dispose()
        End Try

    End Function


End Class
