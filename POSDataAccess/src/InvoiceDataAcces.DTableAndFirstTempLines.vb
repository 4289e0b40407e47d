' Writes order-line rows into SlaveDTable, TempSlaveTable and TempCancelSlaveTable, removes a
' table's SlaveDTable rows, and copies one table's rows to another database through bracket-quoted
' four-part names. The instance functions work through the class's oSqlConnection, open it only
' when it is closed, and return True or False instead of throwing. AddNew_SlaveDTable and
' AddNewLinkedServer_SlaveDTable also replace the class's oSqlCommand. The shared subs each build
' their own connection from ConStr, rethrow any error and close that connection in Finally. An
' instance must be set up with a usable oSqlConnection before its functions are called, while the
' shared subs need only ConStr.
Imports System.Data.SqlClient
Imports POSBuissnes
Partial Public Class InvoiceDataAcces
    ''' <summary>
    ''' Inserts one order line for a table and reports success as a Boolean. Failures are logged
    ''' through WriteErrorMsg and never reach the caller. The connection is not closed here, so it
    ''' stays open for later calls that share oSqlConnection. The command object is replaced on
    ''' every call, so a command that another method on this instance is still using will be
    ''' superseded.
    ''' </summary>
    Public Function AddNew_SlaveDTable(ByVal iSell_Price As Object, ByVal iTable_No As Object, ByVal iItem_Barcode As Object, ByVal iPtoducts_Desc As Object, ByVal Sub_Cat_ID As Object, ByVal iUnit_Price As Object, ByVal iQty As Object, ByVal iService_Per As Object, ByVal iItem_Cost As Object, ByVal iDiscount_Per As Object, ByVal iTax_Per As Object, ByVal iserial As Object, ByVal Price_Type As Object, ByVal nProduct_ID As Object, ByVal iNumberOfPrint As Object, ByVal iOldHoldNumber As Object, ByVal iQtyInHold As Object, ByVal IndexRowHold As Object, ByVal isFamilyCombo As Object, ByVal CustomerName As Object, ByVal WithService As Object, ByVal TableOrder_No As Object, ByVal Phone1 As Object, ByVal Phone2 As Object, ByVal Cadress As Object, ByVal Ddate As Object, ByVal Dtime As Object, ByVal Dinssu As Object, ByVal Dnote As Object, ByVal CustomerID As Object, ByVal IsLocalOrder As Object, ByVal PhoneNo As Object, ByVal CompID As Object, ByVal BranchID As Object) As Boolean
        Dim SUBQUERY As String
        Dim result As Boolean = True
        oSqlCommand = New SqlClient.SqlCommand
        SUBQUERY = ""
        ' The VALUES clause produces exactly one row, so TOP (200) never limits this insert.
        SUBQUERY = " INSERT TOP (200)  INTO  SlaveDTable(Sell_Price,Item_ID,Price_Type,Table_No, Item_Barcode, Unit_Price, Qty, Item_Cost, Discount_Per, Tax_Per, serial, Sub_Cat_ID, Ptoducts_Desc, Service_Per, NumberOfPrint, OldHoldNumber, QtyInHold,IndexRow,isFamilyCombo,CustomerName,Sell_Time,WithService,Phone1,Phone2,Cadress,Ddate,Dtime,Dinssu,Dnote,CustomerID,IsLocalOrder,CompID,BranchID) " & _
                    " VALUES (@Sell_Price,@Item_ID,@Price_Type,@Table_No,@Item_Barcode,@Unit_Price,@Qty,@Item_Cost,@Discount_Per,@Tax_Per,@serial,@Sub_Cat_ID,@Ptoducts_Desc,@Service_Per,@NumberOfPrint, @OldHoldNumber, @QtyInHold,@IndexRow,@isFamilyCombo,@CustomerName,@Sell_Time,@WithService,@Phone1,@Phone2,@Cadress,@Ddate,@Dtime,@Dinssu,@Dnote,@CustomerID,@IsLocalOrder,@CompID,@BranchID) "

        oSqlCommand.CommandText = SUBQUERY
        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.Parameters.AddWithValue("@isFamilyCombo", isFamilyCombo)
        oSqlCommand.Parameters.AddWithValue("@QtyInHold", iQtyInHold)
        oSqlCommand.Parameters.AddWithValue("@OldHoldNumber", iOldHoldNumber)
        ' And evaluates both sides, and both operands are Object, so the comparison is late-bound.
        ' For example, PhoneNo "0123" with IsLocalOrder True stores the caller's iNumberOfPrint.
        ' An empty PhoneNo, or IsLocalOrder False, stores the fixed value 10.
        If PhoneNo <> "" And IsLocalOrder Then
            oSqlCommand.Parameters.AddWithValue("@NumberOfPrint", iNumberOfPrint)
        Else
            oSqlCommand.Parameters.AddWithValue("@NumberOfPrint", 10)
        End If
        oSqlCommand.Parameters.AddWithValue("@Sell_Price", iSell_Price)
        oSqlCommand.Parameters.AddWithValue("@Item_ID", nProduct_ID)
        oSqlCommand.Parameters.AddWithValue("@Price_Type", Price_Type)
        oSqlCommand.Parameters.AddWithValue("@Table_No", iTable_No)
        oSqlCommand.Parameters.AddWithValue("@Item_Barcode", iItem_Barcode)
        oSqlCommand.Parameters.AddWithValue("@Unit_Price", iUnit_Price)
        oSqlCommand.Parameters.AddWithValue("@Qty", iQty)
        oSqlCommand.Parameters.AddWithValue("@Item_Cost", iItem_Cost)
        oSqlCommand.Parameters.AddWithValue("@Discount_Per", iDiscount_Per)
        oSqlCommand.Parameters.AddWithValue("@Tax_Per", iTax_Per)
        oSqlCommand.Parameters.AddWithValue("@serial", iserial)
        oSqlCommand.Parameters.AddWithValue("@Ptoducts_Desc", iPtoducts_Desc)
        oSqlCommand.Parameters.AddWithValue("@Sub_Cat_ID", Sub_Cat_ID)
        oSqlCommand.Parameters.AddWithValue("@Service_Per", iService_Per)
        oSqlCommand.Parameters.AddWithValue("@IndexRow", IndexRowHold)
        oSqlCommand.Parameters.AddWithValue("@CustomerName", CustomerName)
        oSqlCommand.Parameters.AddWithValue("@WithService", WithService)
        oSqlCommand.Parameters.AddWithValue("@Order_No", TableOrder_No)

        ' Sell_Time comes from this machine's clock when the call runs, not from the caller.
        oSqlCommand.Parameters.AddWithValue("@Sell_Time", Date.Now)
        oSqlCommand.Parameters.AddWithValue("@Phone1", Phone1)
        oSqlCommand.Parameters.AddWithValue("@Phone2", Phone2)
        ' Cadress, Dinssu and Dnote are always stored as empty strings by this method.
        oSqlCommand.Parameters.AddWithValue("@Cadress", "")
        oSqlCommand.Parameters.AddWithValue("@Dtime", Dtime)
        ' Ddate is stored as today's date with the time part cut to midnight. Dtime is still taken
        ' from the argument.
        oSqlCommand.Parameters.AddWithValue("@Ddate", Date.Now.Date)
        oSqlCommand.Parameters.AddWithValue("@Dinssu", "")
        oSqlCommand.Parameters.AddWithValue("@Dnote", "")
        oSqlCommand.Parameters.AddWithValue("@CustomerID", CustomerID)
        oSqlCommand.Parameters.AddWithValue("@IsLocalOrder", IsLocalOrder)
        oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
        oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)

        Try

            ' The connection is opened only when it is Closed. A connection left open by an
            ' earlier call is reused as is.
            If oSqlConnection.State = ConnectionState.Closed Then
                oSqlConnection.Open()
            End If
            oSqlCommand.ExecuteNonQuery()

        Catch ex As Exception
            result = False
            ' Phone1 is added to the log context so a failed line can be matched to its order. The
            ' exception itself is swallowed.
            WriteErrorMsg(ex.Message, ex.StackTrace, " AddNew_SlaveDTable PhoneNo.=" & Phone1)
        Finally

        End Try
        Return result
    End Function
    ''' <summary>
    ''' Rebuilds one table's order on another database in a single batch. It replaces the D_Table
    ''' header row, then replaces the SlaveDTable lines with a copy of this company and branch's
    ''' lines from the DBnameServer database. It returns False on any error without logging it and
    ''' always closes the shared connection afterwards.
    ''' </summary>
    Public Function AddNewLinkedServer_SlaveDTable(ByVal iTable_No As Object, ByVal IpAdress As Object, ByVal DbName As Object, ByVal DBnameServer As Object, ByVal CompID As Object, ByVal BranchID As Object) As Boolean
        Dim SUBQUERY As String
        Dim result As Boolean = True
        ' Object names cannot be sent as parameters, so they are concatenated into the SQL.
        ' Doubling every "]" keeps each name inside its [ ] quoting. For example, a name "ab]c"
        ' becomes "[ab]]c]".
        Dim safeIpAdress As String = Replace(CStr(IpAdress), "]", "]]")
        Dim safeDbName As String = Replace(CStr(DbName), "]", "]]")
        Dim safeDBnameServer As String = Replace(CStr(DBnameServer), "]", "]]")

        oSqlCommand = New SqlClient.SqlCommand
        SUBQUERY = ""
        ' The D_Table insert gives no column list, so its six values must match the target table's
        ' column order. The table number fills both the second and third columns.
        SUBQUERY = " delete from [" & safeIpAdress & "].[" & safeDbName & "].[dbo].[D_Table]  where Hold_Number=@iTable_No " & _
                      " INSERT   INTO [" & safeIpAdress & "].[" & safeDbName & "].[dbo].[D_Table]  values (0,@iTable_No,@iTable_No,0,@BranchID,@CompID)"
        ' This delete filters only on Table_No. It clears that table's lines for every company and
        ' branch on the target before the copy.
        SUBQUERY += " delete from [" & safeIpAdress & "].[" & safeDbName & "].[dbo].[SlaveDTable]  where Table_No=@iTable_No "
        ' SELECT * with no column list requires the source and target SlaveDTable to have the same
        ' columns in the same order. The source rows are filtered by table, company and branch.
        SUBQUERY &= " INSERT   INTO [" & safeIpAdress & "].[" & safeDbName & "].[dbo].[SlaveDTable] " & _
                      " SELECT * From [" & safeDBnameServer & "] .[dbo].[SlaveDTable] where Table_No=@iTable_No and CompID=@CompID and BranchID=@BranchID "
        oSqlCommand.CommandText = SUBQUERY
        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.Parameters.AddWithValue("@iTable_No", iTable_No)
        oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
        oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
        Try

            If oSqlConnection.State = ConnectionState.Closed Then
                oSqlConnection.Open()
            End If
            ' The deletes and inserts run in one batch with no explicit transaction, so each
            ' statement commits on its own.
            oSqlCommand.ExecuteNonQuery()

        Catch ex As Exception
            result = False
        Finally
            ' The connection is closed even on success, so the next instance call reopens it
            ' through the Closed check.
            oSqlConnection.Close()
        End Try
        Return result
    End Function
    ''' <summary>
    ''' Deletes every SlaveDTable line for one table within one company and branch, and returns
    ''' False on any error. Integer parameters give the three filter values a fixed type.
    ''' </summary>
    Public Function DeleteOrderLinkedServer_SlaveDTable(ByVal iTable_No As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As Boolean
        Dim subQuery As String = ""
        Dim result As Boolean = True

        ' This local command shadows the class's oSqlCommand, so the shared command object is left
        ' untouched.
        Dim oSqlCommand As New SqlClient.SqlCommand
        subQuery = "DELETE FROM SlaveDTable WHERE Table_No = @iTable_No AND CompID = @CompID AND BranchID = @BranchID"
        oSqlCommand.CommandText = subQuery
        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.Parameters.AddWithValue("@iTable_No", iTable_No)
        oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
        oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)

        Try
            If oSqlConnection.State = ConnectionState.Closed Then
                oSqlConnection.Open()
            End If
            oSqlCommand.ExecuteNonQuery()
        Catch ex As Exception
            result = False
        Finally
            ' The shared connection is closed after every call, whether or not the delete
            ' succeeded.
            oSqlConnection.Close()
        End Try
        ' The command is disposed only after Finally has run, which happens once the delete has
        ' completed or its error has been caught.
        oSqlCommand.Dispose()
        Return result
    End Function
    ''' <summary>
    ''' Inserts one order line into TempCancelSlaveTable on a fresh connection. StatusType is fixed
    ''' at 1 and waterID and N_Set are supplied. Being Shared, it needs no instance or shared
    ''' connection. Any database error is rethrown to the caller.
    ''' </summary>
    Public Shared Sub AddNewTempCancelSlaveTableFirstTime(ByVal iSell_Price As Object, ByVal iTable_No As Object, ByVal iItem_Barcode As Object, ByVal iPtoducts_Desc As Object, ByVal Sub_Cat_ID As Object, ByVal iUnit_Price As Object, ByVal iQty As Object, ByVal iService_Per As Object, ByVal iItem_Cost As Object, ByVal iDiscount_Per As Object, ByVal iTax_Per As Object, ByVal iserial As Object, ByVal Price_Type As Object, ByVal nProduct_ID As Object, ByVal iNumberOfPrint As Object, ByVal iOldHoldNumber As Object, ByVal iQtyInHold As Object, ByVal IndexRowHold As Object, ByVal isFamilyCombo As Object, ByVal CustomerName As Object, ByVal WithService As Object, ByVal TableOrder_No As Object, ByVal waterID As Object, ByVal N_Set As Object)

        Dim SUBQUERY As String
        ' A new connection per call keeps this insert apart from the instance connection and from
        ' any open state it holds.
        Dim SQLConn1 As New SqlClient.SqlConnection(ConStr)
        SUBQUERY = ""
        Dim oCmd As New SqlCommand

        ' StatusType is written as the SQL literal 1 rather than as a parameter.
        SUBQUERY = "INSERT TOP (200)  INTO  TempCancelSlaveTable(Order_No,Sell_Price,Item_ID,Price_Type,Table_No, Item_Barcode, Unit_Price, Qty, Item_Cost, Discount_Per, Tax_Per, serial, Sub_Cat_ID, Ptoducts_Desc, Service_Per, NumberOfPrint, OldHoldNumber, QtyInHold,IndexRow,isFamilyCombo,CustomerName,Sell_Time,WithService,StatusType,waterID,N_Set) " &
       " VALUES (@Order_No,@Sell_Price,@Item_ID,@Price_Type,@Table_No,@Item_Barcode,@Unit_Price,@Qty,@Item_Cost,@Discount_Per,@Tax_Per,@serial,@Sub_Cat_ID,@Ptoducts_Desc,@Service_Per,@NumberOfPrint, @OldHoldNumber, @QtyInHold,@IndexRow,@isFamilyCombo,@CustomerName,@Sell_Time,@WithService,1,@waterID,@N_Set) "

        oCmd.CommandText = SUBQUERY
        oCmd.Connection = SQLConn1
        oCmd.Parameters.AddWithValue("@isFamilyCombo", isFamilyCombo)
        oCmd.Parameters.AddWithValue("@QtyInHold", iQtyInHold)
        oCmd.Parameters.AddWithValue("@OldHoldNumber", iOldHoldNumber)
        oCmd.Parameters.AddWithValue("@NumberOfPrint", iNumberOfPrint)
        oCmd.Parameters.AddWithValue("@Sell_Price", iSell_Price)
        oCmd.Parameters.AddWithValue("@Item_ID", nProduct_ID)
        oCmd.Parameters.AddWithValue("@Price_Type", Price_Type)
        oCmd.Parameters.AddWithValue("@Table_No", iTable_No)
        oCmd.Parameters.AddWithValue("@Item_Barcode", iItem_Barcode)
        oCmd.Parameters.AddWithValue("@Unit_Price", iUnit_Price)
        oCmd.Parameters.AddWithValue("@Qty", iQty)
        oCmd.Parameters.AddWithValue("@Item_Cost", iItem_Cost)
        oCmd.Parameters.AddWithValue("@Discount_Per", iDiscount_Per)
        oCmd.Parameters.AddWithValue("@Tax_Per", iTax_Per)
        oCmd.Parameters.AddWithValue("@serial", iserial)
        oCmd.Parameters.AddWithValue("@Ptoducts_Desc", iPtoducts_Desc)
        oCmd.Parameters.AddWithValue("@Sub_Cat_ID", Sub_Cat_ID)
        oCmd.Parameters.AddWithValue("@Service_Per", iService_Per)
        oCmd.Parameters.AddWithValue("@IndexRow", IndexRowHold)
        oCmd.Parameters.AddWithValue("@CustomerName", CustomerName)
        oCmd.Parameters.AddWithValue("@WithService", WithService)
        oCmd.Parameters.AddWithValue("@Order_No", TableOrder_No)
        oCmd.Parameters.AddWithValue("@Sell_Time", Date.Now)
        oCmd.Parameters.AddWithValue("@waterID", waterID)
        oCmd.Parameters.AddWithValue("@N_Set", N_Set)
        Try
            ' A connection created just above starts Closed, so the Open below is the step that
            ' actually connects.
            If SQLConn1.State = ConnectionState.Open Then
                SQLConn1.Close()
            End If
            SQLConn1.Open()
            oCmd.ExecuteNonQuery()
        Catch ex As Exception
            ' A bare Throw rethrows the original exception with its stack trace intact. The caller
            ' must handle it, unlike the instance functions that return False.
            Throw
        Finally
            ' Finally closes the connection on both success and failure, so no call leaves it
            ' open.
            SQLConn1.Close()
        End Try

        oCmd.Dispose()
    End Sub
    ''' <summary>
    ''' Same shape as the cancel insert, but the line goes into TempSlaveTable. It also writes
    ''' waterID, N_Set and StatusType 1, and rethrows errors after closing its own connection.
    ''' </summary>
    Public Shared Sub AddNewTempSlaveWaterTableFirstTime(ByVal iSell_Price As Object, ByVal iTable_No As Object, ByVal iItem_Barcode As Object, ByVal iPtoducts_Desc As Object, ByVal Sub_Cat_ID As Object, ByVal iUnit_Price As Object, ByVal iQty As Object, ByVal iService_Per As Object, ByVal iItem_Cost As Object, ByVal iDiscount_Per As Object, ByVal iTax_Per As Object, ByVal iserial As Object, ByVal Price_Type As Object, ByVal nProduct_ID As Object, ByVal iNumberOfPrint As Object, ByVal iOldHoldNumber As Object, ByVal iQtyInHold As Object, ByVal IndexRowHold As Object, ByVal isFamilyCombo As Object, ByVal CustomerName As Object, ByVal WithService As Object, ByVal TableOrder_No As Object, ByVal waterID As Object, ByVal N_Set As Object)

        Dim SUBQUERY As String
        Dim SQLConn1 As New SqlClient.SqlConnection(ConStr)
        SUBQUERY = ""
        Dim oCmd As New SqlCommand

        ' Column and VALUES lists must stay in step. Both have 26 entries, with StatusType as the
        ' literal 1 in the 24th position.
        SUBQUERY = "INSERT TOP (200)  INTO  TempSlaveTable(Order_No,Sell_Price,Item_ID,Price_Type,Table_No, Item_Barcode, Unit_Price, Qty, Item_Cost, Discount_Per, Tax_Per, serial, Sub_Cat_ID, Ptoducts_Desc, Service_Per, NumberOfPrint, OldHoldNumber, QtyInHold,IndexRow,isFamilyCombo,CustomerName,Sell_Time,WithService,StatusType,waterID,N_Set) " &
       " VALUES (@Order_No,@Sell_Price,@Item_ID,@Price_Type,@Table_No,@Item_Barcode,@Unit_Price,@Qty,@Item_Cost,@Discount_Per,@Tax_Per,@serial,@Sub_Cat_ID,@Ptoducts_Desc,@Service_Per,@NumberOfPrint, @OldHoldNumber, @QtyInHold,@IndexRow,@isFamilyCombo,@CustomerName,@Sell_Time,@WithService,1,@waterID,@N_Set) "

        oCmd.CommandText = SUBQUERY
        oCmd.Connection = SQLConn1
        oCmd.Parameters.AddWithValue("@isFamilyCombo", isFamilyCombo)
        oCmd.Parameters.AddWithValue("@QtyInHold", iQtyInHold)
        oCmd.Parameters.AddWithValue("@OldHoldNumber", iOldHoldNumber)
        oCmd.Parameters.AddWithValue("@NumberOfPrint", iNumberOfPrint)
        oCmd.Parameters.AddWithValue("@Sell_Price", iSell_Price)
        oCmd.Parameters.AddWithValue("@Item_ID", nProduct_ID)
        oCmd.Parameters.AddWithValue("@Price_Type", Price_Type)
        oCmd.Parameters.AddWithValue("@Table_No", iTable_No)
        oCmd.Parameters.AddWithValue("@Item_Barcode", iItem_Barcode)
        oCmd.Parameters.AddWithValue("@Unit_Price", iUnit_Price)
        oCmd.Parameters.AddWithValue("@Qty", iQty)
        oCmd.Parameters.AddWithValue("@Item_Cost", iItem_Cost)
        oCmd.Parameters.AddWithValue("@Discount_Per", iDiscount_Per)
        oCmd.Parameters.AddWithValue("@Tax_Per", iTax_Per)
        oCmd.Parameters.AddWithValue("@serial", iserial)
        oCmd.Parameters.AddWithValue("@Ptoducts_Desc", iPtoducts_Desc)
        oCmd.Parameters.AddWithValue("@Sub_Cat_ID", Sub_Cat_ID)
        oCmd.Parameters.AddWithValue("@Service_Per", iService_Per)
        oCmd.Parameters.AddWithValue("@IndexRow", IndexRowHold)
        oCmd.Parameters.AddWithValue("@CustomerName", CustomerName)
        oCmd.Parameters.AddWithValue("@WithService", WithService)
        oCmd.Parameters.AddWithValue("@Order_No", TableOrder_No)
        oCmd.Parameters.AddWithValue("@Sell_Time", Date.Now)
        oCmd.Parameters.AddWithValue("@waterID", waterID)
        oCmd.Parameters.AddWithValue("@N_Set", N_Set)
        Try
            If SQLConn1.State = ConnectionState.Open Then
                SQLConn1.Close()
            End If
            SQLConn1.Open()
            ' One ExecuteNonQuery runs the single-row insert. Any error goes straight to the Catch
            ' and is rethrown.
            oCmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            SQLConn1.Close()
        End Try

        oCmd.Dispose()
    End Sub
    ''' <summary>
    ''' This writes to TempSlaveTable without waterID and N_Set, so those columns take their
    ''' database defaults. Errors are passed on to the caller here as in the other shared inserts.
    ''' </summary>
    Public Shared Sub AddNewTempSlaveTableFirstTime(ByVal iSell_Price As Object, ByVal iTable_No As Object, ByVal iItem_Barcode As Object, ByVal iPtoducts_Desc As Object, ByVal Sub_Cat_ID As Object, ByVal iUnit_Price As Object, ByVal iQty As Object, ByVal iService_Per As Object, ByVal iItem_Cost As Object, ByVal iDiscount_Per As Object, ByVal iTax_Per As Object, ByVal iserial As Object, ByVal Price_Type As Object, ByVal nProduct_ID As Object, ByVal iNumberOfPrint As Object, ByVal iOldHoldNumber As Object, ByVal iQtyInHold As Object, ByVal IndexRowHold As Object, ByVal isFamilyCombo As Object, ByVal CustomerName As Object, ByVal WithService As Object, ByVal TableOrder_No As Object)

        Dim SUBQUERY As String
        ' Each call opens and closes its own connection built from ConStr. Concurrent calls
        ' therefore do not share connection state.
        Dim SQLConn1 As New SqlClient.SqlConnection(ConStr)
        SUBQUERY = ""
        Dim oCmd As New SqlCommand
        ' This column list ends at StatusType. Its 24 columns must line up with the 24 entries in
        ' VALUES, the last being the literal 1.
        SUBQUERY = "INSERT TOP (200)  INTO  TempSlaveTable(Order_No,Sell_Price,Item_ID,Price_Type,Table_No, Item_Barcode, Unit_Price, Qty, Item_Cost, Discount_Per, Tax_Per, serial, Sub_Cat_ID, Ptoducts_Desc, Service_Per, NumberOfPrint, OldHoldNumber, QtyInHold,IndexRow,isFamilyCombo,CustomerName,Sell_Time,WithService,StatusType) " & _
                    " VALUES (@Order_No,@Sell_Price,@Item_ID,@Price_Type,@Table_No,@Item_Barcode,@Unit_Price,@Qty,@Item_Cost,@Discount_Per,@Tax_Per,@serial,@Sub_Cat_ID,@Ptoducts_Desc,@Service_Per,@NumberOfPrint, @OldHoldNumber, @QtyInHold,@IndexRow,@isFamilyCombo,@CustomerName,@Sell_Time,@WithService,1) "

        oCmd.CommandText = SUBQUERY
        oCmd.Connection = SQLConn1
        oCmd.Parameters.AddWithValue("@isFamilyCombo", isFamilyCombo)
        oCmd.Parameters.AddWithValue("@QtyInHold", iQtyInHold)
        oCmd.Parameters.AddWithValue("@OldHoldNumber", iOldHoldNumber)
        oCmd.Parameters.AddWithValue("@NumberOfPrint", iNumberOfPrint)
        oCmd.Parameters.AddWithValue("@Sell_Price", iSell_Price)
        oCmd.Parameters.AddWithValue("@Item_ID", nProduct_ID)
        oCmd.Parameters.AddWithValue("@Price_Type", Price_Type)
        oCmd.Parameters.AddWithValue("@Table_No", iTable_No)
        oCmd.Parameters.AddWithValue("@Item_Barcode", iItem_Barcode)
        oCmd.Parameters.AddWithValue("@Unit_Price", iUnit_Price)
        oCmd.Parameters.AddWithValue("@Qty", iQty)
        oCmd.Parameters.AddWithValue("@Item_Cost", iItem_Cost)
        oCmd.Parameters.AddWithValue("@Discount_Per", iDiscount_Per)
        oCmd.Parameters.AddWithValue("@Tax_Per", iTax_Per)
        oCmd.Parameters.AddWithValue("@serial", iserial)
        oCmd.Parameters.AddWithValue("@Ptoducts_Desc", iPtoducts_Desc)
        oCmd.Parameters.AddWithValue("@Sub_Cat_ID", Sub_Cat_ID)
        oCmd.Parameters.AddWithValue("@Service_Per", iService_Per)
        oCmd.Parameters.AddWithValue("@IndexRow", IndexRowHold)
        oCmd.Parameters.AddWithValue("@CustomerName", CustomerName)
        oCmd.Parameters.AddWithValue("@WithService", WithService)
        oCmd.Parameters.AddWithValue("@Order_No", TableOrder_No)
        ' Sell_Time is set from the local clock when the call runs, the same as in the other two
        ' temp-table inserts.
        oCmd.Parameters.AddWithValue("@Sell_Time", Date.Now)
        Try
            If SQLConn1.State = ConnectionState.Open Then
                SQLConn1.Close()
            End If
            SQLConn1.Open()
            oCmd.ExecuteNonQuery()
        Catch ex As Exception
            ' The exception goes to the caller unchanged after Finally has closed the connection.
            Throw
        Finally
            SQLConn1.Close()
        End Try

        oCmd.Dispose()
    End Sub

End Class
