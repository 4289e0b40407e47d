' Builds read-only SQL Server queries for sales reports and returns each result as a DataTable.
' The pre-invoice tax report chooses one of three SELECT texts by tax mode. It then adds company,
' branch, date-time and invoice conditions, all passed as parameters. The product report totals
' quantity sold per product over a date range and keeps products at or below a quantity limit.
' Each method builds its own connection, command and adapter from the shared ConStr and disposes
' them, so calls share nothing but that connection string.
Imports System.Data
Imports System.Data.SqlClient

Partial Public Class SalesReportMakerDataAcces


    ''' <summary>
    ''' Returns one row per pre-invoice line (SlavInvPre) joined to its header, cashier, customer,
    ''' company and payment type, with computed price, tax, discount and service columns. The
    ''' parameters have no declared type, so they arrive as Object and the comparisons below are
    ''' late-bound.
    ''' </summary>
    Public Shared Function PreGetAllInformationAboutTax(ByVal InvoiceID, ByVal StartDate, ByVal EndDate, ByVal StarTime, ByVal EndTime, ByVal CompanyIcludeTax, ByVal CustomerTaxFree, ByVal CompID, ByVal BranchID) As DataTable
        Dim Con As New SqlConnection(ConStr)
        Dim Cmd As New SqlCommand
        Dim DA As New SqlDataAdapter
        Cmd.Connection = Con

        Dim Where As String = ""
        Dim Str_SQL As String

        ' CustomerTaxFree is tested first, so when both flags are True the tax-free text wins and
        ' CompanyIcludeTax is ignored.
        If CustomerTaxFree = True Then

            ' Tax-free text: the (1 + Tax_Per) factor is left out, so TotalPrice equals
            ' TotalPriceWithOutTax and TotalTax is that value minus itself, giving 0. With Qty 2,
            ' Sell_Price 10, Service_Per 0.1 and Discount_Per 0.05, TotalPrice = 2*10*1.1*0.95 =
            ' 20.9.
            Str_SQL = " SELECT PreMasterInvoice.Invoice_No, PreMasterInvoice.Sell_Date, CONVERT(nvarchar(30), PreMasterInvoice.Sell_Time, 8) AS Sell_Time, Users.User_Full_Name, " & _
                        " Customers.Cust_Name, PreMasterInvoice.Paid_Value, SlavInvPre.Item_Cost, SlavInvPre.Discount_Per, SlavInvPre.Tax_Per, SlavInvPre.Service_Per, " & _
                        " SlavInvPre.Sell_Price, ((SlavInvPre.Sell_Price * (1 + SlavInvPre.Service_Per)) ) * (1 - SlavInvPre.Discount_Per) AS Price, SlavInvPre.Qty, " & _
                        " (((SlavInvPre.Qty * SlavInvPre.Sell_Price) * (1 + SlavInvPre.Service_Per)) * (1 - SlavInvPre.Discount_Per)) " & _
                        " AS TotalPrice, " & _
                        " ((SlavInvPre.Qty * SlavInvPre.Sell_Price) * (1 + SlavInvPre.Service_Per)) * (1 - SlavInvPre.Discount_Per) AS TotalPriceWithOutTax, " & _
                        " (((SlavInvPre.Qty * SlavInvPre.Sell_Price) * (1 + SlavInvPre.Service_Per)) * (1 - SlavInvPre.Discount_Per))  " & _
                        "  - ((SlavInvPre.Qty * SlavInvPre.Sell_Price) * (1 + SlavInvPre.Service_Per)) * (1 - SlavInvPre.Discount_Per) AS TotalTax, " & _
                        " SlavInvPre.Qty * SlavInvPre.Sell_Price * SlavInvPre.Discount_Per AS TotalDiscount, (SlavInvPre.Qty * SlavInvPre.Service_Per)  " & _
                        " * (SlavInvPre.Sell_Price - SlavInvPre.Sell_Price * SlavInvPre.Discount_Per) AS TotalServices, SlavInvPre.Ptoducts_Desc, Company_Informations.Comp_EName, " & _
                        " Company_Informations.Comp_AName, Company_Informations.Comp_Address, SlavInvPre.Qty * SlavInvPre.Sell_Price AS TotalPriceBeforeOperation, " & _
                        " Company_Informations.Comp_Phone, Company_Informations.Comp_Website, PreMasterInvoice.Payment_Value, Company_Informations.Comp_ShortName, " & _
                        " Company_Informations.Comp_Email, Company_Informations.Tax_Number, Company_Informations.Report_Header, Company_Informations.Report_Footer,  " & _
                        " Company_Informations.Service_Percent AS Service_PercentOfComp, PaymentsTypes.EDesc AS PaymentType_EDesc,  " & _
                        " PaymentsTypes.ADesc AS PaymentType_ADesc, PreMasterInvoice.point_No, ((SlavInvPre.Sell_Price * (1 + SlavInvPre.Service_Per))) " & _
                        "  * (1 - SlavInvPre.Discount_Per) AS Price, SlavInvPre.Item_Barcode, Customers.Cust_Phone, Customers.Cust_Address, PreMasterInvoice.Order_Type_No,  " & _
                        " SlavInvPre.IndexRow, Company_Informations.Comp_Logo, Company_Informations.Comp_UnderTax ," & _
                        "SlavInvPre.OfferPrice ,SlavInvPre.OfferQty,SlavInvPre.Unit_Price" & _
                        " FROM PreMasterInvoice " & _
                        " INNER JOIN   Users ON PreMasterInvoice.Cashier_No = Users.Users_ID and PreMasterInvoice.Company_No=Users.CompID and PreMasterInvoice.Branch_No = Users.BranchID" & _
                        " INNER JOIN  SlavInvPre ON PreMasterInvoice.Invoice_No = SlavInvPre.Inv_No and PreMasterInvoice.Company_No=SlavInvPre.CompID and PreMasterInvoice.Branch_No = SlavInvPre.BranchID" & _
                        " INNER JOIN  Customers ON PreMasterInvoice.Customer_No = Customers.Cust_ID  and PreMasterInvoice.Company_No=Customers.CompID" & _
                        " INNER JOIN   Company_Informations ON PreMasterInvoice.Company_No = Company_Informations.Comp_ID " & _
                        " INNER JOIN PaymentsTypes ON PreMasterInvoice.payment_type_No = PaymentsTypes.Pymnt_Type_ID "

        ElseIf CompanyIcludeTax = True Then
            ' Tax-inclusive text: tax is applied after service and discount. With Qty 2,
            ' Sell_Price 10, Service_Per 0.1, Discount_Per 0.05 and Tax_Per 0.15,
            ' TotalPriceWithOutTax = 20.9, TotalPrice = 24.035 and TotalTax = 3.135. TotalDiscount
            ' = 2*10*0.05 = 1 and TotalServices = 2*0.1*(10-0.5) = 1.9.
            Str_SQL = " SELECT PreMasterInvoice.Invoice_No, PreMasterInvoice.Sell_Date, CONVERT(nvarchar(30), PreMasterInvoice.Sell_Time, 8) AS Sell_Time, Users.User_Full_Name, " & _
                        " Customers.Cust_Name, PreMasterInvoice.Paid_Value, SlavInvPre.Item_Cost, SlavInvPre.Discount_Per, SlavInvPre.Tax_Per, SlavInvPre.Service_Per, " & _
                        " SlavInvPre.Sell_Price, ((SlavInvPre.Sell_Price * (1 + SlavInvPre.Service_Per)) * (1 + SlavInvPre.Tax_Per)) * (1 - SlavInvPre.Discount_Per) AS Price, SlavInvPre.Qty, " & _
                        " (((SlavInvPre.Qty * SlavInvPre.Sell_Price) * (1 + SlavInvPre.Service_Per)) * (1 - SlavInvPre.Discount_Per)) * (1 + SlavInvPre.Tax_Per) AS TotalPrice, " & _
                        " ((SlavInvPre.Qty * SlavInvPre.Sell_Price) * (1 + SlavInvPre.Service_Per)) * (1 - SlavInvPre.Discount_Per) AS TotalPriceWithOutTax, " & _
                        " (((SlavInvPre.Qty * SlavInvPre.Sell_Price) * (1 + SlavInvPre.Service_Per)) * (1 - SlavInvPre.Discount_Per)) * (1 + SlavInvPre.Tax_Per) " & _
                        " - ((SlavInvPre.Qty * SlavInvPre.Sell_Price) * (1 + SlavInvPre.Service_Per)) * (1 - SlavInvPre.Discount_Per) AS TotalTax, " & _
                        " SlavInvPre.Qty * SlavInvPre.Sell_Price * SlavInvPre.Discount_Per AS TotalDiscount, (SlavInvPre.Qty * SlavInvPre.Service_Per)  " & _
                        " * (SlavInvPre.Sell_Price - SlavInvPre.Sell_Price * SlavInvPre.Discount_Per) AS TotalServices, SlavInvPre.Ptoducts_Desc, Company_Informations.Comp_EName, " & _
                        " Company_Informations.Comp_AName, Company_Informations.Comp_Address, SlavInvPre.Qty * SlavInvPre.Sell_Price AS TotalPriceBeforeOperation, " & _
                        " Company_Informations.Comp_Phone, Company_Informations.Comp_Website, PreMasterInvoice.Payment_Value, Company_Informations.Comp_ShortName, " & _
                        " Company_Informations.Comp_Email, Company_Informations.Tax_Number, Company_Informations.Report_Header, Company_Informations.Report_Footer,  " & _
                        " Company_Informations.Service_Percent AS Service_PercentOfComp, PaymentsTypes.EDesc AS PaymentType_EDesc,  " & _
                        " PaymentsTypes.ADesc AS PaymentType_ADesc, PreMasterInvoice.point_No, ((SlavInvPre.Sell_Price * (1 + SlavInvPre.Service_Per)) * (1 + SlavInvPre.Tax_Per))  " & _
                        " * (1 - SlavInvPre.Discount_Per) AS Price, SlavInvPre.Item_Barcode, Customers.Cust_Phone, Customers.Cust_Address, PreMasterInvoice.Order_Type_No,  " & _
                        " SlavInvPre.IndexRow, Company_Informations.Comp_Logo, Company_Informations.Comp_UnderTax ," & _
                        "SlavInvPre.OfferPrice ,SlavInvPre.OfferQty,SlavInvPre.Unit_Price " & _
                        " FROM  PreMasterInvoice " & _
                        "                    INNER JOIN  Users ON PreMasterInvoice.Cashier_No = Users.Users_ID  and PreMasterInvoice.Company_No=Users.CompID and PreMasterInvoice.Branch_No = Users.BranchID" & _
                        "                    INNER JOIN SlavInvPre ON PreMasterInvoice.Invoice_No = SlavInvPre.Inv_No and PreMasterInvoice.Company_No=SlavInvPre.CompID and PreMasterInvoice.Branch_No = SlavInvPre.BranchID" & _
                        "                    INNER JOIN Customers ON PreMasterInvoice.Customer_No = Customers.Cust_ID  and PreMasterInvoice.Company_No=Customers.CompID " & _
                        "                    INNER JOIN  Company_Informations ON PreMasterInvoice.Company_No = Company_Informations.Comp_ID " & _
                        "                    INNER JOIN PaymentsTypes ON PreMasterInvoice.payment_type_No = PaymentsTypes.Pymnt_Type_ID "

        Else

            ' Same as the tax-inclusive text except that TotalDiscount and
            ' TotalPriceBeforeOperation use the price with tax added. With the same numbers,
            ' TotalDiscount = 2*10*1.15*0.05 = 1.15 and TotalPriceBeforeOperation = 23 instead of
            ' 1 and 20.
            Str_SQL = " SELECT     PreMasterInvoice.Invoice_No, PreMasterInvoice.Sell_Date, CONVERT(nvarchar(30), PreMasterInvoice.Sell_Time, 8) AS Sell_Time, Users.User_Full_Name, " & _
                   " Customers.Cust_Name, PreMasterInvoice.Paid_Value, SlavInvPre.Item_Cost, SlavInvPre.Discount_Per, SlavInvPre.Tax_Per, SlavInvPre.Service_Per, " & _
                   " SlavInvPre.Sell_Price, ((SlavInvPre.Sell_Price * (1 + SlavInvPre.Service_Per)) * (1 + SlavInvPre.Tax_Per)) * (1 - SlavInvPre.Discount_Per) AS Price, SlavInvPre.Qty, " & _
                   " (((SlavInvPre.Qty * SlavInvPre.Sell_Price) * (1 + SlavInvPre.Service_Per)) * (1 - SlavInvPre.Discount_Per)) * (1 + SlavInvPre.Tax_Per) AS TotalPrice, " & _
                   " ((SlavInvPre.Qty * SlavInvPre.Sell_Price) * (1 + SlavInvPre.Service_Per)) * (1 - SlavInvPre.Discount_Per) AS TotalPriceWithOutTax, " & _
                   " (((SlavInvPre.Qty * SlavInvPre.Sell_Price) * (1 + SlavInvPre.Service_Per)) * (1 - SlavInvPre.Discount_Per)) * (1 + SlavInvPre.Tax_Per) " & _
                   " - ((SlavInvPre.Qty * SlavInvPre.Sell_Price) * (1 + SlavInvPre.Service_Per)) * (1 - SlavInvPre.Discount_Per) AS TotalTax, " & _
                   " SlavInvPre.Qty * (SlavInvPre.Sell_Price * (SlavInvPre.Tax_Per + 1 ) ) * SlavInvPre.Discount_Per AS TotalDiscount, (SlavInvPre.Qty * SlavInvPre.Service_Per)  " & _
                   " * (SlavInvPre.Sell_Price - SlavInvPre.Sell_Price * SlavInvPre.Discount_Per) AS TotalServices, SlavInvPre.Ptoducts_Desc, Company_Informations.Comp_EName, " & _
                   " Company_Informations.Comp_AName, Company_Informations.Comp_Address, SlavInvPre.Qty * (SlavInvPre.Sell_Price * (SlavInvPre.Tax_Per + 1 ) ) AS TotalPriceBeforeOperation, " & _
                   " Company_Informations.Comp_Phone, Company_Informations.Comp_Website, PreMasterInvoice.Payment_Value, Company_Informations.Comp_ShortName, " & _
                   " Company_Informations.Comp_Email, Company_Informations.Tax_Number, Company_Informations.Report_Header, Company_Informations.Report_Footer,  " & _
                   " Company_Informations.Service_Percent AS Service_PercentOfComp, PaymentsTypes.EDesc AS PaymentType_EDesc,  " & _
                   " PaymentsTypes.ADesc AS PaymentType_ADesc, PreMasterInvoice.point_No, ((SlavInvPre.Sell_Price * (1 + SlavInvPre.Service_Per)) * (1 + SlavInvPre.Tax_Per))  " & _
                   " * (1 - SlavInvPre.Discount_Per) AS Price, SlavInvPre.Item_Barcode, Customers.Cust_Phone, Customers.Cust_Address, PreMasterInvoice.Order_Type_No,  " & _
                   " SlavInvPre.IndexRow, Company_Informations.Comp_Logo, Company_Informations.Comp_UnderTax ," & _
                   "SlavInvPre.OfferPrice ,SlavInvPre.OfferQty,SlavInvPre.Unit_Price" & _
                   " FROM         PreMasterInvoice " & _
                   "                   INNER JOIN Users ON PreMasterInvoice.Cashier_No = Users.Users_ID and PreMasterInvoice.Company_No=Users.CompID and PreMasterInvoice.Branch_No = Users.BranchID" & _
                   "                   INNER JOIN SlavInvPre ON PreMasterInvoice.Invoice_No = SlavInvPre.Inv_No  and PreMasterInvoice.Company_No=SlavInvPre.CompID and PreMasterInvoice.Branch_No = SlavInvPre.BranchID" & _
                   "                   INNER JOIN Customers ON PreMasterInvoice.Customer_No = Customers.Cust_ID  and PreMasterInvoice.Company_No=Customers.CompID " & _
                   "                   INNER JOIN Company_Informations ON PreMasterInvoice.Company_No = Company_Informations.Comp_ID" & _
                   "                   INNER JOIN  PaymentsTypes ON PreMasterInvoice.payment_type_No = PaymentsTypes.Pymnt_Type_ID "

        End If


        ' Both are bound on every call, and the WHERE clause built below always refers to them.
        Cmd.Parameters.AddWithValue("@CompID", CompID)
        Cmd.Parameters.AddWithValue("@BranchID", BranchID)
        
        ' A start date whose text is three characters or fewer adds no lower bound. The bound
        ' compares the date and time together against Sell_Time.
        If StartDate.ToString.Length > 3 Then
            Where &= "(PreMasterInvoice.Sell_Time >= @Start_Sell_Time) "
            ' A time that is blank or just ":" counts as no time, and the start falls back to
            ' midnight. Convert.ToDateTime parses the joined text with the current culture and
            ' throws FormatException on text it cannot read.
            If StarTime.ToString.Trim <> ":" AndAlso StarTime.ToString.Trim <> "" Then
                Cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StarTime))
            Else
                Cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " 00:00"))
            End If
        End If

        ' The end bound is built like the start bound and can be given without a start date.
        If EndDate.ToString.Length > 3 Then
            ' A non-empty Where means the start condition is already there, so AND goes only
            ' between conditions. Where therefore never begins with AND, which the final
            ' concatenation needs.
            If Where.Length > 2 Then
                Where &= "AND (PreMasterInvoice.Sell_Time <= @End_Sell_Time)  "
            Else
                Where &= " (PreMasterInvoice.Sell_Time <= @End_Sell_Time)"
            End If
            If EndTime.ToString.Trim <> ":" AndAlso EndTime.ToString.Trim <> "" Then
                Cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
            Else
                ' With no end time, the bound is 23:59:59 so rows from the whole end date are
                ' included.
                Cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " 23:59:59"))
            End If
        End If

        ' -1 means no invoice filter. Any other value limits the rows to that one invoice, on top
        ' of any date bounds.
        If InvoiceID <> -1 Then
            ' Example: no dates and InvoiceID 5 gives Where = "(PreMasterInvoice.Invoice_No =
            ' @Invoice_No)" with no leading AND.
            If Where.Length > 2 Then Where &= " AND "
            Where &= "(PreMasterInvoice.Invoice_No = @Invoice_No)"
            Cmd.Parameters.AddWithValue("@Invoice_No", InvoiceID)
        End If

        ' The ORDER BY is attached only when at least one condition was built. Otherwise only
        ' company and branch are applied and row order is not fixed.
        If Where.Length > 3 Then
            ' The company and branch conditions always come first and end with "and", so Where is
            ' appended directly after them.
            Cmd.CommandText = Str_SQL & " WHERE  PreMasterInvoice.Company_No=@CompID and PreMasterInvoice.Branch_No=@BranchID and " & Where & " ORDER BY SlavInvPre.IndexRow DESC"
        Else
            Cmd.CommandText = Str_SQL & " WHERE  PreMasterInvoice.Company_No=@CompID and PreMasterInvoice.Branch_No=@BranchID "

        End If
        ' Timeout is in seconds (six minutes), for large date ranges over the full join.
        Cmd.CommandTimeout = 360
        DA.SelectCommand = Cmd

        Dim DT As New DataTable
        Try
            ' The connection was never opened here, so Fill opens it for the query and closes it
            ' again.
            DA.Fill(DT)
            Return DT
        Catch ex As Exception
            ' Throw rethrows the original exception unchanged; the Finally block still runs first.
            Throw

        Finally
            ' Finally runs on both paths, after the return value has been taken.
            Cmd.Dispose()
            Con.Dispose()
            DA.Dispose()
            DT.Dispose()
        End Try


    End Function
    ''' <summary>
    ''' Lists each product of the company and branch with the quantity sold between StartDate and
    ''' EndDate, keeping those sold at most Quantity units. A non-zero Sup_ID limits the list to one
    ''' supplier.
    ''' </summary>
    Public Shared Function SelectGet_ReportOfProduct(ByVal StartDate, ByVal EndDate, ByVal Quantity, ByVal Sup_ID, ByVal CompID, ByVal BranchID) As DataTable
        Dim Con As New SqlConnection(ConStr)
        Dim Cmd As New SqlCommand
        Dim DA As New SqlDataAdapter
        Cmd.Connection = Con



        ' The sales date range sits in the MasterInvoice join condition, not in WHERE. A product
        ' with no sales in range still survives the LEFT JOINs, and the CASE counts only lines
        ' whose invoice matched, so it shows Quantity 0. Example: lines of 2 units in range and 5
        ' units outside give Quantity 2, which stays when @Qty is 3. Rows are sorted from least
        ' sold upward.
        Dim Str_SQL As String = " SELECT ISNULL(SUM(CASE WHEN MasterInvoice.Invoice_No IS NOT NULL THEN SlaveInv.Qty ELSE 0 END), 0) AS Quantity , Products.P_Barcode, Products.P_ADesc, " & vbNewLine & _
                                "Products.P_Current_Qnty   FROM Products " & vbNewLine & _
                                "LEFT OUTER JOIN  SlaveInv ON SlaveInv.Item_Barcode = Products.P_Barcode  and Products.CompID = SlaveInv.CompID and Products.BranchID = SlaveInv.BranchNo" & vbNewLine & _
                                "LEFT OUTER JOIN  MasterInvoice ON SlaveInv.Inv_No = MasterInvoice.Invoice_No and Products.CompID = MasterInvoice.Company_No and Products.BranchID = MasterInvoice.Branch_No" & vbNewLine & _
                                "AND MasterInvoice.Sell_Time >= @Start_Sell_Time AND MasterInvoice.Sell_Time <= @End_Sell_Time " & vbNewLine & _
                                "WHERE Products.CompID = @CompID and Products.BranchID=@BranchID " & IIf(Sup_ID <> 0, " AND Products.SupplierNo = @Sup_ID", "") & _
                                " GROUP BY Products.P_Barcode, Products.P_ADesc, Products.P_Current_Qnty  " & _
                                " HAVING      (ISNULL(SUM(CASE WHEN MasterInvoice.Invoice_No IS NOT NULL THEN SlaveInv.Qty ELSE 0 END), 0) <= @Qty) " & _
                                " ORDER BY Quantity "


        Cmd.Parameters.AddWithValue("@CompID", CompID)
        Cmd.Parameters.AddWithValue("@BranchID", BranchID)

        ' The whole days are always used: StartDate from midnight to EndDate at 23:59:59. Any time
        ' part in the arguments is not taken.
        Cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " 00:00"))

        Cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " 23:59:59"))
        ' Compared with <= in HAVING, so a Quantity of 0 keeps only products with no sales in the
        ' range.
        Cmd.Parameters.AddWithValue("@Qty", Quantity)
        ' The same Sup_ID <> 0 test guards both the SQL fragment and this parameter, so @Sup_ID is
        ' bound exactly when the text uses it.
        If Sup_ID <> 0 Then Cmd.Parameters.AddWithValue("@Sup_ID", Sup_ID)
        Cmd.CommandText = Str_SQL


        DA.SelectCommand = Cmd
        Dim DT As New DataTable

        ' Fill opens and closes the connection itself. The objects are disposed only after it
        ' returns normally.
        DA.Fill(DT)
        Cmd.Dispose()
        Con.Dispose()
        DA.Dispose()
        Return DT




    End Function

    ''' <summary>
    ''' Reads every row of ActionDate with no filter and returns them as a DataTable.
    ''' </summary>
    Public Shared Function dtGetDifferantPrice() As DataTable

        Dim DT As New DataTable

        Dim Con As New SqlConnection(ConStr)
        Dim Cmd As New SqlCommand
        Dim DA As New SqlDataAdapter(Cmd)

        Try
            Cmd.Connection = Con
            Cmd.CommandText = "SELECT Auto_Id, ThisNumber, ThisNumber2, ThisString, ThisDate FROM ActionDate"

            Cmd.CommandType = CommandType.Text
            ' The connection is opened explicitly, so Fill leaves it open, and the Finally block
            ' closes and disposes it.
            If Con.State = ConnectionState.Closed Then Con.Open()
            DA.Fill(DT)

        Catch ex As Exception
            ' Any failure in opening or filling is thrown on to the caller after the Finally block
            ' has run.
            Throw ex
        Finally
            Cmd.Dispose()
            If Con.State <> ConnectionState.Closed Then Con.Close()
            Con.Dispose()
        End Try

      ' Reached only when the Try block succeeded. A table with no rows is returned as an empty
      ' DataTable.
      Return DT 

    End Function


End Class
