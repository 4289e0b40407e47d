Imports System.Data.SqlClient

''' <summary>
''' The totals of the sales-report and cash-closing screens that no other part of this class
''' reads: points paid and returned, invoices paid by gift voucher, gift vouchers sold, visitors,
''' a customer's payments, and the cost and payment of another branch's database (CS).
''' </summary>
Partial Public Class SalesReportMakerDataAcces

    ''' <summary>
    ''' Adds the period and the invoice filters of the screens to cmd, on the table named by
    ''' tbl: the time column runs from StartDate StarTime to EndDate EndTime (a time of ":" or ""
    ''' is the whole day), and a filter of -1 (or Nothing) lets every row through.
    ''' </summary>
    Private Shared Function ScreenFilter(cmd As SqlCommand, tbl As String, TimeColumn As String, StartDate As Object, EndDate As Object, StarTime As Object, EndTime As Object,
                                         Filters As (Column As String, Value As Object)()) As String
        Dim s As String = If(StarTime, "").ToString.Trim, e As String = If(EndTime, "").ToString.Trim
        cmd.Parameters.AddWithValue("@StartTime", Convert.ToDateTime(StartDate & " " & If(s = ":" OrElse s = "", "00:00", s)))
        cmd.Parameters.AddWithValue("@EndTime", Convert.ToDateTime(EndDate & " " & If(e = ":" OrElse e = "", "23:59:59", e)))
        Dim where As String = $" WHERE ({tbl}.{TimeColumn} >= @StartTime) AND ({tbl}.{TimeColumn} <= @EndTime)"
        For Each f In Filters
            If f.Value Is Nothing OrElse IsDBNull(f.Value) OrElse f.Value.ToString = "-1" OrElse f.Value.ToString = "" Then Continue For
            where &= $" AND ({tbl}.{f.Column} = @{f.Column})"
            cmd.Parameters.AddWithValue("@" & f.Column, f.Value)
        Next
        Return where
    End Function

    Private Shared Function FillScreen(cs As String, cmd As SqlCommand) As DataTable
        Dim dt As New DataTable
        Using cn As New SqlConnection(cs)
            cmd.Connection = cn
            Using da As New SqlDataAdapter(cmd)
                da.Fill(dt)
            End Using
        End Using
        Return dt
    End Function

    Private Shared Function InvoiceFilters(Cashier_No As Object, Customer_No As Object, payment_type_No As Object, Point_Number As Object, Order_Type As Object) As (String, Object)()
        Return {("Cashier_No", Cashier_No), ("Customer_No", Customer_No), ("payment_type_No", payment_type_No), ("point_No", Point_Number), ("Order_Type_No", Order_Type)}
    End Function

    ''' <summary>
    ''' The points that the invoices of the period were paid with, as PointValue.
    ''' </summary>
    Public Shared Function dtAllPointValueData(StartDate As Object, EndDate As Object, StarTime As Object, EndTime As Object, Cashier_No As Object, Customer_No As Object, payment_type_No As Object, Point_Number As Object, Order_Type As Object) As DataTable
        Dim cmd As New SqlCommand
        cmd.CommandText = "SELECT ISNULL(SUM(M.PointValue), 0) AS PointValue FROM MasterInvoice AS M" &
            ScreenFilter(cmd, "M", "Sell_Time", StartDate, EndDate, StarTime, EndTime, InvoiceFilters(Cashier_No, Customer_No, payment_type_No, Point_Number, Order_Type))
        Return FillScreen(ConStr, cmd)
    End Function

    ''' <summary>
    ''' The points given back with the returns of the period, as ReturnPointValue.
    ''' </summary>
    Public Shared Function ReturndtAllPointValueData(StartDate As Object, EndDate As Object, StarTime As Object, EndTime As Object, Cashier_No As Object, Customer_No As Object, Point_Number As Object) As DataTable
        Dim cmd As New SqlCommand
        cmd.CommandText = "SELECT ISNULL(SUM(R.pointvalue), 0) AS ReturnPointValue FROM MasterReturnsProduct AS R" &
            ScreenFilter(cmd, "R", "Return_Time", StartDate, EndDate, StarTime, EndTime, {("Cashier_No", Cashier_No), ("CustomerNo", Customer_No), ("point_No", Point_Number)})
        Return FillScreen(ConStr, cmd)
    End Function

    ''' <summary>
    ''' The invoices of the period paid by gift voucher (payment type 6), as TotalPrice; on the
    ''' database of the connection string cs.
    ''' </summary>
    Public Shared Function dtAllCostAndTotalGiftPaymentData(cs As String, StartDate As Object, EndDate As Object, StarTime As Object, EndTime As Object, Cashier_No As Object, Customer_No As Object, Point_Number As Object, Order_Type As Object) As DataTable
        Dim cmd As New SqlCommand
        cmd.CommandText = "SELECT ISNULL(SUM(M.Paid_Value), 0) AS TotalPrice FROM MasterInvoice AS M" &
            ScreenFilter(cmd, "M", "Sell_Time", StartDate, EndDate, StarTime, EndTime, InvoiceFilters(Cashier_No, Customer_No, 6, Point_Number, Order_Type))
        Return FillScreen(cs, cmd)
    End Function

    ''' <summary>
    ''' The gift vouchers sold in the period, as TotalGift_Value.
    ''' </summary>
    Public Shared Function TotalGiftCardData(StartDate As Object, EndDate As Object, StarTime As Object, EndTime As Object, Customer_No As Object, payment_type_No As Object) As DataTable
        Dim cmd As New SqlCommand
        cmd.CommandText = "SELECT ISNULL(SUM(G.Gift_Value), 0) AS TotalGift_Value FROM Gift_Voucher AS G" &
            ScreenFilter(cmd, "G", "Create_Date", StartDate, EndDate, StarTime, EndTime, {("Customer_No", Customer_No), ("Payment_Type_No", payment_type_No)})
        Return FillScreen(ConStr, cmd)
    End Function

    ''' <summary>
    ''' The visitors counted on the invoices of the period, as Vositors; an invoice saved without a
    ''' count (the sales screen asks for none unless set to) is one visitor, so a day's sales are
    ''' never spread over no visitors.
    ''' </summary>
    Public Shared Function GetAllVisitors(StartDate As Object, EndDate As Object, StarTime As Object, EndTime As Object, Cashier_No As Object, Customer_No As Object, payment_type_No As Object, Point_Number As Object, Order_Type As Object) As DataTable
        Dim cmd As New SqlCommand
        cmd.CommandText = "SELECT ISNULL(SUM(ISNULL(M.VisitorNo, 1)), 0) AS Vositors FROM MasterInvoice AS M" &
            ScreenFilter(cmd, "M", "Sell_Time", StartDate, EndDate, StarTime, EndTime, InvoiceFilters(Cashier_No, Customer_No, payment_type_No, Point_Number, Order_Type))
        Return FillScreen(ConStr, cmd)
    End Function

    ''' <summary>
    ''' What a customer paid on each of its invoices, as TotalPrice.
    ''' </summary>
    Public Shared Function GetCustomerTotalPayment(Customer_No As Object) As DataTable
        Dim cmd As New SqlCommand("SELECT Invoice_No, Paid_Value AS TotalPrice FROM MasterInvoice WHERE Customer_No = @Customer_No")
        cmd.Parameters.AddWithValue("@Customer_No", Val(Customer_No))
        Return FillScreen(ConStr, cmd)
    End Function

    ''' <summary>
    ''' The cost and the price with service, tax and discount of the invoice lines of the period, as
    ''' TotalCost and TotalPrice, on the database of the connection string cs.
    ''' </summary>
    Public Shared Function dtAllCostAndTotalPaymentBranchs(cs As String, StartDate As Object, EndDate As Object, StarTime As Object, EndTime As Object, Cashier_No As Object, Customer_No As Object, payment_type_No As Object, Point_Number As Object, Order_Type As Object) As DataTable
        Dim cmd As New SqlCommand
        cmd.CommandText = "SELECT SUM(S.Item_Cost * S.Qty) AS TotalCost, SUM(((S.Sell_Price * (1 + S.Service_Per)) * (1 + S.Tax_Per)) * (1 - S.Discount_Per) * S.Qty) AS TotalPrice" &
            " FROM MasterInvoice AS M INNER JOIN SlaveInv AS S ON M.Invoice_No = S.Inv_No" &
            ScreenFilter(cmd, "M", "Sell_Time", StartDate, EndDate, StarTime, EndTime, InvoiceFilters(Cashier_No, Customer_No, payment_type_No, Point_Number, Order_Type))
        Return FillScreen(cs, cmd)
    End Function
End Class
