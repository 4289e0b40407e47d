' Data access for purchase invoices: a totals report, master and line rows for purchases, product
' price updates, and stock quantity lookups and adjustments. Several methods open their own
' connection from ConStr, while AddNew_SecMasterPurchase, AddNew_SalvePurchase,
' ChangeProductInformationOnOpenConniction and ReQuantityOfProduct run their command inside the
' shared transaction tra. The caller must therefore open the connection and begin tra before
' calling them, then commit or roll back afterwards. The shared oSqlCommand is replaced on each
' call to the methods that use it, so those calls must not overlap. Values for the Sec tables pass
' through Encrypt, while SlavePurchase, Products and MultiStoreQuantity get plain values.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports POSBuissnes

Partial Public Class PurchaseDataAccess

    ''' <summary>
    ''' Runs the stored procedure SP_PrintTotalPurchases on a fresh connection and returns its rows
    ''' as a DataTable. The date strings are parsed by Convert.ToDateTime under the current culture,
    ''' and only the date part is sent.
    ''' </summary>
    Public Shared Function Get_TotalPurchasesFromTo(ByVal dateFrom As String, ByVal dateTo As String, ByVal SupplierId As Integer,
                                          ByVal TransctionType As Integer, ByVal GroupId As Integer, ByVal Barcode As String,
                                         ByVal TaxPer As Decimal, ByVal PaymentType As Integer, ByVal InvoiceSupplierNo As Integer, CompID As Integer, BranchID As Integer, ByVal PurchaseType As Integer) As DataTable
        Dim ConnINIT As New SqlConnection(ConStr)
        Dim da As New SqlDataAdapter
        Dim ds As New DataTable
        Try
            Using CMD As New SqlCommand("SP_PrintTotalPurchases", ConnINIT)
                CMD.CommandType = CommandType.StoredProcedure
                CMD.Parameters.AddWithValue("@CompID", CompID)
                CMD.Parameters.AddWithValue("@BranchID", BranchID)
                CMD.Parameters.AddWithValue("@Date_From", Convert.ToDateTime(dateFrom).Date)
                CMD.Parameters.AddWithValue("@Date_To", Convert.ToDateTime(dateTo).Date)
                ' Each filter has a sentinel that is sent as SQL NULL: -1 for supplier, group,
                ' payment type and purchase type; 0 for transaction type, tax percent and supplier
                ' invoice number; "" for barcode. For example, SupplierId = -1 gives @SupplierId =
                ' NULL, while SupplierId = 5 gives 5.
                CMD.Parameters.AddWithValue("@SupplierId", IIf(SupplierId = -1, DBNull.Value, SupplierId))

                CMD.Parameters.AddWithValue("@TransctionType", IIf(TransctionType = 0, DBNull.Value, TransctionType))
                CMD.Parameters.AddWithValue("@GroupId", IIf(GroupId = -1, DBNull.Value, GroupId))
                CMD.Parameters.AddWithValue("@Barcode", IIf(Barcode = "", DBNull.Value, Barcode))
                CMD.Parameters.AddWithValue("@TaxPer", IIf(TaxPer = 0, DBNull.Value, TaxPer))
                CMD.Parameters.AddWithValue("@PaymentType", IIf(PaymentType = -1, DBNull.Value, PaymentType))
                CMD.Parameters.AddWithValue("@InvoiceSupplierNo", IIf(InvoiceSupplierNo = 0, DBNull.Value, InvoiceSupplierNo))
                CMD.Parameters.AddWithValue("@PurchaseType", IIf(PurchaseType = -1, DBNull.Value, PurchaseType))
                ' Fill would also open a closed connection by itself. Opening it here means it
                ' stays open until the Finally block disposes it.
                ConnINIT.Open()
                da.SelectCommand = CMD
                da.Fill(ds)
                ' Returning from inside Try still runs the Finally block, so the connection is
                ' disposed on success too.
                Return ds
            End Using
        Catch ex As Exception
            ' On any error the message goes only to the debug output. The function then reaches
            ' its end without a Return, so the caller gets Nothing and must check for it.
            Debug.Print(ex.Message)
        Finally
            ConnINIT.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Sets P_Price1 on the caller's connection and transaction. The parameters have no declared
    ''' types and the function has no return type, so the result comes back as an Object. It holds
    ''' True when the UPDATE ran without an exception, False when it threw, and Nothing if setup
    ''' itself failed.
    ''' </summary>
    Public Shared Function UpdatePriceByBarcode(ByVal BarcodeNo, ByVal Price, ByVal Connen, ByVal Trannns, ByVal CompID, ByVal BranchID)
        Try
            Dim rturn As Boolean = False

            Dim Sql As String
            Dim DS As DataSet
            Dim DA As SqlDataAdapter
            DS = New DataSet
            Dim comm As SqlCommand
            comm = New SqlCommand
            DA = New SqlDataAdapter

            comm.Connection = Connen

            ' The BarcodeNo argument is compared against P_ID, not against a barcode column.
            ' Scoping by company and branch keeps the update to that one branch's product row.
            Sql = "UPDATE Products Set P_Price1 = @Price 
where P_ID = @BarcodeNo and CompID = @CompID and BranchID=@BranchID"



            comm.CommandText = Sql

            comm.Parameters.AddWithValue("@BarcodeNo", BarcodeNo)
            comm.Parameters.AddWithValue("@Price", Price)
            comm.Parameters.AddWithValue("@CompID", CompID)
            comm.Parameters.AddWithValue("@BranchID", BranchID)
            DA.SelectCommand = comm
            Try
                ' The cast needs Trannns to be a SqlTransaction on the same connection as Connen,
                ' otherwise the command fails and the method returns False.
                comm.Transaction = CType(Trannns, SqlTransaction)

                comm.ExecuteNonQuery()
                ' Set after any run that does not throw, so an update that matched zero rows still
                ' reports True.
                rturn = True
            Catch ex As Exception
            Finally
                comm.Dispose()
            End Try
            Return rturn
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Inserts one SecMasterPurchase header on the shared oSqlConnection inside tra. It returns
    ''' True when the insert succeeds and False on any exception. Most values are stored through
    ''' Encrypt, and sentinel arguments become NULL.
    ''' </summary>
    Public Shared Function AddNew_SecMasterPurchase(ByVal Cashier_No, ByVal point_No, ByVal Company_No, ByVal Branch_No, ByVal Store_No, ByVal Supplier_No,
                                                 ByVal payment_type,
                                           ByVal Purchase_type_No,
                                           ByVal Purchase_Status_No,
                                           ByVal Tax_free_Card_No,
                                           ByVal Gift_Card_No,
                                           ByVal Cheque_No,
                                           ByVal Order_Type_No,
                                           ByVal Paid_Value,
                                           ByVal Change_Value, ByVal SupplierInvoiceNumber, ByVal Note, ByVal InvoiceWithTax) As Boolean
        Dim Command As New SqlCommand
        Command = New SqlCommand
        Command.CommandText = " INSERT INTO SecMasterPurchase (Purchase_No, Sell_Date, Sell_Time, Print_copy, Cashier_No, point_No, Company_No, Branch_No, Store_No, Supplier_No, Year, Purchase_type_No, Purchase_Status_No, Tax_free_Card_No, Gift_Card_No, Cheque_No, Order_Type_No, Paid_Value, Change_Value,SupplierInvoiceNumber,Note,PurchaseTypeID,InvoiceWithTax)  VALUES (@Purchase_No,  @NowDate,@NowDate, 0,@Cashier_No,@point_No,@Company_No,@Branch_No,@Store_No,@Supplier_No, YEAR(GETDATE()),@Purchase_type_No,@Purchase_Status_No,@Tax_free_Card_No,@Gift_Card_No,@Cheque_No,@Order_Type_No,@Paid_Value,@Change_Value,@SupplierInvoiceNumber,@Note,@PurchaseTypeID,@InvoiceWithTax)"
        Command.Connection = oSqlConnection
        ' The new number is the current maximum for the company and branch plus one. Two inserts
        ' that read the same maximum before either commits would get the same number. Running
        ' inside tra keeps the read and the insert together only as far as the transaction
        ' isolation allows.
        Command.Parameters.AddWithValue("@Purchase_No", 1 + GetMaxSecPurchaseNo(Company_No, Branch_No))
        Command.Parameters.AddWithValue("@Cashier_No", Cashier_No)
        Command.Parameters.AddWithValue("@Company_No", Encrypt(Company_No))
        Command.Parameters.AddWithValue("@Branch_No", Encrypt(Branch_No))
        Command.Parameters.AddWithValue("@Store_No", Encrypt(Store_No))
        ' Sell_Date and Sell_Time both get the same client-side Date.Now. The Year column instead
        ' comes from the server's GETDATE() in the SQL text.
        Command.Parameters.AddWithValue("@NowDate", Date.Now)
        Dim Success As Integer
        Dim useTRan As Boolean = True
        ' A supplier of 0 is stored as NULL. Any other value is stored unencrypted, unlike most
        ' other columns.
        If Supplier_No <> 0 Then
            Command.Parameters.AddWithValue("@Supplier_No", Supplier_No)

        Else
            Command.Parameters.AddWithValue("@Supplier_No", DBNull.Value)
        End If
        Command.Parameters.AddWithValue("@SupplierInvoiceNumber", Encrypt(SupplierInvoiceNumber))
        Command.Parameters.AddWithValue("@Purchase_type_No", Purchase_type_No)
        Command.Parameters.AddWithValue("@Purchase_Status_No", Encrypt(Purchase_Status_No))
        Command.Parameters.AddWithValue("@Order_Type_No", Encrypt(Order_Type_No))
        Command.Parameters.AddWithValue("@PurchaseTypeID", Encrypt(Order_Type_No))


        Command.Parameters.AddWithValue("@Paid_Value", Encrypt(Paid_Value))
        Command.Parameters.AddWithValue("@Change_Value", Encrypt(Change_Value))
        ' For cheque, gift card and tax-free card, -1 means none and is stored as NULL. Any other
        ' value is encrypted.
        If Cheque_No <> -1 Then
            Command.Parameters.AddWithValue("@Cheque_No", Encrypt(Cheque_No))
        Else
            Command.Parameters.AddWithValue("@Cheque_No", DBNull.Value)
        End If
        If Gift_Card_No <> -1 Then
            Command.Parameters.AddWithValue("@Gift_Card_No", Encrypt(Gift_Card_No))
        Else
            Command.Parameters.AddWithValue("@Gift_Card_No", DBNull.Value)
        End If
        If Tax_free_Card_No <> -1 Then
            Command.Parameters.AddWithValue("@Tax_free_Card_No", Encrypt(Tax_free_Card_No))
        Else
            Command.Parameters.AddWithValue("@Tax_free_Card_No", DBNull.Value)
        End If
        ' point_No only decides between NULL and a value. When it is not -1, the stored value
        ' comes from PosFromTxt for the company and branch, not from point_No itself.
        If point_No <> -1 Then
            Command.Parameters.AddWithValue("@point_No", Encrypt(PosFromTxt(Company_No, Branch_No)))
        Else
            Command.Parameters.AddWithValue("@point_No", DBNull.Value)
        End If
        Command.Parameters.AddWithValue("@Note", Encrypt(Note))
        Command.Parameters.AddWithValue("@InvoiceWithTax", Encrypt(InvoiceWithTax))

        Success = 0


        Try
            ' A command on a connection with an open transaction must be given that transaction.
            ' Otherwise ExecuteNonQuery throws and this method returns 0.
            Command.Transaction = tra
            Command.ExecuteNonQuery()
            ' The Integer 1 or 0 converts to the Boolean return value True or False.
            Return 1
        Catch ex As Exception
            Return 0


        Finally
            Command.Dispose()

        End Try
    End Function
    ''' <summary>
    ''' Inserts one SecSlavePurchase line on its own new connection, outside any shared transaction.
    ''' It therefore commits at once and is not undone if a later step of the same purchase fails.
    ''' It returns False on any exception.
    ''' </summary>
    Public Shared Function AddNew_SecSalvePurchase(ByVal Purchase_No, ByVal Item_Barcode, ByVal Ptoducts_Desc, ByVal Sub_Cat_ID,
                                               ByVal Unit_Price, ByVal Qty, ByVal Service_Per, ByVal Item_Cost, ByVal Discount_Per, ByVal Tax_Per, ByVal serial, ByVal Sell_Price, ByVal IndexRow) As Boolean


        Dim msconn As New SqlConnection(ConStr)
        Dim command As New SqlCommand
        command = New SqlCommand
        command.CommandText = " INSERT INTO  SecSlavePurchase(Sell_Price,Purchase_No, Item_Barcode, Unit_Price, Qty, Item_Cost, Discount_Per, Tax_Per, serial, Sub_Cat_ID, Products_Desc, Service_Per,IndexRow)  VALUES (@Sell_Price,@Purchase_No,@Item_Barcode,@Unit_Price,@Qty,@Item_Cost,@Discount_Per,@Tax_Per,@serial,@Sub_Cat_ID,@Products_Desc,@Service_Per,@IndexRow) "
        command.Connection = msconn
        command.Parameters.AddWithValue("@Sell_Price", Encrypt(Sell_Price))
        ' Purchase_No and IndexRow are stored as given, so lines can be matched to their master by
        ' number. Every other value is encrypted.
        command.Parameters.AddWithValue("@Purchase_No", Purchase_No)
        command.Parameters.AddWithValue("@Item_Barcode", Encrypt(Item_Barcode))
        command.Parameters.AddWithValue("@Unit_Price", Encrypt(Unit_Price))
        command.Parameters.AddWithValue("@Qty", Encrypt(Qty))
        command.Parameters.AddWithValue("@Item_Cost", Encrypt(Item_Cost))
        command.Parameters.AddWithValue("@Discount_Per", Encrypt(Discount_Per))
        command.Parameters.AddWithValue("@Tax_Per", Encrypt(Tax_Per))
        command.Parameters.AddWithValue("@serial", Encrypt(serial))
        command.Parameters.AddWithValue("@Products_Desc", Encrypt(Ptoducts_Desc))
        command.Parameters.AddWithValue("@Sub_Cat_ID", Encrypt(Sub_Cat_ID))
        command.Parameters.AddWithValue("@Service_Per", Encrypt(Service_Per))
        command.Parameters.AddWithValue("@IndexRow", IndexRow)

        Try
            If msconn.State = ConnectionState.Open Then
                msconn.Close()
            End If
            ' The connection is opened here and closed in Finally, whether the insert succeeds or
            ' fails.
            msconn.Open()
            command.ExecuteNonQuery()
            Return True

        Catch
            Return False
        Finally
            msconn.Close()


        End Try

    End Function

    ''' <summary>
    ''' Moves a purchase invoice's master and line rows from a derived number to dummayNumber, in
    ''' one transaction on a new connection. It returns True when the batch reports a nonzero
    ''' affected-row count and the commit succeeds.
    ''' </summary>
    Public Shared Function UpdateOriginalInvoicePurchaseInMasterAndSlave(ByVal dummayNumber As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As Boolean
        Dim msconn As New SqlConnection(ConStr)
        Dim tran As SqlTransaction = Nothing
        Dim sql As String = ""

        Dim SpecificInvoiceNumber As Integer
        ' The old number is dummayNumber with its last digit removed below 10000, and with its
        ' last two digits removed otherwise. For example, 1230 gives 123 and 12300 gives 123. The
        ' Double result is rounded to Integer on assignment, so 1235 / 10 = 123.5 becomes 124.
        If dummayNumber < 10000 Then
            SpecificInvoiceNumber = dummayNumber / 10
        Else
            SpecificInvoiceNumber = dummayNumber / 100
        End If

        Dim affected As Boolean = False

        Try
            ' Constraint checks on SlavePurchase are turned off while both tables are renumbered,
            ' so the line rows can take the new number before their master row does. The checks
            ' are turned back on at the end of the batch.
            sql = "
                   ALTER TABLE SlavePurchase NOCHECK CONSTRAINT ALL;

                   UPDATE SlavePurchase
                   SET Purchase_No = @dummayNumber
                   WHERE Purchase_No =@SpecificInvoiceNumber and  CompID = @CompID and BranchID=@BranchID;

                   UPDATE MasterPurchase
                   SET Purchase_No = @dummayNumber
                   WHERE Purchase_No =@SpecificInvoiceNumber and  Company_No = @CompID and Branch_No=@BranchID;
                   
                   ALTER TABLE SlavePurchase CHECK CONSTRAINT ALL;
                   "

            msconn.Open()
            ' Both updates share one transaction, so a failure in either one rolls back the pair.
            tran = msconn.BeginTransaction

            Using cmd As New SqlCommand(sql, msconn, tran)
                cmd.Parameters.AddWithValue("@dummayNumber", dummayNumber)
                cmd.Parameters.AddWithValue("@BranchID", BranchID)
                cmd.Parameters.AddWithValue("@CompID", CompID)
                cmd.Parameters.AddWithValue("@SpecificInvoiceNumber", SpecificInvoiceNumber)
                ' ExecuteNonQuery returns the total rows changed by the UPDATE statements.
                ' Assigning it to a Boolean turns any nonzero count into True and 0 into False.
                affected = cmd.ExecuteNonQuery()
            End Using

            tran.Commit()
            Return affected

        Catch ex As Exception
            Debug.Print(ex.Message)
            If tran IsNot Nothing Then
                tran.Rollback()
            End If

            ' After a rollback, neither update remains.
            Return affected
        Finally
            msconn.Close()
        End Try
    End Function


    ''' <summary>
    ''' Inserts one SlavePurchase line with plain, typed values inside the shared transaction tra.
    ''' It returns True on success and False on any exception, printing the message to debug output.
    ''' </summary>
    Public Shared Function AddNew_SalvePurchase(ByVal Purchase_No As Integer, ByVal Item_Barcode As String, ByVal Ptoducts_Desc As String, ByVal Sub_Cat_ID As Integer, _
     ByVal Unit_Price As Decimal, ByVal Qty As Decimal, ByVal Service_Per As Decimal, ByVal Item_Cost As Decimal, ByVal Discount_Per As Decimal, _
      ByVal Tax_Per As Decimal, ByVal serial As Boolean, _
    ByVal Sell_Price As Decimal, ByVal IndexRow As Integer, ByRef oSqlConnection As SqlConnection, ByVal ExpiryDate As String, ByVal Bouns As Decimal, ByVal CompID As Integer, ByVal BranchID As Integer) As Boolean

        ' The shared oSqlCommand is replaced and then disposed at the end, so no other call may be
        ' using it at the same time.
        oSqlCommand = New SqlCommand
        oSqlCommand.CommandText = " INSERT INTO  SlavePurchase(Sell_Price,Purchase_No, Item_Barcode, Unit_Price, Qty, 
                                            Item_Cost, Discount_Per, Tax_Per, serial, Sub_Cat_ID, Products_Desc, 
                                            Service_Per,IndexRow,ExpiryDate,Bouns,CompID,BranchID)  VALUES (@Sell_Price,@Purchase_No,@Item_Barcode,@Unit_Price,@Qty,@Item_Cost,
                                            @Discount_Per,@Tax_Per,@serial,@Sub_Cat_ID,@Products_Desc,
                                            @Service_Per,@IndexRow,@ExpiryDate,@Bouns,@CompID,@BranchID) "
        ' This oSqlConnection is the ByRef parameter, which hides any shared field of the same
        ' name. It must be the connection that tra belongs to.
        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
        oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
        oSqlCommand.Parameters.AddWithValue("@Sell_Price", Sell_Price)
        oSqlCommand.Parameters.AddWithValue("@Purchase_No", Purchase_No)
        oSqlCommand.Parameters.AddWithValue("@Item_Barcode", Item_Barcode)
        oSqlCommand.Parameters.AddWithValue("@Unit_Price", Unit_Price)
        oSqlCommand.Parameters.AddWithValue("@Qty", Qty)
        oSqlCommand.Parameters.AddWithValue("@Item_Cost", Item_Cost)
        oSqlCommand.Parameters.AddWithValue("@Discount_Per", Discount_Per)
        oSqlCommand.Parameters.AddWithValue("@Tax_Per", Tax_Per)
        oSqlCommand.Parameters.AddWithValue("@serial", serial)
        oSqlCommand.Parameters.AddWithValue("@Products_Desc", Ptoducts_Desc)
        oSqlCommand.Parameters.AddWithValue("@Sub_Cat_ID", Sub_Cat_ID)
        oSqlCommand.Parameters.AddWithValue("@Service_Per", Service_Per)
        oSqlCommand.Parameters.AddWithValue("@IndexRow", IndexRow)
        ' An empty string or the blank input mask "   /   /" means no expiry. It is sent as a NULL
        ' typed DateTime, while any other text is passed as a string for the server to convert.
        If ExpiryDate.ToString = "   /   /" Or ExpiryDate.ToString = "" Then
            oSqlCommand.Parameters.Add("@ExpiryDate", SqlDbType.DateTime)
            oSqlCommand.Parameters("@ExpiryDate").Value = DBNull.Value
        Else
            oSqlCommand.Parameters.AddWithValue("@ExpiryDate", ExpiryDate)
        End If

        oSqlCommand.Parameters.AddWithValue("@Bouns", Bouns)
        Dim Success As Integer
        Try
            oSqlCommand.Transaction = tra
            oSqlCommand.ExecuteNonQuery()
            Success = 1
        Catch ex As Exception
            Debug.Print(ex.Message)
            Success = 0
        Finally
            oSqlCommand.Dispose()
        End Try

        ' Success is 1 or 0 and converts to True or False.
        Return Success
    End Function


    ''' <summary>
    ''' Inserts a MultiStoreQuantity row for the product, store, branch and company only when none
    ''' exists yet, inside the shared transaction. An existing row is left unchanged. Only the first
    ''' seven parameters and CompID are used by the command.
    ''' </summary>
    Public Shared Function ChangeProductInformationOnOpenConniction(ByVal NewQty As Double, ByVal lastCost As Double,
                                                                    ByVal P_Barcode As String, ByVal StoreNo As Integer, ByRef oSqlConnection As _
                                          SqlConnection, ByVal SalePriceType As Integer, ByVal BranchNo As Integer, ByVal CS As String, Optional ByVal Pv_SToreNo As Object = Nothing,
                                                                    Optional ByVal LastCostEqualPCost As Object = 0, Optional ByVal pcostValue As Double = 0, Optional ByVal Purchase_No As Integer = 0, Optional ByVal CompID As Integer = 1) As Boolean
        oSqlCommand = New SqlCommand
        ' For a new row, NewQty becomes the starting quantity. lastcost, LowerCost, HeightCost and
        ' P_Cost all start at the same lastCost value.
        oSqlCommand.CommandText = "IF (SELECT COUNT(*) FROM MultiStoreQuantity WHERE StoreNo = @StoreNo And ProductNo = @ProductNo and MultiStoreQuantity.BranchID  = @BranchNo and MultiStoreQuantity.CompID =@CompID) <=  0 BEGIN
                    
                    
                    INSERT INTO MultiStoreQuantity (ProductNo, StoreNo, P_Current_Qnty, lastcost ,LowerCost,HeightCost,P_Cost,BranchID,CompID) VALUES (@ProductNo,@StoreNo,@NewQty,@lastcost,@lastcost,@lastcost,@lastcost,@BranchNo,@CompID)
                    
                    End "


        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.Parameters.AddWithValue("@StoreNo", StoreNo)
        oSqlCommand.Parameters.AddWithValue("@NewQty", NewQty)
        ' The cost is sent as decimal(18,6) rather than as an inferred float, so it keeps six
        ' decimal places.
        oSqlCommand.Parameters.Add("@lastCost", SqlDbType.Decimal)
        oSqlCommand.Parameters("@lastCost").Scale = 6
        oSqlCommand.Parameters("@lastCost").Precision = 18
        oSqlCommand.Parameters("@lastCost").Value = lastCost

        oSqlCommand.Parameters.AddWithValue("@BranchNo", BranchNo)
        oSqlCommand.Parameters.AddWithValue("@ProductNo", P_Barcode)
        oSqlCommand.Parameters.AddWithValue("@CompID", CompID)


        Dim Success As Integer

        Try
            ' Returns 1 (True) when the conditional insert runs without error, including when a
            ' row already existed and nothing was inserted.
            oSqlCommand.Transaction = tra
            oSqlCommand.ExecuteNonQuery()
            Success = 1
        Catch ex As Exception
            Success = 0
            Debug.Print(ex.Message)
        Finally
            oSqlCommand.Dispose()

        End Try

        Return Success
    End Function

    ''' <summary>
    ''' Returns the current quantity row for a product in a store, or Nothing on error. Store 1
    ''' reads Products, and any other store reads MultiStoreQuantity.
    ''' </summary>
    Public Shared Function ComputeQuntity(ByVal P_StoreNo, ByVal P_Barcode, ByVal CompID, ByVal BranchID) As DataTable
        Dim Sql As String
        Dim DS As DataTable
        Dim DA As SqlDataAdapter
        Dim Apcost
        Dim ConniN As New SqlConnection(ConStr)

        Dim comm As SqlCommand
        comm = New SqlCommand
        DA = New SqlDataAdapter
        DS = New DataTable

        comm.Connection = ConniN


        ' The two queries return columns in different orders: P_Current_Qnty then P_ID for store
        ' 1, and ProductNo then P_Current_Qnty otherwise. Callers should therefore read the result
        ' by column name, not by position.
        If P_StoreNo = 1 Then

            comm.CommandText = " select P_Current_Qnty, P_ID from Products 
WHERE  P_Barcode = @P_Barcode and CompID = @CompID and BranchID = @BranchID 
  "

        Else
            comm.CommandText = "select ProductNo,P_Current_Qnty 
from  MultiStoreQuantity WHERE ProductNo = @P_Barcode 
And StoreNo=@P_Store_No   and CompID = @CompID and BranchID = @BranchID  "

        End If

        ' @P_Store_No is added for both queries even though only the MultiStoreQuantity query uses
        ' it.
        comm.Parameters.AddWithValue("@P_Store_No", P_StoreNo)
        comm.Parameters.AddWithValue("@P_Barcode", P_Barcode)
        comm.Parameters.AddWithValue("@CompID", CompID)
        comm.Parameters.AddWithValue("@BranchID", BranchID)
        Try
            DA.SelectCommand = comm

            ' Fill opens the closed connection for the query and closes it again afterwards.
            DA.Fill(DS)
            comm.Dispose()
            ConniN.Dispose()
            DA.Dispose()
            Return DS
        Catch
            Return Nothing

        Finally
        End Try
    End Function
    ''' <summary>
    ''' Subtracts NewQty from a product's stock, using Products when CheckStoreNo accepts the store
    ''' and MultiStoreQuantity otherwise. For example, a current quantity of 10 with NewQty 3 leaves
    ''' 7, and a negative NewQty adds stock.
    ''' </summary>
    Public Shared Sub ReQuantityOfProduct(ByVal NewQty As Integer, ByVal StoreNo As Integer, ByVal BarCode As String, ByVal CompID As Integer, ByVal BranchNo As Integer)

        Dim oSqlConnection As New SqlConnection(ConStr)


        Try
            Dim sql As String = String.Empty
            oSqlCommand = New SqlCommand
            oSqlCommand.Connection = oSqlConnection
            Dim affectedRows As Integer


            If CheckStoreNo(StoreNo, CompID, BranchNo) Then
                sql = "UPDATE Products SET P_Current_Qnty = P_Current_Qnty - @NewQty
WHERE (P_ID = @P_ID) and CompID =@CompID and BranchID = @BranchID "
                oSqlCommand.CommandText = sql
            Else
                oSqlCommand.CommandText = "  UPDATE MultiStoreQuantity SET P_Current_Qnty = P_Current_Qnty - @NewQty  
WHERE (ProductNo = @ProductNo) And (StoreNo = @StoreNo) and CompID =@CompID and BranchID = @BranchID
"
            End If

            ' Both queries' parameters are added, so the same parameter set works whichever UPDATE
            ' was chosen.
            oSqlCommand.Parameters.AddWithValue("@P_ID", BarCode)
            oSqlCommand.Parameters.AddWithValue("@StoreNo", StoreNo)
            oSqlCommand.Parameters.AddWithValue("@NewQty", NewQty)
            oSqlCommand.Parameters.AddWithValue("@ProductNo", BarCode)
            oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
            oSqlCommand.Parameters.AddWithValue("@BranchID", BranchNo)
            ' This local connection runs the update only when there is no shared transaction with
            ' a connection.
            oSqlConnection.Open()


            ' When tra is active, the command is moved onto tra's own connection. This lets the
            ' stock change commit or roll back together with the rest of that purchase.
            If tra IsNot Nothing AndAlso tra.Connection IsNot Nothing Then
                oSqlCommand.Connection = tra.Connection
            End If
            oSqlCommand.Transaction = tra

            oSqlCommand.ExecuteNonQuery()
            affectedRows = 1

        Catch ex As Exception
            ' Any failure is rethrown as a generic "Save Failed", so the caller sees the failure
            ' but not the original message.
            Throw New Exception("Save Failed")

        Finally
            oSqlCommand.Dispose()
            oSqlConnection.Dispose()

        End Try

    End Sub

End Class
