' Stores point-of-sale order lines and reads back line, timing, product and driver data from SQL
' Server through ADO.NET. The four shared insert routines each open their own connection from
' ConStr, bind every column as a named parameter, stamp Sell_Time with the local clock and write
' one row into TempSlaveTable or TempDSlaveTable. They differ only in the target table, whether
' StatusType is the literal 1 or supplied, and whether the water columns are filled. The instance
' functions instead share this object's ds, oSqlCommand, oSqlDataAdapter and oSqlConnection: each
' clears ds, builds a fresh command and adapter, lets Fill open and close the connection, and
' reads its answer from ds.Tables(0).
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports POSBuissnes

Partial Public Class InvoiceDataAcces
#Region "AddNewTempDSlaveTableFirstTime"
    ''' <summary>
    ''' Inserts one line into TempDSlaveTable with StatusType fixed at 1 in the SQL text; otherwise
    ''' it matches AddNewDTempSlaveTable. Every argument is an untyped Object, so AddWithValue
    ''' infers each SQL type from the runtime value passed. A Nothing argument leaves that parameter
    ''' without a value and makes ExecuteNonQuery fail, so callers pass DBNull.Value for empty
    ''' columns.
    ''' </summary>
    Public Shared Sub AddNewTempDSlaveTableFirstTime(iSell_Price, iTable_No, iItem_Barcode, iPtoducts_Desc,
                                           Sub_Cat_ID, iUnit_Price, iQty, iService_Per, iItem_Cost, iDiscount_Per, iTax_Per, iserial,
                                           Price_Type, nProduct_ID, iNumberOfPrint, iOldHoldNumber, iQtyInHold, IndexRowHold,
                                           isFamilyCombo, CustomerName, WithService, TableOrder_No)

        ' A new connection for each call, separate from the instance connection the query
        ' functions use, which lets these shared subs run without an InvoiceDataAcces object.
        Dim oSqlConnection As New SqlConnection(ConStr)

        Dim oSqlCommand As New SqlCommand
        ' The column list and the VALUES list must keep the same order and count, 24 each;
        ' StatusType is written as the literal 1 rather than bound from a parameter.
        oSqlCommand.CommandText = "INSERT TOP (200)  INTO  TempDSlaveTable(Order_No,Sell_Price,Item_ID,Price_Type,Table_No, Item_Barcode, Unit_Price, Qty, Item_Cost, Discount_Per, Tax_Per, serial, Sub_Cat_ID, Ptoducts_Desc, Service_Per, NumberOfPrint, OldHoldNumber, QtyInHold,IndexRow,isFamilyCombo,CustomerName,Sell_Time,WithService,StatusType)  VALUES (@Order_No,@Sell_Price,@Item_ID,@Price_Type,@Table_No,@Item_Barcode,@Unit_Price,@Qty,@Item_Cost,@Discount_Per,@Tax_Per,@serial,@Sub_Cat_ID,@Ptoducts_Desc,@Service_Per,@NumberOfPrint, @OldHoldNumber, @QtyInHold,@IndexRow,@isFamilyCombo,@CustomerName,@Sell_Time,@WithService,1) "

        oSqlCommand.Connection = oSqlConnection
        ' The order of these calls does not matter because SqlClient binds by name; each @name
        ' only has to match a placeholder in the command text.
        oSqlCommand.Parameters.AddWithValue("@isFamilyCombo", isFamilyCombo)
        oSqlCommand.Parameters.AddWithValue("@QtyInHold", iQtyInHold)
        oSqlCommand.Parameters.AddWithValue("@OldHoldNumber", iOldHoldNumber)
        oSqlCommand.Parameters.AddWithValue("@NumberOfPrint", iNumberOfPrint)
        oSqlCommand.Parameters.AddWithValue("@Sell_Price", iSell_Price)
        ' The Item_ID column receives nProduct_ID, while Item_Barcode gets its own argument below.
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
        ' Order_No is filled from TableOrder_No, the last argument, not from the table number.
        oSqlCommand.Parameters.AddWithValue("@Order_No", TableOrder_No)

        ' Sell_Time is the calling machine's local clock at insert time, not the database server's
        ' getdate().
        oSqlCommand.Parameters.AddWithValue("@Sell_Time", Date.Now)
        Try
            ' The connection was created just above and is normally closed here; the check avoids
            ' an exception from Open on a connection that is already open.
            If oSqlConnection.State = ConnectionState.Open Then
                oSqlConnection.Close()
            End If
            oSqlConnection.Open()
            oSqlCommand.ExecuteNonQuery()

        Catch
            ' A bare Throw rethrows with the original stack trace, and the Finally block still
            ' closes the connection before the exception leaves.
            Throw
        Finally
            oSqlConnection.Close()
        End Try
        oSqlCommand.Dispose()
    End Sub
#End Region


#Region "AddNewTempSlaveTable"
    ''' <summary>
    ''' Inserts one line into TempSlaveTable with a caller-supplied StatusType, using the same
    ''' columns and parameter binding as the TempDSlaveTable routines.
    ''' </summary>
    Public Shared Sub AddNewTempSlaveTable(iSell_Price, iTable_No, iItem_Barcode, iPtoducts_Desc,
                                           Sub_Cat_ID, iUnit_Price, iQty, iService_Per, iItem_Cost, iDiscount_Per, iTax_Per, iserial,
                                           Price_Type, nProduct_ID, iNumberOfPrint, iOldHoldNumber, iQtyInHold, IndexRowHold,
                                           isFamilyCombo, CustomerName, WithService, TableOrder_No, StatusType)

        Dim oSqlConnection As New SqlConnection(ConStr)

        Dim oSqlCommand As New SqlCommand
        ' 24 columns and 24 values; unlike the first-time insert, StatusType is bound from
        ' @StatusType.
        oSqlCommand.CommandText = "INSERT INTO  TempSlaveTable(Order_No,Sell_Price,Item_ID,Price_Type,Table_No, Item_Barcode, Unit_Price, Qty, Item_Cost, Discount_Per, Tax_Per, serial, Sub_Cat_ID, Ptoducts_Desc, Service_Per, NumberOfPrint, OldHoldNumber, QtyInHold,IndexRow,isFamilyCombo,CustomerName,Sell_Time,WithService,StatusType)  VALUES (@Order_No,@Sell_Price,@Item_ID,@Price_Type,@Table_No,@Item_Barcode,@Unit_Price,@Qty,@Item_Cost,@Discount_Per,@Tax_Per,@serial,@Sub_Cat_ID,@Ptoducts_Desc,@Service_Per,@NumberOfPrint, @OldHoldNumber, @QtyInHold,@IndexRow,@isFamilyCombo,@CustomerName,@Sell_Time,@WithService,@StatusType) "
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

        oSqlCommand.Parameters.AddWithValue("@StatusType", StatusType)

        oSqlCommand.Parameters.AddWithValue("@Sell_Time", Date.Now)
        Try
            If oSqlConnection.State = ConnectionState.Open Then
                oSqlConnection.Close()
            End If
            oSqlConnection.Open()
            oSqlCommand.ExecuteNonQuery()

        Catch
            Throw
        Finally
            oSqlConnection.Close()
        End Try
        oSqlCommand.Dispose()

    End Sub
#End Region

#Region "AddNewTempSlaveWaterTable"
    ''' <summary>
    ''' Same insert into TempSlaveTable as AddNewTempSlaveTable, plus the waterID and N_Set columns,
    ''' giving 26 columns and values.
    ''' </summary>
    Public Shared Sub AddNewTempSlaveWaterTable(iSell_Price, iTable_No, iItem_Barcode, iPtoducts_Desc,
                                           Sub_Cat_ID, iUnit_Price, iQty, iService_Per, iItem_Cost, iDiscount_Per, iTax_Per, iserial,
                                           Price_Type, nProduct_ID, iNumberOfPrint, iOldHoldNumber, iQtyInHold, IndexRowHold,
                                           isFamilyCombo, CustomerName, WithService, TableOrder_No, StatusType, waterID, N_Set)

        Dim oSqlConnection As New SqlConnection(ConStr)

        Dim oSqlCommand As New SqlCommand
        ' The two water columns sit at the end of both lists, so adding a column means extending
        ' both lists and adding its parameter.
        oSqlCommand.CommandText = "INSERT INTO  TempSlaveTable(Order_No,Sell_Price,Item_ID,Price_Type,Table_No, Item_Barcode, Unit_Price, Qty, Item_Cost, Discount_Per, Tax_Per, serial, Sub_Cat_ID, Ptoducts_Desc, Service_Per, NumberOfPrint, OldHoldNumber, QtyInHold,IndexRow,isFamilyCombo,CustomerName,Sell_Time,WithService,StatusType,waterID,N_Set)  VALUES (@Order_No,@Sell_Price,@Item_ID,@Price_Type,@Table_No,@Item_Barcode,@Unit_Price,@Qty,@Item_Cost,@Discount_Per,@Tax_Per,@serial,@Sub_Cat_ID,@Ptoducts_Desc,@Service_Per,@NumberOfPrint, @OldHoldNumber, @QtyInHold,@IndexRow,@isFamilyCombo,@CustomerName,@Sell_Time,@WithService,@StatusType,@waterID,@N_Set) "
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

        oSqlCommand.Parameters.AddWithValue("@StatusType", StatusType)

        oSqlCommand.Parameters.AddWithValue("@Sell_Time", Date.Now)
        'add Water
        oSqlCommand.Parameters.AddWithValue("@waterID", waterID)
        oSqlCommand.Parameters.AddWithValue("@N_Set", N_Set)
        Try
            If oSqlConnection.State = ConnectionState.Open Then
                oSqlConnection.Close()
            End If
            oSqlConnection.Open()
            oSqlCommand.ExecuteNonQuery()

        Catch
            Throw
        Finally
            oSqlConnection.Close()
        End Try
        oSqlCommand.Dispose()

    End Sub
#End Region

#Region "AddNewDTempSlaveTable"
    ''' <summary>
    ''' Inserts into TempDSlaveTable like AddNewTempDSlaveTableFirstTime, but with StatusType
    ''' supplied by the caller instead of the literal 1.
    ''' </summary>
    Public Shared Sub AddNewDTempSlaveTable(iSell_Price, iTable_No, iItem_Barcode, iPtoducts_Desc,
                                           Sub_Cat_ID, iUnit_Price, iQty, iService_Per, iItem_Cost, iDiscount_Per, iTax_Per, iserial,
                                           Price_Type, nProduct_ID, iNumberOfPrint, iOldHoldNumber, iQtyInHold, IndexRowHold,
                                           isFamilyCombo, CustomerName, WithService, TableOrder_No, StatusType)


        Dim oSqlConnection As New SqlConnection(ConStr)

        Dim oSqlCommand As New SqlCommand
        oSqlCommand.CommandText = "INSERT INTO  TempDSlaveTable(Order_No,Sell_Price,Item_ID,Price_Type,Table_No, Item_Barcode, Unit_Price, Qty, Item_Cost, Discount_Per, Tax_Per, serial, Sub_Cat_ID, Ptoducts_Desc, Service_Per, NumberOfPrint, OldHoldNumber, QtyInHold,IndexRow,isFamilyCombo,CustomerName,Sell_Time,WithService,StatusType)  VALUES (@Order_No,@Sell_Price,@Item_ID,@Price_Type,@Table_No,@Item_Barcode,@Unit_Price,@Qty,@Item_Cost,@Discount_Per,@Tax_Per,@serial,@Sub_Cat_ID,@Ptoducts_Desc,@Service_Per,@NumberOfPrint, @OldHoldNumber, @QtyInHold,@IndexRow,@isFamilyCombo,@CustomerName,@Sell_Time,@WithService,@StatusType) "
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

        oSqlCommand.Parameters.AddWithValue("@StatusType", StatusType)

        oSqlCommand.Parameters.AddWithValue("@Sell_Time", Date.Now)
        Try
            If oSqlConnection.State = ConnectionState.Open Then
                oSqlConnection.Close()
            End If
            oSqlConnection.Open()
            oSqlCommand.ExecuteNonQuery()

        Catch
            Throw
        Finally
            oSqlConnection.Close()
        End Try
        oSqlCommand.Dispose()

    End Sub
#End Region

#Region "Get_DSlaveTable"
    ''' <summary>
    ''' Returns the SlaveDTable lines for one table number, joined to product, customer and branch
    ''' data, in IndexRow order. The DataTable returned is ds.Tables(0) itself, so the next query
    ''' method called on this object clears its rows.
    ''' </summary>
    Public Function Get_DSlaveTable(ByVal iTable_No) As DataTable
        If Not (ds Is Nothing) Then
            ' Clear removes rows but keeps table schemas, so Fill reloads into the existing first
            ' table, matching columns by name and adding any new ones.
            ds.Clear()
        End If
        Try
            oSqlCommand = New SqlCommand
            oSqlDataAdapter = New SqlDataAdapter
            oSqlCommand.Connection = oSqlConnection
            ' All joins are INNER. A line comes back only when its barcode matches a product in
            ' the same branch, and its phone, company and customer ID match a customer. That
            ' customer's call-center branch must also exist in Branchs. Service_Per is taken from
            ' Products.P_Services rather than from the saved line, and a null EBT is returned as
            ' 0.
            oSqlCommand.CommandText = " Select  Phone1,Sell_Price, Item_ID,Item_Barcode, Unit_Price, Qty, Item_Cost,  
   Discount_Per, Tax_Per, serial, Ptoducts_Desc, Products.P_Services As Service_Per, Sub_Cat_ID,
 Price_Type, Table_No, NumberOfPrint, OldHoldNumber, QtyInHold, isFamilyCombo, IndexRow, CustomerName, WithService,
 isnull(EBT, 0) As EBT ,
 CustomerID, SlaveDTable.Phone2, Cadress, Ddate, Dtime, Dinssu, Dnote, IPAdress, DBName, IsLocalOrder , 
 SlaveDTable.BranchID From SlaveDTable 
INNER Join Products On SlaveDTable.Item_Barcode = Products.P_ID and  
SlaveDTable.BranchID = Products.BranchID  
inner Join Customers  
 On  Customers.Cust_Phone=SlaveDTable.Phone1 and
Customers.CompID=SlaveDTable.CompID

and SlaveDTable.CustomerID=Customers.Cust_ID
inner join    
Branchs on Customers.BranchIDCallCenter= Branchs.BranchNo
and Customers.CompID=Branchs.CompID 
  WHERE(Table_No = @Table_No)  ORDER BY IndexRow"

            ' Table_No is the only filter; lines of every order stored under that table number are
            ' returned together.
            oSqlCommand.Parameters.AddWithValue("@Table_No", iTable_No)


            oSqlDataAdapter.SelectCommand = oSqlCommand

            ' Fill opens a closed connection itself and closes it again when done, so closing
            ' first makes Fill handle the connection for this call.
            If oSqlConnection.State = ConnectionState.Open Then
                oSqlConnection.Close()
            End If
            oSqlDataAdapter.Fill(ds)

        Catch
            Throw
        End Try
        oSqlCommand.Dispose()
        oSqlDataAdapter.Dispose()

        ' The first table in ds holds this query's rows; when ds starts with no tables, Fill
        ' creates it under the name Table.
        Return ds.Tables(0)
    End Function
#End Region


#Region "Get_Minuets"
    ''' <summary>
    ''' Returns the whole minutes elapsed since the invoice's Sell_Time, measured against the
    ''' database server clock, together with Sell_Time itself.
    ''' </summary>
    Public Function Get_Minuets(ByVal OrderNo As Integer) As DataTable
        If Not (ds Is Nothing) Then
            ds.Clear()
        End If
        Try
            oSqlCommand = New SqlCommand
            oSqlDataAdapter = New SqlDataAdapter
            oSqlCommand.Connection = oSqlConnection
            ' getdate() - Sell_Time gives a datetime offset from the base date, and style 108
            ' formats its time part as hh:mi:ss. SUBSTRING from position 0 for 3 characters yields
            ' the first two, the hours, and characters 4 and 5 are the minutes. 55 seconds or more
            ' adds one minute. Example: 1 h 25 min 57 s gives '01:25:57', so 1*60+25+1 = 86; 10
            ' min 30 s gives 10. Only the time part is read, so whole days drop out: 25 h 5 min
            ' gives 65.
            oSqlCommand.CommandText = "Select CAST(SUBSTRING(CONVERT(VARCHAR(20),getdate() - Sell_Time,108),0,3) As INT)*60+
(SELECT cast(SUBSTRING(CONVERT(varchar(10),getdate() - Sell_Time,108),4,2)AS INT))+
(SELECT CASE
WHEN ( CAST(SUBSTRING(CONVERT(VARCHAR(10),getdate()-Sell_Time,108),7,2) AS INT)<55)
THEN (SELECT CAST('0' AS INT) )
ELSE  (SELECT CAST('1' AS INT) ) END) AS Total_mins  , Sell_Time 
FROM MasterInvoice where Invoice_No = @OrderNo "

            ' OrderNo is matched against MasterInvoice.Invoice_No; an unknown number yields an
            ' empty table rather than an error.
            oSqlCommand.Parameters.AddWithValue("@OrderNo", OrderNo)


            oSqlDataAdapter.SelectCommand = oSqlCommand

            If oSqlConnection.State = ConnectionState.Open Then
                oSqlConnection.Close()
            End If
            oSqlDataAdapter.Fill(ds)

        Catch
            Throw
        End Try
        oSqlCommand.Dispose()
        oSqlDataAdapter.Dispose()

        Return ds.Tables(0)
    End Function
#End Region

    ''' <summary>
    ''' Reports whether the product with this P_ID has a positive P_Max_Qnty; the ISNULL makes a
    ''' missing limit read as 0 and so as False.
    ''' </summary>
    Public Function Get_ItemsByBarcodeNo(ByVal BarcodeNo As Integer) As Boolean
        If Not (ds Is Nothing) Then
            ds.Clear()
        End If
        Try
            oSqlCommand = New SqlCommand
            oSqlDataAdapter = New SqlDataAdapter
            oSqlCommand.Connection = oSqlConnection
            oSqlCommand.CommandText = "select ISnull(P_Max_Qnty ,0) as Flag from Products  where P_ID = @BarcodeNo "

            oSqlCommand.Parameters.AddWithValue("@BarcodeNo", BarcodeNo)


            oSqlDataAdapter.SelectCommand = oSqlCommand

            If oSqlConnection.State = ConnectionState.Open Then
                oSqlConnection.Close()
            End If
            ' The same shared ds used by the other query methods receives this result; its earlier
            ' rows were removed by the Clear above.
            oSqlDataAdapter.Fill(ds)

        Catch
            Throw
        End Try
        oSqlCommand.Dispose()
        oSqlDataAdapter.Dispose()

        ' Only the first returned row is checked if several Products rows share the P_ID.
        If ds.Tables(0).Rows.Count > 0 Then
            ' Flag comes back as Object and is compared late-bound against 0, so any numeric
            ' column type works here.
            If ds.Tables(0).Rows(0)("Flag") > 0 Then
                Return True
            Else
                Return False
            End If
        Else
            ' Nothing returned from a Boolean function becomes False, so an unknown barcode gives
            ' the same answer as a zero or null limit.
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Counts the DriverDispatch rows for this driver whose Status is anything other than 0.
    ''' </summary>
    Public Function Get_DispatchOutDriversByDriverIDandStatus(ByVal DriverID As Integer, ByVal Status As Integer) As Integer
        If Not (ds Is Nothing) Then
            ds.Clear()
        End If
        Try
            oSqlCommand = New SqlCommand
            oSqlDataAdapter = New SqlDataAdapter
            oSqlCommand.Connection = oSqlConnection
            ' COUNT without GROUP BY always yields exactly one row, so the result is the count, 0
            ' when the driver has no such rows.
            oSqlCommand.CommandText = "SELECT Count(DriverID) as Result FROM [dbo].[DriverDispatch] WHERE DriverID =@DriverID  and Status<>0 "

            oSqlCommand.Parameters.AddWithValue("@DriverID ", DriverID)
            oSqlCommand.Parameters.AddWithValue("@Status ", Status)

            oSqlDataAdapter.SelectCommand = oSqlCommand

            If oSqlConnection.State = ConnectionState.Open Then
                oSqlConnection.Close()
            End If
            ' After Fill, the single Result row is the first row of ds.Tables(0).
            oSqlDataAdapter.Fill(ds)

        Catch
            Throw
        End Try
        oSqlCommand.Dispose()
        oSqlDataAdapter.Dispose()

        If ds.Tables(0).Rows.Count > 0 Then
            ' The count arrives as Object and is narrowed to Integer on return.
            Return ds.Tables(0).Rows(0)(0)
        Else
            ' Nothing converts to 0 in a function returning Integer.
            Return Nothing
        End If
    End Function
End Class
