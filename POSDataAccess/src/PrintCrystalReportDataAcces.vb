Imports System.Data.SqlClient
''' <summary>
''' Static queries for order counting, invoice numbers per terminal, kitchen printer routing and
''' return receipts. Every method opens its own connection from ConStr.
''' </summary>
Public Class PrintCrystalReportDataAcces

    Public Shared Function Get_CurrentOrderNumber(ByVal StartTime As String, CompID As Integer, BranchID As Integer) As Integer
        Dim cmd As New SqlClient.SqlCommand
        ' Sell_Time is compared with a full date and time, so when the business day began
        ' yesterday the count includes yesterday's invoices made after the start hour.
        cmd.CommandText = "SELECT COUNT(Invoice_No) AS OrderNumber FROM MasterInvoice WHERE (Sell_Time >= @StartDate) 
and Company_No = @CompID and Branch_No = @BranchID "

        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        Dim con As New SqlConnection(ConStr)
        cmd.Connection = con
        ' Starts as the current moment, but only its date part is read when @StartDate is built,
        ' so the time it carries never reaches the query.
        Dim dteStartTime As Date = Date.Now

        ' Both sides are zero-padded HH:mm:ss strings, so text order matches clock order. Until
        ' the StartTime minute the business day is still the previous one: with
        ' StartTime "04:00" at 02:30, counting starts yesterday at 04:00; at 04:00:30 it starts today. At
        ' exactly 00:00:00 the first test fails and counting starts today.
        If Date.Now.ToString("HH:mm:ss") > "00:00:00" And Date.Now.ToString("HH:mm:ss") < StartTime & ":00" Then
            ' This value is yesterday at midnight. The midnight is replaced by StartTime when the
            ' parameter is built, giving yesterday at the business-day start.
            dteStartTime = DateAdd(DateInterval.Day, -1, Date.Now.Date)
        Else
            ' With StartTime "00:00" dteStartTime keeps the current time, but only its date part
            ' is used below, so counting still starts today at 00:00.
            If StartTime <> "00:00" Then
                dteStartTime = Date.Now.Date
            End If

        End If
        Try
            ' The date text and StartTime are joined with a space and parsed by Convert.ToDateTime
            ' in the current culture. With StartTime "06:30" the parameter is that date at 06:30.
            ' A StartTime that does not parse throws here and is handled by the fallback below.
            cmd.Parameters.AddWithValue("@StartDate", Convert.ToDateTime(dteStartTime.ToString("yyyy-MM-dd") & " " & StartTime))

        Catch ex As Exception

            ' If StartTime cannot be combined into a date, counting falls back to today from
            ' midnight, and a failure here is ignored.
            Try
                cmd.Parameters.AddWithValue("@StartDate", Date.Now.Date)
            Catch ex1 As Exception

            End Try
        End Try
        Try
            ' If Open or the query throws, the exception leaves the function after Finally has
            ' closed the connection.
            con.Open()
            ' COUNT returns 0, not NULL, when nothing matches, so an empty business day gives 0
            ' here.
            If IsDBNull(cmd.ExecuteScalar) Then
                Get_CurrentOrderNumber = 1
            Else
                ' ExecuteScalar is called again to read the value, so the query runs a second
                ' time. The returned Object is converted to Integer implicitly.
                Get_CurrentOrderNumber = cmd.ExecuteScalar
            End If

        Finally
            con.Close()
        End Try
    End Function

    ''' <summary>
    ''' Unlike Get_CurrentOrderNumber, this reads PreMasterInvoice and uses no business-day start,
    ''' so pro-forma numbering follows the calendar date only.
    ''' </summary>
    Public Shared Function Get_CurrentPtoformaOrderNumber(CompID As Object, BranchID As Object) As Integer
        Dim cmd As New SqlClient.SqlCommand
        ' Counts today's pro-forma invoices by calendar date, regardless of StartTime.
        cmd.CommandText = "SELECT     COUNT(Invoice_No) AS OrderNumber FROM PreMasterInvoice WHERE (Sell_Date = @StartDate) 
and Company_No=@CompID and Branch_No=@BranchID "
        Dim con As New SqlConnection(ConStr)
        cmd.Connection = con
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        ' This is today at midnight, compared by equality, so only rows whose Sell_Date equals
        ' that exact value are counted.
        cmd.Parameters.AddWithValue("@StartDate", Date.Now.Date)
        Try
            con.Open()
            If IsDBNull(cmd.ExecuteScalar) Then
                Get_CurrentPtoformaOrderNumber = 1
            Else
                Get_CurrentPtoformaOrderNumber = cmd.ExecuteScalar
            End If

        Finally
            con.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns the highest Invoice_No for the terminal given by PosFromTxt in this company and
    ''' branch, or 0 when there is none. It is the highest number, not the most recent by time.
    ''' Get_ItemOfLastOrderByGroupNumber uses it to choose which invoice to print.
    ''' </summary>
    Public Shared Function GetMaxInvoice(CompID As Object, BranchID As Object) As Integer
        Dim cmd As New SqlClient.SqlCommand
        Dim con As New SqlConnection(ConStr)
        cmd.CommandText = "SELECT MAX(Invoice_No) AS MaxInvoice 
                      FROM MasterInvoice 
                      WHERE point_No = @POSNo and Company_No = @CompID and Branch_No = @BranchID "
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        ' PosFromTxt is called with the same company and branch used in the filter, and what it
        ' returns is used only as the point_No value.
        cmd.Parameters.AddWithValue("@POSNo", PosFromTxt(CompID, BranchID))
        cmd.Connection = con
        Try
            con.Open()
            ' MAX over no rows is NULL, so a terminal with no invoices yet gives 0.
            If IsDBNull(cmd.ExecuteScalar) Then
                Return 0
            Else
                ' CInt converts the scalar returned by the second execution of the query.
                Return CInt(cmd.ExecuteScalar)
            End If
        Finally
            con.Close()
        End Try
    End Function
    ''' <summary>
    ''' Performs the same lookup as GetMaxInvoice but over PreMasterInvoice, so pro-forma and final
    ''' invoice numbers are tracked separately for each terminal.
    ''' </summary>
    Public Shared Function GetMaxProformaInvoice(CompID As Object, BranchID As Object) As Integer

        ' Any failure is passed to the caller; only a terminal with no pro-forma invoices
        ' gives 0.
        Try

            Dim cmd As New SqlClient.SqlCommand
            Dim con As New SqlConnection(ConStr)
            cmd.CommandText = "SELECT MAX(Invoice_No) AS MaxInvoice FROM PreMasterInvoice 
WHERE point_No = @POSNo and Company_No =@CompID and Branch_No =@BranchID "
            cmd.Parameters.AddWithValue("@CompID", CompID)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            ' The terminal number comes from the same PosFromTxt call used in GetMaxInvoice, so
            ' for a given company and branch both maxima refer to the same terminal.
            cmd.Parameters.AddWithValue("@POSNo", PosFromTxt(CompID, BranchID))
            cmd.Connection = con
            Try
                con.Open()
                If IsDBNull(cmd.ExecuteScalar) Then
                    Return 0
                Else
                    Return CInt(cmd.ExecuteScalar)
                End If
            Finally
                con.Close()
            End Try
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Passes its arguments straight to SalesReportMakerDataAcces.dtGetSlaveInvInformation and adds
    ''' the fixed values "Select All", a single space and False. When omitted, the optional
    ''' arguments keep their defaults (empty strings, -1 or 0) and are forwarded unchanged.
    ''' InvoiceNumber and KetchenReport1 are ByRef here, but whether they change depends on how the
    ''' called method declares them.
    ''' </summary>
    Public Shared Sub Get_LastInvoiceInformation(ByRef InvoiceNumber As Integer, ByRef dtAllAnformationAboutTheInvoice As DataTable, PosNo As Integer, Optional PrinterName As String = "", Optional ScreenNo As String = "", Optional Sub_Cat_ID As Integer = -1, Optional ByRef KetchenReport1 As Integer = 0, Optional CompID As Integer = -1, Optional BranchID As Integer = -1)

        ' The caller's DataTable reference is replaced by the returned table, not filled in place.
        dtAllAnformationAboutTheInvoice = SalesReportMakerDataAcces.dtGetSlaveInvInformation(InvoiceNumber, "Select All", " ", False, PosNo, PrinterName, ScreenNo, Sub_Cat_ID, KetchenReport1, CompID, BranchID)
    End Sub

    Public Shared Function Get_OrderNumberOnAspecificDate(ByVal DateAndTimeOfInvice As Object, CompID As Object, BranchID As Object) As Integer
        ' Example: with invoices at 09:00, 10:00 and 11:00 on the same day and DateAndTimeOfInvice
        ' at 10:00, the count is 2 and the result is 3. A day with no invoices up to that time
        ' yields 1 through COUNT(*) + 1.
        Dim cmd As New SqlClient.SqlCommand
        ' Counts invoices from calendar midnight of the given date up to and including the given
        ' time, then adds one. StartTime is not used here.
        cmd.CommandText = " SELECT COUNT(*) + 1 AS OrderNumber FROM MasterInvoice WHERE (Sell_Time <= @Sell_DateAndTime) AND (Sell_Time >= @StartTimeOfDay) and Company_No = @CompID and Branch_No = @BranchID "
        Dim con As New SqlConnection(ConStr)
        cmd.Connection = con
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        ' DateAndTimeOfInvice may be a Date or text. Text is parsed by Convert.ToDateTime in the
        ' current culture, and text that does not parse throws before the connection is opened.
        cmd.Parameters.AddWithValue("@Sell_DateAndTime", Convert.ToDateTime(DateAndTimeOfInvice))
        ' The time is stripped by formatting and re-parsing the date in the current culture.
        cmd.Parameters.AddWithValue("@StartTimeOfDay", Convert.ToDateTime(Convert.ToDateTime(DateAndTimeOfInvice).ToShortDateString))
        Try
            con.Open()
            If IsDBNull(cmd.ExecuteScalar) Then
                Get_OrderNumberOnAspecificDate = 1
            Else
                Get_OrderNumberOnAspecificDate = cmd.ExecuteScalar
            End If
        Finally
            con.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns the lines of the highest-numbered invoice on this terminal whose subcategory names
    ''' SubCatPrinter as its main or secondary printer. Because LIKE is used, % and _ in
    ''' SubCatPrinter act as wildcards, and a value without them matches exact text only. A line
    ''' routed to the printer through both columns still appears once, since WHERE filters rows
    ''' without duplicating them.
    ''' </summary>
    Public Shared Function Get_ItemOfLastOrderByGroupNumber(ByVal SubCatPrinter As Object, CompID As Object, BranchID As Object) As DataTable
        Dim dt As New DataTable
        Dim cmd As New SqlClient.SqlCommand
        ' TotalPrice applies service, then tax, then discount to Qty * Sell_Price. With Qty 2,
        ' Sell_Price 10, Service_Per 0.1, Tax_Per 0.15 and Discount_Per 0.05, it is 24.035, and
        ' Price per unit is 12.0175. Only the delivery user is an outer join; a missing cashier,
        ' customer, payment type, unit, company or subcategory drops the line.
        cmd.CommandText = "           SELECT     MasterInvoice.Invoice_No, MasterInvoice.Sell_Date, CONVERT(nvarchar(30), MasterInvoice.Sell_Time, 8) AS Sell_Time, Users.User_Full_Name," &
            "            Customers.Cust_Name,MasterInvoice.Delivery_Man_No, MasterInvoice.Paid_Value, SlaveInv.Qty, SlaveInv.Item_Cost, SlaveInv.Discount_Per, SlaveInv.serial, SlaveInv.Ptoducts_Desc," &
            "            PaymentsTypes.EDesc, PaymentsTypes.ADesc, Units.Unit_ADesc, SlaveInv.Tax_Per, SlaveInv.Service_Per, (((SlaveInv.Qty * SlaveInv.Sell_Price)" &
            "             * (1 + SlaveInv.Service_Per)) * (1 + SlaveInv.Tax_Per)) * (1 - SlaveInv.Discount_Per) AS TotalPrice, Units.Unit_EDesc, SlaveInv.Sell_Price, MasterInvoice.Print_copy," &
            "             Company_Informations.Comp_AName, Company_Informations.Comp_EName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address," &
            "            Company_Informations.Comp_Phone, Company_Informations.Comp_Fax, Company_Informations.Comp_Email, Company_Informations.Comp_Website,Users_1.User_Full_Name as DeliveryName," &
            "            Company_Informations.Comp_Logo, Company_Informations.Comp_UnderTax, Company_Informations.Tax_Number, Company_Informations.Report_Header," &
            "            Company_Informations.Report_Footer, Company_Informations.Service_Percent, ((SlaveInv.Sell_Price * (1 + SlaveInv.Service_Per)) * (1 + SlaveInv.Tax_Per))" &
            "             * (1 - SlaveInv.Discount_Per) AS Price, SlaveInv.Item_Barcode, Customers.Cust_Phone, Customers.Cust_Address, MasterInvoice.Order_Type_No," &
            "            SlaveInv.IndexRow" &
            "            FROM         MasterInvoice LEFT OUTER JOIN" &
            "            Users AS users_1 ON MasterInvoice.Delivery_Man_No = users_1.Users_ID INNER JOIN" &
            "            Users ON MasterInvoice.Cashier_No = Users.Users_ID INNER JOIN" &
            "            Customers ON MasterInvoice.Customer_No = Customers.Cust_ID INNER JOIN" &
            "            SlaveInv ON MasterInvoice.Invoice_No = SlaveInv.Inv_No AND MasterInvoice.point_No = SlaveInv.POSNo AND MasterInvoice.Branch_No = SlaveInv.BranchNo INNER JOIN" &
            "            PaymentsTypes ON MasterInvoice.payment_type_No = PaymentsTypes.Pymnt_Type_ID INNER JOIN" &
            "             Units ON SlaveInv.Unit_Price = Units.Unit_ID INNER JOIN" &
            "             Company_Informations ON MasterInvoice.Company_No = Company_Informations.Comp_ID INNER JOIN" &
            "             SubCategories ON SlaveInv.Sub_Cat_ID = SubCategories.Sub_Cat_ID" &
            "            WHERE     MasterInvoice.point_No = @POSNo AND MasterInvoice.Company_No = @CompID AND MasterInvoice.Branch_No = @BranchID AND" &
            "            ((MasterInvoice.Invoice_No = @Invoice_No) AND (SubCategories.Sub_Cat_Printer LIKE @Sub_Cat_Printer) OR" &
            "            (MasterInvoice.Invoice_No = @Invoice_No) AND (SubCategories.Secondary_Printer LIKE  @Sub_Cat_Printer))"

        ' AND binds tighter than OR in the WHERE clause. Each Invoice_No test is therefore paired
        ' with one printer test, and the terminal, company and branch tests apply to both pairs.
        cmd.Parameters.AddWithValue("@Sub_Cat_Printer", SubCatPrinter)
        ' GetMaxInvoice opens and closes its own connection, so the invoice number is fixed before
        ' this query is built and is passed in as a plain value.
        cmd.Parameters.AddWithValue("@Invoice_No", GetMaxInvoice(CompID, BranchID))
        ' SlaveInv is joined on invoice number, terminal and branch, so lines with the same
        ' invoice number from another terminal are excluded.
        cmd.Parameters.AddWithValue("@POSNo", PosFromTxt(CompID, BranchID))
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)

        Dim con As New SqlConnection(ConStr)
        cmd.Connection = con
        Dim da As New SqlDataAdapter
        da.SelectCommand = cmd
        ' Fill opens the closed connection itself and closes it again afterwards.
        da.Fill(dt)
        cmd.Dispose()
        con.Dispose()
        Return dt
    End Function
    ''' <summary>
    ''' Returns the held lines of one table whose subcategory's main or secondary printer matches
    ''' SubCatPrinter with LIKE. QtyInHold is returned as P_Qty, and Product_Desc and P_Qty are the
    ''' column names that Get_ItemOfHoldOrderAddByPrinterName reads from dtWantDivided. No company
    ''' or branch filter is applied, so only Table_No selects the held lines.
    ''' </summary>
    Public Shared Function Get_ItemOfHoldOrderByPrinterName(ByVal SubCatPrinter As Object, HoldTableID As Object) As DataTable
        Dim dt As New DataTable
        Dim cmd As New SqlClient.SqlCommand
        cmd.CommandText = " SELECT  SlaveTable.Ptoducts_Desc as  Product_Desc ,SlaveTable.QtyInHold AS P_Qty,SlaveTable.IndexRow FROM         SlaveTable INNER JOIN " &
            " SubCategories ON SlaveTable.Sub_Cat_ID = SubCategories.Sub_Cat_ID " &
            " WHERE     (SlaveTable.Table_No = @Table_No) AND (SubCategories.Sub_Cat_Printer LIKE @Sub_Cat_Printer) OR " &
            "(SlaveTable.Table_No = @Table_No) AND (SubCategories.Secondary_Printer LIKE @Sub_Cat_Printer)"
        cmd.Parameters.AddWithValue("@Sub_Cat_Printer", SubCatPrinter)
        cmd.Parameters.AddWithValue("@Table_No", HoldTableID)

        ' Each call gets a fresh connection through Fill and shares no connection or transaction
        ' with the other methods here, so consecutive calls can read the tables at different
        ' moments.
        Dim con As New SqlConnection(ConStr)
        cmd.Connection = con
        Dim da As New SqlClient.SqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)
        cmd.Dispose()
        con.Dispose()
        Return dt
    End Function

    ''' <summary>
    ''' dtWantDivided must have Product_Desc and P_Qty columns. If no held lines match the printer,
    ''' an empty table with the three columns is returned.
    ''' </summary>
    Public Shared Function Get_ItemOfHoldOrderAddByPrinterName(ByVal SubCatPrinter As String, ByVal HoldTableID As Integer, dtWantDivided As DataTable) As DataTable
        ' The result table is built by hand with fixed column types, so the returned schema does
        ' not depend on dtWantDivided, and P_Qty values are stored as Double.
        Dim dtPreviousOrder As New DataTable
        Dim dtNowOrder As New DataTable
        dtPreviousOrder.Columns.Add("Product_Desc", GetType(String))
        dtPreviousOrder.Columns.Add("P_Qty", GetType(Double))
        dtPreviousOrder.Columns.Add("IndexRow", GetType(Integer))

        Dim cmd As New SqlClient.SqlCommand
        ' Only descriptions are read here; quantities come from dtWantDivided. This query
        ' therefore decides which wanted lines are kept, not how many units each has.
        cmd.CommandText = " SELECT  SlaveTable.Ptoducts_Desc as  Product_Desc  FROM         SlaveTable INNER JOIN " &
            " SubCategories ON SlaveTable.Sub_Cat_ID = SubCategories.Sub_Cat_ID " &
            " WHERE     (SlaveTable.Table_No = @Table_No) AND (SubCategories.Sub_Cat_Printer LIKE @Sub_Cat_Printer) OR " &
            "(SlaveTable.Table_No = @Table_No) AND (SubCategories.Secondary_Printer LIKE @Sub_Cat_Printer)"
        cmd.Parameters.AddWithValue("@Sub_Cat_Printer", SubCatPrinter)
        cmd.Parameters.AddWithValue("@Table_No", HoldTableID)
        Dim con As New SqlConnection(ConStr)
        cmd.Connection = con

        Dim da As New SqlClient.SqlDataAdapter
        da.SelectCommand = cmd
        ' When the table has no held lines routed to the printer, dtNowOrder is empty and the
        ' loops below are skipped.
        da.Fill(dtNowOrder)
        If dtNowOrder.Rows.Count > 0 Then
            ' For each held description routed to this printer, every dtWantDivided row with the
            ' same trimmed, case-sensitive description is copied. Repeats multiply: two held and
            ' two wanted rows give four. IndexRow is the position in dtNowOrder, not the source
            ' IndexRow.
            Dim RowIndexOfDtNowOrder = dtNowOrder.Rows.Count - 1
            ' The outer loop walks the held descriptions, so output rows follow dtNowOrder order,
            ' not dtWantDivided order.
            For i = 0 To RowIndexOfDtNowOrder
                ' When dtWantDivided has no rows, the bound is -1 and the inner loop does not run.
                Dim RowIndexOfDtWantDivided = dtWantDivided.Rows.Count - 1
                For y = 0 To RowIndexOfDtWantDivided
                    ' ToString turns a DBNull description into an empty string, so a NULL held
                    ' description matches a wanted row whose description is NULL or blank after
                    ' trimming.
                    If dtNowOrder.Rows(i)("Product_Desc").ToString.Trim.Equals(dtWantDivided.Rows(y)("Product_Desc").ToString.Trim) Then
                        ' Example: held descriptions "Tea" and "Cake" with wanted rows "Cake" (qty
                        ' 2) and "Tea " (qty 1) give ("Tea ", 1, 0) and then ("Cake", 2, 1). The
                        ' untrimmed wanted text is what gets copied.
                        dtPreviousOrder.Rows.Add(dtWantDivided.Rows(y)("Product_Desc"), dtWantDivided.Rows(y)("P_Qty"), i)
                    End If
                Next
            Next
        End If
        cmd.Dispose()
        con.Dispose()
        Return dtPreviousOrder
    End Function

    ''' <summary>
    ''' dtWantDivided must have SubCategorieID, Product_Desc and P_Qty columns. SubCatPrinter must
    ''' not be Nothing, since Trim is called on it.
    ''' </summary>
    Public Shared Function Get_ItemOfHoldOrderDeleteByPrinterName(ByVal SubCatPrinter As String, ByVal HoldTableID As Integer, dtWantDivided As DataTable) As DataTable
        ' Unlike the add method, routing is decided in code from the whole SubCategories table,
        ' matched to dtWantDivided by SubCategorieID rather than by description, and no held table
        ' lines are read.
        Dim dtPreviousOrder As New DataTable
        Dim dtNowOrder As New DataTable
        dtPreviousOrder.Columns.Add("Product_Desc", GetType(String))
        dtPreviousOrder.Columns.Add("P_Qty", GetType(Double))
        dtPreviousOrder.Columns.Add("IndexRow", GetType(Integer))

        ' Every subcategory is read with no filter, so the loops run once for each pair of
        ' subcategory and wanted row.
        Dim cmd As New SqlClient.SqlCommand
        ' NULL printers become '' so ToString.Trim works; a subcategory with no printer then
        ' matches only an empty SubCatPrinter.
        cmd.CommandText = "SELECT     " &
            "CASE WHEN Sub_Cat_Printer IS NULL " &
            "THEN '' ELSE Sub_Cat_Printer END AS Sub_Cat_Printer, " &
            "CASE WHEN Secondary_Printer IS NULL " &
            " THEN '' ELSE Secondary_Printer END AS Secondary_Printer, Sub_Cat_ID " &
            "FROM         SubCategories"
        Dim con As New SqlConnection(ConStr)
        cmd.Connection = con
        Dim da As New SqlClient.SqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dtNowOrder)
        ' With no subcategories, the result is the empty three-column table.
        If dtNowOrder.Rows.Count > 0 Then
            Dim RowIndexOfdtNowOrder = dtNowOrder.Rows.Count - 1
            ' The query has no ORDER BY, so the IndexRow positions depend on the order in which
            ' the server returns the subcategories.
            For i = 0 To RowIndexOfdtNowOrder
                Dim RowIndexOfDtWantDivided = dtWantDivided.Rows.Count - 1
                For r = 0 To RowIndexOfDtWantDivided
                    ' Unlike the other queries, this matches on exact trimmed text, not LIKE. A
                    ' subcategory with both printers equal to SubCatPrinter still adds each row
                    ' once. IndexRow is the subcategory's position in dtNowOrder.
                    If (dtNowOrder.Rows(i)("Sub_Cat_Printer").ToString.Trim.Equals(SubCatPrinter.Trim) And dtNowOrder.Rows(i)("Sub_Cat_ID") = dtWantDivided.Rows(r)("SubCategorieID")) Or
                (dtNowOrder.Rows(i)("Secondary_Printer").ToString.Trim.Equals(SubCatPrinter.Trim) And dtNowOrder.Rows(i)("Sub_Cat_ID") = dtWantDivided.Rows(r)("SubCategorieID")) Then
                        ' Example: if SubCategories returns A with main printer "K1" at position 0
                        ' and B with secondary printer "K1" at position 1, a wanted row with B's
                        ' SubCategorieID and SubCatPrinter "K1 " is added once with IndexRow 1. VB
                        ' And and Or evaluate both operands, so every comparison runs for each
                        ' pair.
                        dtPreviousOrder.Rows.Add(dtWantDivided.Rows(r)("Product_Desc"), dtWantDivided.Rows(r)("P_Qty"), i)

                    End If

                Next
            Next
        End If
        cmd.Dispose()
        con.Dispose()
        Return dtPreviousOrder

    End Function
    ''' <summary>
    ''' Returns the lines of the return with the highest Master_No in the whole table, joined to its
    ''' cashier, customer, referenced invoice and company. The return lines and the reference
    ''' invoice are joined by number alone, without a branch match.
    ''' </summary>
    Public Shared Function GetLastReturnInvoice() As DataTable
        Dim dt As New DataTable
        ' Another worked TotalPrice: Qty 3, no offer, Sell_Price 10, Tax_Per 0.15, no service and
        ' Discount_Per 0.1 give 30 / 1.15 * 0.9 * 1.15 = 27, so tax is charged on the discounted
        ' amount. Price is one unit with service, tax and discount applied, as in
        ' Get_ItemOfLastOrderByGroupNumber.
        Dim cmd As New SqlCommand
        ' In TotalPrice, whole offer bundles of OfferQty are charged at OfferPrice and the rest at
        ' Sell_Price. Tax is divided out, service and discount applied, then tax put back.
        ' Example: Qty 5, OfferQty 2, OfferPrice 15, Sell_Price 10, Tax_Per 0.15, no service or
        ' discount gives 2 bundles plus 1 unit = 40. A NULL or 0 OfferQty becomes divisor 1 with
        ' no bundles, so every unit is at Sell_Price. The column named Unit_Price is Sell_Price *
        ' (1 + Tax_Per) * Qty, while the stored Unit_Price comes back as u.
        cmd.CommandText = " SELECT     dbo.MasterReturnsProduct.Master_No, dbo.MasterReturnsProduct.Return_Date, dbo.MasterReturnsProduct.Return_Time, dbo.Users.User_Login_Name, " &
            "dbo.MasterReturnsProduct.point_No,dbo.MasterReturnsProduct.QR_Code,  dbo.Company_Informations.Comp_ShortName, dbo.Company_Informations.Comp_Logos, dbo.Company_Informations.Report_Header, dbo.Company_Informations.Report_Footer,   " &
            "dbo.Company_Informations.Comp_Logo, dbo.Company_Informations.Comp_Address, dbo.MasterReturnsProduct.ReferanceInvoiceNo, dbo.Customers.Cust_Name, dbo.MasterInvoice.Sell_Date,  " &
            "dbo.MasterInvoice.Sell_Time, dbo.SlaveReturnsProduct.Item_Barcode, dbo.SlaveReturnsProduct.Unit_Price AS u, dbo.SlaveReturnsProduct.Qty, dbo.SlaveReturnsProduct.Item_Cost,  " &
            "dbo.SlaveReturnsProduct.Discount_Per, dbo.SlaveReturnsProduct.Tax_Per, dbo.SlaveReturnsProduct.serial, dbo.SlaveReturnsProduct.Ptoducts_Desc, dbo.SlaveReturnsProduct.Service_Per,  " &
            "dbo.SlaveReturnsProduct.Sub_Cat_ID, dbo.SlaveReturnsProduct.Sell_Price, dbo.SlaveReturnsProduct.IndexRow, ISNULL(dbo.SlaveReturnsProduct.OfferPrice, 0) AS OfferPrice,   " &
            "ISNULL(dbo.SlaveReturnsProduct.OfferQty, 0) AS OfferQty, dbo.SlaveReturnsProduct.Sell_Price * (1 + dbo.SlaveReturnsProduct.Tax_Per) * dbo.SlaveReturnsProduct.Qty AS Unit_Price,   " &
            "((dbo.SlaveReturnsProduct.Sell_Price * (1 + dbo.SlaveReturnsProduct.Service_Per)) * (1 + dbo.SlaveReturnsProduct.Tax_Per)) * (1 - dbo.SlaveReturnsProduct.Discount_Per) AS Price,   " &
            "((((dbo.SlaveReturnsProduct.Qty - ISNULL(dbo.SlaveReturnsProduct.OfferQty, 0) * CONVERT(INT, dbo.SlaveReturnsProduct.Qty / CASE ISNULL(SlaveReturnsProduct.OfferQty, 0)   " &
            "WHEN 0 THEN 1 ELSE SlaveReturnsProduct.OfferQty END)) * dbo.SlaveReturnsProduct.Sell_Price + ((CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT,  " &
            "(SlaveReturnsProduct.Qty / CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveReturnsProduct.OfferQty END)) END) * ISNULL(dbo.SlaveReturnsProduct.OfferPrice, 0))   " &
            "/ (dbo.SlaveReturnsProduct.Tax_Per + 1)) * (1 + dbo.SlaveReturnsProduct.Service_Per)) * (1 - dbo.SlaveReturnsProduct.Discount_Per)) * (1 + dbo.SlaveReturnsProduct.Tax_Per) AS TotalPrice   " &
            ",CustomerNo, MasterReturnsProduct.Company_No,MasterReturnsProduct.Branch_No   " &
            "FROM      dbo.MasterReturnsProduct INNER JOIN    " &
            "dbo.SlaveReturnsProduct ON dbo.MasterReturnsProduct.Master_No = dbo.SlaveReturnsProduct.Slave_No INNER JOIN    " &
            "dbo.Users ON dbo.MasterReturnsProduct.Cashier_No = dbo.Users.Users_ID INNER JOIN    " &
            "dbo.Customers ON dbo.MasterReturnsProduct.CustomerNo = dbo.Customers.Cust_ID INNER JOIN   " &
            "dbo.MasterInvoice ON dbo.MasterReturnsProduct.ReferanceInvoiceNo = dbo.MasterInvoice.Invoice_No INNER JOIN    " &
            "dbo.Company_Informations ON dbo.MasterReturnsProduct.Company_No = dbo.Company_Informations.Comp_ID  " &
            "WHERE     (dbo.MasterReturnsProduct.Master_No = (SELECT     MAX(Master_No) AS Expr1 " &
            "FROM         dbo.MasterReturnsProduct AS MasterReturnsProduct_1))"
        Dim con As New SqlConnection(ConStr)
        cmd.Connection = con
        Dim da As New SqlClient.SqlDataAdapter
        da.SelectCommand = cmd
        ' Fill opens and closes the connection itself, as in the other DataTable queries here.
        da.Fill(dt)
        cmd.Dispose()
        con.Dispose()
        Return dt
    End Function

    ''' <summary>
    ''' Returns the lines of one return, MasterNo, for the given company and branch. The computed
    ''' Unit_Price, Price and TotalPrice columns are the same as in GetLastReturnInvoice. Both
    ''' queries join the return lines, the cashier and, where used, the reference invoice on the
    ''' return's branch.
    ''' </summary>
    Public Shared Function PrintSelectedReturnInvoice(ByVal MasterNo As Integer, ByVal InvNo As Integer, CompID As Integer, BranchID As Integer) As DataTable
        Dim dt As New DataTable
        Dim cmd As New SqlCommand
        ' InvNo only picks the query. -1 means a return with no reference invoice: no
        ' MasterInvoice join, so Sell_Date and Sell_Time are the return's own date and time. That
        ' query also has no Unit_ADesc or Unit_EDesc columns.
        If InvNo <> -1 Then
            ' The joins are matched on branch, and a return line whose barcode is absent from
            ' Products in that branch drops out of the result.
            cmd.CommandText = " SELECT     dbo.MasterReturnsProduct.Master_No, dbo.MasterReturnsProduct.Return_Date, dbo.MasterReturnsProduct.Return_Time, 
dbo.Users.User_Login_Name, dbo.MasterReturnsProduct.point_No,dbo.MasterReturnsProduct.QR_Code,  dbo.Company_Informations.Comp_ShortName, 
dbo.Company_Informations.Comp_Logos, dbo.Company_Informations.Report_Header, dbo.Company_Informations.Report_Footer,   
dbo.Company_Informations.Comp_Logo, dbo.Company_Informations.Comp_Address, dbo.MasterReturnsProduct.ReferanceInvoiceNo, dbo.Customers.Cust_Name, 
dbo.MasterInvoice.Sell_Date,  dbo.MasterInvoice.Sell_Time, dbo.SlaveReturnsProduct.Item_Barcode, dbo.SlaveReturnsProduct.Unit_Price AS u,
dbo.SlaveReturnsProduct.Qty, dbo.SlaveReturnsProduct.Item_Cost,  dbo.SlaveReturnsProduct.Discount_Per, dbo.SlaveReturnsProduct.Tax_Per,
dbo.SlaveReturnsProduct.serial, dbo.SlaveReturnsProduct.Ptoducts_Desc, dbo.SlaveReturnsProduct.Service_Per,  dbo.SlaveReturnsProduct.Sub_Cat_ID, 
dbo.SlaveReturnsProduct.Sell_Price, dbo.SlaveReturnsProduct.IndexRow,
ISNULL(dbo.SlaveReturnsProduct.OfferPrice, 0) AS OfferPrice, 
ISNULL(dbo.SlaveReturnsProduct.OfferQty, 0) AS OfferQty, dbo.SlaveReturnsProduct.Sell_Price * (1 + dbo.SlaveReturnsProduct.Tax_Per) * 
dbo.SlaveReturnsProduct.Qty AS Unit_Price,   ((dbo.SlaveReturnsProduct.Sell_Price * (1 + dbo.SlaveReturnsProduct.Service_Per)) *
(1 + dbo.SlaveReturnsProduct.Tax_Per)) * (1 - dbo.SlaveReturnsProduct.Discount_Per) AS Price,  
((((dbo.SlaveReturnsProduct.Qty - ISNULL(dbo.SlaveReturnsProduct.OfferQty, 0) *
CONVERT(INT, dbo.SlaveReturnsProduct.Qty / CASE ISNULL(SlaveReturnsProduct.OfferQty, 0)   WHEN 0 THEN 1 ELSE SlaveReturnsProduct.OfferQty END)) * 
dbo.SlaveReturnsProduct.Sell_Price + ((CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT,  (SlaveReturnsProduct.Qty / 
CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveReturnsProduct.OfferQty END)) END) *
ISNULL(dbo.SlaveReturnsProduct.OfferPrice, 0))   / (dbo.SlaveReturnsProduct.Tax_Per + 1)) * (1 + dbo.SlaveReturnsProduct.Service_Per)) * 
(1 - dbo.SlaveReturnsProduct.Discount_Per)) * (1 + dbo.SlaveReturnsProduct.Tax_Per) AS TotalPrice  ,MasterReturnsProduct.CustomerNo,
MasterReturnsProduct.Company_No,MasterReturnsProduct.Branch_No,Units.Unit_ADesc,Units.Unit_EDesc 
FROM  dbo.MasterReturnsProduct 
INNER JOIN dbo.SlaveReturnsProduct ON dbo.MasterReturnsProduct.Master_No = dbo.SlaveReturnsProduct.Slave_No  
 And MasterReturnsProduct.Branch_No =SlaveReturnsProduct.BranchNo
INNER JOIN dbo.Users ON dbo.MasterReturnsProduct.Cashier_No = dbo.Users.Users_ID    
 And MasterReturnsProduct.Branch_No =Users.BranchID
INNER JOIN dbo.Customers ON dbo.MasterReturnsProduct.CustomerNo = dbo.Customers.Cust_ID  
INNER JOIN dbo.MasterInvoice ON dbo.MasterReturnsProduct.ReferanceInvoiceNo = dbo.MasterInvoice.Invoice_No  
 And MasterReturnsProduct.Branch_No =MasterInvoice.Branch_No
INNER JOIN dbo.Company_Informations ON dbo.MasterReturnsProduct.Company_No = dbo.Company_Informations.Comp_ID   
INNER JOIN dbo.Products ON dbo.SlaveReturnsProduct.Item_Barcode = dbo.Products.P_Barcode 
 And MasterReturnsProduct.Branch_No =Products.BranchID 
INNER JOIN dbo.Units ON dbo.Products.P_Unit_No = dbo.Units.Unit_ID 
WHERE (dbo.MasterReturnsProduct.Master_No = @MasterNo )
AND MasterReturnsProduct.Company_No = @CompID And MasterReturnsProduct.Branch_No = @BranchID
"
        Else
            ' Return_Date and Return_Time are aliased as Sell_Date and Sell_Time so the result
            ' keeps the column names of the other query. Without the Products and Units joins, a
            ' return line is kept even when its barcode is not in Products.
            cmd.CommandText = " SELECT    dbo.MasterReturnsProduct.Master_No, dbo.MasterReturnsProduct.Return_Date,  dbo.MasterReturnsProduct.Return_Time, dbo.Users.User_Login_Name, dbo.MasterReturnsProduct.point_No, dbo.MasterReturnsProduct.QR_Code, " &
                "  dbo.Company_Informations.Comp_ShortName, dbo.Company_Informations.Comp_Logos, dbo.Company_Informations.Report_Header, " &
                "  dbo.Company_Informations.Report_Footer, dbo.Company_Informations.Comp_Logo, dbo.Company_Informations.Comp_Address, " &
                "  dbo.MasterReturnsProduct.ReferanceInvoiceNo, dbo.Customers.Cust_Name, dbo.MasterReturnsProduct.Return_Date As Sell_Date, " &
                "     dbo.MasterReturnsProduct.Return_Time as Sell_Time, dbo.SlaveReturnsProduct.Item_Barcode, dbo.SlaveReturnsProduct.Unit_Price As u, " &
                "   dbo.SlaveReturnsProduct.Qty, dbo.SlaveReturnsProduct.Item_Cost, dbo.SlaveReturnsProduct.Discount_Per, " &
                "   dbo.SlaveReturnsProduct.Tax_Per, dbo.SlaveReturnsProduct.serial, " &
                "  dbo.SlaveReturnsProduct.Ptoducts_Desc, dbo.SlaveReturnsProduct.Service_Per, dbo.SlaveReturnsProduct.Sub_Cat_ID, " &
                "  dbo.SlaveReturnsProduct.Sell_Price, dbo.SlaveReturnsProduct.IndexRow, " &
                "  ISNULL(dbo.SlaveReturnsProduct.OfferPrice, 0) As OfferPrice, ISNULL(dbo.SlaveReturnsProduct.OfferQty, 0) As OfferQty, dbo.SlaveReturnsProduct.Sell_Price * (1 + dbo.SlaveReturnsProduct.Tax_Per) * " &
                "dbo.SlaveReturnsProduct.Qty As Unit_Price, ((dbo.SlaveReturnsProduct.Sell_Price * (1 + dbo.SlaveReturnsProduct.Service_Per)) * " &
                "(1 + dbo.SlaveReturnsProduct.Tax_Per)) * (1 - dbo.SlaveReturnsProduct.Discount_Per) As Price, " &
                "((((dbo.SlaveReturnsProduct.Qty - ISNULL(dbo.SlaveReturnsProduct.OfferQty, 0) * Convert(Int, dbo.SlaveReturnsProduct.Qty / CASE ISNULL(SlaveReturnsProduct.OfferQty, 0)   WHEN 0 THEN 1 ELSE SlaveReturnsProduct.OfferQty END)) * dbo.SlaveReturnsProduct.Sell_Price + ((CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT,  " &
                "(SlaveReturnsProduct.Qty / CASE ISNULL(SlaveReturnsProduct.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveReturnsProduct.OfferQty END)) END) * ISNULL(dbo.SlaveReturnsProduct.OfferPrice, 0))   " &
                "/ (dbo.SlaveReturnsProduct.Tax_Per + 1)) * (1 + dbo.SlaveReturnsProduct.Service_Per)) * (1 - dbo.SlaveReturnsProduct.Discount_Per)) * (1 + dbo.SlaveReturnsProduct.Tax_Per) AS TotalPrice    " &
                ",MasterReturnsProduct.CustomerNo,MasterReturnsProduct.Company_No,MasterReturnsProduct.Branch_No    " &
                "From dbo.MasterReturnsProduct 
             INNER Join dbo.SlaveReturnsProduct ON dbo.MasterReturnsProduct.Master_No = dbo.SlaveReturnsProduct.Slave_No   And MasterReturnsProduct.Branch_No =SlaveReturnsProduct.BranchNo
             INNER Join dbo.Users ON dbo.MasterReturnsProduct.Cashier_No = dbo.Users.Users_ID   And MasterReturnsProduct.Branch_No =Users.BranchID
             INNER Join dbo.Customers ON dbo.MasterReturnsProduct.CustomerNo = dbo.Customers.Cust_ID  
             INNER Join    dbo.Company_Informations ON dbo.MasterReturnsProduct.Company_No = dbo.Company_Informations.Comp_ID    WHERE(dbo.MasterReturnsProduct.Master_No= @MasterNo ) AND MasterReturnsProduct.Company_No = @CompID And MasterReturnsProduct.Branch_No = @BranchID "
        End If

        Dim con As New SqlConnection(ConStr)
        cmd.Connection = con
        Dim da As New SqlDataAdapter
        da.SelectCommand = cmd
        ' The three parameters are added after the query is chosen. Both queries use exactly
        ' @MasterNo, @CompID and @BranchID, and because the parameters are named, the order of
        ' these calls does not matter.
        cmd.Parameters.AddWithValue("@MasterNo", MasterNo)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        da.Fill(dt)
        cmd.Dispose()
        con.Dispose()
        Return dt
    End Function
    ''' <summary>
    ''' Finds the Master_No of a return that references InvoiceID in this company and branch and
    ''' returns it through an output parameter, or 0 when there is none. The matched row's Master_No
    ''' also yields 0 when it is NULL, through ISNULL.
    ''' </summary>
    Public Shared Function SelectLastSrl_MasterNo(ByVal InvoiceID As Object, CompID As Object, BranchID As Object) As Integer

        Dim conn As New SqlClient.SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = conn
        cmd.CommandType = CommandType.Text
        ' SELECT @MasterNo = ... assigns from one matching row. If several returns reference the
        ' invoice, which one is kept is not defined.
        cmd.CommandText = " SELECT @MasterNo = ISNULL(Master_No,0) FROM MasterReturnsProduct " &
            " WHERE (ReferanceInvoiceNo = @InvoiceID) " &
            " AND MasterReturnsProduct.Company_No = @CompID And MasterReturnsProduct.Branch_No = @BranchID "
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@InvoiceID", InvoiceID)
        ' MasterNo starts at 0, and passing it to AddWithValue gives the output parameter an
        ' integer type.
        Dim MasterNo As Integer
        cmd.Parameters.AddWithValue("@MasterNo", MasterNo)
        cmd.Parameters("@MasterNo").Direction = ParameterDirection.Output
        ' When no return references the invoice the output is NULL and the function returns 0;
        ' any other exception is passed to the caller.
        Try
            conn.Open()
            ' The scalar result is ignored. The assignment inside the SELECT fills @MasterNo,
            ' which is read from the parameter once execution ends.
            cmd.ExecuteScalar()
            If IsDBNull(cmd.Parameters("@MasterNo").Value) Then
                Return 0
            End If
            MasterNo = cmd.Parameters("@MasterNo").Value
            Return MasterNo
        Catch ex As Exception
            Throw
        Finally
            ' Open may have failed, so Close is called only on a connection that is open.
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If

        End Try
    End Function
    ''' <summary>
    ''' Returns the lines of one return by MasterID, joined to its cashier, customer, reference
    ''' invoice and company. Its Unit_Price is the stored column, not the computed Sell_Price * (1 +
    ''' Tax_Per) * Qty that the other two return queries name Unit_Price. It also has no QR_Code,
    ''' OfferPrice, OfferQty, Price or TotalPrice columns.
    ''' </summary>
    Public Shared Function GetReturnInvoice(MasterID As Object) As DataTable
        Dim dt As New DataTable
        Dim cmd As New SqlClient.SqlCommand
        ' There is no company or branch filter, and returns whose reference invoice is missing
        ' from MasterInvoice yield no rows.
        cmd.CommandText = "SELECT MasterReturnsProduct.Master_No, MasterReturnsProduct.Return_Date, MasterReturnsProduct.Return_Time, Users.User_Login_Name, MasterReturnsProduct.point_No, Company_Informations.Comp_ShortName, Company_Informations.Comp_Logos, Company_Informations.Report_Header, Company_Informations.Report_Footer, Company_Informations.Comp_Logo, Company_Informations.Comp_Address, MasterReturnsProduct.ReferanceInvoiceNo, Customers.Cust_Name, MasterInvoice.Sell_Date, MasterInvoice.Sell_Time, dbo.SlaveReturnsProduct.Item_Barcode, dbo.SlaveReturnsProduct.Unit_Price, dbo.SlaveReturnsProduct.Qty, dbo.SlaveReturnsProduct.Item_Cost, dbo.SlaveReturnsProduct.Discount_Per, dbo.SlaveReturnsProduct.Tax_Per, dbo.SlaveReturnsProduct.serial,dbo.SlaveReturnsProduct.Ptoducts_Desc, dbo.SlaveReturnsProduct.Service_Per, dbo.SlaveReturnsProduct.Sub_Cat_ID, dbo.SlaveReturnsProduct.Sell_Price, dbo.SlaveReturnsProduct.IndexRow FROM MasterReturnsProduct INNER JOIN SlaveReturnsProduct ON MasterReturnsProduct.Master_No = SlaveReturnsProduct.Slave_No INNER JOIN Users ON MasterReturnsProduct.Cashier_No = Users.Users_ID INNER JOIN Customers ON MasterReturnsProduct.CustomerNo = Customers.Cust_ID INNER JOIN MasterInvoice ON MasterReturnsProduct.ReferanceInvoiceNo = MasterInvoice.Invoice_No INNER JOIN Company_Informations ON MasterReturnsProduct.Company_No = Company_Informations.Comp_ID WHERE MasterReturnsProduct.Master_No = @MasterID"
        Dim con As New SqlClient.SqlConnection(ConStr)
        cmd.Connection = con
        Dim da As New SqlClient.SqlDataAdapter
        da.SelectCommand = cmd
        ' The parameter is added after the adapter takes the command, but the adapter uses the
        ' same command object, so the parameter is present when Fill runs.
        cmd.Parameters.AddWithValue("@MasterID", MasterID)
        ' With no match the table is empty but still has the selected columns, which Fill creates
        ' from the result schema.
        da.Fill(dt)
        cmd.Dispose()
        con.Dispose()
        Return dt
    End Function

End Class
