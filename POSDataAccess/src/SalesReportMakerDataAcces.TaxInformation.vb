' Builds and runs the per-line sales query used for invoice printouts and tax reports. It returns
' a DataTable with one row per sold line, joined to its invoice, cashier, customer, company,
' payment type and optional delivery user. One of three SELECT texts is chosen. A plain one is
' used when the company does not include tax. Otherwise one of two Products-joined variants is
' used, picked by whether Offer.SelectActiveSaleOfferForPrinting finds an active offer for the
' invoice. Company and branch filter every run, while a date-time range and an invoice plus point
' number are added only when their arguments are given, and a SqlDataAdapter fills a new table
' before the command, connection and adapter are disposed.
Imports POSBuissnes
Imports System.Data.SqlClient

Partial Public Class SalesReportMakerDataAcces

    ''' <summary>
    ''' Parameters are untyped, so they arrive as Object and are compared and converted late-bound.
    ''' An InvoiceID of -1 means no invoice filter, and a date whose string form has three
    ''' characters or fewer means no bound on that side. Rate columns are used as fractions, so a
    ''' Tax_Per of 0.15 scales by 1.15. Returns the filled table, or Nothing when the fill throws.
    ''' </summary>
    Public Shared Function GetAllInformationAboutTax(CompID, BranchID, InvoiceID, StartDate, EndDate, StarTime, EndTime, point_No, CompanyIncludeTax) As System.Data.DataTable
        Dim DT As System.Data.DataTable
        ' ConStr(False) supplies the connection string. The connection is not opened here, because
        ' SqlDataAdapter.Fill opens a closed connection itself and closes it again afterwards.
        Dim SqlConnection1 As New System.Data.SqlClient.SqlConnection(ConStr(False))
        Dim Command As New SqlCommand
        Dim DataAdapter As New SqlDataAdapter
        Dim SqlString As String
        Command.Connection = SqlConnection1
        ' Collects the optional date and invoice conditions without a leading WHERE. Its length is
        ' tested later to decide whether an And prefix is needed and whether any condition exists,
        ' so it must start empty.
        Dim whereClause As String = ""
        ' False selects the plain query below. In it, TotalPriceWithOutTax divides the offer-aware
        ' gross by 1 + Tax_Per and then applies service and discount, TotalPrice multiplies that
        ' back by 1 + Tax_Per, and TotalTax is their difference. With a gross of 60, Tax_Per 0.15
        ' and no service or discount, these come to about 52.17, 60 and 7.83. Any other value goes
        ' through the offer lookup instead.
        If CompanyIncludeTax = False Then
            ' Offer quantities are split into full bundles and loose units: bundles = CONVERT(INT,
            ' Qty / OfferQty) and loose = Qty - OfferQty * bundles. Loose units cost Sell_Price
            ' and each bundle costs OfferPrice. For example, Qty 7, OfferQty 3, Sell_Price 10 and
            ' OfferPrice 25 give 2 bundles and 1 loose unit, so the gross is 10 + 50 = 60. A null
            ' or zero OfferQty makes the CASE divide by 1 and sets the bundle count to 0, leaving
            ' Qty * Sell_Price with no division by zero.
            SqlString = " Select MasterInvoice.Invoice_No, MasterInvoice.Sell_Date,MasterInvoice.Qr_Code, CONVERT(nvarchar(30), MasterInvoice.Sell_Time, 8) As Sell_Time, Users.User_Full_Name, " &
                        " Customers.Cust_Name, MasterInvoice.Paid_Value,SlaveInv.Item_Cost, SlaveInv.Discount_Per, SlaveInv.Tax_Per, SlaveInv.Service_Per, SlaveInv.Sell_Price, " &
                        " ((SlaveInv.Sell_Price * (1 + SlaveInv.Service_Per)) * (1 + SlaveInv.Tax_Per)) * (1 - SlaveInv.Discount_Per) As Price, SlaveInv.Qty, " &
                        "((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / Case ISNULL(SlaveInv.OfferQty, 0) When 0 Then 1 Else SlaveInv.OfferQty End)) " &
                        " * SlaveInv.Sell_Price + ((Case ISNULL(SlaveInv.OfferQty, 0) When 0 Then 0 Else CONVERT(INT, (SlaveInv.Qty / Case ISNULL(SlaveInv.OfferQty, 0) When 0 Then 1 Else SlaveInv.OfferQty End)) End) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) " &
                        " * (1 - SlaveInv.Discount_Per)) * (1 + SlaveInv.Tax_Per) As TotalPrice, " &
                        "(((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT,SlaveInv.Qty / Case ISNULL(SlaveInv.OfferQty, 0) When 0 Then 1 Else SlaveInv.OfferQty End)) * SlaveInv.Sell_Price + ((Case ISNULL(SlaveInv.OfferQty, 0) " &
                        " When 0 Then 0 Else CONVERT(INT, (SlaveInv.Qty / Case ISNULL(SlaveInv.OfferQty, 0) When 0 Then 1 Else SlaveInv.OfferQty End)) End) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) " &
                        "* (1 - SlaveInv.Discount_Per) As TotalPriceWithOutTax, " &
                        " ((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / Case ISNULL(SlaveInv.OfferQty, 0) When 0 Then 1 Else SlaveInv.OfferQty End)) * SlaveInv.Sell_Price + ((Case ISNULL(SlaveInv.OfferQty, 0) " &
                        "When 0 Then 0 Else CONVERT(INT, (SlaveInv.Qty / Case ISNULL(SlaveInv.OfferQty, 0)  When 0 Then 1 Else SlaveInv.OfferQty End)) End) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per)) " &
                        "* (1 + SlaveInv.Tax_Per) - (((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / Case ISNULL(SlaveInv.OfferQty, 0) " &
                        " When 0 Then 1 Else SlaveInv.OfferQty End)) * SlaveInv.Sell_Price + ((Case ISNULL(SlaveInv.OfferQty, 0) When 0 Then 0 Else CONVERT(INT, (SlaveInv.Qty / " &
                        "Case ISNULL(SlaveInv.OfferQty, 0) When 0 Then 1 Else SlaveInv.OfferQty End)) End) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) " &
                        "* (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per) As TotalTax, " &
                        " ((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / Case ISNULL(SlaveInv.OfferQty, 0) When 0 Then 1 Else SlaveInv.OfferQty End)) " &
                        "* (SlaveInv.Sell_Price * (SlaveInv.Tax_Per + 1)) + " &
                        "((Case ISNULL(SlaveInv.OfferQty, 0) When 0 Then 0 Else CONVERT(INT, (SlaveInv.Qty / Case ISNULL(SlaveInv.OfferQty, 0) When 0 Then 1 Else SlaveInv.OfferQty End)) End) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) " &
                        " * SlaveInv.Discount_Per As TotalDiscount, " &
                        "(SlaveInv.Qty * SlaveInv.Service_Per) * (SlaveInv.Sell_Price - SlaveInv.Sell_Price * SlaveInv.Discount_Per) As TotalServices, SlaveInv.Ptoducts_Desc, Company_Informations.Comp_EName, " &
                        "Company_Informations.Comp_AName, Company_Informations.Comp_Address, (SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / Case ISNULL(SlaveInv.OfferQty, 0) When 0 Then 1 Else SlaveInv.OfferQty End)) " &
                        " * SlaveInv.Sell_Price + ((Case ISNULL(SlaveInv.OfferQty, 0) When 0 Then 0 Else CONVERT(INT, (SlaveInv.Qty / Case ISNULL(SlaveInv.OfferQty, 0) When 0 Then 1 Else SlaveInv.OfferQty End)) End) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1) As TotalPriceBeforeOperation, " &
                        " Company_Informations.Comp_Phone, Company_Informations.Comp_Website, MasterInvoice.Payment_Value, Company_Informations.Comp_ShortName, " &
                        "Company_Informations.Comp_Email, Company_Informations.Tax_Number, Company_Informations.Report_Header, Company_Informations.Report_Footer, " &
                        " Company_Informations.Service_Percent As Service_PercentOfComp, PaymentsTypes.EDesc As PaymentType_EDesc, PaymentsTypes.ADesc As PaymentType_ADesc, MasterInvoice.point_No, " &
                        "((SlaveInv.Sell_Price * (1 + SlaveInv.Service_Per)) * (1 + SlaveInv.Tax_Per)) " &
                        " * (1 - SlaveInv.Discount_Per) As Price, SlaveInv.Item_Barcode, Customers.Cust_Phone, Customers.Cust_Address, MasterInvoice.Order_Type_No, SlaveInv.IndexRow, Company_Informations.Comp_Logo, Company_Informations.Comp_UnderTax, MasterInvoice.Customer_No, MasterInvoice.payment_type_No, " &
                        " Users_1.User_Full_Name As DriverName , TransctionnID ,isnull(Customers.PointsCard,'') as PointsCard,Customers.Cust_ID," &
                        "ISNULL((SELECT Unit_ADesc FROM Units WHERE Unit_ID = SlaveInv. Unit_Price ), '') as UnitName " & vbCrLf &
                        "FROM MasterInvoice " & vbCrLf &
                        "INNER JOIN Users On MasterInvoice.Cashier_No = Users.Users_ID and MasterInvoice.Company_No=Users.CompID and MasterInvoice.Branch_No=Users.BranchID" & vbCrLf &
                        "INNER JOIN SlaveInv On MasterInvoice.Invoice_No = SlaveInv.Inv_No And MasterInvoice.Branch_No = SlaveInv.BranchNo " & vbCrLf &
                        "INNER JOIN Customers On MasterInvoice.Customer_No = Customers.Cust_ID  and MasterInvoice.Company_No=Customers.CompID " & vbCrLf &
                        "INNER JOIN Company_Informations   On MasterInvoice.Company_No = Company_Informations.Comp_ID " & vbCrLf &
                        "INNER JOIN PaymentsTypes On MasterInvoice.payment_type_No = PaymentsTypes.Pymnt_Type_ID" & vbCrLf &
                        "LEFT OUTER JOIN Users As Users_1 On MasterInvoice.Delivery_Man_No = Users_1.Users_ID  and MasterInvoice.Company_No=Users_1.CompID and MasterInvoice.Branch_No=Users_1.BranchID "

        Else
            ' Holds the offer lookup result. Only its row count is read, and it decides which of
            ' the two tax-including SELECT texts is used.
            Dim ActiveSaleOffer As New DataTable
            Try
                ' Looks up an offer for this invoice, company and branch. If anything in this
                ' block throws, the message goes to debug output and the exception is not
                ' rethrown.
                ActiveSaleOffer = Offer.SelectActiveSaleOfferForPrinting(InvoiceID, CompID, BranchID)
                ' A non-empty result selects the offer query, which prices lines from
                ' Products.P_Price1 and P_Price2. An empty result selects the query that also
                ' breaks out split payments.
                If ActiveSaleOffer.Rows.Count <> 0 Then
                    ' Here TotalPrice is Qty * Products.P_Price2 scaled by (1 + Service_Per), (1 +
                    ' Tax_Per) and (1 - Discount_Per). DefrencePrice is the same product at
                    ' P_Price1 minus TotalPrice, so Qty 2, P_Price1 12, P_Price2 10 and all rates
                    ' 0 give 24 - 20 = 4. Products joins on SlaveInv.Item_Barcode = P_ID,
                    ' Customers also matches on branch, and DriverDispatch matches on the order
                    ' number alone.
                    SqlString = " Select  MasterInvoice.Invoice_No, MasterInvoice.Sell_Date, CONVERT(nvarchar(30), MasterInvoice.Sell_Time, 8) As Sell_Time, Users.User_Full_Name, Customers.Cust_Name, " &
                           " MasterInvoice.Paid_Value,MasterInvoice.QR_Code, SlaveInv.Item_Cost, SlaveInv.Discount_Per, SlaveInv.Tax_Per, " &
                           " SlaveInv.Service_Per, SlaveInv.Sell_Price, ((SlaveInv.Sell_Price * (1 + SlaveInv.Service_Per))  " &
                           " * (1 + SlaveInv.Tax_Per)) * (1 - SlaveInv.Discount_Per) As Price, " &
                           " (SlaveInv.Qty * Products.P_Price1) * (1 + SlaveInv.Service_Per) * (1 + SlaveInv.Tax_Per) * (1 - SlaveInv.Discount_Per) - ((SlaveInv.qty * " &
                           " Products.P_Price2 * (1 + SlaveInv.Service_Per)) * (1 + SlaveInv.Tax_Per)) * (1 - SlaveInv.Discount_Per) As DefrencePrice  ,SlaveInv.Qty, (SlaveInv.Qty * Products.P_Price2) * (1 + SlaveInv.Service_Per) * (1 + SlaveInv.Tax_Per) * (1 - SlaveInv.Discount_Per) As TotalPrice, " &
                           " (((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / Case ISNULL(SlaveInv.OfferQty, 0) When 0 Then 1 Else SlaveInv.OfferQty End))  " &
                           "  * SlaveInv.Sell_Price + ((Case ISNULL(SlaveInv.OfferQty, 0) When 0 Then 0 Else CONVERT(INT, (SlaveInv.Qty / Case ISNULL(SlaveInv.OfferQty, 0) When 0 Then 1 Else SlaveInv.OfferQty End)) End)  " &
                           "  * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per) As TotalPriceWithOutTax, " &
                           " ((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0)   " &
                           "  * CONVERT(INT, SlaveInv.Qty / Case ISNULL(SlaveInv.OfferQty, 0) When 0 Then 1 Else SlaveInv.OfferQty End)) * SlaveInv.Sell_Price + ((Case ISNULL(SlaveInv.OfferQty, 0) When 0 Then 0 Else CONVERT(INT,  " &
                           " (SlaveInv.Qty / Case ISNULL(SlaveInv.OfferQty, 0) When 0 Then 1 Else SlaveInv.OfferQty End)) End) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per))    " &
                           " * (1 - SlaveInv.Discount_Per)) * (1 + SlaveInv.Tax_Per) - (((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / Case ISNULL(SlaveInv.OfferQty, 0)   " &
                           " When 0 Then 1 Else SlaveInv.OfferQty End)) * SlaveInv.Sell_Price + ((Case ISNULL(SlaveInv.OfferQty, 0) When 0 Then 0 Else CONVERT(INT, (SlaveInv.Qty / Case ISNULL(SlaveInv.OfferQty, 0)    " &
                           "When 0 Then 1 Else SlaveInv.OfferQty End)) End) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per) As TotalTax, " &
                           " ((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / Case ISNULL(SlaveInv.OfferQty, 0) When 0 Then 1 Else SlaveInv.OfferQty End))  " &
                           "  * SlaveInv.Sell_Price + ((Case ISNULL(SlaveInv.OfferQty, 0) When 0 Then 0 Else CONVERT(INT, (SlaveInv.Qty / Case ISNULL(SlaveInv.OfferQty, 0) When 0 Then 1 Else SlaveInv.OfferQty End)) End)  " &
                           "   * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * SlaveInv.Discount_Per As TotalDiscount, " &
                           "(SlaveInv.Qty * SlaveInv.Service_Per)  " &
                           "  * (SlaveInv.Sell_Price - SlaveInv.Sell_Price * SlaveInv.Discount_Per) As TotalServices,  SlaveInv.Ptoducts_Desc, Company_Informations.Comp_EName," &
                           " Company_Informations.Comp_AName, Company_Informations.Comp_Address, (SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * Convert(Int, SlaveInv.Qty / Case ISNULL(SlaveInv.OfferQty, 0) When 0 Then 1 Else SlaveInv.OfferQty End)) " &
                           "    * SlaveInv.Sell_Price + ((Case ISNULL(SlaveInv.OfferQty, 0) When 0 Then 0 " &
                           "Else CONVERT(INT, (SlaveInv.Qty / Case ISNULL(SlaveInv.OfferQty, 0) When 0 Then 1 Else SlaveInv.OfferQty End)) End)  " &
                           "   * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1) As TotalPriceBeforeOperation, Company_Informations.Comp_Phone, " &
                           "Company_Informations.Comp_Website, MasterInvoice.Payment_Value,   " &
                           " Company_Informations.Comp_ShortName, Company_Informations.Comp_Email, Company_Informations.Tax_Number, Company_Informations.Report_Header, Company_Informations.Report_Footer,   " &
                           " Company_Informations.Service_Percent As Service_PercentOfComp, PaymentsTypes.EDesc As PaymentType_EDesc, PaymentsTypes.ADesc As PaymentType_ADesc, MasterInvoice.point_No,    " &
                           " ((SlaveInv.Sell_Price * (1 + SlaveInv.Service_Per)) * (1 + SlaveInv.Tax_Per)) " &
                           "* (1 - SlaveInv.Discount_Per) As Expr1, SlaveInv.Item_Barcode, Customers.Cust_Phone, Customers.Cust_Address,   " &
                           " MasterInvoice.Order_Type_No, SlaveInv.IndexRow, Company_Informations.Comp_Logo, Company_Informations.Comp_UnderTax, MasterInvoice.Customer_No, MasterInvoice.payment_type_No, " &
                           "    Users_1.User_Full_Name As DriverName, DriverDispatch.D_Time, DriverDispatch.D_Date, DriverDispatch.NetTotal, DriverDispatch.DriverName As DriverNameDispatch,TransctionnID " &
                            " ,isnull(Customers.PointsCard,'') as PointsCard,Customers.Cust_ID" &
                            " ,ISNULL((SELECT Unit_ADesc FROM Units WHERE Unit_ID = SlaveInv. Unit_Price ), '') as UnitName" &
                           " From MasterInvoice " &
                           " INNER Join  Users On MasterInvoice.Cashier_No = Users.Users_ID  and MasterInvoice.Company_No=Users.CompID and MasterInvoice.Branch_No=Users.BranchID" & vbCrLf &
                           "INNER Join  SlaveInv On MasterInvoice.Invoice_No = SlaveInv.Inv_No And MasterInvoice.Branch_No = SlaveInv.BranchNo " & vbCrLf &
                           "INNER Join   Customers On MasterInvoice.Customer_No = Customers.Cust_ID and MasterInvoice.Company_No=Customers.CompID and MasterInvoice.Branch_No=Customers.BranchID  " & vbCrLf &
                           "INNER Join Company_Informations On MasterInvoice.Company_No = Company_Informations.Comp_ID" & vbCrLf &
                           "INNER Join PaymentsTypes On MasterInvoice.payment_type_No = PaymentsTypes.Pymnt_Type_ID" & vbCrLf &
                           "LEFT OUTER Join DriverDispatch On MasterInvoice.Invoice_No = DriverDispatch.OrderNo" & vbCrLf &
                           "LEFT OUTER Join   Users As Users_1 On MasterInvoice.Delivery_Man_No = Users_1.Users_ID  and MasterInvoice.Company_No=Users_1.CompID and MasterInvoice.Branch_No=Users_1.BranchID   " & vbCrLf &
                           "INNER Join dbo.Products On dbo.SlaveInv.Item_Barcode = dbo.Products.P_ID  "
                Else

                    ' Each MixPayment subquery sums one invoice's split payments: types 1 and 2 go
                    ' to Cash_Value, 3 to Visa, 4 to Master, 5 to Cheque, 6 to Gift_Voucher and 7
                    ' to Credit. ISNULL gives 0 when an invoice has no such rows. These sums
                    ' repeat on every line row of the invoice. TotalTax here ignores the offer
                    ' split, so Sell_Price 10, Qty 2, Tax_Per 0.15 and Discount_Per 0.2 give 10 *
                    ' 2 * 0.15 * 0.8 = 2.4. Products matches on barcode within the line's company
                    ' and branch, and DriverDispatch only on the sale date.
                    SqlString = "SELECT dbo.MasterInvoice.Invoice_No, dbo.MasterInvoice.Sell_Date, CONVERT(NVARCHAR(30), dbo.MasterInvoice.Sell_Time, 8) AS Sell_Time, dbo.Users.User_Full_Name, dbo.Customers.Cust_Name, " &
                                "dbo.MasterInvoice.Paid_Value, dbo.MasterInvoice.QR_Code, dbo.SlaveInv.Item_Cost, dbo.SlaveInv.Discount_Per, dbo.SlaveInv.Tax_Per, dbo.SlaveInv.Service_Per, dbo.SlaveInv.Sell_Price, dbo.SlaveInv.Qty, dbo.SlaveInv.Ptoducts_Desc, dbo.Company_Informations.Comp_EName, " &
                                "dbo.Company_Informations.Comp_AName, dbo.Company_Informations.Comp_Address, dbo.Company_Informations.Comp_Phone, dbo.Company_Informations.Comp_Website, dbo.MasterInvoice.Payment_Value, dbo.Company_Informations.Comp_ShortName, dbo.Company_Informations.Comp_Email, dbo.Company_Informations.Tax_Number, " &
                                "dbo.PaymentsTypes.EDesc AS PaymentType_EDesc, dbo.PaymentsTypes.ADesc AS PaymentType_ADesc, dbo.MasterInvoice.point_No, dbo.SlaveInv.Item_Barcode, dbo.Customers.Cust_Phone, dbo.Customers.Cust_Address, dbo.MasterInvoice.Order_Type_No, dbo.SlaveInv.IndexRow, dbo.Company_Informations.Comp_Logo, " &
                                "dbo.Company_Informations.Comp_UnderTax, dbo.MasterInvoice.Customer_No, dbo.MasterInvoice.payment_type_No, Users_1.User_Full_Name AS DriverName, dbo.DriverDispatch.D_Time, dbo.DriverDispatch.D_Date, dbo.DriverDispatch.NetTotal, dbo.DriverDispatch.DriverName AS DriverNameDispatch, " &
                                "ISNULL(dbo.Customers.PointsCard,'') AS PointsCard, dbo.Customers.Cust_ID, ISNULL((SELECT Unit_ADesc FROM Units WHERE Unit_ID = dbo.SlaveInv.Unit_Price), '') AS UnitName, " &
                                "ISNULL((SELECT SUM(Payment_Value) FROM dbo.MixPayment WHERE Inv_No = dbo.MasterInvoice.Invoice_No AND Payment_Type IN (1,2)), 0) AS Cash_Value, " &
                                "ISNULL((SELECT SUM(Payment_Value) FROM dbo.MixPayment WHERE Inv_No = dbo.MasterInvoice.Invoice_No AND Payment_Type = 3), 0) AS Visa_Value, " &
                                "ISNULL((SELECT SUM(Payment_Value) FROM dbo.MixPayment WHERE Inv_No = dbo.MasterInvoice.Invoice_No AND Payment_Type = 4), 0) AS Master_Value, " &
                                "ISNULL((SELECT SUM(Payment_Value) FROM dbo.MixPayment WHERE Inv_No = dbo.MasterInvoice.Invoice_No AND Payment_Type = 5), 0) AS Cheque_Value, " &
                                "ISNULL((SELECT SUM(Payment_Value) FROM dbo.MixPayment WHERE Inv_No = dbo.MasterInvoice.Invoice_No AND Payment_Type = 7), 0) AS Credit_Value, " &
                                "ISNULL((SELECT SUM(Payment_Value) FROM dbo.MixPayment WHERE Inv_No = dbo.MasterInvoice.Invoice_No AND Payment_Type = 6), 0) AS Gift_Voucher_Value, " &
                                "ISNULL((SELECT SUM(DiscoverdCard) FROM dbo.MixPayment WHERE Inv_No = dbo.MasterInvoice.Invoice_No), 0) AS DiscoverdCard, " &
                                "ISNULL((SELECT SUM(FoodStamp) FROM dbo.MixPayment WHERE Inv_No = dbo.MasterInvoice.Invoice_No), 0) AS FoodStamp, " &
                                "ISNULL((SELECT SUM(AmericanExpress_value) FROM dbo.MixPayment WHERE Inv_No = dbo.MasterInvoice.Invoice_No), 0) AS AmericanExpress_value, " &
                                "((dbo.SlaveInv.Sell_Price * (1 + dbo.SlaveInv.Service_Per)) * (1 + dbo.SlaveInv.Tax_Per)) * (1 - dbo.SlaveInv.Discount_Per) AS Price, " &
                                "((SlaveInv.qty * Products.P_Price1 * (1 + SlaveInv.Service_Per)) * (1 + SlaveInv.Tax_Per)) * (1 - SlaveInv.Discount_Per) - " &
                                "(((((dbo.SlaveInv.Qty - ISNULL(dbo.SlaveInv.OfferQty, 0) * CONVERT(INT, dbo.SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) " &
                                "* dbo.SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) " &
                                "* ISNULL(dbo.SlaveInv.OfferPrice, 0)) / (dbo.SlaveInv.Tax_Per + 1)) * (1 + dbo.SlaveInv.Service_Per)) * (1 - dbo.SlaveInv.Discount_Per)) * (1 + dbo.SlaveInv.Tax_Per)) AS DefrencePrice, " &
                                "((((dbo.SlaveInv.Qty - ISNULL(dbo.SlaveInv.OfferQty, 0) * CONVERT(INT, dbo.SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) " &
                                "* dbo.SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) " &
                                "* ISNULL(dbo.SlaveInv.OfferPrice, 0)) / (dbo.SlaveInv.Tax_Per + 1)) * (1 + dbo.SlaveInv.Tax_Per) * (1 + dbo.SlaveInv.Service_Per)) * (1 - dbo.SlaveInv.Discount_Per)) AS TotalPrice, " &
                                "(((dbo.SlaveInv.Qty - ISNULL(dbo.SlaveInv.OfferQty, 0) * CONVERT(INT, dbo.SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) " &
                                "* dbo.SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) " &
                                "* ISNULL(dbo.SlaveInv.OfferPrice, 0)) / (dbo.SlaveInv.Tax_Per + 1)) * (1 + dbo.SlaveInv.Service_Per)) * (1 - dbo.SlaveInv.Discount_Per) AS TotalPriceWithOutTax, " &
                                "SlaveInv.Sell_Price * SlaveInv.Qty * SlaveInv.Tax_Per * (1 - dbo.SlaveInv.Discount_Per) AS TotalTax, " &
                                "((dbo.SlaveInv.Qty - ISNULL(dbo.SlaveInv.OfferQty, 0) * CONVERT(INT, dbo.SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) " &
                                "* dbo.SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) " &
                                "* ISNULL(dbo.SlaveInv.OfferPrice, 0)) / (dbo.SlaveInv.Tax_Per + 1)) * dbo.SlaveInv.Discount_Per AS TotalDiscount, " &
                                "(dbo.SlaveInv.Qty * dbo.SlaveInv.Service_Per) * (dbo.SlaveInv.Sell_Price - dbo.SlaveInv.Sell_Price * dbo.SlaveInv.Discount_Per) AS TotalServices, " &
                                "(dbo.SlaveInv.Qty - ISNULL(dbo.SlaveInv.OfferQty, 0) * CONVERT(INT, dbo.SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) " &
                                "* dbo.SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) " &
                                "* ISNULL(dbo.SlaveInv.OfferPrice, 0)) / (dbo.SlaveInv.Tax_Per + 1) AS TotalPriceBeforeOperation, ((dbo.SlaveInv.Sell_Price * (1 + dbo.SlaveInv.Service_Per)) * (1 + dbo.SlaveInv.Tax_Per)) - (dbo.SlaveInv.Sell_Price * dbo.SlaveInv.Discount_Per) AS Expr1 " &
                                "FROM dbo.MasterInvoice " &
                                "INNER JOIN dbo.Users ON dbo.MasterInvoice.Cashier_No = dbo.Users.Users_ID   " &
                                " AND dbo.MasterInvoice.Company_No = dbo.Users.CompID AND dbo.MasterInvoice.Branch_No = dbo.Users.BranchID " &
                                "INNER JOIN dbo.SlaveInv ON dbo.MasterInvoice.Invoice_No = dbo.SlaveInv.Inv_No   " &
                                " AND dbo.MasterInvoice.Branch_No = dbo.SlaveInv.BranchNo " &
                                "INNER JOIN dbo.Customers ON dbo.MasterInvoice.Customer_No = dbo.Customers.Cust_ID   " &
                                " AND dbo.MasterInvoice.Company_No = dbo.Customers.CompID AND dbo.MasterInvoice.Branch_No = dbo.Customers.BranchID " &
                                "INNER JOIN dbo.Company_Informations ON dbo.MasterInvoice.Company_No = dbo.Company_Informations.Comp_ID " &
                                "INNER JOIN dbo.PaymentsTypes ON dbo.MasterInvoice.payment_type_No = dbo.PaymentsTypes.Pymnt_Type_ID " &
                                "INNER JOIN dbo.Products ON dbo.Products.P_Barcode = dbo.SlaveInv.Item_Barcode   " &
                                " AND dbo.SlaveInv.CompID = dbo.Products.CompID AND dbo.SlaveInv.BranchNo = dbo.Products.BranchID " &
                                "LEFT OUTER JOIN dbo.DriverDispatch ON dbo.MasterInvoice.Invoice_No = dbo.DriverDispatch.OrderNo   " &
                                " AND dbo.DriverDispatch.D_Date = dbo.MasterInvoice.Sell_Date " &
                                "LEFT OUTER JOIN dbo.Users AS Users_1 ON dbo.MasterInvoice.Delivery_Man_No = Users_1.Users_ID   " &
                                " AND dbo.MasterInvoice.Company_No = Users_1.CompID AND dbo.MasterInvoice.Branch_No = Users_1.BranchID "

                End If
            Catch ex As Exception
                Debug.Print(ex.Message)
            End Try
        End If

        ' Company and branch are bound on every path, because both final WHERE forms reference
        ' @CompID and @BranchID.
        Command.Parameters.AddWithValue("@CompID", CompID)
        Command.Parameters.AddWithValue("@BranchID", BranchID)
        ' A start date whose string form has three characters or fewer, such as an empty string,
        ' counts as absent and adds no lower bound.
        If StartDate.ToString.Length > 3 Then
            ' The bound is compared against Sell_Time, so the parameter carries both the date and
            ' the time of day.
            whereClause += "(MasterInvoice.Sell_Time >= @Start_Sell_Time) "
            If StarTime.ToString.Trim <> "" AndAlso StarTime.ToString.Trim <> "" Then
                ' A non-blank start time is appended to the date text after a space, and the
                ' combined text is parsed by Convert.ToDateTime using the current culture's
                ' formats.
                Command.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StarTime))
            Else
                ' Without a start time, the range begins at 00:00 of the start date.
                Command.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " 00:00"))
            End If
        End If
        ' The end date follows the same three-character rule as the start date.
        If EndDate.ToString.Length > 3 Then
            ' A length above 2 means a start condition is already present, so this condition needs
            ' a leading And. Otherwise it opens the clause on its own.
            If whereClause.Length > 2 Then
                whereClause += "And (MasterInvoice.Sell_Time <= @End_Sell_Time)  "
            Else
                whereClause += "(MasterInvoice.Sell_Time <= @End_Sell_Time)"
            End If
            ' A non-blank end time is joined to the end date text the same way as the start time.
            If EndTime.ToString.Trim <> "" AndAlso EndTime.ToString.Trim <> "" Then
                Command.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
            Else
                ' Without an end time, the inclusive upper bound is 23:59:59 of the end date.
                Command.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " 23:59:59"))
            End If
        End If
        ' Any value other than -1 restricts rows to the lines of that invoice number at the given
        ' point number. The two are always added together.
        If InvoiceID <> -1 Then
            If whereClause.Length > 2 Then
                ' The And prefix is chosen by the same length test as for the end-date condition,
                ' so the invoice filter combines with any date range.
                whereClause += "And (MasterInvoice.Invoice_No = @Invoice_No) And MasterInvoice.point_No = @point_No "
            Else
                whereClause += "(MasterInvoice.Invoice_No = @Invoice_No) And MasterInvoice.point_No = @point_No "
            End If
            ' The invoice and point parameters are added only on this path, which is the only one
            ' whose text references them.
            Command.Parameters.AddWithValue("@Invoice_No", InvoiceID)
            Command.Parameters.AddWithValue("@point_No", point_No)
        End If
        ' The company and branch filters and the ORDER BY are appended with or without a date or
        ' invoice condition. All three SELECTs end in a JOIN, so appending WHERE directly is valid.
        If whereClause.Length > 3 Then
            ' Descending IndexRow puts the higher line indexes first in the returned table.
            Command.CommandText = SqlString + " WHERE MasterInvoice.Company_No=@CompID and MasterInvoice.Branch_No=@BranchID  and " & whereClause & " ORDER BY SlaveInv.IndexRow DESC"
        Else
            Command.CommandText = SqlString + " WHERE MasterInvoice.Company_No=@CompID and MasterInvoice.Branch_No=@BranchID ORDER BY SlaveInv.IndexRow DESC"
        End If
        ' Allows up to 360 seconds before SqlCommand raises a timeout. The Catch below turns that
        ' timeout, like any other fill error, into a Nothing result.
        Command.CommandTimeout = 360
        DataAdapter.SelectCommand = Command
        ' Fill creates the columns from the result set, so the table needs no schema beforehand.
        DT = New DataTable
        Try
            Try
                ' Fill opens the closed connection, runs the command, loads every row and closes
                ' the connection again.
                DataAdapter.Fill(DT)
                Debug.Print(DT.Rows.Count)
                ' Assigning to the function name sets the return value. Exit Function still runs
                ' the Finally block below before control returns to the caller.
                GetAllInformationAboutTax = DT
                Exit Function
            Catch ex As Exception
                ' A fill error is only written to debug output. No return value has been assigned
                ' at this point, so the caller receives Nothing.
                Debug.Print(ex.Message)
            End Try
        Finally
            ' Runs on success and failure alike, releasing the command, connection and adapter
            ' created at the top of the method.
            Command.Dispose()
            SqlConnection1.Dispose()
            DataAdapter.Dispose()
            DT.Dispose()
        End Try
        ' Reached only when the fill threw, since a successful fill leaves through Exit Function.
        Debug.Print(DT.Rows.Count)
    End Function

End Class
