' Loads the line items of one sales invoice, joined to its header, cashier, customer, payment
' type, unit and company data, as a DataTable for receipt or report printing. Each function picks
' a base SELECT from its flags, appends optional AND filters with matching named parameters, then
' adds the ORDER BY and fills a table through a SqlDataAdapter. The base texts end inside the
' WHERE clause, so every appended filter extends that WHERE and must come before the ORDER BY.
' Neither function shares state with the other; each builds its own connection, command and
' adapter per call.
Imports System.Data.SqlClient
Imports POSBuissnes.Classes
Imports POSBuissnes.Classes.SalesReportMaker
Imports sqlH

Partial Public Class SalesReportMakerDataAcces

#Region "InvoiceSelect"


    ''' <summary>
    ''' Builds the printing query for one invoice, scoped to CompID and BranchID. KetchenReport1
    ''' selects between two SELECT texts. point_No, Sub_Cat_ID and sConditionItemBarcode use -1 to
    ''' mean no filter, and sConditionTax uses "Select All" for the same. PrinterName or ScreenNo
    ''' restricts lines to subcategories routed to a given printer or screen. All parameters are
    ''' Object, so the comparisons below are late-bound.
    ''' </summary>
    Public Shared Function dtGetSlaveInvInformation(Invoice_No As Object, sConditionTax As Object, sConditionItemBarcode As Object, cbxAllInvoiceStatus As Object, point_No As Object, PrinterName As Object, ScreenNo As Object, Sub_Cat_ID As Object, Optional KetchenReport1 As Object = 0, Optional CompID As Object = 1, Optional BranchID As Object = 1) As DataTable

        ' The adapter opens and closes this connection itself during Fill, so there is no explicit
        ' Open or Close.
        Dim Con As New SqlConnection(ConStr)
        Dim Cmd As New SqlCommand
        Dim Sda As New SqlDataAdapter

        Cmd.Connection = Con

        Dim CmdText As String
        ' The default of 0 picks the standard query; any other value picks the kitchen variant,
        ' which adds a Products join and rebuilds the line description.
        If KetchenReport1 = 0 Then


            ' Money columns apply service, then tax, then discount as multipliers. For example,
            ' Qty 2, Sell_Price 10, Service_Per 0.1, Tax_Per 0.15, Discount_Per 0.05 and Item_Cost
            ' 6 give 2*10*1.1*1.15*0.95 = 24.035 as TotalPrice, 12.0175 as Price, 12 as TotalCost
            ' and 12.035 as Profit. The INNER JOINs to Units and SubCategories drop any line whose
            ' unit or subcategory has no match. SubCategories must also match the invoice's
            ' company and branch.
            CmdText = "Select   MasterInvoice.Invoice_No, MasterInvoice.Sell_Date, CONVERT(nvarchar(30), " &
            "MasterInvoice.Sell_Time, 8) As Sell_Time, Users.User_Full_Name, " &
            " Customers.Cust_Name, MasterInvoice.Paid_Value, SlaveInv.Item_Cost, SlaveInv.Qty, " &
            "SlaveInv.Discount_Per, SlaveInv.serial, SlaveInv.Ptoducts_Desc, PaymentsTypes.EDesc, " &
            "PaymentsTypes.ADesc, Units.Unit_ADesc, SlaveInv.Tax_Per, SlaveInv.Service_Per, Units.Unit_EDesc, " &
            "SlaveInv.Sell_Price, MasterInvoice.Print_copy, Company_Informations.Comp_AName, Company_Informations.Comp_EName, " &
            "Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone, " &
            "Company_Informations.Comp_Fax, Company_Informations.Comp_Email,Company_Informations.Comp_Website, " &
            "(((SlaveInv.Qty * SlaveInv.Sell_Price) * (1 + SlaveInv.Service_Per)) * (1 + SlaveInv.Tax_Per)) * (1 - SlaveInv.Discount_Per) - SlaveInv.Qty * SlaveInv.Item_Cost As Profit, " &
                "Company_Informations.Comp_Logo, Company_Informations.Comp_UnderTax," &
            "SlaveInv.Qty * SlaveInv.Item_Cost As TotalCost, Company_Informations.Tax_Number, " &
            "Company_Informations.Report_Header, Company_Informations.Report_Footer,  " &
            "Company_Informations.Service_Percent, ((SlaveInv.Sell_Price * (1 + SlaveInv.Service_Per)) * (1 + SlaveInv.Tax_Per)) * (1 - SlaveInv.Discount_Per) As Price," &
                "SlaveInv.Item_Barcode, Customers.Cust_Phone, Customers.Cust_Address, MasterInvoice.Order_Type_No, SlaveInv.IndexRow, " &
            "(((SlaveInv.Qty * SlaveInv.Sell_Price)  * (1 + SlaveInv.Service_Per)) * (1 + SlaveInv.Tax_Per)) * (1 - SlaveInv.Discount_Per) As TotalPrice, MasterInvoice.ReturnToOrderScreen2,Users_1.User_Full_Name As DeliveryName " &
                                    "FROM MasterInvoice " & vbCrLf &
            "                            INNER JOIN Users On MasterInvoice.Cashier_No = Users.Users_ID " & vbCrLf &
            "                        and MasterInvoice.Company_No = Users.CompID and MasterInvoice.Branch_No = Users.BranchID " & vbCrLf &
            "                            INNER JOIN Customers On MasterInvoice.Customer_No = Customers.Cust_ID " & vbCrLf &
            "                        and MasterInvoice.Company_No = Customers.CompID and MasterInvoice.Branch_No = Customers.BranchID " & vbCrLf &
            "                            INNER JOIN  SlaveInv On MasterInvoice.Invoice_No = SlaveInv.Inv_No And MasterInvoice.point_No = SlaveInv.POSNo And MasterInvoice.Branch_No = SlaveInv.BranchNo " & vbCrLf &
            "                            INNER JOIN PaymentsTypes On MasterInvoice.payment_type_No = PaymentsTypes.Pymnt_Type_ID " & vbCrLf &
            "                            INNER JOIN Units On SlaveInv.Unit_Price = Units.Unit_ID " & vbCrLf &
            "                            INNER JOIN Company_Informations On MasterInvoice.Company_No = Company_Informations.Comp_ID " & vbCrLf &
            "                            INNER JOIN SubCategories On SubCategories.Sub_Cat_ID = SlaveInv.Sub_Cat_ID " & vbCrLf &
            "                        and MasterInvoice.Company_No = SubCategories.CompID and MasterInvoice.Branch_No = SubCategories.BranchID " & vbCrLf &
            "                            LEFT OUTER JOIN Users As Users_1 On MasterInvoice.Delivery_Man_No = Users_1.Users_ID  " & vbCrLf &
            "                        and MasterInvoice.Company_No = Users_1.CompID and MasterInvoice.Branch_No = Users_1.BranchID " & vbCrLf &
            "                            WHERE (MasterInvoice.Invoice_No = @Invoice_No)" & vbCrLf &
            "                            and MasterInvoice.Company_No = @CompID " & vbCrLf &
            "                            and MasterInvoice.Branch_No = @BranchID  "
        Else

            ' This text selects the same columns as the standard query except Item_Barcode. It
            ' also replaces Ptoducts_Desc with Products.P_EDesc plus the text after the first
            ' hyphen of the stored description, or '-' when there is no hyphen. For example,
            ' "Burger-Large" has length 12 and its hyphen at position 7, so RIGHT keeps the last 5
            ' characters and the result is P_EDesc + " Large". The INNER JOIN to Products requires
            ' a product with the same subcategory, barcode, company and branch; without one, the
            ' line is dropped.
            CmdText = " Select dbo.MasterInvoice.Invoice_No, dbo.MasterInvoice.Sell_Date, CONVERT(nvarchar(30), dbo.MasterInvoice.Sell_Time, 8) As Sell_Time, dbo.Users.User_Full_Name, " &
                     "dbo.Customers.Cust_Name, dbo.MasterInvoice.Paid_Value, dbo.SlaveInv.Item_Cost, dbo.SlaveInv.Qty, dbo.SlaveInv.Discount_Per, " &
                     "dbo.SlaveInv.serial, dbo.PaymentsTypes.EDesc, dbo.PaymentsTypes.ADesc, dbo.Units.Unit_ADesc, dbo.SlaveInv.Tax_Per, " &
                     "dbo.SlaveInv.Service_Per, dbo.Units.Unit_EDesc, dbo.SlaveInv.Sell_Price, dbo.MasterInvoice.Print_copy, " &
                     " dbo.Company_Informations.Comp_AName, dbo.Company_Informations.Comp_EName, dbo.Company_Informations.Comp_ShortName, dbo.Company_Informations.Comp_Address, dbo.Company_Informations.Comp_Phone, " &
                     "dbo.Company_Informations.Comp_Fax, dbo.Company_Informations.Comp_Email, dbo.Company_Informations.Comp_Website, " &
                     " (((dbo.SlaveInv.Qty * dbo.SlaveInv.Sell_Price) * (1 + dbo.SlaveInv.Service_Per)) * (1 + dbo.SlaveInv.Tax_Per)) * (1 - dbo.SlaveInv.Discount_Per) " &
                     "     - dbo.SlaveInv.Qty * dbo.SlaveInv.Item_Cost As Profit, dbo.Company_Informations.Comp_Logo, dbo.Company_Informations.Comp_UnderTax, " &
                     "   dbo.SlaveInv.Qty * dbo.SlaveInv.Item_Cost As TotalCost, dbo.Company_Informations.Tax_Number, dbo.Company_Informations.Report_Header, dbo.Company_Informations.Report_Footer, " &
                     "   dbo.Company_Informations.Service_Percent, ((dbo.SlaveInv.Sell_Price * (1 + dbo.SlaveInv.Service_Per)) * (1 + dbo.SlaveInv.Tax_Per)) * (1 - dbo.SlaveInv.Discount_Per) As Price, " &
                     " dbo.Customers.Cust_Phone, dbo.Customers.Cust_Address, dbo.MasterInvoice.Order_Type_No, dbo.SlaveInv.IndexRow, (((dbo.SlaveInv.Qty * dbo.SlaveInv.Sell_Price) " &
                     " * (1 + dbo.SlaveInv.Service_Per)) * (1 + dbo.SlaveInv.Tax_Per)) * (1 - dbo.SlaveInv.Discount_Per) As TotalPrice, dbo.MasterInvoice.ReturnToOrderScreen2, " &
                     " Users_1.User_Full_Name As DeliveryName,dbo.Products.P_EDesc  + ' ' + case charindex('-',SlaveInv.Ptoducts_Desc,1) when  0 " &
                     "then '-' else (right(SlaveInv.Ptoducts_Desc, len(SlaveInv.Ptoducts_Desc)-charindex('-',SlaveInv.Ptoducts_Desc,1))) " &
                     "end as 'Ptoducts_Desc'  FROM dbo.MasterInvoice " & vbCrLf &
                     "            INNER JOIN  dbo.Users ON dbo.MasterInvoice.Cashier_No = dbo.Users.Users_ID " & vbCrLf &
                     "            and Users.CompID = MasterInvoice.Company_No and Users.BranchID = MasterInvoice.Branch_No" & vbCrLf &
                     "            INNER JOIN  dbo.Customers ON dbo.MasterInvoice.Customer_No = dbo.Customers.Cust_ID " & vbCrLf &
                     "            and Customers.CompID = MasterInvoice.Company_No and Customers.BranchID = MasterInvoice.Branch_No" & vbCrLf &
                     "            INNER JOIN  dbo.SlaveInv ON dbo.MasterInvoice.Invoice_No = dbo.SlaveInv.Inv_No AND dbo.MasterInvoice.point_No = dbo.SlaveInv.POSNo AND dbo.MasterInvoice.Branch_No = dbo.SlaveInv.BranchNo " & vbCrLf &
                     "            INNER JOIN  dbo.PaymentsTypes ON dbo.MasterInvoice.payment_type_No = dbo.PaymentsTypes.Pymnt_Type_ID" & vbCrLf &
                     "            INNER JOIN  dbo.Units ON dbo.SlaveInv.Unit_Price = dbo.Units.Unit_ID " & vbCrLf &
                     "            INNER JOIN  dbo.Company_Informations ON dbo.MasterInvoice.Company_No = dbo.Company_Informations.Comp_ID " & vbCrLf &
                     "            INNER JOIN  dbo.SubCategories ON dbo.SubCategories.Sub_Cat_ID = dbo.SlaveInv.Sub_Cat_ID " & vbCrLf &
                     "            and SubCategories.CompID = MasterInvoice.Company_No and SubCategories.BranchID = MasterInvoice.Branch_No" & vbCrLf &
                     "            INNER JOIN  dbo.Products ON dbo.SubCategories.Sub_Cat_ID = dbo.Products.P_SubCat_No " & vbCrLf &
                     "            AND dbo.SlaveInv.Item_Barcode = dbo.Products.P_Barcode " & vbCrLf &
                     "            and Products.CompID = MasterInvoice.Company_No and Products.BranchID = MasterInvoice.Branch_No " & vbCrLf &
                     "            LEFT OUTER JOIN  dbo.Users AS Users_1 ON dbo.MasterInvoice.Delivery_Man_No = Users_1.Users_ID " & vbCrLf &
                     "            and Users_1.CompID = MasterInvoice.Company_No and Users_1.BranchID = MasterInvoice.Branch_No " & vbCrLf &
                     "            WHERE(dbo.MasterInvoice.Invoice_No =@Invoice_No)  " & vbCrLf &
                     "            and MasterInvoice.Company_No = @CompID " & vbCrLf &
                     "            and MasterInvoice.Branch_No = @BranchID  "

        End If
        ' Named parameters are matched by name, so the order of these calls does not matter. Each
        ' @name in the final text still needs its own AddWithValue.
        Cmd.Parameters.AddWithValue("@CompID", CompID)
        Cmd.Parameters.AddWithValue("@BranchID", BranchID)

        ' Each appended clause starts with AND and follows the base text's trailing spaces or a
        ' closing parenthesis, so it continues the existing WHERE.
        If point_No <> -1 Then
            CmdText &= "AND (MasterInvoice.point_No = @point_No)"
            Cmd.Parameters.AddWithValue("@point_No", point_No)
        End If

        If sConditionTax <> "Select All" Then
            CmdText &= "AND (SlaveInv.Tax_Per = @Tax_Per) "
            ' The tax filter arrives as a whole percentage and is stored as a fraction, so "15"
            ' becomes 0.15 to compare with Tax_Per.
            Cmd.Parameters.AddWithValue("@Tax_Per", sConditionTax * 0.01)
        End If

        ' The subcategory and barcode filters take effect only when this flag is true; otherwise
        ' both values are ignored.
        If cbxAllInvoiceStatus Then
            If Sub_Cat_ID <> -1 Then
                CmdText &= " AND (SlaveInv.Sub_Cat_ID = @Sub_Cat_ID) "
                Cmd.Parameters.AddWithValue("@Sub_Cat_ID", Sub_Cat_ID)

            End If
            ' Here the barcode sentinel is the string "-1", not the number -1.
            If sConditionItemBarcode <> "-1" Then
                CmdText &= "AND (SlaveInv.Item_Barcode = @Item_Barcode) "
                Cmd.Parameters.AddWithValue("@Item_Barcode", sConditionItemBarcode)
            End If
        End If
        ' PrinterName takes precedence over ScreenNo. If a printer name is given, the screen
        ' filter is never added, so at most one of the two routing filters applies.
        If PrinterName <> "" Then
            CmdText &= "AND (SubCategories.Sub_Cat_Printer = @PrinterName) "
            Cmd.Parameters.AddWithValue("@PrinterName", PrinterName)
        Else
            ' ScreenNo is matched against Secondary_Printer, so a screen filter selects lines
            ' whose subcategory's secondary target equals this value.
            If ScreenNo <> "" Then
                CmdText &= "AND (SubCategories.Secondary_Printer = @ScreenNo) "
                Cmd.Parameters.AddWithValue("@ScreenNo", ScreenNo)
            End If
        End If
        ' The invoice number is bound last, but it is already used in the base WHERE of both
        ' SELECT texts.
        Cmd.Parameters.AddWithValue("@Invoice_No", Invoice_No)
        ' ORDER BY goes on after every filter because it must follow the WHERE clause; lines come
        ' out with the highest IndexRow first.
        Cmd.CommandText = CmdText & " ORDER BY SlaveInv.IndexRow DESC"
        ' The timeout is 360 seconds, so a slow query waits up to six minutes before failing.
        Cmd.CommandTimeout = 360

        Sda.SelectCommand = Cmd
        Dim Dt As New DataTable
        ' The Catch block is empty, so any SQL or conversion error leaves the function without a
        ' Return and it yields Nothing. Callers must treat Nothing as a failed load.
        Try
            Sda.Fill(Dt)
            Return Dt
        Catch ex As Exception
        Finally
            ' Finally runs on both the success and failure paths, after the Return value has been
            ' captured.
            Cmd.Dispose()
            Con.Dispose()
            Sda.Dispose()
            Dt.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Report version of the invoice query. It always filters by point_No, has no SubCategories
    ''' join and no printer or screen routing, and joins Customers on company only. Units is a LEFT
    ''' JOIN here, so lines without a matching unit are kept with null unit descriptions. WithTax
    ''' and SalePriceType decide whether tax enters TotalPrice, Profit and Price. Untyped parameters
    ''' are Object.
    ''' </summary>
    Public Shared Function dtGetSlaveInvInformationRpt(Invoice_No, sConditionTax, sConditionItemBarcode, cbxAllInvoiceStatus, WithTax, SalePriceType, point_No, Sub_Cat_ID, CompID, BranchNo) As DataTable

        Dim Con As New SqlConnection(ConStr)
        Dim Cmd As New SqlCommand
        Dim Sda As New SqlDataAdapter

        Cmd.Connection = Con

        Dim CmdText As String

        ' WithTax = False and WithTax with SalePriceType 1 produce SELECT texts with the same
        ' columns, formulas and joins. Only WithTax with any other SalePriceType drops tax from
        ' the money columns.
        If WithTax = False Then

            ' TotalPrice prices offer bundles separately. A bundle count is CONVERT(INT, Qty /
            ' OfferQty); the remaining units use Sell_Price and each bundle uses OfferPrice. For
            ' example, Qty 5, OfferQty 2, OfferPrice 15 and Sell_Price 10 give 2 bundles and 1
            ' single unit, so 10 + 30 = 40. This sum is divided by (1 + Tax_Per), scaled by
            ' service and discount, then multiplied back by (1 + Tax_Per). With Service_Per 0.1
            ' and Tax_Per 0.15 that is 40/1.15*1.1*1.15 = 44. A null or zero OfferQty uses divisor
            ' 1 and a bundle count of 0, which avoids division by zero and prices every unit at
            ' Sell_Price.
            CmdText = "SELECT MasterInvoice.Invoice_No, MasterInvoice.Sell_Date, CONVERT(nvarchar(30), MasterInvoice.Sell_Time, 8) AS Sell_Time, Users.User_Full_Name," &
            "Customers.Cust_Name, MasterInvoice.Paid_Value, SlaveInv.Item_Barcode, SlaveInv.Ptoducts_Desc,(SlaveInv.Item_Cost) As Item_Cost, SlaveInv.Discount_Per, " &
            "SlaveInv.Tax_Per,SlaveInv.Sell_Price, SlaveInv.Qty,(SlaveInv.Qty* SlaveInv.Item_Cost) As TotalCost , " &
            "(((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) " &
            "WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) " &
            "WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) " &
            "* ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per)) * (1 + SlaveInv.Tax_Per)) AS TotalPrice," &
            "(((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 " &
            "THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 " &
            "ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * " &
            "ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per)) * (1 + SlaveInv.Tax_Per))-(SlaveInv.Qty* SlaveInv.Item_Cost) " &
                "AS Profit,SlaveInv.serial, PaymentsTypes.EDesc, PaymentsTypes.ADesc, Units.Unit_ADesc, SlaveInv.Service_Per, Units.Unit_EDesc, MasterInvoice.Print_copy," &
            "Company_Informations.Comp_AName, Company_Informations.Comp_EName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address," &
                "Company_Informations.Comp_Phone, Company_Informations.Comp_Fax, Company_Informations.Comp_Email, Company_Informations.Comp_Website," &
                "Company_Informations.Comp_Logo, Company_Informations.Comp_UnderTax,Company_Informations.Tax_Number, Company_Informations.Report_Header," &
                "Company_Informations.Report_Footer, Company_Informations.Service_Percent, (((SlaveInv.Sell_Price) * (1 + SlaveInv.Service_Per)) " &
                " * (1 + SlaveInv.Tax_Per)) * (1 - SlaveInv.Discount_Per) AS Price, Customers.Cust_Phone, Customers.Cust_Address, MasterInvoice.Order_Type_No,SlaveInv.IndexRow FROM MasterInvoice INNER JOIN " &
                " Users ON MasterInvoice.Cashier_No = Users.Users_ID and MasterInvoice.Company_No =Users.CompID and  MasterInvoice.Branch_No =Users.BranchID INNER JOIN " &
                " Customers ON MasterInvoice.Customer_No = Customers.Cust_ID  and MasterInvoice.Company_No =Customers.CompID  " & vbCrLf &
                " INNER JOIN  SlaveInv ON MasterInvoice.Invoice_No = SlaveInv.Inv_No AND MasterInvoice.point_No = SlaveInv.POSNo and " &
                "MasterInvoice.Branch_No = SlaveInv.BranchNo INNER JOIN " &
                " PaymentsTypes ON MasterInvoice.payment_type_No = PaymentsTypes.Pymnt_Type_ID left JOIN " &
                " Units ON SlaveInv.Unit_Price = Units.Unit_ID INNER JOIN  Company_Informations ON MasterInvoice.Company_No = Company_Informations.Comp_ID " &
                " WHERE (MasterInvoice.Invoice_No = @Invoice_No) AND MasterInvoice.point_No = @point_No " & vbCrLf &
                "                                and   MasterInvoice.Company_No = @CompID and ( MasterInvoice.Branch_No = @BranchNo ) "
        Else


            ' SalePriceType 1 keeps the tax-inclusive formulas; any other value takes the tax-free
            ' text below.
            If SalePriceType = 1 Then

                CmdText = "SELECT MasterInvoice.Invoice_No, MasterInvoice.Sell_Date, CONVERT(nvarchar(30), MasterInvoice.Sell_Time, 8) AS Sell_Time, Users.User_Full_Name, Customers.Cust_Name, " &
                      "MasterInvoice.Paid_Value, SlaveInv.Item_Barcode,SlaveInv.Ptoducts_Desc,(SlaveInv.Item_Cost) As Item_Cost,SlaveInv.Discount_Per,SlaveInv.Tax_Per, " &
                     "SlaveInv.Sell_Price, SlaveInv.Qty, (SlaveInv.Qty* SlaveInv.Item_Cost) As TotalCost ,(((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / " &
                     "CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 " &
                     "ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) " &
                     "/ (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per)) * (1 + SlaveInv.Tax_Per)) AS TotalPrice, " &
                       "(((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) " &
                     "* SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 " &
                     "ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per)) " &
                     "* (1 + SlaveInv.Tax_Per))-(SlaveInv.Qty* SlaveInv.Item_Cost) AS Profit, SlaveInv.serial,  PaymentsTypes.EDesc, PaymentsTypes.ADesc, Units.Unit_ADesc, SlaveInv.Service_Per " &
                     ", Units.Unit_EDesc, MasterInvoice.Print_copy, Company_Informations.Comp_AName, Company_Informations.Comp_EName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, " &
                     "Company_Informations.Comp_Phone, Company_Informations.Comp_Fax, Company_Informations.Comp_Email, Company_Informations.Comp_Website,Company_Informations.Comp_Logo, Company_Informations.Comp_UnderTax," &
                     "Company_Informations.Tax_Number, Company_Informations.Report_Header, Company_Informations.Report_Footer, Company_Informations.Service_Percent, (((SlaveInv.Sell_Price) * (1 + SlaveInv.Service_Per)) " &
                     "* (1 + SlaveInv.Tax_Per)) * (1 - SlaveInv.Discount_Per) AS Price,Customers.Cust_Phone, Customers.Cust_Address, MasterInvoice.Order_Type_No,SlaveInv.IndexRow FROM   MasterInvoice INNER JOIN " &
                     " Users ON MasterInvoice.Cashier_No = Users.Users_ID and MasterInvoice.Company_No =Users.CompID and  MasterInvoice.Branch_No =Users.BranchID INNER JOIN " &
                     " Customers ON MasterInvoice.Customer_No = Customers.Cust_ID and MasterInvoice.Company_No =Customers.CompID  " & vbCrLf & " INNER JOIN  SlaveInv ON " &
                     "MasterInvoice.Invoice_No = SlaveInv.Inv_No AND MasterInvoice.point_No = SlaveInv.POSNo AND MasterInvoice.Branch_No = SlaveInv.BranchNo INNER JOIN " &
                     " PaymentsTypes ON MasterInvoice.payment_type_No = PaymentsTypes.Pymnt_Type_ID left JOIN  Units ON SlaveInv.Unit_Price = Units.Unit_ID INNER JOIN " &
                     " Company_Informations ON MasterInvoice.Company_No = Company_Informations.Comp_ID  WHERE   (MasterInvoice.Invoice_No = @Invoice_No) AND MasterInvoice.point_No = @point_No" & vbCrLf &
                       "and   MasterInvoice.Company_No = @CompID and ( MasterInvoice.Branch_No = @BranchNo )  "
            Else


                ' This text removes both the division and the multiplication by (1 + Tax_Per) in
                ' TotalPrice and Profit, and leaves the tax factor out of Price. For example,
                ' Sell_Price 10, Service_Per 0.1 and Discount_Per 0.05 give Price 10.45 here,
                ' versus 12.0175 with Tax_Per 0.15 in the tax branch. Tax_Per is still returned as
                ' a column.
                CmdText = "SELECT MasterInvoice.Invoice_No, MasterInvoice.Sell_Date, CONVERT(nvarchar(30), MasterInvoice.Sell_Time, 8) AS Sell_Time, Users.User_Full_Name, Customers.Cust_Name, " &
                     "MasterInvoice.Paid_Value, SlaveInv.Item_Barcode,SlaveInv.Ptoducts_Desc, SlaveInv.Item_Cost, SlaveInv.Discount_Per,SlaveInv.Tax_Per,SlaveInv.Sell_Price, SlaveInv.Qty, " &
                     "SlaveInv.Qty * SlaveInv.Item_Cost AS TotalCost,(((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) " &
                     "WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / " &
                     "CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) ) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per))) AS TotalPrice," &
                     "(((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) " &
                     "* SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 " &
                     "ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0))) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per))) - SlaveInv.Qty " &
                     "* SlaveInv.Item_Cost AS Profit, SlaveInv.serial, PaymentsTypes.EDesc, PaymentsTypes.ADesc, Units.Unit_ADesc, SlaveInv.Service_Per, Units.Unit_EDesc, MasterInvoice.Print_copy, Company_Informations.Comp_AName, " &
                     "Company_Informations.Comp_EName, Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone, Company_Informations.Comp_Fax, Company_Informations.Comp_Email, " &
                     "Company_Informations.Comp_Website, Company_Informations.Comp_Logo, Company_Informations.Comp_UnderTax, Company_Informations.Tax_Number, Company_Informations.Report_Header, " &
                     "Company_Informations.Report_Footer, Company_Informations.Service_Percent, (SlaveInv.Sell_Price * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per) AS Price, Customers.Cust_Phone, " &
                     "Customers.Cust_Address, MasterInvoice.Order_Type_No, SlaveInv.IndexRow FROM   MasterInvoice INNER JOIN  Users ON MasterInvoice.Cashier_No = Users.Users_ID and MasterInvoice.Company_No =Users.CompID and  MasterInvoice.Branch_No =Users.BranchID " &
                     "INNER JOIN  Customers ON MasterInvoice.Customer_No = Customers.Cust_ID and MasterInvoice.Company_No =Customers.CompID " & vbCrLf & " INNER JOIN  SlaveInv ON MasterInvoice.Invoice_No = SlaveInv.Inv_No AND " &
                     "MasterInvoice.point_No = SlaveInv.POSNo AND MasterInvoice.Branch_No = SlaveInv.BranchNo INNER JOIN  PaymentsTypes ON MasterInvoice.payment_type_No = PaymentsTypes.Pymnt_Type_ID left JOIN " &
                     " Units ON SlaveInv.Unit_Price = Units.Unit_ID INNER JOIN  Company_Informations ON MasterInvoice.Company_No = Company_Informations.Comp_ID  WHERE   (MasterInvoice.Invoice_No = @Invoice_No) AND MasterInvoice.point_No = @point_No" & vbCrLf &
                     "and   MasterInvoice.Company_No = @CompID and ( MasterInvoice.Branch_No = @BranchNo ) "
            End If

        End If
        ' The parameter names here are @CompID and @BranchNo, which match the placeholders in
        ' these three texts rather than the @BranchID used by the other function.
        Cmd.Parameters.AddWithValue("@CompID", CompID)

        Cmd.Parameters.AddWithValue("@BranchNo", BranchNo)

        ' As in the other function, the percentage string is scaled to a fraction, so "5" filters
        ' Tax_Per = 0.05. The leading space keeps this clause apart from the base text.
        If sConditionTax <> "Select All" Then
            CmdText &= " AND (SlaveInv.Tax_Per = @Tax_Per) "
            Cmd.Parameters.AddWithValue("@Tax_Per", sConditionTax * 0.01)
        End If

        ' Subcategory and barcode filters apply only when this flag is true. Here Sub_Cat_ID
        ' filters SlaveInv directly, because there is no SubCategories join.
        If cbxAllInvoiceStatus Then
            If Sub_Cat_ID <> -1 Then
                CmdText &= " AND (SlaveInv.Sub_Cat_ID = @Sub_Cat_ID) "
                Cmd.Parameters.AddWithValue("@Sub_Cat_ID", Sub_Cat_ID)

            End If
            ' And evaluates both sides. When the barcode is Nothing, the late-bound <> treats it
            ' as an empty string and returns True, but IsNot Nothing is False, so no barcode
            ' filter is added.
            If sConditionItemBarcode <> "-1" And sConditionItemBarcode IsNot Nothing Then
                CmdText &= " AND (SlaveInv.Item_Barcode = @Item_Barcode)"
                Cmd.Parameters.AddWithValue("@Item_Barcode", sConditionItemBarcode)
            End If
        End If
        ' @point_No is always bound here because every base text uses it; there is no -1 sentinel
        ' in this function.
        Cmd.Parameters.AddWithValue("@Invoice_No", Invoice_No)
        Cmd.Parameters.AddWithValue("@point_No", point_No)
        ' The ORDER BY is appended last, after all WHERE additions, and sorts lines by descending
        ' IndexRow.
        Cmd.CommandText = CmdText & " ORDER BY SlaveInv.IndexRow DESC"
        Cmd.CommandTimeout = 360

        Sda.SelectCommand = Cmd
        Dim Dt As New DataTable
        ' The empty Catch makes a failed Fill return Nothing, and Finally disposes the command,
        ' connection, adapter and table on both paths.
        Try
            Sda.Fill(Dt)
            Return Dt
        Catch ex As Exception
        Finally
            Cmd.Dispose()
            Con.Dispose()
            Sda.Dispose()
            Dt.Dispose()
        End Try

    End Function

#End Region

End Class
