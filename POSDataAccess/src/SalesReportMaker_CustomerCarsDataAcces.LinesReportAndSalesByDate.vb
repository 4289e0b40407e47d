' Builds the SQL Server queries behind the sales reports and returns each result as a DataTable
' filled through a SqlDataAdapter on a new connection made from ConStr. The invoice-detail and
' date-range reports join invoice headers (MasterInvoice) to their lines (SlaveInv) and to users,
' customers, payment types, units and company details, and compute line totals and profit inside
' SQL. A further query lists invoice headers in an invoice-number range, and the last method runs
' a stored procedure over a date-time window. Optional filters are appended as extra AND clauses,
' each paired with a parameter of the same name, so a clause and its parameter must be changed
' together.
Imports System.Data.SqlClient
Imports POSBuissnes
Partial Public Class SalesReportMaker_CustomerCarsDataAcces


    ''' <summary>
    ''' Returns one row per line item of invoice Invoice_No at point point_No, with header,
    ''' customer, payment, unit and company columns repeated on each row. WithTax and SalePriceType
    ''' choose one of three SELECT texts, and the remaining arguments add optional filters.
    ''' </summary>
    Public Shared Function dtGetSlaveInvInformationRpt(ByVal Invoice_No, ByVal sConditionTax, ByVal sConditionItemBarcode, ByVal cbxAllInvoiceStatus, ByVal WithTax, ByVal SalePriceType, ByVal point_No, ByVal Sub_Cat_ID) As DataTable
        ' Fill opens the connection itself and closes it again afterwards, which is why it is
        ' never opened explicitly here.
        Dim Con_String As New SqlConnection(ConStr)
        Dim Adapter_Object As New SqlDataAdapter
        Dim Command_Object As New SqlCommand
        Dim sQueryText As String
        Command_Object.Connection = Con_String
        ' The WithTax = False text and the SalePriceType = 1 text produce the same columns with
        ' the same expressions. Only the text for a SalePriceType other than 1 leaves out the tax
        ' factors.
        If WithTax = False Then
            ' TotalPrice splits Qty into whole offer bundles, CONVERT(INT, Qty / OfferQty),
            ' charged at OfferPrice, with the leftover units charged at Sell_Price. A null or zero
            ' OfferQty gives 0 bundles, and the CASE keeps the division from dividing by zero.
            ' Example: Qty 7, OfferQty 3, Sell_Price 10 and OfferPrice 25 give 2 bundles plus 1
            ' unit, so the base is 1 × 10 + 2 × 25 = 60. With Tax_Per 0.15, Service_Per 0.1 and
            ' Discount_Per 0.05, the chain 60 / 1.15 × 1.1 × 0.95 × 1.15 gives 62.7. Profit is
            ' that amount minus Qty × Item_Cost.
            sQueryText = "SELECT MasterInvoice.Invoice_No, MasterInvoice.Sell_Date, CONVERT(nvarchar(30), MasterInvoice.Sell_Time, 8) AS Sell_Time, Users.User_Full_Name," _
                  & "Customers.Cust_Name, MasterInvoice.Paid_Value, SlaveInv.Item_Barcode, SlaveInv.Ptoducts_Desc,(SlaveInv.Item_Cost) As Item_Cost, SlaveInv.Discount_Per, SlaveInv.Tax_Per," _
                  & "SlaveInv.Sell_Price, SlaveInv.Qty,(SlaveInv.Qty* SlaveInv.Item_Cost) As TotalCost , (((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per)) * (1 + SlaveInv.Tax_Per)) AS TotalPrice," _
                 & "(((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per)) * (1 + SlaveInv.Tax_Per))-(SlaveInv.Qty* SlaveInv.Item_Cost) AS Profit," _
                  & "SlaveInv.serial, PaymentsTypes.EDesc, PaymentsTypes.ADesc, Units.Unit_ADesc, SlaveInv.Service_Per, Units.Unit_EDesc, MasterInvoice.Print_copy," _
                  & "Company_Informations.Comp_AName, Company_Informations.Comp_EName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address," _
                  & "Company_Informations.Comp_Phone, Company_Informations.Comp_Fax, Company_Informations.Comp_Email, Company_Informations.Comp_Website," _
                  & "Company_Informations.Comp_Logo, Company_Informations.Comp_UnderTax,Company_Informations.Tax_Number, Company_Informations.Report_Header," _
                  & "Company_Informations.Report_Footer, Company_Informations.Service_Percent, (((SlaveInv.Sell_Price) * (1 + SlaveInv.Service_Per))  * (1 + SlaveInv.Tax_Per)) * (1 - SlaveInv.Discount_Per) AS Price," _
                  & " Customers.Cust_Phone, Customers.Cust_Address, MasterInvoice.Order_Type_No,SlaveInv.IndexRow" _
                  & " FROM   MasterInvoice INNER JOIN" _
                  & "  Users ON MasterInvoice.Cashier_No = Users.Users_ID INNER JOIN" _
                  & "  Customers ON MasterInvoice.Customer_No = Customers.Cust_ID INNER JOIN" _
                  & "  SlaveInv ON MasterInvoice.Invoice_No = SlaveInv.Inv_No AND MasterInvoice.point_No = SlaveInv.POSNo INNER JOIN" _
                  & "  PaymentsTypes ON MasterInvoice.payment_type_No = PaymentsTypes.Pymnt_Type_ID INNER JOIN" _
                  & "  Units ON SlaveInv.Unit_Price = Units.Unit_ID INNER JOIN" _
                  & "  Company_Informations ON MasterInvoice.Company_No = Company_Informations.Comp_ID " _
                  & " WHERE   (MasterInvoice.Invoice_No = @Invoice_No) AND MasterInvoice.point_No = @point_No "
        Else
            If SalePriceType = 1 Then
                ' Price here includes the tax factor: Sell_Price × (1 + Service_Per) × (1 +
                ' Tax_Per) × (1 − Discount_Per). For example, 10 with Tax_Per 0.15 and no service
                ' or discount gives 11.5. Lines are matched on both Inv_No and POSNo, and every
                ' join is INNER, so a line whose user, customer, payment type, unit or company row
                ' is missing does not appear at all.
                sQueryText = "SELECT MasterInvoice.Invoice_No, MasterInvoice.Sell_Date, CONVERT(nvarchar(30), MasterInvoice.Sell_Time, 8) AS Sell_Time, Users.User_Full_Name, Customers.Cust_Name, MasterInvoice.Paid_Value, " _
                    & "SlaveInv.Item_Barcode,SlaveInv.Ptoducts_Desc,(SlaveInv.Item_Cost) As Item_Cost,SlaveInv.Discount_Per,SlaveInv.Tax_Per, SlaveInv.Sell_Price, SlaveInv.Qty, (SlaveInv.Qty* SlaveInv.Item_Cost) As TotalCost ," _
                    & "(((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per)) * (1 + SlaveInv.Tax_Per)) AS TotalPrice, " _
                    & "(((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per)) * (1 + SlaveInv.Tax_Per))-(SlaveInv.Qty* SlaveInv.Item_Cost) AS Profit, SlaveInv.serial, " _
                    & " PaymentsTypes.EDesc, PaymentsTypes.ADesc, Units.Unit_ADesc, SlaveInv.Service_Per , Units.Unit_EDesc, MasterInvoice.Print_copy, Company_Informations.Comp_AName, Company_Informations.Comp_EName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, " _
                    & "Company_Informations.Comp_Phone, Company_Informations.Comp_Fax, Company_Informations.Comp_Email, Company_Informations.Comp_Website,Company_Informations.Comp_Logo, Company_Informations.Comp_UnderTax," _
                    & "Company_Informations.Tax_Number, Company_Informations.Report_Header, Company_Informations.Report_Footer, Company_Informations.Service_Percent, (((SlaveInv.Sell_Price) * (1 + SlaveInv.Service_Per)) * (1 + SlaveInv.Tax_Per)) * (1 - SlaveInv.Discount_Per) AS Price," _
                  & "Customers.Cust_Phone, Customers.Cust_Address, MasterInvoice.Order_Type_No,SlaveInv.IndexRow" _
                   & " FROM   MasterInvoice INNER JOIN" _
                   & "  Users ON MasterInvoice.Cashier_No = Users.Users_ID INNER JOIN" _
                   & "  Customers ON MasterInvoice.Customer_No = Customers.Cust_ID INNER JOIN" _
                   & "  SlaveInv ON MasterInvoice.Invoice_No = SlaveInv.Inv_No AND MasterInvoice.point_No = SlaveInv.POSNo INNER JOIN" _
                   & "  PaymentsTypes ON MasterInvoice.payment_type_No = PaymentsTypes.Pymnt_Type_ID INNER JOIN" _
                   & "  Units ON SlaveInv.Unit_Price = Units.Unit_ID INNER JOIN" _
                   & "  Company_Informations ON MasterInvoice.Company_No = Company_Informations.Comp_ID " _
                   & " WHERE   (MasterInvoice.Invoice_No = @Invoice_No) AND MasterInvoice.point_No = @point_No "
            Else
                ' This tax-free text uses the same offer arithmetic but neither divides by nor
                ' multiplies by (1 + Tax_Per). Price is Sell_Price × (1 + Service_Per) × (1 −
                ' Discount_Per), so the Price example above gives 10 here instead of 11.5.
                sQueryText = "SELECT MasterInvoice.Invoice_No, MasterInvoice.Sell_Date, CONVERT(nvarchar(30), MasterInvoice.Sell_Time, 8) AS Sell_Time, Users.User_Full_Name, Customers.Cust_Name, MasterInvoice.Paid_Value, SlaveInv.Item_Barcode,SlaveInv.Ptoducts_Desc, SlaveInv.Item_Cost, SlaveInv.Discount_Per,SlaveInv.Tax_Per,SlaveInv.Sell_Price, SlaveInv.Qty, SlaveInv.Qty * SlaveInv.Item_Cost AS TotalCost," _
                             & "(((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) ) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per))) AS TotalPrice," _
                             & "(((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0))) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per))) - SlaveInv.Qty * SlaveInv.Item_Cost AS Profit, SlaveInv.serial," _
                             & " PaymentsTypes.EDesc, PaymentsTypes.ADesc, Units.Unit_ADesc, SlaveInv.Service_Per, Units.Unit_EDesc, MasterInvoice.Print_copy, Company_Informations.Comp_AName, Company_Informations.Comp_EName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone, Company_Informations.Comp_Fax, Company_Informations.Comp_Email, Company_Informations.Comp_Website, Company_Informations.Comp_Logo, Company_Informations.Comp_UnderTax," _
                             & " Company_Informations.Tax_Number, Company_Informations.Report_Header, Company_Informations.Report_Footer, Company_Informations.Service_Percent, (SlaveInv.Sell_Price * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per) AS Price," _
                  & " Customers.Cust_Phone, Customers.Cust_Address, MasterInvoice.Order_Type_No, SlaveInv.IndexRow" _
                   & " FROM   MasterInvoice INNER JOIN" _
                   & "  Users ON MasterInvoice.Cashier_No = Users.Users_ID INNER JOIN" _
                   & "  Customers ON MasterInvoice.Customer_No = Customers.Cust_ID INNER JOIN" _
                   & "  SlaveInv ON MasterInvoice.Invoice_No = SlaveInv.Inv_No AND MasterInvoice.point_No = SlaveInv.POSNo INNER JOIN" _
                   & "  PaymentsTypes ON MasterInvoice.payment_type_No = PaymentsTypes.Pymnt_Type_ID INNER JOIN" _
                   & "  Units ON SlaveInv.Unit_Price = Units.Unit_ID INNER JOIN" _
                   & "  Company_Informations ON MasterInvoice.Company_No = Company_Informations.Comp_ID " _
                   & " WHERE   (MasterInvoice.Invoice_No = @Invoice_No) AND MasterInvoice.point_No = @point_No "
            End If
        End If

        ' sConditionTax is either the text "Select All", meaning no filter, or a whole-number
        ' percentage. It is scaled to a fraction before comparison, so 15 matches a stored Tax_Per
        ' of 0.15.
        If sConditionTax <> "Select All" Then
            sQueryText = sQueryText & " AND (SlaveInv.Tax_Per = @Tax_Per) "
            Command_Object.Parameters.AddWithValue("@Tax_Per", (sConditionTax * 0.01))
        End If
        ' The sub-category and barcode filters apply only when cbxAllInvoiceStatus is True.
        ' Otherwise every line of the invoice is returned, whatever those arguments hold.
        If cbxAllInvoiceStatus Then
            ' A Sub_Cat_ID of -1 means no sub-category filter.
            If Sub_Cat_ID <> -1 Then
                sQueryText = sQueryText & " AND (SlaveInv.Sub_Cat_ID = @Sub_Cat_ID) "
                Command_Object.Parameters.AddWithValue("@Sub_Cat_ID", Sub_Cat_ID)
            End If

            ' CStr lets a numeric or string barcode be compared with the "-1" value that turns
            ' this filter off.
            If CStr(sConditionItemBarcode) <> "-1" Then
                sQueryText = sQueryText & " AND (SlaveInv.Item_Barcode = @Item_Barcode)"
                Command_Object.Parameters.AddWithValue("@Item_Barcode", sConditionItemBarcode)
            End If
        End If
        ' These two parameters are always added, because every SELECT text above ends with the
        ' invoice and point conditions.
        Command_Object.Parameters.AddWithValue("@Invoice_No", Invoice_No)
        Command_Object.Parameters.AddWithValue("@point_No", point_No)

        ' ORDER BY has to follow all the appended AND clauses, so it is attached only when the
        ' final text is assigned. Lines come out from the highest IndexRow downward.
        Command_Object.CommandText = sQueryText & " ORDER BY SlaveInv.IndexRow DESC"

        ' The timeout is 360 seconds, the same as in the other inline-query methods.
        Command_Object.CommandTimeout = 360
        Adapter_Object.SelectCommand = Command_Object

        Dim Data_Table_Object As New DataTable
        ' An exception from Fill is caught and ignored, so control leaves the function without a
        ' Return and the caller receives Nothing. The Finally block runs on both paths and
        ' disposes the command, the connection, the adapter and the table object.
        Try
            Adapter_Object.Fill(Data_Table_Object)
            Return Data_Table_Object
        Catch ex As Exception
        Finally
            Command_Object.Dispose()
            Con_String.Dispose()
            Adapter_Object.Dispose()
            Data_Table_Object.Dispose()
        End Try
    End Function
    Public Shared Function dtMasterInvoicesInformationByInvoiceNumber(ByVal Invoice_No As Object, ByVal Invoice_No2 As Object) As DataTable
        Dim Con_String As New SqlConnection(ConStr)
        Dim Command_Object As New SqlCommand
        Dim Adapter_Object As New SqlDataAdapter
        ' WHERE 1 = 1 lets each optional bound be appended starting with AND. SlaveInv is joined
        ' on Inv_No alone and none of its columns are selected, so DISTINCT collapses the per-line
        ' rows back to one row per distinct combination of header columns. Style 8 formats
        ' Sell_Time as hh:mi:ss.
        Dim sQueryText As String = "    Select DISTINCT  MasterInvoice.Cust_CarNumber, MasterInvoice.Invoice_No, MasterInvoice.Sell_Date,CONVERT(nvarchar(15), MasterInvoice.Sell_Time, 8) AS Sell_Time, Users.User_Full_Name, Customers.Cust_Name, MasterInvoice.Paid_Value,MasterInvoice.point_No,CardType,payment_type_No FROM         MasterInvoice INNER JOIN  Users ON MasterInvoice.Cashier_No = Users.Users_ID INNER JOIN  Customers ON MasterInvoice.Customer_No = Customers.Cust_ID FULL OUTER JOIN  SlaveInv ON MasterInvoice.Invoice_No = SlaveInv.Inv_No" _
                                        & " WHERE 1 = 1"

        If Invoice_No <> "" Then
            sQueryText = sQueryText & " AND (MasterInvoice.Invoice_No >= @Invoice_No) "
        End If
        ' Both branches add the same upper bound, so the clause appears whenever Invoice_No2 is
        ' non-empty, with or without a lower bound.
        If Invoice_No2 <> "" And Invoice_No = "" Then
            sQueryText = sQueryText & " AND (MasterInvoice.Invoice_No <= @Invoice_No2) "
        ElseIf Invoice_No2 <> "" Then
            sQueryText = sQueryText & " AND (MasterInvoice.Invoice_No <= @Invoice_No2) "
        End If

        Command_Object.Connection = Con_String
        Command_Object.CommandText = sQueryText
        ' Parameters are added under the same conditions as the clauses above, so a parameter
        ' exists exactly when its placeholder is in the text.
        If Invoice_No <> "" Then
            Command_Object.Parameters.AddWithValue("@Invoice_No", Invoice_No)
        End If
        If Invoice_No2 <> "" And Invoice_No = "" Then
            Command_Object.Parameters.AddWithValue("@Invoice_No2", Invoice_No2)
        ElseIf Invoice_No2 <> "" Then
            Command_Object.Parameters.AddWithValue("@Invoice_No2", Invoice_No2)
        End If
        Command_Object.CommandTimeout = 360
        Adapter_Object.SelectCommand = Command_Object
        Dim Data_Table_Object As New DataTable
        Try
            Adapter_Object.Fill(Data_Table_Object)
            Return Data_Table_Object
        Catch ex As Exception
        Finally
            Command_Object.Dispose()
            Con_String.Dispose()
            Adapter_Object.Dispose()
            Data_Table_Object.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Returns every invoice line sold between two date-time points, optionally limited to one
    ''' point and one cashier. Each row carries totals, profit, current stock and company details,
    ''' and rows are ordered by invoice number. There is no Try block here, so an unparsable date or
    ''' time, or a query failure, propagates to the caller.
    ''' </summary>
    Public Shared Function Get_ReportOfAllSalesByDate(ByVal StartDate As Object, ByVal EndDate As Object _
                                               , ByVal CasherID As Object _
                                               , ByVal Point_Number As Object, ByVal StarTime As Object, ByVal EndTime As Object) As DataTable
        Dim Con_String As New SqlConnection(ConStr)
        Dim Command_Object As New SqlCommand
        Dim Adapter_Object As New SqlDataAdapter

        Command_Object.Connection = Con_String


        Dim sQuery As String

        ' TotalPrice and Profit use the same offer and tax arithmetic as the tax-inclusive invoice
        ' report. Comp_Logo is returned only on rows numbered 1 to 49 by ROW_NUMBER over
        ' Invoice_No and is '' after that, so at most 49 rows carry the logo. P_Current_Qnty is
        ' looked up in Products by barcode: it is NULL when no product matches, and the subquery
        ' must find at most one row per barcode or SQL Server raises an error. The date window is
        ' applied to Sell_Time, not Sell_Date.
        sQuery = "SELECT     MasterInvoice.Invoice_No, MasterInvoice.Sell_Date, CONVERT(nvarchar(30), MasterInvoice.Sell_Time, 8) AS Sell_Time, Users.User_Full_Name, " _
                 & " Customers.Cust_Name, MasterInvoice.Paid_Value, SlaveInv.Qty, SlaveInv.Item_Cost, SlaveInv.Discount_Per, SlaveInv.serial, SlaveInv.Ptoducts_Desc, " _
                 & " PaymentsTypes.EDesc, PaymentsTypes.ADesc, Units.Unit_ADesc, SlaveInv.Tax_Per, SlaveInv.Service_Per, (((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per)) * (1 + SlaveInv.Tax_Per)) AS TotalPrice, Units.Unit_EDesc, SlaveInv.Sell_Price," _
                 & " MasterInvoice.Print_copy,  Company_Informations.Comp_AName, Company_Informations.Comp_EName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, " _
                 & " Company_Informations.Comp_Phone, Company_Informations.Comp_Fax, Company_Informations.Comp_Email, Company_Informations.Comp_Website, " _
                 & "   CASE WHEN   ROW_NUMBER() OVER (ORDER BY Invoice_No) < 50  THEN Comp_Logo " _
                 & " ELSE '' END AS Comp_Logo, Company_Informations.Comp_UnderTax, Company_Informations.Tax_Number, Company_Informations.Report_Header, " _
                 & " Company_Informations.Report_Footer, Company_Informations.Service_Percent, ((SlaveInv.Sell_Price * (1 + SlaveInv.Service_Per)) * (1 + SlaveInv.Tax_Per)) " _
                 & " * (1 - SlaveInv.Discount_Per) AS Price,   " _
                  & "  (SELECT     P_Current_Qnty       FROM         Products     " _
                  & " WHERE     (P_Barcode = SlaveInv.Item_Barcode)) AS P_Current_Qnty, SlaveInv.Qty * SlaveInv.Item_Cost AS TotalCost,(((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per)) * (1 + SlaveInv.Tax_Per)) - SlaveInv.Qty * SlaveInv.Item_Cost AS Profit " _
                 & " FROM         MasterInvoice INNER JOIN  " _
                 & " Users ON MasterInvoice.Cashier_No = Users.Users_ID INNER JOIN" _
                 & "  Customers ON MasterInvoice.Customer_No = Customers.Cust_ID INNER JOIN" _
                 & "  SlaveInv ON MasterInvoice.Invoice_No = SlaveInv.Inv_No AND MasterInvoice.point_No = SlaveInv.POSNo INNER JOIN" _
                 & "  PaymentsTypes ON MasterInvoice.payment_type_No = PaymentsTypes.Pymnt_Type_ID INNER JOIN" _
                 & "  Units ON SlaveInv.Unit_Price = Units.Unit_ID INNER JOIN" _
                 & "  Company_Informations ON MasterInvoice.Company_No = Company_Informations.Comp_ID " _
                 & "WHERE     (MasterInvoice.Sell_Time >= @Start_Sell_Time) AND (MasterInvoice.Sell_Time <= @End_Sell_Time)"
        ' A time that trims to ":" counts as not given. Date and time are joined with a space and
        ' parsed by Convert.ToDateTime under the current culture. A missing start time becomes
        ' 00:00 and a missing end time 23:59:59, and both bounds are inclusive, so two blank times
        ' cover whole days from StartDate to EndDate.
        If StarTime.ToString.Trim <> ":" Then
            Command_Object.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StarTime))
        Else
            Command_Object.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & "00:00"))
        End If

        If EndTime.ToString.Trim <> ":" Then
            Command_Object.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            Command_Object.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & "23:59:59"))
        End If
        ' A value of -1 for Point_Number or CasherID means all points or all cashiers. Both
        ' arguments are Object, so these comparisons are late-bound.
        If Point_Number <> -1 Then
            sQuery = sQuery & " AND (MasterInvoice.point_No = @point_No)   "
            Command_Object.Parameters.AddWithValue("@point_No", Point_Number)

        End If
        If CasherID <> -1 Then
            sQuery = sQuery & " AND (Users.Users_ID = @Users_ID)"
            Command_Object.Parameters.AddWithValue("@Users_ID", CasherID)
        End If
        ' ORDER BY is appended last, after the optional point and cashier clauses.
        Command_Object.CommandText = sQuery & " ORDER BY MasterInvoice.Invoice_No"
        Command_Object.CommandTimeout = 360
        Adapter_Object.SelectCommand = Command_Object
        Dim DataTableObject As New DataTable
        ' Fill opens and closes the connection itself. The command, connection and adapter are
        ' then released before the filled table is returned.
        Adapter_Object.Fill(DataTableObject)
        Command_Object.Dispose()
        Con_String.Dispose()
        Adapter_Object.Dispose()
        Return DataTableObject
    End Function
    ''' <summary>
    ''' Call SP_Select_InvoicesItems
    ''' </summary>
    Public Shared Function SP_Select_InvoicesItems(ByVal SalePriceType As Object, ByVal CasherID As Object _
                                                  , ByVal PointNumber As Object, ByVal FromDate As Object _
                                                  , ByVal ToDate As Object, ByVal StarTime As Object, ByVal EndTime As Object _
                                                  , ByVal CompanyIncludeTax As Object) As DataTable

        ' Runs SP_Select_InvoicesItems with @StartTime and @EndTime built from FromDate, ToDate
        ' and the optional times, using the same ":" rule and the same 00:00 and 23:59:59 defaults
        ' as Get_ReportOfAllSalesByDate. Any exception, including a date string that fails to
        ' parse, is swallowed and the function returns Nothing.
        Dim DataTableObject As New DataTable
        Try

            Dim Con_String As New SqlConnection(ConStr)
            Dim Command_Object As New SqlCommand
            Dim Adapter_Object As New SqlDataAdapter
            Command_Object.Connection = Con_String
            ' With CommandType.StoredProcedure, CommandText is taken as the procedure name.
            ' Parameters are bound by name, so @StartTime and @EndTime must match the procedure's
            ' parameter names.
            Command_Object.CommandType = CommandType.StoredProcedure
            Command_Object.CommandText = "SP_Select_InvoicesItems"
            If StarTime.ToString.Trim <> ":" Then
                Command_Object.Parameters.AddWithValue("@StartTime", Convert.ToDateTime(FromDate & " " & StarTime))
            Else
                Command_Object.Parameters.AddWithValue("@StartTime", Convert.ToDateTime(FromDate & " " & "00:00"))
            End If

            If EndTime.ToString.Trim <> ":" Then
                Command_Object.Parameters.AddWithValue("@EndTime", Convert.ToDateTime(ToDate & " " & EndTime))
            Else
                Command_Object.Parameters.AddWithValue("@EndTime", Convert.ToDateTime(ToDate & " " & "23:59:59"))
            End If

            ' The timeout is 45 seconds, much shorter than the 360 seconds used by the inline
            ' queries in this class.
            Command_Object.CommandTimeout = 45
            Adapter_Object.SelectCommand = Command_Object
            Adapter_Object.Fill(DataTableObject)
            Command_Object.Dispose()
            Con_String.Dispose()
            Adapter_Object.Dispose()
            Return DataTableObject
        Catch ex As Exception

        End Try

    End Function
End Class
