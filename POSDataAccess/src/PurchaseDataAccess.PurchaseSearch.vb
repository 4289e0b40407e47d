' Builds and runs read-only SQL Server queries for purchase screens: a filtered list of purchase
' headers, the lines of one purchase, the purchase-type lookup, and purchases found by supplier
' invoice number. Each shared function opens its own SqlConnection from ConStr, builds a
' parameterized SqlCommand, fills a new DataTable through a SqlDataAdapter and disposes everything
' in Finally, so calls share no state. dtAllMasterPurchase adds one WHERE condition for each
' filter argument that is not at its "no filter" value. A Purchase_No from its rows can be passed
' to dtAllSlavePurchase to list that purchase's lines. Database errors are swallowed, so callers
' get Nothing instead of an exception.
Imports System.Data.SqlClient
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports POSBuissnes

Partial Public Class PurchaseDataAccess
    '----------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Shared Function dtAllMasterPurchase(StartDate, EndDate, StarTime, EndTime, Cashier_No, Customer_No, Purchase_type_No, Item_Barcode, Sub_Cat_ID, Tax_Per, StartDiscount_Per, EndDiscount_Per,
                                      Point_Number, Order_Type, SortType, UserInterface, IsExternalSupplier, Optional Purchase_No = 0, Optional PaymentType = -1, Optional Tax_free_Card_No = 2, Optional SupplierInvoiceNumber = 0, Optional CompID = 1, Optional BranchID = 1) As DataTable
        ' Returns one row per purchase header matching the filters. Most filters treat -1 as "no
        ' filter"; Purchase_No and SupplierInvoiceNumber use 0, Tax_Per uses "Select All", and
        ' Tax_free_Card_No values other than 1, 2 or 3 add nothing. IsExternalSupplier picks
        ' between the MasterPurchase/SlavePurchase tables and the
        ' SecMasterPurchase/SecSlavePurchase tables.
        Dim Conn As New SqlConnection(ConStr)
        Dim Cmd As New SqlCommand
        Dim SDA As New SqlDataAdapter
        Dim DT As DataTable
        ' Val is used only to test for 0, so a non-numeric purchase number gives 0 and no
        ' purchase-number filter. The parameter added further down still carries the raw argument.
        Dim P_Code As Integer = Val(Purchase_No)
        Dim SortText As String = CStr(SortType)

        Cmd.Connection = Conn

        If IsExternalSupplier = False Then
            ' DISTINCT is needed because the join to SlavePurchase gives one row per purchase
            ' line. VoucherType maps Purchase_Status_No 1 to 6 to strings from RM.GetString, with
            ' UserInterface appended to each key: status 1 uses "Purchases" & UserInterface. Any
            ' other status gives NULL. Purchase_type_No 1 gets one fixed label and every other
            ' value gets a second one. Suppliers is left-joined, so purchases with no matching
            ' supplier still appear with a NULL Sup_Name. Passing @BranchID = -1 disables the
            ' branch condition.
            Dim Str As String = " SELECT DISTINCT CASE MasterPurchase.Purchase_Status_No WHEN 1 THEN '" & RM.GetString("Purchases" & UserInterface) & "' WHEN 3 THEN '" & RM.GetString("Issue" & UserInterface) & "' WHEN 4 THEN '" & RM.GetString("Enter" & UserInterface) & "' WHEN 2 THEN '" & RM.GetString("Transfer" & UserInterface) & "' WHEN 5 THEN '" & RM.GetString("ReturnPurchases" & UserInterface) & "' WHEN 6 THEN '" & RM.GetString("PurchasesOrder" & UserInterface) & "' END AS VoucherType " & _
            " ,  MasterPurchase.Purchase_No, MasterPurchase.Sell_Date,
                                            CONVERT(NVARCHAR(15), MasterPurchase.Sell_Time, 8) AS Sell_Time,
                                            Users.User_Full_Name, MasterPurchase.Paid_Value,
                                            CASE WHEN MasterPurchase.Purchase_type_No = 1 THEN 'نقدي' ELSE 'ذمم' END AS PurchaseType ," & _
                                                " Suppliers.Sup_Name As Sup_Name, " & _
                                                " MasterPurchase.SupplierInvoiceNumber   " & _
                                                "  ,MasterPurchase.Purchase_Status_No , MasterPurchase.Company_No,MasterPurchase.Branch_No " & _
            "FROM MasterPurchase
INNER JOIN  SlavePurchase ON MasterPurchase.Purchase_No = SlavePurchase.Purchase_No 
and MasterPurchase.Company_No = SlavePurchase.CompID and MasterPurchase.Branch_No =SlavePurchase.BranchID
INNER JOIN Users ON MasterPurchase.Cashier_No = Users.Users_ID 
and MasterPurchase.Company_No = Users.CompID 
and MasterPurchase.Branch_No =Users.BranchID
LEFT JOIN Suppliers ON MasterPurchase.Supplier_No = Suppliers.Sup_ID and MasterPurchase.Company_No = Suppliers.CompID  
WHERE (MasterPurchase.Sell_Time >= @Start_Sell_Time) AND (MasterPurchase.Sell_Time <= @End_Sell_Time)
and MasterPurchase.Company_No = @CompID and (MasterPurchase.Branch_No =@BranchID or @BranchID = -1)
"


            ' Only this branch uses CompID and BranchID; the external-supplier query ignores them.
            Cmd.Parameters.AddWithValue("@CompID", CompID)
            Cmd.Parameters.AddWithValue("@BranchID", BranchID)

            ' A time that trims to ":" counts as empty. The start then falls back to 00:00 and the
            ' end to 23:59, so an empty end time covers EndDate up to 23:59:00. Convert.ToDateTime
            ' runs before the Try, so an unparsable date or time is thrown to the caller rather
            ' than swallowed.
            If StarTime.ToString.Trim <> ":" Then
                Cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StarTime))
            Else
                Cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & "00:00"))
            End If
            If EndTime.ToString.Trim <> ":" Then
                Cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
            Else
                Cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & "23:59"))
            End If
            ' Here this argument filters Purchase_Status_No, the voucher kind shown as
            ' VoucherType. Payment kind (Purchase_type_No) is filtered separately by PaymentType
            ' further down.
            If Purchase_type_No <> -1 AndAlso Not Purchase_type_No.Equals(DBNull.Value) Then
                Str &= " AND (MasterPurchase.Purchase_Status_No = @PurchaseTypeID) "
                Cmd.Parameters.AddWithValue("@PurchaseTypeID", Purchase_type_No)
            End If

            If EndDiscount_Per <> -1 And Not EndDiscount_Per >= 0 Then
                Str &= " AND (SlavePurchase.Discount_Per <= @EndDiscount_Per)"
                Cmd.Parameters.AddWithValue("@EndDiscount_Per", EndDiscount_Per)
            End If

            If StartDiscount_Per <> -1 And Not StartDiscount_Per <= 0 Then
                Str &= " AND (SlavePurchase.Discount_Per >= @StartDiscount_Per) "
                Cmd.Parameters.AddWithValue("@StartDiscount_Per", StartDiscount_Per)
            End If

            ' Tax_Per arrives as a whole percentage and is scaled to a fraction before comparison:
            ' 16 is sent as 0.16.
            If Tax_Per <> "Select All" Then
                Str &= " AND (SlavePurchase.Tax_Per = @Tax_Per) "
                Cmd.Parameters.AddWithValue("@Tax_Per", Tax_Per * 0.01)
            End If

            If Sub_Cat_ID <> -1 Then
                Str &= " AND (SlavePurchase.Sub_Cat_ID = @Sub_Cat_ID) "
                Cmd.Parameters.AddWithValue("@Sub_Cat_ID", Sub_Cat_ID)
            End If

            If Item_Barcode <> -1 Then
                Str &= " AND (SlavePurchase.Item_Barcode = @Item_Barcode)"
                Cmd.Parameters.AddWithValue("@Item_Barcode", Item_Barcode)
            End If

            If Cashier_No <> -1 Then
                Str &= " AND (MasterPurchase.Cashier_No = @Cashier_No)"
                Cmd.Parameters.AddWithValue("@Cashier_No", Cashier_No)
            End If

            ' Customer_No is matched against the Supplier_No column.
            If Customer_No <> -1 Then
                Str &= " AND (MasterPurchase.Supplier_No= @Customer_No)"
                Cmd.Parameters.AddWithValue("@Customer_No", Customer_No)
            End If

            If Point_Number <> -1 Then
                Str &= " AND (MasterPurchase.point_No = @point_No)"
                Cmd.Parameters.AddWithValue("@point_No", Point_Number)
            End If

            If P_Code <> 0 Then
                Str &= " AND (MasterPurchase.Purchase_No = @Purchase_No)"
                Cmd.Parameters.AddWithValue("@Purchase_No", Purchase_No)
            End If

            If PaymentType <> -1 Then
                Str &= " AND (MasterPurchase.Purchase_type_No = @PaymentType)"
                Cmd.Parameters.AddWithValue("@PaymentType", PaymentType)
            End If
            ' 1 keeps taxed invoices without a tax-free card, 2 keeps untaxed invoices without a
            ' card, and 3 keeps card invoices. Because the default is 2, callers that omit this
            ' argument still get only untaxed, non-card invoices.
            If Tax_free_Card_No = 1 Then
                Str &= " AND (MasterPurchase.Tax_free_Card_No =0) AND (MasterPurchase.InvoiceWithTax = 'True') "
            ElseIf Tax_free_Card_No = 2 Then
                Str &= " AND (MasterPurchase.Tax_free_Card_No =0) AND (MasterPurchase.InvoiceWithTax = 'False') "
            ElseIf Tax_free_Card_No = 3 Then
                Str &= " AND (MasterPurchase.Tax_free_Card_No =1) "
            End If

            If SupplierInvoiceNumber <> 0 AndAlso Not IsDBNull(SupplierInvoiceNumber) Then
                Str &= " AND (MasterPurchase.SupplierInvoiceNumber = @SupplierInvoiceNumber)"
                Cmd.Parameters.AddWithValue("@SupplierInvoiceNumber", SupplierInvoiceNumber)
            End If


            If Order_Type <> -1 Then
                Str &= " AND (MasterPurchase.Order_Type_No= @Order_Type)"
                Cmd.Parameters.AddWithValue("@Order_Type", Order_Type)
            End If

            ' ORDER BY cannot take a parameter, so SortType is placed in the SQL text directly. It
            ' is kept only if it consists of word characters, dots, square brackets, whitespace
            ' and commas: "Users.User_Full_Name, [Sell_Date]" passes. Anything with quotes,
            ' parentheses or dashes is replaced by purchase-number order.
            If SortText IsNot Nothing AndAlso Not Regex.IsMatch(SortText, "^[\w\.\[\]\s,]*$") Then SortText = "MasterPurchase.Purchase_No"
            Cmd.CommandText = Str & " ORDER BY  " & SortText

        Else
            ' The external-supplier query reads the Sec tables with no company or branch
            ' condition, and VoucherType is the raw PurchaseTypeID number. The Purchase_No,
            ' PaymentType, Tax_free_Card_No and SupplierInvoiceNumber arguments are not applied in
            ' this branch.
            Dim Str As String = " SELECT DISTINCT SecMasterPurchase.PurchaseTypeID  AS VoucherType , SecMasterPurchase.Purchase_No, SecMasterPurchase.Sell_Date, CONVERT(nvarchar(15), SecMasterPurchase.Sell_Time, 8) AS Sell_Time, Users.User_Full_Name,    Suppliers.Sup_Name , SecMasterPurchase.Paid_Value, SecMasterPurchase.SupplierInvoiceNumber FROM SecMasterPurchase 
INNER JOIN  SecSlavePurchase ON SecMasterPurchase.Purchase_No = SecSlavePurchase.Purchase_No 
INNER JOIN  Users ON SecMasterPurchase.Cashier_No = Users.Users_ID 
LEFT JOIN Suppliers ON SecMasterPurchase.Supplier_No = Suppliers.Sup_ID 
WHERE (SecMasterPurchase.Sell_Time >= @Start_Sell_Time) AND (SecMasterPurchase.Sell_Time <= @End_Sell_Time)"

            If StarTime.ToString.Trim <> ":" Then
                Cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StarTime))
            Else
                Cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & "00:00"))
            End If
            If EndTime.ToString.Trim <> ":" Then
                Cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
            Else
                Cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & "23:59"))
            End If
            ' In this branch the argument filters the Purchase_type_No column rather than a status
            ' column.
            If Purchase_type_No <> -1 AndAlso Not Purchase_type_No.Equals(DBNull.Value) Then
                Str &= " AND (SecMasterPurchase.Purchase_type_No = @PurchaseTypeID) "
                Cmd.Parameters.AddWithValue("@PurchaseTypeID", Purchase_type_No)
            End If

            If EndDiscount_Per <> -1 And Not EndDiscount_Per >= 0 Then
                Str &= " AND (SecSlavePurchase.Discount_Per <= @EndDiscount_Per)"
                ' The slave-line filters, point number and order type pass their values through
                ' Encrypt, so those columns are compared with Encrypt's output, including the <=
                ' and >= range checks. Cashier and supplier numbers are sent unchanged.
                Cmd.Parameters.AddWithValue("@EndDiscount_Per", Encrypt(EndDiscount_Per))
            End If

            If StartDiscount_Per <> -1 And Not StartDiscount_Per <= 0 Then
                Str &= " AND (SecSlavePurchase.Discount_Per >= @StartDiscount_Per) "
                Cmd.Parameters.AddWithValue("@StartDiscount_Per", Encrypt(StartDiscount_Per))
            End If

            If Tax_Per <> "Select All" Then
                Str &= " AND (SecSlavePurchase.Tax_Per = @Tax_Per) "
                Cmd.Parameters.AddWithValue("@Tax_Per", Encrypt(Tax_Per * 0.01))
            End If

            If Sub_Cat_ID <> -1 Then
                Str &= " AND (SecSlavePurchase.Sub_Cat_ID = @Sub_Cat_ID) "
                Cmd.Parameters.AddWithValue("@Sub_Cat_ID", Encrypt(Sub_Cat_ID))
            End If

            If Item_Barcode <> -1 Then
                Str &= " AND (SecSlavePurchase.Item_Barcode = @Item_Barcode)"
                Cmd.Parameters.AddWithValue("@Item_Barcode", Encrypt(Item_Barcode))
            End If

            If Cashier_No <> -1 Then
                Str &= " AND (SecMasterPurchase.Cashier_No = @Cashier_No)"
                Cmd.Parameters.AddWithValue("@Cashier_No", Cashier_No)
            End If

            If Customer_No <> -1 Then
                Str &= " AND (SecMasterPurchase.Supplier_No= @Customer_No)"
                Cmd.Parameters.AddWithValue("@Customer_No", Customer_No)
            End If

            If Point_Number <> -1 Then
                Str &= " AND (SecMasterPurchase.point_No = @point_No)"
                Cmd.Parameters.AddWithValue("@point_No", Encrypt(Point_Number))
            End If


            If Order_Type <> -1 Then
                Str &= " AND (SecMasterPurchase.Order_Type_No= @Order_Type)"
                Cmd.Parameters.AddWithValue("@Order_Type", Encrypt(Order_Type))
            End If

            If SortText IsNot Nothing AndAlso Not Regex.IsMatch(SortText, "^[\w\.\[\]\s,]*$") Then SortText = "SecMasterPurchase.Purchase_No"
            Cmd.CommandText = Str & " ORDER BY  " & SortText

        End If
        ' The 360-second timeout applies to whichever branch built the query.
        Cmd.CommandTimeout = 360

        DT = New DataTable
        ' Fill opens and closes the connection itself. The empty Catch makes any query error
        ' return Nothing. Finally runs after Return has taken DT.
        Try
            SDA.SelectCommand = Cmd
            SDA.Fill(DT)
            Return DT
        Catch ex As Exception
        Finally
            Cmd.Dispose()
            Conn.Dispose()
            SDA.Dispose()
            DT.Dispose()
        End Try
    End Function
    '----------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    Public Shared Function dtAllSlavePurchase(PurchaseNo, WithTax, SalepriceType, IsExternalSupplier, CompID, BranchID) As DataTable
        ' Returns the lines of one purchase in IndexRow order, with computed AvgCost, LastCost and
        ' TotalPrice columns. The formulas are chosen by IsExternalSupplier, then WithTax, then
        ' SalepriceType. BranchID -1 matches any branch.
        Dim Conn As New SqlConnection(ConStr)
        Dim Cmd As New SqlCommand
        Dim SDA As New SqlDataAdapter
        Dim DT As DataTable

        Cmd.Connection = Conn
        If IsExternalSupplier = False Then
            If WithTax = False Then
                ' Tax is applied as Tax_Per/100 after the discount. For Sell_Price 10, Qty 2,
                ' Discount_Per 10 and Tax_Per 16: TotalPrice = (20 - 2) * 1.16 = 20.88, rounded to
                ' 3 places, and LastCost = 10 * 1.16 * 0.9 = 10.44. AvgCost is Item_Cost with tax
                ' added.
                Cmd.CommandText = "SELECT Products_Desc, Qty, Service_Per, Tax_Per, Discount_Per,
                                            Item_Cost * (1+Tax_Per / 100) AS AvgCost, Sell_Price, 
                                            ((Sell_Price) * (1+Tax_Per / 100)) * (1 - Discount_Per/100) AS LastCost, 
                                            round ( (Sell_Price  * Qty  -( Sell_Price * Qty*Discount_Per/100 ))* (1+Tax_Per / 100),3) AS TotalPrice  
                                            FROM SlavePurchase  WHERE (Purchase_No = @PurchaseNo) and CompID=@CompID 
and (BranchID=@BranchID or @BranchID=-1) ORDER BY IndexRow "
            Else

                ' SalepriceType 1 uses the same tax-inclusive formulas as the WithTax = False
                ' case.
                If SalepriceType = 1 Then
                    Cmd.CommandText = "SELECT Products_Desc, Qty, Service_Per, Tax_Per, Discount_Per, 
                                                Item_Cost * (1+Tax_Per / 100) AS AvgCost, Sell_Price, 
                                                ((Sell_Price)* (1+Tax_Per / 100)) * (1 - Discount_Per/100) AS LastCost, 
                                                round (  ( Sell_Price * Qty   -( Sell_Price * Qty*Discount_Per/100 ) ) * (1+Tax_Per / 100),3) AS TotalPrice
                                                FROM SlavePurchase  WHERE (Purchase_No = @PurchaseNo) 
and CompID =@CompID and (BranchID=@BranchID or @BranchID=-1) ORDER BY IndexRow "
                Else
                    ' Other price types add no tax and return Item_Cost as it is. Service_Per is
                    ' used as a fraction without dividing by 100, and the discount is taken from
                    ' the base amount. For Sell_Price 10, Qty 2, Service_Per 0.05 and Discount_Per
                    ' 10: TotalPrice = 21 - 2 = 19.
                    Cmd.CommandText = "SELECT Products_Desc, Qty, Service_Per, Tax_Per, Discount_Per, 
                                                Item_Cost AS AvgCost,Sell_Price, ((Sell_Price * (1 + Service_Per)) ) * (1 - Discount_Per/100) AS LastCost,
                                                ROUND ( (((Sell_Price * Qty * (1 + Service_Per)))  -( Sell_Price * Qty*Discount_Per/100 )) ,3)  AS TotalPrice 
                                                FROM  SlavePurchase  WHERE (Purchase_No = @PurchaseNo) 
and CompID=@CompID and (BranchID=@BranchID or @BranchID=-1) ORDER BY IndexRow "
                End If
            End If
        Else
            ' External-supplier lines still come from SlavePurchase but ignore tax and service.
            ' For Sell_Price 10, Qty 2 and Discount_Per 10: TotalPrice = 18 and LastCost = 9.
            Cmd.CommandText = "SELECT Products_Desc, Qty, Service_Per, Tax_Per, Discount_Per,
                                        Item_Cost AS AvgCost, Sell_Price, ((Sell_Price)) * (1 - Discount_Per/100) AS LastCost, 
                                        round ( (Sell_Price * Qty -( Sell_Price * Qty*Discount_Per/100 )),3)  AS TotalPrice  
                                        FROM SlavePurchase  WHERE (Purchase_No = @PurchaseNo) and CompID=@CompID 
and (BranchID=@BranchID or @BranchID=-1) ORDER BY IndexRow "
        End If

        ' The parameters are added after the text is chosen because every variant uses the same
        ' three names.
        Cmd.Parameters.AddWithValue("@CompID", CompID)
        Cmd.Parameters.AddWithValue("@BranchID", BranchID)
        Cmd.Parameters.AddWithValue("@PurchaseNo", PurchaseNo)
        DT = New DataTable
        Try
            SDA.SelectCommand = Cmd
            SDA.Fill(DT)
            Return DT
        Catch ex As Exception

        Finally
            Cmd.Dispose()
            Conn.Dispose()
            SDA.Dispose()
            DT.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Returns every PurchaseType row, with its Arabic and English descriptions and no filtering.
    ''' </summary>
    Public Shared Function dtPurchaseType() As DataTable
        Dim Conn As New SqlConnection(ConStr)
        Dim Cmd As New SqlCommand
        Dim SDA As New SqlDataAdapter
        Dim DT As DataTable

        Cmd.Connection = Conn
        Cmd.CommandText = "SELECT     TypeID, PurchaseDescAr, PurchaseDescEn FROM PurchaseType"
        DT = New DataTable
        Try
            SDA.SelectCommand = Cmd
            SDA.Fill(DT)
            Return DT
        Catch ex As Exception

        Finally
            Cmd.Dispose()
            Conn.Dispose()
            SDA.Dispose()
            DT.Dispose()
        End Try
    End Function
    '--------------------------------------------------------------------------------------------------------------------
    Public Shared Function dtGetMasterPurchaseBySuppliersID(ID_No As String, Company_No As Integer, Branch_No As Integer) As DataTable
        ' Matches purchases by supplier invoice number (ID_No), not by supplier id, within one
        ' exact company and branch; there is no -1 wildcard. The INNER JOIN to Suppliers drops
        ' purchases without a matching supplier, and that join is not limited by company. Sup_Name
        ' is shown only when PurchaseTypeID is 1; otherwise it is 'No Name'.
        Dim Conn As New SqlConnection(ConStr)
        Dim Cmd As New SqlCommand
        Dim SDA As New SqlDataAdapter
        Dim DT As DataTable

        Cmd.Connection = Conn
        Dim str As String = "
SELECT DISTINCT MasterPurchase.Purchase_No, MasterPurchase.Sell_Date, CONVERT(nvarchar(15), MasterPurchase.Sell_Time, 8) AS Sell_Time, Users.User_Full_Name, CASE WHEN MasterPurchase.PurchaseTypeID = 1 THEN Suppliers.Sup_Name ELSE 'No Name' END AS Sup_Name, MasterPurchase.Paid_Value, MasterPurchase.SupplierInvoiceNumber   FROM MasterPurchase 
"
        ' DISTINCT in the SELECT collapses the one-row-per-line output of this SlavePurchase join
        ' back to one row per purchase.
        str &= "INNER JOIN SlavePurchase ON MasterPurchase.Purchase_No = SlavePurchase.Purchase_No and  MasterPurchase.Company_No=SlavePurchase.CompID and MasterPurchase.Branch_No =SlavePurchase.BranchID
INNER JOIN  Users ON MasterPurchase.Cashier_No = Users.Users_ID and  MasterPurchase.Company_No=Users.CompID and MasterPurchase.Branch_No =Users.BranchID
INNER JOIN  Suppliers ON MasterPurchase.Supplier_No = Suppliers.Sup_ID "

        str &= "   WHERE  (MasterPurchase.SupplierInvoiceNumber = @SupplierInvoiceNumber)
and  MasterPurchase.Company_No=@Company_No and MasterPurchase.Branch_No =@Branch_No "
        Cmd.Parameters.AddWithValue("@SupplierInvoiceNumber", ID_No)
        Cmd.Parameters.AddWithValue("@Company_No", Company_No)
        Cmd.Parameters.AddWithValue("@Branch_No", Branch_No)

        Cmd.CommandText = str & " ORDER BY MasterPurchase.Purchase_No "
        Cmd.CommandTimeout = 360
        DT = New DataTable
        Try
            SDA.SelectCommand = Cmd
            SDA.Fill(DT)
            Return DT
        Catch ex As Exception

        Finally
            Cmd.Dispose()
            Conn.Dispose()
            SDA.Dispose()
            DT.Dispose()
        End Try
    End Function
    '-----------------------------------------------------------------------------------------------------------------------------
End Class
