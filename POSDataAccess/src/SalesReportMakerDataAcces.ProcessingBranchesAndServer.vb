' Shared data-access functions for point-of-sale reports. Each function opens its own
' SqlConnection, runs one parameterized query or stored procedure, and returns a DataTable, a
' scalar or a success flag. Most use SharedModule.ConStr. The three server functions take a
' connection string from the caller so they can read another database. No state is kept between
' calls, and most functions swallow exceptions in an empty Catch, so the caller gets Nothing or 0
' instead of an error. UpdateCostByInv rewrites SlaveInv.item_cost, which dtGetSlaveInvInfoByID
' later reads to compute TotalCost and Profit.
Imports System.Data.SqlClient



Partial Public Class SalesReportMakerDataAcces
    ''' <summary>
    ''' Returns the D_Time of the DriverDispatch row for the given order number as an Integer. It
    ''' returns 0 when the value is NULL or when anything in the Try throws, because the empty Catch
    ''' falls through to the Integer default of 0.
    ''' </summary>
    Public Shared Function GetDelayTime(InvoiceID) As Integer

        Dim connection As New SqlConnection(SharedModule.ConStr)
        Dim command As New SqlCommand
        Dim da = New SqlDataAdapter
        command.Connection = connection
        ' If several dispatch rows share the OrderNo, ExecuteScalar reads only the first column of
        ' the first row returned.
        Dim sql As String = "" & _
             "   SELECT     D_Time AS DelveryTime " & _
             " FROM DriverDispatch " & _
             " Where     OrderNo = @InvoiceID "

        command.Parameters.AddWithValue("@InvoiceID", InvoiceID)


        command.CommandText = sql
        ' 6 * 60 gives a 360-second timeout. Every SharedModule.ConStr query here uses this limit
        ' except dtProducts and UpdateCostByInv, which keep the provider default.
        command.CommandTimeout = 6 * 60
        Try
            connection.Open()
            Dim Delay As Integer
            ' The query runs twice, once to test for DBNull and once to read the value. With no
            ' matching row, ExecuteScalar gives Nothing, which is not DBNull, so the Else branch
            ' runs and Nothing converts to 0 under late binding.
            If IsDBNull(command.ExecuteScalar) Then
                Delay = 0
            Else
                Delay = command.ExecuteScalar
            End If


            Return Delay
        Catch ex As Exception

        Finally
            connection.Close()
            command.Dispose()
            connection.Dispose()
            da.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Returns every row and column of ProcessingType. Fill opens and closes the connection itself,
    ''' so no explicit Open is needed.
    ''' </summary>
    Public Shared Function ProcessingType() As DataTable

        Dim connection As New SqlConnection(SharedModule.ConStr)
        Dim command As New SqlCommand
        Dim da = New SqlDataAdapter
        command.Connection = connection
        Dim sql As String = "" & _
             " SELECT * FROM ProcessingType "

        command.CommandText = sql
        command.CommandTimeout = 6 * 60
        Dim dtCheck As New DataTable
        Try
            da.SelectCommand = command
            da.Fill(dtCheck)

            ' On any exception the empty Catch falls through and the function returns Nothing.
            Return dtCheck

        Catch ex As Exception

        Finally
            command.Dispose()
            connection.Dispose()
            da.Dispose()
            dtCheck.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Reads the PaymentProcessor rows whose Process_ID equals the argument. An unknown ID gives an
    ''' empty table rather than Nothing.
    ''' </summary>
    Public Shared Function PaymentProcessing(ByVal PaymentProcess_ID As Integer) As DataTable

        Dim connection As New SqlConnection(SharedModule.ConStr)
        Dim command As New SqlCommand
        Dim da = New SqlDataAdapter
        command.Connection = connection
        Dim sql As String = "" & _
             " SELECT * FROM PaymentProcessor where Process_ID=@PaymentProcess_ID "

        command.CommandText = sql
        command.Parameters.AddWithValue("@PaymentProcess_ID", PaymentProcess_ID)
        command.CommandTimeout = 6 * 60
        Dim dtCheck As New DataTable
        Try
            da.SelectCommand = command
            da.Fill(dtCheck)

            Return dtCheck

        Catch ex As Exception

        Finally
            command.Dispose()
            connection.Dispose()
            da.Dispose()
            dtCheck.Dispose()
        End Try
    End Function


    ''' <summary>
    ''' Builds the line-by-line view of one invoice, with one row per SlaveInv line. Header,
    ''' cashier, customer, payment type, unit and company fields repeat on every row. WithTax and
    ''' Salepricetype choose among three SELECTs that differ only in their price formulas, and a
    ''' product filter is appended when sConditionItemBarcode is not -1.
    ''' </summary>
    Shared Function dtGetSlaveInvInfoByID(WithTax, Salepricetype, sConditionItemBarcode, Invoice_No, point_No) As DataTable

        Dim connection As New SqlConnection(SharedModule.ConStr)
        Dim command As New SqlCommand
        Dim sqlSelectCommand = New SqlDataAdapter

        command.Connection = connection
        ' Lines join on invoice, point and branch number together. Units is a LEFT JOIN, so a line
        ' with no matching unit still appears with NULL unit names. The other INNER JOINs drop the
        ' whole invoice if its cashier, customer, payment type or company row is missing.
        Dim strSql As String
        ' WithTax False and WithTax True with Salepricetype 1 run the same text. In both, Price
        ' includes (1 + Tax_Per). TotalPrice divides by (1 + Tax_Per) and later multiplies by it
        ' again, which cancels arithmetically apart from decimal rounding.
        If WithTax = False Then
            ' TotalPrice applies the offer rule: Qty / OfferQty, truncated to an integer, gives
            ' the number of bundles charged at OfferPrice, and the leftover units are charged at
            ' Sell_Price. Example: Qty 5, OfferQty 2, OfferPrice 15 and Sell_Price 10 give 2
            ' bundles (30) plus 1 unit (10), so 40, then × (1 + Service_Per) × (1 − Discount_Per).
            ' A NULL or 0 OfferQty makes the divisor 1 and the bundle count 0, leaving Qty ×
            ' Sell_Price. Profit is TotalPrice minus Qty × Item_Cost.
            strSql = <s>SELECT MasterInvoice.Invoice_No, MasterInvoice.Sell_Date, 
                    CONVERT(nvarchar(30), MasterInvoice.Sell_Time, 8) AS Sell_Time, 
                    Users.User_Full_Name,Customers.Cust_Name, MasterInvoice.Paid_Value, SlaveInv.Item_Barcode, 
                    SlaveInv.Ptoducts_Desc,(SlaveInv.Item_Cost) As Item_Cost, SlaveInv.Discount_Per, SlaveInv.Tax_Per,
                    SlaveInv.Sell_Price, SlaveInv.Qty,(SlaveInv.Qty* SlaveInv.Item_Cost) As TotalCost ,
                    (((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) 
                    * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 
                    ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per)) * (1 + SlaveInv.Tax_Per)) AS TotalPrice,
                    (((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) 
                    * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 
                    ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per)) * (1 + SlaveInv.Tax_Per))-(SlaveInv.Qty* SlaveInv.Item_Cost) AS Profit,
                    SlaveInv.serial, PaymentsTypes.EDesc, PaymentsTypes.ADesc, Units.Unit_ADesc, 
                   SlaveInv.Service_Per, Units.Unit_EDesc, MasterInvoice.Print_copy,
                    Company_Informations.Comp_AName, Company_Informations.Comp_EName, Company_Informations.Comp_ShortName, 
                    Company_Informations.Comp_Address,Company_Informations.Comp_Phone, Company_Informations.Comp_Fax, 
                    Company_Informations.Comp_Email, Company_Informations.Comp_Website,Company_Informations.Comp_Logo, 
                    Company_Informations.Comp_UnderTax,Company_Informations.Tax_Number, Company_Informations.Report_Header,Company_Informations.Report_Footer, Company_Informations.Service_Percent,
                    (((SlaveInv.Sell_Price) * (1 + SlaveInv.Service_Per))  * (1 + SlaveInv.Tax_Per)) * (1 - SlaveInv.Discount_Per) AS Price,
                    Customers.Cust_Phone, Customers.Cust_Address, MasterInvoice.Order_Type_No,SlaveInv.IndexRow
FROM   MasterInvoice INNER JOIN
             Users ON MasterInvoice.Cashier_No = Users.Users_ID INNER JOIN
              Customers ON MasterInvoice.Customer_No = Customers.Cust_ID INNER JOIN
              SlaveInv ON MasterInvoice.Invoice_No = SlaveInv.Inv_No AND MasterInvoice.point_No = SlaveInv.POSNo and MasterInvoice.Branch_No = SlaveInv.BranchNo INNER JOIN
              PaymentsTypes ON MasterInvoice.payment_type_No = PaymentsTypes.Pymnt_Type_ID left JOIN
              Units ON SlaveInv.Unit_Price = Units.Unit_ID INNER JOIN
              Company_Informations ON MasterInvoice.Company_No = Company_Informations.Comp_ID 
  WHERE   (MasterInvoice.Invoice_No = @Invoice_No) AND MasterInvoice.point_No = @point_No </s>.Value
        Else
            ' Salepricetype 1 keeps the tax-inclusive formulas; any other value takes the next
            ' query.
            If Salepricetype = 1 Then
                strSql = <s>SELECT MasterInvoice.Invoice_No, MasterInvoice.Sell_Date, 
                    CONVERT(nvarchar(30), MasterInvoice.Sell_Time, 8) AS Sell_Time, 
                    Users.User_Full_Name, Customers.Cust_Name, MasterInvoice.Paid_Value, SlaveInv.Item_Barcode,
                    SlaveInv.Ptoducts_Desc,(SlaveInv.Item_Cost) As Item_Cost,SlaveInv.Discount_Per,SlaveInv.Tax_Per, SlaveInv.Sell_Price, SlaveInv.Qty,
                     (SlaveInv.Qty* SlaveInv.Item_Cost) As TotalCost ,(((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) 
                    * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 
                    ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per)) * (1 + SlaveInv.Tax_Per)) AS TotalPrice,
                    (((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) 
                    * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 
                    ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per)) * (1 + SlaveInv.Tax_Per))-(SlaveInv.Qty* SlaveInv.Item_Cost) AS Profit,
                    SlaveInv.serial,  PaymentsTypes.EDesc, PaymentsTypes.ADesc, Units.Unit_ADesc, SlaveInv.Service_Per ,
                    Units.Unit_EDesc, MasterInvoice.Print_copy, Company_Informations.Comp_AName, Company_Informations.Comp_EName,
                     Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone,
                     Company_Informations.Comp_Fax, Company_Informations.Comp_Email, Company_Informations.Comp_Website,
                    Company_Informations.Comp_Logo, Company_Informations.Comp_UnderTax,Company_Informations.Tax_Number, Company_Informations.Report_Header,
                     Company_Informations.Report_Footer, Company_Informations.Service_Percent, (((SlaveInv.Sell_Price) * (1 + SlaveInv.Service_Per)) * (1 + SlaveInv.Tax_Per)) * (1 - SlaveInv.Discount_Per) AS Price,
                     Customers.Cust_Phone, Customers.Cust_Address, MasterInvoice.Order_Type_No,SlaveInv.IndexRow
FROM   MasterInvoice INNER JOIN
             Users ON MasterInvoice.Cashier_No = Users.Users_ID INNER JOIN
              Customers ON MasterInvoice.Customer_No = Customers.Cust_ID INNER JOIN
             SlaveInv ON MasterInvoice.Invoice_No = SlaveInv.Inv_No AND MasterInvoice.point_No = SlaveInv.POSNo AND MasterInvoice.Branch_No = SlaveInv.BranchNo INNER JOIN
              PaymentsTypes ON MasterInvoice.payment_type_No = PaymentsTypes.Pymnt_Type_ID left JOIN
              Units ON SlaveInv.Unit_Price = Units.Unit_ID INNER JOIN
              Company_Informations ON MasterInvoice.Company_No = Company_Informations.Comp_ID 
 WHERE   (MasterInvoice.Invoice_No = @Invoice_No) AND MasterInvoice.point_No = @point_No </s>.Value
            Else
                ' This variant leaves out every (1 + Tax_Per) factor, so Price is Sell_Price × (1
                ' + Service_Per) × (1 − Discount_Per). Example: Sell_Price 10, Service_Per 0.1 and
                ' Discount_Per 0 give 11 here, and 12.65 in the tax variants with Tax_Per 0.15.
                strSql = <s>SELECT MasterInvoice.Invoice_No, MasterInvoice.Sell_Date, 
                    CONVERT(nvarchar(30), MasterInvoice.Sell_Time, 8) AS Sell_Time,
                    Users.User_Full_Name, Customers.Cust_Name, MasterInvoice.Paid_Value, SlaveInv.Item_Barcode,
                    SlaveInv.Ptoducts_Desc, SlaveInv.Item_Cost, SlaveInv.Discount_Per,SlaveInv.Tax_Per,SlaveInv.Sell_Price, SlaveInv.Qty,
                    SlaveInv.Qty * SlaveInv.Item_Cost AS TotalCost,(((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE 
                      CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0)) 
                      ) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per))) AS TotalPrice,(((((SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * CONVERT(INT, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) * SlaveInv.Sell_Price + ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE 
                      CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1 ELSE SlaveInv.OfferQty END)) END) * ISNULL(SlaveInv.OfferPrice, 0))) * (1 + SlaveInv.Service_Per)) * (1 - SlaveInv.Discount_Per))) - SlaveInv.Qty * SlaveInv.Item_Cost AS Profit,
                     SlaveInv.serial, PaymentsTypes.EDesc, PaymentsTypes.ADesc, Units.Unit_ADesc, SlaveInv.Service_Per,
                    Units.Unit_EDesc, MasterInvoice.Print_copy, Company_Informations.Comp_AName, Company_Informations.Comp_EName,
                     Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone,
                     Company_Informations.Comp_Fax, Company_Informations.Comp_Email, Company_Informations.Comp_Website, 
                    Company_Informations.Comp_Logo, Company_Informations.Comp_UnderTax, Company_Informations.Tax_Number, Company_Informations.Report_Header,
                     Company_Informations.Report_Footer, Company_Informations.Service_Percent, (SlaveInv.Sell_Price * (1 + SlaveInv.Service_Per)) 
                     * (1 - SlaveInv.Discount_Per) AS Price, Customers.Cust_Phone, Customers.Cust_Address,
                     MasterInvoice.Order_Type_No, SlaveInv.IndexRow
FROM   MasterInvoice INNER JOIN
             Users ON MasterInvoice.Cashier_No = Users.Users_ID INNER JOIN
             Customers ON MasterInvoice.Customer_No = Customers.Cust_ID INNER JOIN
             SlaveInv ON MasterInvoice.Invoice_No = SlaveInv.Inv_No AND MasterInvoice.point_No = SlaveInv.POSNo AND MasterInvoice.Branch_No = SlaveInv.BranchNo INNER JOIN
             PaymentsTypes ON MasterInvoice.payment_type_No = PaymentsTypes.Pymnt_Type_ID left JOIN
              Units ON SlaveInv.Unit_Price = Units.Unit_ID INNER JOIN
              Company_Informations ON MasterInvoice.Company_No = Company_Informations.Comp_ID 
 WHERE   (MasterInvoice.Invoice_No = @Invoice_No) AND MasterInvoice.point_No = @point_No </s>.Value
            End If


        End If
        
        ' Appending works because every variant ends with its WHERE clause. The argument is
        ' compared with Products.P_ID, and only lines whose barcode belongs to that product
        ' remain. A value of -1 means no product filter.
        If sConditionItemBarcode <> -1 Then
            strSql &= " AND EXISTS (SELECT 1 FROM Products WHERE Products.P_Barcode = SlaveInv.Item_Barcode AND Products.P_ID = @Item_Barcode)"
            command.Parameters.AddWithValue("@Item_Barcode", sConditionItemBarcode)
        End If

        ' Invoice_No and point_No select the invoice, but Branch_No is not filtered. The same
        ' invoice and point numbers at two branches therefore return lines from both.
        command.Parameters.AddWithValue("@Invoice_No", Invoice_No)
        command.Parameters.AddWithValue("@point_No", point_No)
        command.CommandText = strSql
        command.CommandTimeout = 6 * 60

        sqlSelectCommand.SelectCommand = command
        Dim DtCheck As New DataTable
        Try
            sqlSelectCommand.Fill(DtCheck)

            ' Returns Nothing if Fill throws.
            Return DtCheck
        Catch ex As Exception

        Finally
            command.Dispose()
            connection.Dispose()
            sqlSelectCommand.Dispose()
            DtCheck.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Reads one payment voucher for printing, scoped by company and branch, and adds the supplier
    ''' name. The INNER JOIN on Paid_To = Sup_ID means a voucher whose payee is not in Suppliers
    ''' returns no row.
    ''' </summary>
    Public Shared Function PrintCheck(Pymnt_Vouch_ID As Integer, CompID As Integer, BranchID As Integer) As DataTable

        Dim connection As New SqlConnection(SharedModule.ConStr)
        Dim command As New SqlCommand
        Dim da = New SqlDataAdapter
        command.Connection = connection
        Dim sql As String = ""
        sql = " SELECT     Pymnt_Vouch_ID, Pymnt_Vouch_Date, Paid_To, Pymnt_Vouch_Val, Statment, Pymnt_Vouch_Type, Bank_No," & _
              " BankBrch_No, Check_No, Check_Date, Deposite, FirstUser, Visibility, Pymnt_Time, UserName ,Suppliers.Sup_Name " & _
              " FROM  dbo.Payment_Vouchers 
                                  INNER JOIN  Suppliers ON Payment_Vouchers.Paid_To = Suppliers.Sup_ID  WHERE     (dbo.Payment_Vouchers.Pymnt_Vouch_ID =@Pymnt_Vouch_ID) and Payment_Vouchers.CompID =@CompID and Payment_Vouchers.BranchID =@BranchID  "

        command.CommandText = sql
        command.Parameters.AddWithValue("@Pymnt_Vouch_ID", Pymnt_Vouch_ID)
        command.Parameters.AddWithValue("@CompID", CompID)
        command.Parameters.AddWithValue("@BranchID", BranchID)
        command.CommandTimeout = 6 * 60
        Dim dtCheck As New DataTable
        Try
            da.SelectCommand = command

            da.Fill(dtCheck)

            Return dtCheck

        Catch ex As Exception

        Finally
            command.Dispose()
            connection.Dispose()
            da.Dispose()
            dtCheck.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Lists each Branch_No present in MasterInvoice with its invoice count. The count column has
    ''' no alias, so the adapter gives it a generated column name.
    ''' </summary>
    Public Shared Function GetBranches() As DataTable

        Dim connection As New SqlConnection(SharedModule.ConStr)
        Dim command As New SqlCommand
        Dim da = New SqlDataAdapter
        command.Connection = connection
        Dim sql As String = ""
        sql = "select Branch_No,COUNT(Invoice_No) from MasterInvoice group by  Branch_No "

        command.CommandText = sql

        command.CommandTimeout = 6 * 60
        Dim dtCheck As New DataTable
        Try
            da.SelectCommand = command

            da.Fill(dtCheck)

            Return dtCheck

        Catch ex As Exception

        Finally
            command.Dispose()
            connection.Dispose()
            da.Dispose()
            dtCheck.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Moves every invoice whose Sell_Time lies in the inclusive range onto Branch_No. Only
    ''' MasterInvoice changes. dtGetSlaveInvInfoByID also joins SlaveInv on branch, so a moved
    ''' invoice shows lines there only where SlaveInv.BranchNo holds the same value. Declared
    ''' without a return type, the function returns Nothing.
    ''' </summary>
    Public Shared Function UpdateBranches(Branch_No As Integer, dtpStartDate As String, dtpEndDate As String, mtbStartTime As String, mtbEndTime As String)

        Dim connection As New SqlConnection(SharedModule.ConStr)
        Dim command As New SqlCommand
        Dim da = New SqlDataAdapter
        command.Connection = connection
        Dim sql As String = ""
        sql = "update  MasterInvoice set Branch_No=@Branch_No  where Sell_Time >= @StartData and Sell_Time<=@EndDate"

        command.CommandText = sql
        command.Parameters.AddWithValue("@Branch_No", Branch_No)
        ' The date and time strings are joined with a space and parsed by Convert.ToDateTime under
        ' the current culture. These conversions run before the Try, so an unparsable date or time
        ' throws to the caller instead of being swallowed.
        command.Parameters.AddWithValue("@StartData", Convert.ToDateTime(dtpStartDate & " " & mtbStartTime))
        command.Parameters.AddWithValue("@EndDate", Convert.ToDateTime(dtpEndDate & " " & mtbEndTime))
        command.CommandTimeout = 6 * 60
        Try
            connection.Open()
            ' The affected-row count is not returned, and SQL errors end in the empty Catch.
            command.ExecuteNonQuery()

        Catch ex As Exception

        Finally
            command.Dispose()
            connection.Dispose()
            da.Dispose()

        End Try
    End Function

    ''' <summary>
    ''' Looks up products by barcode within one company and branch. There is no Try, so connection
    ''' and SQL errors propagate to the caller.
    ''' </summary>
    Public Shared Function dtProducts(Barcode, BranchID, CompID) As DataTable

        Dim connection As New SqlConnection(SharedModule.ConStr)
        Dim command As New SqlCommand
        Dim sqlSelectCommand = New SqlDataAdapter


        command.Connection = connection
        Dim strSql As String
        strSql = "SELECT P_Barcode,P_ADesc,P_EDesc ,P_SubCat_No  FROM Products where CompID=@CompID and BranchID =@BranchID and P_Barcode=@P_Barcode "
        command.Parameters.AddWithValue("@P_Barcode", Barcode)
        command.Parameters.AddWithValue("@BranchID", BranchID)
        command.Parameters.AddWithValue("@CompID", CompID)
        command.CommandText = strSql
        sqlSelectCommand.SelectCommand = command
        Dim DtCheck As New DataTable
        sqlSelectCommand.Fill(DtCheck)
        command.Dispose()
        connection.Dispose()
        sqlSelectCommand.Dispose()
        Return DtCheck
    End Function
    ''' <summary>
    ''' Runs the SalesAccounting stored procedure on the database named by the caller's connection
    ''' string and returns its first result set. The connection is opened explicitly, so Fill leaves
    ''' it open and the Dispose calls close it; disposing again in Finally has no further effect.
    ''' Any exception, including a failed Open, returns Nothing.
    ''' </summary>
    Shared Function DT_TransSale_Server(ByVal _conStrServer) As DataTable
        Dim DT As New DataTable
        Dim connstr As New SqlConnection(_conStrServer)
        Dim dt_Trans As New DataTable

        Try
            Dim myCmd As New SqlCommand
            Dim da As New SqlDataAdapter
            If connstr.State = ConnectionState.Closed Then
                connstr.Open()
            End If
            myCmd.Connection = connstr
            myCmd.CommandType = CommandType.StoredProcedure
            myCmd.CommandText = "SalesAccounting"
            ' CommandTimeout is in seconds, so 30000000 lets the procedure run for roughly 347
            ' days before the client stops waiting.
            myCmd.CommandTimeout = 30000000
            da.SelectCommand = myCmd
            Dim TempDT As New DataTable
            da.Fill(TempDT)

            myCmd.Dispose()
            connstr.Dispose()
            da.Dispose()
            Return TempDT
        Catch ex As Exception

        Finally
            connstr.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Follows the same flow as DT_TransSale_Server but runs SalesAccountingDetails. OutLetID is
    ''' passed untyped, so AddWithValue infers the SQL type from the runtime value.
    ''' </summary>
    Shared Function DT_TransSaleServerDetails(ByVal _conStrServer, ByVal OutLetID) As DataTable
        Dim DT As New DataTable
        Dim connstr As New SqlConnection(_conStrServer)
        Dim dt_Trans As New DataTable

        Try
            Dim myCmd As New SqlCommand
            Dim da As New SqlDataAdapter
            If connstr.State = ConnectionState.Closed Then
                connstr.Open()
            End If
            myCmd.Connection = connstr
            myCmd.CommandType = CommandType.StoredProcedure
            myCmd.CommandText = "SalesAccountingDetails"
            myCmd.CommandTimeout = 30000000
            myCmd.Parameters.AddWithValue("@OutLetID", OutLetID)
            da.SelectCommand = myCmd
            Dim TempDT As New DataTable
            da.Fill(TempDT)

            myCmd.Dispose()
            connstr.Dispose()
            da.Dispose()
            Return TempDT
        Catch ex As Exception

        Finally
            connstr.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Reads CustomerInfo from a database chosen by the caller's connection string, optionally
    ''' filtered by outlet and branch. Both parameters are always added, even when the query text
    ''' does not reference them.
    ''' </summary>
    Public Shared Function DT_CustInfo_Server(ByVal _ConstrServer As String, Optional ByVal OutLetId As String = "", Optional ByVal BranchID As String = "") As DataTable
        Dim Connstr As New SqlConnection(_ConstrServer)
        Dim Command As New SqlCommand
        Dim Dt As New SqlDataAdapter
        Dim DtInfo As New DataTable
        Dim strSql As String = ""
        Try
            If Connstr.State = ConnectionState.Closed Then
                Connstr.Open()
            End If
            Command.Connection = Connstr
            Command.CommandType = CommandType.Text
            'CustomerInfo
            strSql = "select * from CustomerInfo "
            ' Both values set filters on outlet and branch, and OutLetId alone filters on outlet.
            ' An empty OutLetId returns all rows unsorted, even when BranchID is given. Filtered
            ' results come newest Start_WorkDate first.
            If OutLetId <> "" And BranchID <> "" Then
                strSql &= " where Outlet_ID=@OutLetId and branch_id=@BranchID order by Start_WorkDate desc"
            ElseIf OutLetId <> "" Then
                strSql &= " where Outlet_ID=@OutLetId order by Start_WorkDate desc"
            End If
            Command.CommandText = strSql
            Command.CommandTimeout = 30000000
            Command.Parameters.AddWithValue("@OutLetId", OutLetId)
            Command.Parameters.AddWithValue("@BranchID", BranchID)
            Dt.SelectCommand = Command
            Dt.Fill(DtInfo)

            Command.Dispose()
            Connstr.Dispose()
            Dt.Dispose()
            Return DtInfo
        Catch ex As Exception


        Finally
            Connstr.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Re-prices each SlaveInv line of invoice INV at its product's current P_cost plus tax.
    ''' Example: P_cost 20 and Tax_Per 0.15 store an item_cost of 23, which dtGetSlaveInvInfoByID
    ''' then uses for TotalCost and Profit.
    ''' </summary>
    Shared Function UpdateCostByInv(INV) As Boolean

        Dim connection As New SqlConnection(SharedModule.ConStr)
        Dim command As New SqlCommand
        command.Connection = connection
        command.CommandType = CommandType.Text
        ' Lines are matched on Inv_No and barcode only, without point, branch or company. Lines
        ' with that invoice number at every point and branch are updated. Products rows are not
        ' narrowed by CompID or BranchID the way dtProducts narrows them. Lines with no matching
        ' barcode keep their cost.
        command.CommandText = _
        " UPDATE S  " & _
        " Set S.item_cost = t2.P_cost  * (1+( S.Tax_Per )) " & _
        " From dbo.SlaveInv As S  " & _
        "  INNER Join dbo.Products As t2  " & _
        " On S.Item_Barcode = t2.P_Barcode   " & _
        " where S.Inv_No = @INV "
        Try
            connection.Open()
            command.Parameters.AddWithValue("@INV", INV)
            command.ExecuteNonQuery()
            ' True means the statement ran, even if it changed zero rows. False covers any
            ' exception, including a failed Open.
            Return True
        Catch ex As Exception
            Return False
        Finally
            ' Closes the connection only if it was actually opened.
            If connection.State = ConnectionState.Open Then connection.Close()
        End Try
    End Function

End Class
