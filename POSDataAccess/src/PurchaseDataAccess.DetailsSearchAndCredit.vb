' Stores and reads purchase invoices: it inserts header rows (MasterPurchase) and detail rows
' (SlavePurchase), recomputes an invoice's paid total and a product's cost, runs the stock and
' cost stored procedures, and reads detail, header, date-range and transaction-type data, mostly
' filtered by company and branch. Most methods open and dispose their own SqlConnection built from
' ConStr. AddNew_SalvePurchase2 instead runs on a connection the caller passes in and joins the
' class-level transaction tra. AddNewInvoicePurchaseSlave creates and stores that transaction, and
' UpdateP_Cost rolls it back when its own update fails. Three writers replace the class-level
' command oSqlCommand on every call, so their calls must not overlap.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports POSDataAccess.Models
Partial Public Class PurchaseDataAccess


#Region "Details"
    ''' <summary>
    ''' Inserts one detail line into SlavePurchase on the caller's connection and returns True when
    ''' the insert ran without throwing; any exception is swallowed and gives False, so the caller
    ''' gets no error message.
    ''' </summary>
    Public Shared Function AddNew_SalvePurchase2(ByVal Purchase_No, ByVal Item_Barcode, ByVal Ptoducts_Desc, ByVal Sub_Cat_ID,
                                                 ByVal Unit_Price, ByVal Qty, ByVal Service_Per, ByVal Item_Cost, ByVal Discount_Per,
                                                 ByVal Tax_Per, ByVal serial, ByVal Sell_Price, ByVal IndexRow, ByVal oSqlConnection,
                                                 ByVal ExpiryDate, ByVal Bouns, ByVal CompID, ByVal BranchID) As Boolean
        ' Replaces the class-level command, so a concurrent call to UdapteValuep or UpdateP_Cost
        ' would overwrite it mid-use.
        oSqlCommand = New SqlCommand
        oSqlCommand.CommandText = "INSERT   INTO  SlavePurchase(Sell_Price,Purchase_No, Item_Barcode, Unit_Price, Qty, Item_Cost, Discount_Per, Tax_Per, serial,
        Sub_Cat_ID, Products_Desc, Service_Per,IndexRow,ExpiryDate,Bouns,CompID,BranchID)  VALUES (@Sell_Price,@Purchase_No,@Item_Barcode,@Unit_Price,@Qty,@Item_Cost,@Discount_Per,@Tax_Per,@serial,@Sub_Cat_ID,
@Products_Desc,@Service_Per,@IndexRow,@ExpiryDate,@Bouns,@CompID,@BranchID) "
        ' The caller owns this connection: it must already be open, and this method never opens or
        ' closes it.
        oSqlCommand.Connection = oSqlConnection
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
        oSqlCommand.Parameters.AddWithValue("@ExpiryDate", Date.Now)
        oSqlCommand.Parameters.AddWithValue("@Bouns", Bouns)
        oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
        oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
        Dim isSaved As Integer = 0
        Try
            ' tra must be Nothing or a transaction begun on oSqlConnection; SqlClient refuses a
            ' command whose transaction belongs to another connection, or one without a
            ' transaction when the connection has a pending one, and that error surfaces here as
            ' False.
            oSqlCommand.Transaction = tra
            oSqlCommand.ExecuteNonQuery()
            ' Success means only that no exception was thrown; the affected-row count is not
            ' checked.
            isSaved = 1
        Catch ex As Exception
            isSaved = 0
        Finally
            ' Only the command is disposed, so the caller's connection and transaction stay usable
            ' for the next line.
            oSqlCommand.Dispose()
        End Try
        Return (isSaved <> 0)
    End Function
    ''' <summary>
    ''' Recomputes a purchase's Paid_Value on a separate connection; errors are swallowed, so the
    ''' caller cannot tell whether the update happened.
    ''' </summary>
    Public Shared Sub UdapteValuep(ByVal No, ByVal CompID, ByVal BranchID)
        Dim oSqlConnection1 As New SqlConnection(ConStr)
        Try
            ' Stores a fresh command in the shared field and runs it on its own connection,
            ' outside the shared transaction.
            oSqlCommand = New SqlCommand
            oSqlCommand.Connection = oSqlConnection1
            ' Paid_Value becomes the sum of Qty * Item_Cost over the invoice's detail rows,
            ' matched on number, branch and company. For example, lines of 3 x 10 and 2 x 5.5 give
            ' 41. With no detail rows, SUM yields NULL and Paid_Value is set to NULL.
            oSqlCommand.CommandText = " UPDATE MasterPurchase SET Paid_Value = 
(SELECT  SUM(SlavePurchase.Qty * SlavePurchase.Item_Cost) AS Expr1  FROM   SlavePurchase 
    INNER JOIN MasterPurchase ON SlavePurchase.Purchase_No = MasterPurchase.Purchase_No 
    and MasterPurchase.Branch_No  =SlavePurchase.BranchID and  MasterPurchase.Company_No =SlavePurchase.CompID   WHERE  MasterPurchase.Purchase_No = @Purchase_No1 and MasterPurchase.Branch_No = @BranchID  and  MasterPurchase.Company_No = @CompID ) 
WHERE MasterPurchase.Purchase_No = @Purchase_No1 
and MasterPurchase.Branch_No = @BranchID  and  MasterPurchase.Company_No = @CompID "

            oSqlCommand.Parameters.AddWithValue("@Purchase_No1", No)
            oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
            oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)


            ' Detail rows inserted under a transaction that is still open on another connection
            ' are not visible to this read, so call this after that transaction commits.
            oSqlConnection1.Open()
            oSqlCommand.ExecuteNonQuery()

        Catch ex As Exception
        Finally
            oSqlCommand.Dispose()
            oSqlConnection1.Dispose()
        End Try

    End Sub
    ''' <summary>
    ''' Writes a new P_Cost for one barcode in the given company and branch, using its own
    ''' connection and the class-level command.
    ''' </summary>
    Public Shared Sub UpdateP_Cost(P_Barcode, P_Cost, TotalQty, CompID, BranchID)
        Dim oSqlConnectionBarCode As New SqlConnection(ConStr)
        Try
            oSqlCommand = New SqlCommand
            oSqlCommand.Connection = oSqlConnectionBarCode
            oSqlCommand.CommandText = " UPDATE Products SET P_Cost = @P_Cost  
WHERE P_Barcode = @P_Barcode and BranchID = @BranchID  and  CompID = @CompID "
            oSqlCommand.Parameters.AddWithValue("@P_Barcode", P_Barcode)
            ' The parameter is typed explicitly as decimal(18,6), so the value is sent with six
            ' decimal places and up to twelve integer digits instead of a type inferred from
            ' P_Cost.
            oSqlCommand.Parameters.Add("@P_Cost", SqlDbType.Decimal)
            oSqlCommand.Parameters("@P_Cost").Scale = 6
            oSqlCommand.Parameters("@P_Cost").Precision = 18
            oSqlCommand.Parameters("@P_Cost").Value = P_Cost
            oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
            oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
            oSqlConnectionBarCode.Open()
            oSqlCommand.ExecuteNonQuery()

        Catch ex As Exception
            ' A failure here rolls back the class-level transaction, which undoes any uncommitted
            ' work that other calls have enlisted in tra.
            tra.Rollback()
        Finally
            oSqlCommand.Dispose()
            ' The connection is closed only when Open succeeded, because Open itself may have been
            ' the call that threw.
            If oSqlConnectionBarCode.State = ConnectionState.Open Then
                oSqlConnectionBarCode.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Returns the header row of one purchase repeated once per detail line, each with that line's
    ''' Item_Barcode; a header with no detail lines returns no rows because of the inner join.
    ''' </summary>
    Public Shared Function GetPurchasesMaster(ByVal TransNo, CompID, BranchID) As DataTable
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlCommand As New SqlCommand
        Dim oSqlDataAdapter As New SqlDataAdapter
        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.CommandText = "SELECT Mas.*, slv.Item_Barcode 
FROM  dbo.MasterPurchase Mas 
INNER JOIN dbo.SlavePurchase slv on Mas.Purchase_No = slv.Purchase_No  
and Mas.Branch_No  =slv.BranchID and  Mas.Company_No =slv.CompID
WHERE Mas.purchase_no = @Purchase_No and Mas.Branch_No = @BranchID  and  Mas.Company_No = @CompID "
        oSqlCommand.Parameters.AddWithValue("@Purchase_No", TransNo)
        oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
        oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
        oSqlCommand.Connection = oSqlConnection
        Dim oDataTable As New DataTable
        Try
            oSqlDataAdapter.SelectCommand = oSqlCommand
            ' Fill opens the closed connection itself and closes it again afterwards; errors are
            ' swallowed, so the caller gets an empty or partly filled table.
            oSqlDataAdapter.Fill(oDataTable)
        Catch ex As Exception
        Finally
            oSqlCommand.Dispose()
            oSqlConnection.Dispose()
            oSqlDataAdapter.Dispose()
            oDataTable.Dispose()
        End Try

        Return oDataTable
    End Function

    ''' <summary>
    ''' Returns every detail line for one barcode across all purchases of the company and branch; a
    ''' failed query gives an empty table.
    ''' </summary>
    Public Shared Function GetPurchasesSlave(ByVal Item_Barcode, CompID, BranchID) As DataTable
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlCommand As New SqlCommand
        Dim oSqlDataAdapter As New SqlDataAdapter
        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.CommandText = "SELECT * FROM  dbo.SlavePurchase WHERE Item_Barcode =@Item_Barcode 
and  CompID=@CompID  and BranchID = @BranchID "
        oSqlCommand.Parameters.AddWithValue("@Item_Barcode", Item_Barcode)
        oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
        oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
        oSqlCommand.Connection = oSqlConnection
        Dim oDataTable As New DataTable
        Try
            oSqlDataAdapter.SelectCommand = oSqlCommand
            oSqlDataAdapter.Fill(oDataTable)
        Catch ex As Exception
        Finally
            oSqlCommand.Dispose()
            oSqlConnection.Dispose()
            oSqlDataAdapter.Dispose()
            oDataTable.Dispose()
        End Try

        Return oDataTable
    End Function

    ''' <summary>
    ''' Runs SP_UpdateProductCostsWithBouns for one barcode and store and returns ExecuteNonQuery's
    ''' affected-row count.
    ''' </summary>
    Public Shared Function Recosting(Barcode, StoreNo, CompID, BranchID) As Integer
        Dim Cn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = Cn
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_UpdateProductCostsWithBouns"
        cmd.Parameters.AddWithValue("@Barcode", Barcode)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        cmd.Parameters.AddWithValue("@StoreNo", StoreNo)

        Try
            Cn.Open()
            ' On an exception, control leaves Try without a Return, so the function yields the
            ' Integer default 0, the same value as a run that changed no rows.
            Return cmd.ExecuteNonQuery
        Catch ex As Exception
        Finally
            If Cn.State = ConnectionState.Open Then Cn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Runs SP_UpdateCurrentQty in its "UpdateAllData" mode for a whole company and branch and
    ''' returns the affected-row count, or 0 when the call fails.
    ''' </summary>
    Public Shared Function UpdateP_CurrrQtyAllData(CompID, BranchID) As Integer

        Dim Cn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = Cn

        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_UpdateCurrentQty"
        ' @Type selects the procedure's mode; the value must match one the procedure recognises.
        cmd.Parameters.AddWithValue("@Type", "UpdateAllData")
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        Dim UptateQty As Integer
        Try
            Cn.Open()
            UptateQty = cmd.ExecuteNonQuery

        Catch ex As Exception
        Finally
            If Cn.State = ConnectionState.Open Then Cn.Close()
        End Try
        ' UptateQty keeps its default of 0 when Open or ExecuteNonQuery throws.
        Return UptateQty

    End Function

    ''' <summary>
    ''' Lists a purchase's detail lines as barcode, total units received (OldQty) and bonus units.
    ''' </summary>
    Public Shared Function GetSlaveQTY(ByVal TransNo, CompID, BranchID) As DataTable
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlCommand As New SqlCommand
        Dim oSqlDataAdapter As New SqlDataAdapter
        oSqlCommand.Connection = oSqlConnection

        ' OldQty adds the bonus to the bought quantity: Qty 10 with Bouns 2 gives 12. If either
        ' column is NULL, SQL arithmetic makes OldQty NULL.
        oSqlCommand.CommandText = "SELECT Item_Barcode, Qty + Bouns AS OldQty, Bouns 
FROM dbo.SlavePurchase WHERE (Purchase_No = @TransNo) and CompID = @CompID and BranchID = @BranchID "

        oSqlCommand.Parameters.AddWithValue("@TransNo", TransNo)
        oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
        oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
        oSqlCommand.Connection = oSqlConnection
        Dim oDataTable As New DataTable
        Try
            oSqlDataAdapter.SelectCommand = oSqlCommand
            oSqlDataAdapter.Fill(oDataTable)
        Catch ex As Exception
        Finally
            oSqlCommand.Dispose()
            oSqlConnection.Dispose()
            oSqlDataAdapter.Dispose()
            oDataTable.Dispose()
        End Try
        Return oDataTable
    End Function
#End Region
#Region "Search"

    ''' <summary>
    ''' Returns header rows of purchases whose status is 1, dated within the inclusive range Date1
    ''' to Date2, for one company and branch, ordered by purchase number.
    ''' </summary>
    Public Shared Function PurchaseBetweenDate(ByVal Date1 As Date, ByVal Date2 As Date, ByVal SelectOrDelete As Boolean, ByVal Company_No As Integer, ByVal Branch_No As Integer) As DataTable

        Dim oSqlConnection As New SqlConnection(ConStr)

        Dim oSqlCommand As New SqlCommand
        Dim oSqlDataAdapter As New SqlDataAdapter
        oSqlCommand.Connection = oSqlConnection
        ' Both bounds use >= and <=, comparing full date-time values, so Sell_Date values exactly
        ' equal to either bound are included.
        oSqlCommand.CommandText = "SELECT Purchase_No,Sell_Date,Sell_Time,Purchase_type_No,Purchase_Status_No,Tax_free_Card_No,
Paid_Value,InvoiceWithTax from MasterPurchase WHERE  (Sell_Date >=@Date1 and Sell_Date <=@Date2) and Company_No =@Company_No and Branch_No =@Branch_No 
and (MasterPurchase.Purchase_Status_No =1)  ORDER BY Purchase_No"
        oSqlCommand.Parameters.AddWithValue("@Date1", Date1)
        oSqlCommand.Parameters.AddWithValue("@Date2", Date2)
        oSqlCommand.Parameters.AddWithValue("@Company_No", Company_No)
        oSqlCommand.Parameters.AddWithValue("@Branch_No", Branch_No)
        oSqlCommand.Connection = oSqlConnection
        Dim oDataTable As New DataTable
        Try
            oSqlDataAdapter.SelectCommand = oSqlCommand
            oSqlDataAdapter.Fill(oDataTable)
        Catch ex As Exception
        Finally
            oSqlCommand.Dispose()
            oSqlConnection.Dispose()
            oSqlDataAdapter.Dispose()
            oDataTable.Dispose()
        End Try
        Return oDataTable
    End Function

    ''' <summary>
    ''' Returns every row of TransType, without any company or branch filter.
    ''' </summary>
    Public Shared Function GetTransType() As DataTable
        Dim cn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim da As New SqlDataAdapter
        Dim mySql As String = ""
        cmd.Connection = cn
        Dim sqlText As String = " select * from TransType "

        cmd.CommandText = sqlText
        ' Sets a 360-second timeout instead of the SqlCommand default of 30 seconds.
        cmd.CommandTimeout = 360
        da.SelectCommand = cmd
        Dim dt As New DataTable

        ' Unlike the other readers, this has no Try block: a failed query propagates its exception
        ' to the caller, and the objects below are not disposed on that path.
        da.Fill(dt)
        cmd.Dispose()

        cn.Dispose()
        da.Dispose()
        Return dt
    End Function

#End Region
#Region "Credit"

    ''' <summary>
    ''' Returns every detail line of one existing purchase, for use when building a credit against
    ''' it, or Nothing when the query fails.
    ''' </summary>
    Public Shared Function GetDataFromOriginalInvoicePurchase(originalInvoiceId As Integer, CompID As Integer, BranchID As Integer) As DataTable
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlDataAdapter As New SqlDataAdapter
        Dim sSql As String = ""
        Dim oDataTable As New DataTable
        Try
            sSql = "SELECT * FROM SlavePurchase WHERE Purchase_No = @originalInvoiceId and CompID = @CompID and BranchID = @BranchID "
            Using oSqlCommand As New SqlCommand(sSql, oSqlConnection)
                oSqlCommand.Parameters.AddWithValue("@originalInvoiceId", originalInvoiceId)
                oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
                oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
                ' Because the connection is opened explicitly, Fill leaves it open; the Finally
                ' block's Dispose is what closes it.
                oSqlConnection.Open()

                oSqlDataAdapter.SelectCommand = oSqlCommand
                oSqlDataAdapter.Fill(oDataTable)
                Return oDataTable
            End Using
        Catch ex As Exception
            ' Callers must test for Nothing here, whereas the other readers return a table even on
            ' failure.
            Return Nothing
        Finally
            oSqlConnection.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Inserts one MasterPurchase header from a clsPurchases object on its own connection and
    ''' commits immediately, outside any transaction. A later failure in AddNewInvoicePurchaseSlave
    ''' therefore leaves this header in place.
    ''' </summary>
    Public Shared Function AddNewInvoicePurchaseInMaster(ByVal oClsPurchase As clsPurchases) As Boolean
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim sSql As String = ""
        Dim ExecCheck As Boolean = False
        Try
            sSql = " INSERT INTO MasterPurchase (Purchase_No, Sell_Date, Sell_Time, Print_copy, Cashier_No, point_No, Company_No, Branch_No, Store_No, Supplier_No, Year, Purchase_type_No, Purchase_Status_No, Tax_free_Card_No, Gift_Card_No, Cheque_No, Order_Type_No, Paid_Value, Change_Value,SupplierInvoiceNumber,Note,PurchaseTypeID,InvoiceWithTax,DayCount) " & _
" VALUES (@Purchase_No, " & _
" @Sell_Date,@Sell_Time, @PrintCopy,@Cashier_No,@point_No,@Company_No,@Branch_No,@Store_No,@Supplier_No,@Year,@Purchase_type_No,@Purchase_Status_No,@Tax_free_Card_No,@Gift_Card_No,@Cheque_No,@Order_Type_No,@Paid_Value,@Change_Value,@SupplierInvoiceNumber,@Note,@PurchaseTypeID,@InvoiceWithTax,@NumDayCount)"
            Using oSqlCommand As New SqlCommand(sSql, oSqlConnection)
                oSqlCommand.Parameters.AddWithValue("@Purchase_No", oClsPurchase.PurchaseNo)
                oSqlCommand.Parameters.AddWithValue("@Sell_Date", CDate(oClsPurchase.SellDate))
                ' Sell_Time is built by parsing SellTime's text plus a space and the current clock
                ' time as HH:mm:ss, under the current culture; a text that will not parse this way
                ' makes the method return False.
                oSqlCommand.Parameters.AddWithValue("@Sell_Time", Convert.ToDateTime(oClsPurchase.SellTime & " " & DateTime.Now.ToString("HH:mm:ss")))
                oSqlCommand.Parameters.AddWithValue("@PrintCopy", oClsPurchase.PrintCopy)
                oSqlCommand.Parameters.AddWithValue("@Cashier_No", oClsPurchase.CashierNo)
                oSqlCommand.Parameters.AddWithValue("@point_No", oClsPurchase.PointNo)
                oSqlCommand.Parameters.AddWithValue("@Company_No", oClsPurchase.ComponyNo)
                oSqlCommand.Parameters.AddWithValue("@Branch_No", oClsPurchase.BranchNo)
                oSqlCommand.Parameters.AddWithValue("@Store_No", oClsPurchase.StoreNo)
                oSqlCommand.Parameters.AddWithValue("@Supplier_No", oClsPurchase.SupplierNo)
                oSqlCommand.Parameters.AddWithValue("@Year", oClsPurchase.Year)
                oSqlCommand.Parameters.AddWithValue("@Purchase_type_No", oClsPurchase.PurchaseTypeNo)
                oSqlCommand.Parameters.AddWithValue("@Purchase_Status_No", oClsPurchase.PurchaseStatusNo)
                ' For the tax-free card, gift card and cheque numbers, -1 means none and is stored
                ' as NULL; every other value, including 0, is stored as given.
                If oClsPurchase.TaxFreeCard_No <> -1 Then
                    oSqlCommand.Parameters.AddWithValue("@Tax_free_Card_No", oClsPurchase.TaxFreeCard_No)
                Else
                    oSqlCommand.Parameters.AddWithValue("@Tax_free_Card_No", DBNull.Value)
                End If
                If oClsPurchase.GiftCardNo <> -1 Then
                    oSqlCommand.Parameters.AddWithValue("@Gift_Card_No", oClsPurchase.GiftCardNo)
                Else
                    oSqlCommand.Parameters.AddWithValue("@Gift_Card_No", DBNull.Value)
                End If
                If oClsPurchase.ChequeNo <> -1 Then
                    oSqlCommand.Parameters.AddWithValue("@Cheque_No", oClsPurchase.ChequeNo)
                Else
                    oSqlCommand.Parameters.AddWithValue("@Cheque_No", DBNull.Value)
                End If

                oSqlCommand.Parameters.AddWithValue("@Order_Type_No", oClsPurchase.OrderTypeNo)
                oSqlCommand.Parameters.AddWithValue("@Paid_Value", oClsPurchase.PaidValue)
                oSqlCommand.Parameters.AddWithValue("@Change_Value", oClsPurchase.ChangeValue)
                oSqlCommand.Parameters.AddWithValue("@SupplierInvoiceNumber", oClsPurchase.SupplierInvoiceNumber)
                oSqlCommand.Parameters.AddWithValue("@Note", oClsPurchase.Note)
                oSqlCommand.Parameters.AddWithValue("@PurchaseTypeID", oClsPurchase.PurchaseTypeID)
                oSqlCommand.Parameters.AddWithValue("@InvoiceWithTax", oClsPurchase.InvoiceWithTax)
                oSqlCommand.Parameters.AddWithValue("@NumDayCount", oClsPurchase.DayCount)

                oSqlConnection.Open()
                ' True only when the insert reports at least one affected row.
                ExecCheck = (oSqlCommand.ExecuteNonQuery <> 0)


                Return ExecCheck
            End Using
        Catch ex As Exception
            ' The exception message goes only to the debug output, and the caller sees just False.
            Debug.Print(ex.Message)
            Return False
        Finally
            oSqlConnection.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Inserts all rows of DataTableDetails into SlavePurchase in one transaction, so either every
    ''' line is stored or none is. Every row must have each column named below, or the batch rolls
    ''' back and returns False.
    ''' </summary>
    Public Shared Function AddNewInvoicePurchaseSlave(ByRef DataTableDetails As DataTable, ByVal CompID As Integer, ByVal BranchID As Integer) As Boolean
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim sSql As String = ""
        Dim ExecCheck As Boolean = False
        Try
            sSql = " INSERT INTO SlavePurchase (Purchase_No, Item_Barcode, Unit_Price, Qty, Item_Cost, Discount_Per,
Tax_Per, serial, Products_Desc, Service_Per, Sub_Cat_ID, Sell_Price, IndexRow, ExpiryDate, Bouns,CompID,BranchID)  VALUES (@Purchase_No, @Item_Barcode, @Unit_Price, @Qty, @Item_Cost, @Discount_Per,
@Tax_Per, @serial, @Products_Desc, @Service_Per, @Sub_Cat_ID, @Sell_Price, @IndexRow, @ExpiryDate, @Bouns,@CompID,@BranchID)"
            Using oSqlCommand As New SqlCommand(sSql, oSqlConnection)
                oSqlConnection.Open()

                ' The new transaction is stored in the class-level tra, replacing whatever
                ' transaction it held before.
                tra = oSqlConnection.BeginTransaction
                oSqlCommand.Transaction = tra
                For i As Integer = 0 To DataTableDetails.Rows.Count - 1
                    ' One command is reused for every row, so the previous row's parameters are
                    ' cleared before this row's values are added; otherwise the duplicate names
                    ' would make the insert fail.
                    oSqlCommand.Parameters.Clear()
                    oSqlCommand.Parameters.AddWithValue("@Purchase_No", DataTableDetails.Rows(i)("Purchase_No"))
                    oSqlCommand.Parameters.AddWithValue("@Item_Barcode", DataTableDetails.Rows(i)("Item_Barcode"))
                    oSqlCommand.Parameters.AddWithValue("@Unit_Price", DataTableDetails.Rows(i)("Unit_Price"))
                    oSqlCommand.Parameters.AddWithValue("@Qty", DataTableDetails.Rows(i)("Qty"))
                    oSqlCommand.Parameters.AddWithValue("@Item_Cost", DataTableDetails.Rows(i)("Item_Cost"))
                    oSqlCommand.Parameters.AddWithValue("@Discount_Per", DataTableDetails.Rows(i)("Discount_Per"))
                    oSqlCommand.Parameters.AddWithValue("@Tax_Per", DataTableDetails.Rows(i)("Tax_Per"))
                    oSqlCommand.Parameters.AddWithValue("@serial", DataTableDetails.Rows(i)("serial"))
                    oSqlCommand.Parameters.AddWithValue("@Products_Desc", DataTableDetails.Rows(i)("Products_Desc"))
                    oSqlCommand.Parameters.AddWithValue("@Service_Per", DataTableDetails.Rows(i)("Service_Per"))
                    oSqlCommand.Parameters.AddWithValue("@Sub_Cat_ID", DataTableDetails.Rows(i)("Sub_Cat_ID"))
                    oSqlCommand.Parameters.AddWithValue("@Sell_Price", DataTableDetails.Rows(i)("Sell_Price"))
                    oSqlCommand.Parameters.AddWithValue("@IndexRow", DataTableDetails.Rows(i)("IndexRow"))
                    oSqlCommand.Parameters.AddWithValue("@ExpiryDate", DataTableDetails.Rows(i)("ExpiryDate"))
                    oSqlCommand.Parameters.AddWithValue("@Bouns", DataTableDetails.Rows(i)("Bouns"))
                    oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
                    oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
                    oSqlCommand.ExecuteNonQuery()

                Next
                ' Commit runs only after every row has been inserted; an empty table commits
                ' nothing and still returns True.
                tra.Commit()
                Return True
            End Using
        Catch ex As Exception
            ' Rolls back only when tra belongs to this connection. This avoids touching a
            ' transaction left in tra by another call when the failure happened before
            ' BeginTransaction, for example in Open.
            If tra IsNot Nothing AndAlso tra.Connection Is oSqlConnection Then tra.Rollback()
            Debug.Print(ex.Message)
            Return False
        Finally
            oSqlConnection.Dispose()
        End Try
    End Function

#End Region
End Class
