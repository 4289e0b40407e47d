' Each method here adds one order line to SlaveTable, passing the untyped arguments as named
' parameters through AddWithValue. The methods share the class fields oSqlCommand and
' oSqlConnection, and each call replaces oSqlCommand, so calls on one instance must not overlap.
' AddNew_SlaveWTable and AddNew_SlaveTable open and close the connection themselves.
' AddNew_SlaveWTableBlack instead runs on the connection as the caller left it, inside the
' transaction in tra. The three differ in which columns they fill, where Sell_Time comes from, and
' how failure reaches the caller: a message box, a 1/0 result, or a rethrown exception.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports sqlH.SqlHelper
Imports POSBuissnes

Partial Public Class InvoiceDataAcces

    Public Sub AddNew_SlaveWTable(ByVal iSell_Price, ByVal iTable_No, ByVal iItem_Barcode, _
                 ByVal iPtoducts_Desc, ByVal Sub_Cat_ID, ByVal iUnit_Price, ByVal iQty, ByVal iService_Per, _
                 ByVal iItem_Cost, ByVal iDiscount_Per, ByVal iTax_Per, ByVal iserial, _
                  ByVal Price_Type, ByVal nProduct_ID, ByVal iNumberOfPrint, ByVal iOldHoldNumber, ByVal iQtyInHold, ByVal IndexRowHold, _
                  ByVal isFamilyCombo, ByVal CustomerName, _
                  ByVal WithService, ByVal TableOrder_No, ByVal waterID, _
                  ByVal N_Set, ByVal Cust_CarNumber, ByVal OldCarOdometer, ByVal CurrentOldCarOdometer, ByVal CustomerID, ByVal OfferPrice, ByVal Offerqty, _
                   ByVal addnew, ByVal BranchID)

        ' A new command is created on every call, which replaces the shared field, so parameters
        ' from an earlier call never carry over.
        oSqlCommand = New SqlCommand
        If addnew Then
            ' The UPDATE and INSERT go to the server as one batch in a single ExecuteNonQuery. If
            ' no hold row matches, the update touches zero rows and the insert still runs.
            oSqlCommand.CommandText = " UPDATE Hold_Table  Set HoldTime=@Sell_Time  WHERE Hold_Number =@Table_No" & _
              " " & " And BranchID= @BranchID" & _
              "" & _
               "" & "" & _
            " INSERT   INTO  SlaveTable" & _
            "( Table_No, Item_Barcode, Unit_Price, Qty, Item_Cost, Discount_Per, Tax_Per, serial,Ptoducts_Desc, Service_Per, Sub_Cat_ID, Price_Type, Item_ID, Sell_Price, NumberOfPrint, OldHoldNumber, QtyInHold, IndexRow, isFamilyCombo, CustomerName, Sell_Time, WithService, N_Set, waterID, Cust_CarNumber, OldCarOdometer,CurrentCarOdometer,CustomerID, OfferPrice,Offerqty,BranchID) " & _
            " VALUES ( @Table_No, @Item_Barcode, @Unit_Price ,@Qty, @Item_Cost, @Discount_Per, @Tax_Per, @serial, @Ptoducts_Desc, @Service_Per, @Sub_Cat_ID, @Price_Type, @Item_ID ,@Sell_Price, @NumberOfPrint, @OldHoldNumber, @QtyInHold, @IndexRow, @isFamilyCombo, @CustomerName, @Sell_Time , @WithService ,@N_Set ,@waterID, @Cust_CarNumber, @OldCarOdometer,@CurrentCarOdometer, @CustomerID, @OfferPrice, @Offerqty, @BranchID) "

        Else

            ' Without addnew only the line is inserted and Hold_Table is left alone. The column
            ' order differs from the other branch, but that is harmless because parameters are
            ' matched by name, not position.
            oSqlCommand.CommandText = "INSERT   INTO  SlaveTable(Sell_Price,Item_ID,Price_Type,Table_No, Item_Barcode, Unit_Price, Qty, Item_Cost, Discount_Per, Tax_Per, serial, Sub_Cat_ID, Ptoducts_Desc, Service_Per, NumberOfPrint, OldHoldNumber, QtyInHold,IndexRow,isFamilyCombo,CustomerName,Sell_Time,WithService,waterID,N_Set,Cust_CarNumber,OldCarOdometer,CurrentCarOdometer,CustomerID,OfferPrice,Offerqty,BranchID) " & _
            " VALUES (@Sell_Price,@Item_ID,@Price_Type,@Table_No,@Item_Barcode,@Unit_Price,@Qty,@Item_Cost,@Discount_Per,@Tax_Per,@serial,@Sub_Cat_ID,@Ptoducts_Desc,@Service_Per,@NumberOfPrint, @OldHoldNumber, @QtyInHold,@IndexRow,@isFamilyCombo,@CustomerName,@Sell_Time,@WithService,@waterID,@N_Set,@Cust_CarNumber,@OldCarOdometer,@CurrentCarOdometer,@CustomerID,@OfferPrice,@Offerqty,@BranchID) "

        End If

        oSqlCommand.Connection = oSqlConnection
        ' AddWithValue infers each SQL type from the runtime type of the Object argument. A price
        ' passed as a string is therefore sent as text and converted by the server. An argument
        ' that is Nothing leaves its parameter without a value, and the statement fails;
        ' DBNull.Value must be passed to store NULL.
        oSqlCommand.Parameters.AddWithValue("@Table_No", iTable_No)
        oSqlCommand.Parameters.AddWithValue("@Item_Barcode", iItem_Barcode)
        oSqlCommand.Parameters.AddWithValue("@Unit_Price", iUnit_Price)
        oSqlCommand.Parameters.AddWithValue("@Qty", iQty)
        oSqlCommand.Parameters.AddWithValue("@Item_Cost", iItem_Cost)
        oSqlCommand.Parameters.AddWithValue("@Discount_Per", iDiscount_Per)
        oSqlCommand.Parameters.AddWithValue("@Tax_Per", iTax_Per)
        oSqlCommand.Parameters.AddWithValue("@serial", iserial)
        oSqlCommand.Parameters.AddWithValue("@Ptoducts_Desc", iPtoducts_Desc)
        oSqlCommand.Parameters.AddWithValue("@CustomerID", CustomerID)
        oSqlCommand.Parameters.AddWithValue("@Cust_CarNumber", Cust_CarNumber)
        oSqlCommand.Parameters.AddWithValue("@OldCarOdometer", OldCarOdometer)
        ' The CurrentOldCarOdometer argument fills the CurrentCarOdometer column.
        oSqlCommand.Parameters.AddWithValue("@CurrentCarOdometer", CurrentOldCarOdometer)
        oSqlCommand.Parameters.AddWithValue("@isFamilyCombo", isFamilyCombo)
        oSqlCommand.Parameters.AddWithValue("@QtyInHold", iQtyInHold)
        oSqlCommand.Parameters.AddWithValue("@OldHoldNumber", iOldHoldNumber)
        oSqlCommand.Parameters.AddWithValue("@NumberOfPrint", iNumberOfPrint)
        oSqlCommand.Parameters.AddWithValue("@Sell_Price", iSell_Price)
        ' The product id argument is stored in the Item_ID column.
        oSqlCommand.Parameters.AddWithValue("@Item_ID", nProduct_ID)
        oSqlCommand.Parameters.AddWithValue("@Price_Type", Price_Type)
        oSqlCommand.Parameters.AddWithValue("@Sub_Cat_ID", Sub_Cat_ID)
        oSqlCommand.Parameters.AddWithValue("@Service_Per", iService_Per)
        ' IndexRowHold fills the IndexRow column.
        oSqlCommand.Parameters.AddWithValue("@IndexRow", IndexRowHold)
        oSqlCommand.Parameters.AddWithValue("@CustomerName", CustomerName)
        oSqlCommand.Parameters.AddWithValue("@WithService", WithService)
        oSqlCommand.Parameters.AddWithValue("@Order_No", TableOrder_No)
        ' Sell_Time comes from the client clock. In the addnew case the same value also stamps
        ' HoldTime.
        oSqlCommand.Parameters.AddWithValue("@Sell_Time", DateTime.Now)
        ' A waterID whose text form is blank is stored as 0; any other value is passed through
        ' unchanged. For example, an input of 7 gives 7. IIf evaluates both branches, but neither
        ' branch has side effects here.
        oSqlCommand.Parameters.AddWithValue("@waterID", IIf(waterID.ToString = "", 0, waterID))
        oSqlCommand.Parameters.AddWithValue("@N_Set", N_Set)
        oSqlCommand.Parameters.AddWithValue("@OfferPrice", OfferPrice)
        oSqlCommand.Parameters.AddWithValue("@Offerqty", Offerqty)
        oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
        Try
            ' Opening a connection that is already open throws, so it is closed first and
            ' reopened. Closing also rolls back any transaction still pending on oSqlConnection,
            ' so this method must not be called while one is open.
            If oSqlConnection.State = ConnectionState.Open Then
                oSqlConnection.Close()
            End If
            oSqlConnection.Open()
            oSqlCommand.ExecuteNonQuery()
        Catch ex As Exception
            ' The exception is not rethrown, so execution continues after the message box as if
            ' the insert had succeeded.
            MsgBox("Error Message In Insert Data In SlaveTable " & ex.Message)

        Finally
            ' The connection is closed whether or not the statement succeeded, so it is closed
            ' again when the method returns.
            oSqlConnection.Close()
        End Try
        oSqlCommand.Dispose()
    End Sub

    ''' <summary>
    ''' Inserts the full column set plus CompID inside the transaction held in tra. The method
    ''' neither opens nor closes oSqlConnection. The caller must therefore open the connection and
    ''' begin tra on it beforehand, and commit or roll back afterwards. Returns 1 when the insert
    ''' ran and 0 when it raised any exception; the exception is swallowed, so the return value is
    ''' the only sign of failure.
    ''' </summary>
    Public Function AddNew_SlaveWTableBlack(ByVal iSell_Price, ByVal iTable_No, ByVal iItem_Barcode, _
                ByVal iPtoducts_Desc, ByVal Sub_Cat_ID, ByVal iUnit_Price, ByVal iQty, ByVal iService_Per, _
                ByVal iItem_Cost, ByVal iDiscount_Per, ByVal iTax_Per, ByVal iserial, _
                  ByVal Price_Type, ByVal nProduct_ID, ByVal iNumberOfPrint, ByVal iOldHoldNumber, ByVal iQtyInHold, ByVal IndexRowHold, _
                  ByVal isFamilyCombo, ByVal CustomerName, _
                  ByVal WithService, ByVal TableOrder_No, ByVal waterID, _
                  ByVal N_Set, ByVal Cust_CarNumber, ByVal OldCarOdometer, ByVal CurrentOldCarOdometer, ByVal CustomerID, ByVal OfferPrice, ByVal Offerqty, _
                    ByVal CasheerNo, ByVal PointNo, ByVal CompID, ByVal BranchID)

        oSqlCommand = New SqlCommand
        oSqlCommand.Connection = oSqlConnection

        ' i stays 0 unless ExecuteNonQuery returns without throwing.
        Dim i As Integer = 0

        ' The line breaks inside the literal are only whitespace to SQL. Sell_Time is taken from
        ' SYSDATETIME() on the server rather than from a parameter. Lines written by this method
        ' therefore use the server clock, while the other two methods use the client clock.
        oSqlCommand.CommandText = "INSERT   INTO  SlaveTable(Sell_Price,Item_ID,Price_Type,Table_No, Item_Barcode, Unit_Price, Qty, Item_Cost, 
         Discount_Per, Tax_Per, serial, Sub_Cat_ID, Ptoducts_Desc, Service_Per, NumberOfPrint, OldHoldNumber,
         QtyInHold,IndexRow,isFamilyCombo,CustomerName,Sell_Time,WithService,waterID,N_Set,Cust_CarNumber,
         OldCarOdometer,CurrentCarOdometer,CustomerID,OfferPrice,Offerqty,CompID,BranchID) " & _
                      " VALUES (@Sell_Price,@Item_ID,@Price_Type,@Table_No,@Item_Barcode,@Unit_Price,@Qty,@Item_Cost,@Discount_Per," & vbCrLf & _
                      "@Tax_Per,@serial,@Sub_Cat_ID,@Ptoducts_Desc,@Service_Per,@NumberOfPrint, @OldHoldNumber, @QtyInHold,@IndexRow," & vbCrLf & _
                      "@isFamilyCombo,@CustomerName,SYSDATETIME(),@WithService,@waterID,@N_Set,@Cust_CarNumber,@OldCarOdometer," & vbCrLf & _
                      "@CurrentCarOdometer,@CustomerID,@OfferPrice,@Offerqty,@CompID,@BranchID) "

        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.Parameters.AddWithValue("@CustomerID", CustomerID)
        oSqlCommand.Parameters.AddWithValue("@Cust_CarNumber", Cust_CarNumber)
        oSqlCommand.Parameters.AddWithValue("@OldCarOdometer", OldCarOdometer)
        oSqlCommand.Parameters.AddWithValue("@CurrentCarOdometer", CurrentOldCarOdometer)
        oSqlCommand.Parameters.AddWithValue("@isFamilyCombo", isFamilyCombo)
        oSqlCommand.Parameters.AddWithValue("@QtyInHold", iQtyInHold)
        oSqlCommand.Parameters.AddWithValue("@OldHoldNumber", iOldHoldNumber)
        oSqlCommand.Parameters.AddWithValue("@NumberOfPrint", iNumberOfPrint)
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
        oSqlCommand.Parameters.AddWithValue("@BranchNo", BranchID)
        ' Blank waterID values become 0, the same rule used in AddNew_SlaveWTable.
        oSqlCommand.Parameters.AddWithValue("@waterID", IIf(waterID.ToString = "", 0, waterID))
        oSqlCommand.Parameters.AddWithValue("@N_Set", N_Set)
        oSqlCommand.Parameters.AddWithValue("@OfferPrice", OfferPrice)
        oSqlCommand.Parameters.AddWithValue("@Offerqty", Offerqty)
        oSqlCommand.Parameters.AddWithValue("@PointNo", PointNo)
        oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
        oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
        oSqlCommand.Parameters.AddWithValue("@CasheerNo", CasheerNo)
        Try
            ' SqlClient refuses to run a command on a connection with a pending local transaction
            ' unless the command is enlisted in it. This assignment must therefore precede the
            ' execute.
            oSqlCommand.Transaction = tra
            oSqlCommand.ExecuteNonQuery()
            ' The affected-row count is ignored; 1 means only that no exception occurred.
            i = 1
        Catch ex As Exception
            i = 0
        Finally
            ' Only the command is disposed. The connection stays open so that the caller can run
            ' further statements in the same transaction.
            oSqlCommand.Dispose()
        End Try
        Return i
    End Function

    ''' <summary>
    ''' Writes the reduced column set, with no customer, car, offer or branch values. Any database
    ''' error is passed on to the caller after the connection is closed, so the caller can tell
    ''' whether the row was written.
    ''' </summary>
    Public Sub AddNew_SlaveTable(ByVal iSell_Price, ByVal iTable_No, ByVal iItem_Barcode, _
                 ByVal iPtoducts_Desc, ByVal Sub_Cat_ID, ByVal iUnit_Price, ByVal iQty, ByVal iService_Per, _
                 ByVal iItem_Cost, ByVal iDiscount_Per, ByVal iTax_Per, ByVal iserial, _
                  ByVal Price_Type, ByVal nProduct_ID, ByVal iNumberOfPrint, ByVal iOldHoldNumber, ByVal iQtyInHold, ByVal IndexRowHold, _
                  ByVal isFamilyCombo, ByVal CustomerName, _
                  ByVal WithService, ByVal TableOrder_No, Optional ByVal WaterID = -1)

        ' A fresh command replaces the shared field, as in the other two methods.
        oSqlCommand = New SqlCommand
        ' TOP (200) caps the number of rows inserted, so a single VALUES row is unaffected by it.
        oSqlCommand.CommandText = "INSERT TOP (200)  INTO  SlaveTable(Sell_Price,Item_ID,Price_Type,Table_No, Item_Barcode, Unit_Price, Qty, Item_Cost, Discount_Per, Tax_Per, serial, Sub_Cat_ID, Ptoducts_Desc, Service_Per, NumberOfPrint, OldHoldNumber, QtyInHold,IndexRow,isFamilyCombo,CustomerName,Sell_Time,WithService,waterID) " & _
            " VALUES (@Sell_Price,@Item_ID,@Price_Type,@Table_No,@Item_Barcode,@Unit_Price,@Qty,@Item_Cost,@Discount_Per,@Tax_Per,@serial,@Sub_Cat_ID,@Ptoducts_Desc,@Service_Per,@NumberOfPrint, @OldHoldNumber, @QtyInHold,@IndexRow,@isFamilyCombo,@CustomerName,@Sell_Time,@WithService,@WaterID) "

        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.Parameters.AddWithValue("@isFamilyCombo", isFamilyCombo)
        oSqlCommand.Parameters.AddWithValue("@QtyInHold", iQtyInHold)
        oSqlCommand.Parameters.AddWithValue("@OldHoldNumber", iOldHoldNumber)
        oSqlCommand.Parameters.AddWithValue("@NumberOfPrint", iNumberOfPrint)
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
        ' Sell_Time uses the client clock, as in AddNew_SlaveWTable.
        oSqlCommand.Parameters.AddWithValue("@Sell_Time", DateTime.Now)
        ' -1 is the default when no WaterID is passed, and it is stored as 0. An omitted argument
        ' and an explicit 0 therefore end up identical in the table, while an explicit 3 is stored
        ' as 3.
        If WaterID = -1 Then
            oSqlCommand.Parameters.AddWithValue("@WaterID", 0)
        Else
            oSqlCommand.Parameters.AddWithValue("@WaterID", WaterID)
        End If

        Try
            ' The connection is closed and reopened for the same reason as in AddNew_SlaveWTable.
            ' Any transaction pending on oSqlConnection would be rolled back here.
            If oSqlConnection.State = ConnectionState.Open Then
                oSqlConnection.Close()
            End If
            oSqlConnection.Open()
            oSqlCommand.ExecuteNonQuery()

        Catch ex As Exception
            ' A bare Throw rethrows the original exception with its stack trace intact, and the
            ' Finally block still closes the connection before it propagates.
            Throw
        Finally
            oSqlConnection.Close()
        End Try
        oSqlCommand.Dispose()
    End Sub

End Class
